' Three constructors of a DevExpress dialog for creating or editing a requisition order header for
' a vessel. Each one sets the loading flag before InitializeComponent and stores the vessel,
' header, open mode and caller origin in fields. Each then decides whether the order is a
' consumables order and sets the spell checker culture from the vessel's database language. They
' differ only in where the consumables flag comes from and whether a part number is supplied.
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports System.Globalization
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports System.ComponentModel.DataAnnotations
Imports DevExpress.LookAndFeel

Partial Public Class dlgRequisitionOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Every constructor sets this to True before InitializeComponent, and none of them clears it.
    ''' </summary>
    Dim flagLoadingData As Boolean = False

    Public flagCanClose As Boolean = True
    Public flagOpenFrom As String = ""
    Public flagPartNumber As String = ""
    Public flagIsConsumable As Boolean = False

    Public RequisitionOrderItemStampSelected As String = ""
    ''' <summary>
    ''' Starts at -1, which is outside any zero-based list index.
    ''' </summary>
    Public RequisitionOrderItemIndex As Integer = -1

    Private flagSelectedPartItemStamp As String = ""
    Private flagSelectedPartComponentNumber As String = ""

    Public ConsumablesSearchList As New clsPOConsumableList

    ''' <summary>
    ''' The consumables flag comes straight from the caller, so it can differ from the header's
    ''' IsConsumablesOrder value.
    ''' </summary>
    Public Sub New(ByRef relRequisitionOrderHeaderEdited As clsRORequisitionOrderHeader, relVessel As clsVessel, relOpenMode As String, relOpenFrom As String, relIsConsumable As Boolean)

        ' Setting this first means the flag is already True while designer initialization runs.
        flagLoadingData = True

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        flagCanClose = True

        Vessel = relVessel

        RequisitionOrderHeaderEdited = relRequisitionOrderHeaderEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

        flagIsConsumable = relIsConsumable

        ' Only "Polish" and "English" set a culture here. Any other language value leaves the
        ' spell checker culture unchanged.
        Select Case Vessel.VesselStatus.DBLanguage

            Case "Polish"

                Dim plCulture As New CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = plCulture

            Case "English"

                Dim plCulture As New CultureInfo("en-US")
                SpellCheckerPOL.Culture = plCulture

        End Select

    End Sub

    Public Sub New(ByRef relRequisitionOrderHeaderEdited As clsRORequisitionOrderHeader, relVessel As clsVessel, relOpenMode As String, relOpenFrom As String)

        flagLoadingData = True

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        flagCanClose = True

        Vessel = relVessel

        RequisitionOrderHeaderEdited = relRequisitionOrderHeaderEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

        ' In this overload, consumables mode follows the header's own IsConsumablesOrder value.
        If RequisitionOrderHeaderEdited.IsConsumablesOrder = True Then
            flagIsConsumable = True
        Else
            flagIsConsumable = False
        End If

        Select Case Vessel.VesselStatus.DBLanguage

            Case "Polish"

                Dim plCulture As New CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = plCulture

            Case "English"

                Dim plCulture As New CultureInfo("en-US")
                SpellCheckerPOL.Culture = plCulture

        End Select


    End Sub

    ''' <summary>
    ''' Works like the previous overload, with an extra part number argument.
    ''' </summary>
    Public Sub New(ByRef relRequisitionOrderHeaderEdited As clsRORequisitionOrderHeader, relVessel As clsVessel, PartNumber As String, relOpenMode As String, relOpenFrom As String)

        flagLoadingData = True

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        flagCanClose = True

        Vessel = relVessel

        RequisitionOrderHeaderEdited = relRequisitionOrderHeaderEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

        If RequisitionOrderHeaderEdited.IsConsumablesOrder = True Then
            flagIsConsumable = True
        Else
            flagIsConsumable = False
        End If

        ' This is the only constructor that sets flagPartNumber. The other two leave it as an
        ' empty string.
        flagPartNumber = PartNumber

        Select Case Vessel.VesselStatus.DBLanguage

            Case "Polish"

                Dim plCulture As New CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = plCulture

            Case "English"

                Dim plCulture As New CultureInfo("en-US")
                SpellCheckerPOL.Culture = plCulture

        End Select

    End Sub

End Class
