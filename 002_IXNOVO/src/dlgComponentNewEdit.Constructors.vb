' Two constructors prepare the component dialog to open with a component, its owner component and
' a predicted component number. Each one sets the loading flag before InitializeComponent, stores
' the vessel and both components, limits the expiry date to today or later, and works out whether
' the component may be a spare and whether its device may be changed. It then builds
' ComponentEditedGhost and picks the spell checker culture from the vessel's database language.
' The second constructor also writes the predicted number into the edited component and takes the
' part status from its caller.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler

Partial Public Class dlgComponentNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Private flags "
    ''' <summary>
    ''' Set True before InitializeComponent, so it is already True while the designer code builds
    ''' the controls.
    ''' </summary>
    Dim flagLoadingData As Boolean = False
    Dim flagCanClose As Boolean = False
#End Region

#Region " Public flags "
    Public flagOpenFrom As String = ""
#End Region

#Region " Private flags "
    Dim flagPredictedComponentNumber As String = ""
    Dim flagCanChangeDevice As Boolean = False
    Dim flagDeviceChanged As Boolean = False
    Dim flagComponentNumberChanged As Boolean = False
    Dim flagCriticalEquipmentStatusChanged As Boolean = False
    ''' <summary>
    ''' Set only by the constructors, from the part status and whether the owner already has a spare
    ''' item.
    ''' </summary>
    Dim flagCanBeSpareComponent As Boolean = False
    Dim flagIsPart As Boolean = False
    ''' <summary>
    ''' Copied from OwnerComponent.ComponentNumber, so both constructors need a non-null owner
    ''' component.
    ''' </summary>
    Dim flagOwnerNumber As String = ""

#End Region

#Region " Class variables "
#End Region

#Region " Open component with component number predicted "

    'Used for opening edit and New/With PredictedComponentNumber
    Public Sub New(ByRef relComponentEdited As clsMAComponent, ByRef relOwnerComponent As clsMAComponent, relPredictedComponentNumber As String, relVessel As clsVessel, relOpenMode As String, relOpenFrom As String)
        flagLoadingData = True
        InitializeComponent()

        provErrEntry.SetError(Me.dtpExpiry, "")    'provErrEntry is a DXErrorProvider component, and dtpExpiry is a DateEdit control

        flagCanClose = False
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

        Vessel = relVessel
        ComponentEdited = relComponentEdited
        OwnerComponent = relOwnerComponent
        flagPredictedComponentNumber = relPredictedComponentNumber
        flagOwnerNumber = OwnerComponent.ComponentNumber

        ' The editor rejects any date earlier than the day the dialog was opened.
        Me.dtpExpiry.Properties.MinValue = Date.Today

        ' A part whose owner already has a spare item may be a spare only if it is that spare. A
        ' part under an owner with no spare item may always be one. A non-part never may.
        If ComponentEdited.IsPart Then
            flagIsPart = True
            'openMode "newwith"
            'from component tree
            'under owner Component
            'with prediced componnet number
            'if(Is not Spare)
            If OwnerComponent.HaveSpareComponentItem = True Then
                If ComponentEdited.IsSpareComponent = True Then
                    flagCanBeSpareComponent = True
                Else
                    flagCanBeSpareComponent = False

                End If

            Else
                flagCanBeSpareComponent = True
            End If

        Else
            flagCanBeSpareComponent = False
        End If

        ' A non-empty device title on the owner locks the device.
        If OwnerComponent.DeviceTitle <> "" Then

            flagCanChangeDevice = False
        Else
            flagCanChangeDevice = True

        End If

        ' The ghost is loaded by the edited component's ItemStamp.
        ComponentEditedGhost = New clsMAComponent(ComponentEdited.ItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)

        ' For any language other than Polish or English, the spell checker keeps its designer
        ' culture.
        Select Case Vessel.VesselStatus.DBLanguage
                Case "Polish"
                    Dim spellCheckerCulture As New System.Globalization.CultureInfo("pl-PL")
                    SpellCheckerPOL.Culture = spellCheckerCulture
                Case "English"
                    Dim spellCheckerCulture As New System.Globalization.CultureInfo("en-US")
                    SpellCheckerPOL.Culture = spellCheckerCulture
        End Select

    End Sub

#End Region

#Region " Open component with component number predicted for part"

    'Used for opening edit and New/With PredictedComponentNumber
    Public Sub New(ByRef relComponentEdited As clsMAComponent, ByRef relOwnerComponent As clsMAComponent, relPredictedComponentNumber As String, relVessel As clsVessel, relOpenMode As String, relOpenFrom As String, relIsPart As Boolean)
        flagLoadingData = True
        InitializeComponent()

        provErrEntry.SetError(Me.dtpExpiry, "")    'provErrEntry is a DXErrorProvider component, and dtpExpiry is a DateEdit control

        flagCanClose = False
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

        Vessel = relVessel
        ComponentEdited = relComponentEdited
        ' The object is shared with the caller, so the caller also sees the predicted number.
        ComponentEdited.ComponentNumber = relPredictedComponentNumber
        OwnerComponent = relOwnerComponent
        flagOwnerNumber = OwnerComponent.ComponentNumber
        flagPredictedComponentNumber = relPredictedComponentNumber
        ' The part status comes from the argument, not from ComponentEdited.IsPart.
        flagIsPart = relIsPart
        Me.dtpExpiry.Properties.MinValue = Date.Today

        If flagIsPart Then
            'openMode "newwith"
            'from component tree
            'under owner Component
            'with prediced componnet number
            'if(Is not Spare)
            If OwnerComponent.HaveSpareComponentItem = True Then
                flagCanBeSpareComponent = False
            Else
                flagCanBeSpareComponent = True

            End If

        Else
            flagCanBeSpareComponent = False
        End If

        If OwnerComponent.DeviceTitle <> "" Then

            flagCanChangeDevice = False
            ' The locked device is copied from the owner, so the component starts with the owner's
            ' device.
            ComponentEdited.DeviceTitle = OwnerComponent.DeviceTitle
        Else
            flagCanChangeDevice = True

        End If

        ' The ghost is built from the owner number and the predicted number rather than loaded by
        ' stamp, with the part flag passed through.
        ComponentEditedGhost = New clsMAComponent(flagOwnerNumber, relPredictedComponentNumber, flagIsPart, False, Vessel.VesselStatus.DBLanguage, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)

        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                Dim spellCheckerCulture As New System.Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = spellCheckerCulture
            Case "English"
                Dim spellCheckerCulture As New System.Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = spellCheckerCulture
        End Select

    End Sub

#End Region

End Class
