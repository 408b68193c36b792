' Runs a parts-list printout form in one of two modes: every part of the vessel, or the parts of a
' single component. Each constructor records the mode, binds the vessel, sets the window title,
' opens a wait splash, fills the filter combo lists and sets button states; the component
' constructor also prepares RTF header and footer text. The Load handler then scales fonts for
' non-96 DPI screens, restores the saved form size, loads data for the chosen mode and closes the
' splash. The splash is opened in the constructor and closed at the end of Load, so the two steps
' stay paired. Closing is refused while owned forms remain open, and a completed close saves the
' size and reports the frame closed.
imports System.Net.Mail

Partial Public Class frmPrintoutParts
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Holds "AllParts" or "ComponentParts" as set by the constructors; Load picks its data routine
    ''' from this value, and any other value loads no data.
    ''' </summary>
    Public flagOpenMode As String = ""
    ''' <summary>
    ''' Starts False; the component constructor turns it on together with the in-stock check box.
    ''' </summary>
    Dim flagShowInStockQuantity As Boolean = False
    Dim flagShowLocations As Boolean = True
    Dim flagShowExpiryDate As Boolean = True
    ''' <summary>
    ''' Stays empty in all-parts mode and holds the component number in component mode.
    ''' </summary>
    dim flagComponentNumber As String = ""
    Dim flagLanguage As String = "Polish"

    ''' <summary>
    ''' Both stay empty in all-parts mode; the component constructor fills them with a title line
    ''' and a comments caption.
    ''' </summary>
    Public strRtfHeader As String = ""
    Public strRtfFooter As String = ""


    Dim PartsNumbersArrayList As New ArrayList
    Private tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    ''' <summary>
    ''' Opens the form for the whole parts list, so no component number or RTF header is set.
    ''' </summary>
    Public Sub New(relVessel As clsVessel)

        ' This call is required by the designer.
        InitializeComponent()
        
        ' Add any initialization after the InitializeComponent() call.

        flagOpenMode = "AllParts"
        ' Cleared explicitly so all-parts mode never carries a component number.
        flagComponentNumber = ""

        Vessel = relVessel

        me.Text = Vessel.VesselName & " - " & "parts list printout"

        ' Shown before the combo lists load and left open until the end of Load, covering both the
        ' list filling and the data fetch.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(me, getType(WaitF))

        ' The location, device, component-type and number lists are filled before the button
        ' states are set, so those states can reflect the loaded lists.
        procReloadCmbLocations() 
        procReloadCmbDevices()
        procReloadCmbComponentTypes() 
        procReloadCmbNumbers()

        procSetUpButtons()

    End Sub


    ''' <summary>
    ''' Opens the form for the parts of one component and builds printout header text from that
    ''' component's number and title.
    ''' </summary>
    Public Sub New(ComponentNumber As String, relVessel As clsVessel)

        ' This call is required by the designer.
        InitializeComponent()
        
        ' Add any initialization after the InitializeComponent() call.

        flagOpenMode = "ComponentParts"
        flagComponentNumber = ComponentNumber

        Vessel = relVessel

        ' The component is constructed from the number and the vessel's connection strings and
        ' database language, only to read its number and title for the header.
        Dim component As New clsMAComponent(flagComponentNumber, Vessel.DatabaseConnectionString,  False ,Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, False, false)

        ' The header ends with vbLf, so the printout text continues on a new line after the title.
        strRtfHeader = "List of parts for component " & component.ComponentNumber & " - " & component.ComponentTitleUni & vbLf

        strRtfFooter = "Comments:"


        ' The title uses the number exactly as passed in, while the RTF header uses the number
        ' read back from the component object.
        me.Text = Vessel.VesselName & " - " & "parts list for component " & ComponentNumber & " - printout"

        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(me, getType(WaitF))
        procReloadCmbLocations() 
        procReloadCmbDevices()
        procReloadCmbComponentTypes() 
        procReloadCmbNumbers()

        ' The check box and the flag are set together so the in-stock quantity option starts
        ' enabled in this mode, whereas all-parts mode keeps the field default of False.
        chkInStockEnclose.CheckState = CheckState.Checked
        flagShowInStockQuantity = True

        procSetUpButtons() 

    End Sub

    ''' <summary>
    ''' Refreshes the main window each time this form loses focus.
    ''' </summary>
    Private Sub frmPrintoutParts_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate

        frmZALVINIA.Refresh()

    End Sub

    ''' <summary>
    ''' Saves the size first, then asks the main frame manager to close the entry keyed by "PARTPRI"
    ''' joined with the vessel's ItemStamp.
    ''' </summary>
    Private Sub frmPrintoutParts_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Call modCom.SaveFormSize(Me, Nothing)

        frmZALVINIA.ZALVINIA.ManageFrame("Close", "PARTPRI" & Vessel.ItemStamp, 1, "View")

    End Sub
    ''' <summary>
    ''' Cancels any close while this form still owns other forms, so those must be closed first.
    ''' </summary>
    Private Sub frmPrintoutParts_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If

    End Sub
 
    ''' <summary>
    ''' Rescales fonts for the screen DPI, restores the size, loads data for the open mode and ends
    ''' the loading state.
    ''' </summary>
    Private Sub frmPrintoutParts_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The Graphics object is used only to read the horizontal DPI and is disposed after
        ' scaling.
        Dim formGraphics As Graphics = Me.CreateGraphics()
        ' Each font size becomes size × 100 / DpiX. For example, 9 pt at 144 DPI becomes 9 × 100 /
        ' 144 = 6.25 pt, and 8.25 pt at 120 DPI becomes 6.875 pt; at exactly 96 DPI nothing is
        ' changed.
        If formGraphics.DpiX <> 96 Then
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / formGraphics.DpiX)
            Me.gboxButtons.AppearanceCaption.Font = New Font(Me.gboxButtons.AppearanceCaption.Font.FontFamily, Me.gboxButtons.AppearanceCaption.Font.Size * 100 / formGraphics.DpiX)
            Me.gboxSearch.AppearanceCaption.Font = New Font(Me.gboxSearch.AppearanceCaption.Font.FontFamily, Me.gboxSearch.AppearanceCaption.Font.Size * 100 / formGraphics.DpiX)
            Me.gboxX.AppearanceCaption.Font = New Font(Me.gboxX.AppearanceCaption.Font.FontFamily, Me.gboxX.AppearanceCaption.Font.Size * 100 / formGraphics.DpiX)
            Me.gboxValues.AppearanceCaption.Font = New Font(Me.gboxValues.AppearanceCaption.Font.FontFamily, Me.gboxValues.AppearanceCaption.Font.Size * 100 / formGraphics.DpiX)
            Me.gboxColumns.AppearanceCaption.Font = New Font(Me.gboxColumns.AppearanceCaption.Font.FontFamily, Me.gboxColumns.AppearanceCaption.Font.Size * 100 / formGraphics.DpiX)
            Me.gboxNumbers.AppearanceCaption.Font = New Font(Me.gboxNumbers.AppearanceCaption.Font.FontFamily, Me.gboxNumbers.AppearanceCaption.Font.Size * 100 / formGraphics.DpiX)

            Me.cbtPrintPartsList.Font = New Font(Me.cbtPrintPartsList.Font.FontFamily, Me.cbtPrintPartsList.Font.Size * 100 / formGraphics.DpiX)

            Me.cbtSearchByLocation.Font = New Font(Me.cbtSearchByLocation.Font.FontFamily, Me.cbtSearchByLocation.Font.Size * 100 / formGraphics.DpiX)
            Me.cbtSearchByExpiryDate.Font = New Font(Me.cbtSearchByExpiryDate.Font.FontFamily, Me.cbtSearchByExpiryDate.Font.Size * 100 / formGraphics.DpiX)
            Me.cbtSearchByDevice.Font = New Font(Me.cbtSearchByDevice.Font.FontFamily, Me.cbtSearchByDevice.Font.Size * 100 / formGraphics.DpiX)
            Me.cmbSearchByComponentType.Font = New Font(Me.cmbSearchByComponentType.Font.FontFamily, Me.cmbSearchByComponentType.Font.Size * 100 / formGraphics.DpiX)

            Me.cbtDefaultSearch.Font = New Font(Me.cbtDefaultSearch.Font.FontFamily, Me.cbtDefaultSearch.Font.Size * 100 / formGraphics.DpiX)
            Me.cbtShowAllParts.Font = New Font(Me.cbtShowAllParts.Font.FontFamily, Me.cbtShowAllParts.Font.Size * 100 / formGraphics.DpiX)
            Me.cbtSearchAllCriteria.Font = New Font(Me.cbtSearchAllCriteria.Font.FontFamily, Me.cbtSearchAllCriteria.Font.Size * 100 / formGraphics.DpiX)

            Me.cmbGroupBy.Font = New Font(Me.cmbGroupBy.Font.FontFamily, Me.cmbGroupBy.Font.Size * 100 / formGraphics.DpiX)
            Me.cmbchkSelectedLocations.Font = New Font(Me.cmbchkSelectedLocations.Font.FontFamily, Me.cmbchkSelectedLocations.Font.Size * 100 / formGraphics.DpiX)
            Me.dtpExpiryDate.Font = New Font(Me.dtpExpiryDate.Font.FontFamily, Me.dtpExpiryDate.Font.Size * 100 / formGraphics.DpiX)
            Me.cmbchkDevices.Font = New Font(Me.cmbchkDevices.Font.FontFamily, Me.cmbchkDevices.Font.Size * 100 / formGraphics.DpiX)
            Me.cmbchkComponentTypes.Font = New Font(Me.cmbchkComponentTypes.Font.FontFamily, Me.cmbchkComponentTypes.Font.Size * 100 / formGraphics.DpiX)

            Me.cmbNumberFrom.Font = New Font(Me.cmbNumberFrom.Font.FontFamily, Me.cmbNumberFrom.Font.Size * 100 / formGraphics.DpiX)
            Me.cmbNumberTo.Font = New Font(Me.cmbNumberTo.Font.FontFamily, Me.cmbNumberTo.Font.Size * 100 / formGraphics.DpiX)

            Me.LabelControl1.Font = New Font(Me.LabelControl1.Font.FontFamily, Me.LabelControl1.Font.Size * 100 / formGraphics.DpiX)
            Me.LabelControl2.Font = New Font(Me.LabelControl2.Font.FontFamily, Me.LabelControl2.Font.Size * 100 / formGraphics.DpiX)
            Me.LabelControl3.Font = New Font(Me.LabelControl3.Font.FontFamily, Me.LabelControl3.Font.Size * 100 / formGraphics.DpiX)
            Me.LabelControl4.Font = New Font(Me.LabelControl4.Font.FontFamily, Me.LabelControl4.Font.Size * 100 / formGraphics.DpiX)
            Me.LabelControl5.Font = New Font(Me.LabelControl5.Font.FontFamily, Me.LabelControl5.Font.Size * 100 / formGraphics.DpiX)

            Me.gridPartsList.Font = New Font(Me.gridPartsList.Font.FontFamily, Me.gridPartsList.Font.Size * 100 / formGraphics.DpiX)
            Me.gviewMainView.Appearance.GroupPanel.Font = New Font(Me.gviewMainView.Appearance.GroupPanel.Font.FontFamily, Me.gviewMainView.Appearance.GroupPanel.Font.Size * 100 / formGraphics.DpiX)
            Me.gviewMainView.Appearance.GroupButton.Font = New Font(Me.gviewMainView.Appearance.GroupButton.Font.FontFamily, Me.gviewMainView.Appearance.GroupButton.Font.Size * 100 / formGraphics.DpiX)
            ' The group row font is rebuilt with FontStyle.Bold stated explicitly, because the
            ' two-argument Font constructor used elsewhere yields a regular style.
            Me.gviewMainView.Appearance.GroupRow.Font = New Font(Me.gviewMainView.Appearance.GroupRow.Font.FontFamily, Me.gviewMainView.Appearance.GroupRow.Font.Size * 100 / formGraphics.DpiX, FontStyle.Bold)

            Me.colComponentNumber.AppearanceHeader.Font = New Font(Me.colComponentNumber.AppearanceHeader.Font.FontFamily, Me.colComponentNumber.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.colComponentNumber.AppearanceCell.Font = New Font(Me.colComponentNumber.AppearanceCell.Font.FontFamily, Me.colComponentNumber.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            Me.colReferenceNo.AppearanceHeader.Font = New Font(Me.colReferenceNo.AppearanceHeader.Font.FontFamily, Me.colReferenceNo.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.colReferenceNo.AppearanceCell.Font = New Font(Me.colReferenceNo.AppearanceCell.Font.FontFamily, Me.colReferenceNo.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolComponentTitle.AppearanceHeader.Font = New Font(Me.mycolComponentTitle.AppearanceHeader.Font.FontFamily, Me.mycolComponentTitle.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolComponentTitle.AppearanceCell.Font = New Font(Me.mycolComponentTitle.AppearanceCell.Font.FontFamily, Me.mycolComponentTitle.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolInStock.AppearanceHeader.Font = New Font(Me.mycolInStock.AppearanceHeader.Font.FontFamily, Me.mycolInStock.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolInStock.AppearanceCell.Font = New Font(Me.mycolInStock.AppearanceCell.Font.FontFamily, Me.mycolInStock.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolUnit.AppearanceHeader.Font = New Font(Me.mycolUnit.AppearanceHeader.Font.FontFamily, Me.mycolUnit.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolUnit.AppearanceCell.Font = New Font(Me.mycolUnit.AppearanceCell.Font.FontFamily, Me.mycolUnit.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolLocation.AppearanceHeader.Font = New Font(Me.mycolLocation.AppearanceHeader.Font.FontFamily, Me.mycolLocation.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolLocation.AppearanceCell.Font = New Font(Me.mycolLocation.AppearanceCell.Font.FontFamily, Me.mycolLocation.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolExpiryDate.AppearanceHeader.Font = New Font(Me.mycolExpiryDate.AppearanceHeader.Font.FontFamily, Me.mycolExpiryDate.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            Me.mycolExpiryDate.AppearanceCell.Font = New Font(Me.mycolExpiryDate.AppearanceCell.Font.FontFamily, Me.mycolExpiryDate.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)

        End If
        formGraphics.Dispose()

        ' Restores the size stored by SaveFormSize on an earlier close, before any data is loaded.
        Call GetFormSize(Me, False)
        ' The expiry date filter defaults to today.
        dtpExpiryDate.DateTime = Date.Today

        ' Chooses the data load from the mode set by whichever constructor ran.
        Select Case flagOpenMode
            Case "AllParts"
                procGetDataAll()
            Case "ComponentParts"
                procGetDataForComponent()
        End Select

        ' Closes the splash opened in the constructor, after the data load has finished.
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

        ' The loading flag is cleared only after the data is in place and the splash is gone.
        flagLoadingData = False

        ' Button states are set again here because the constructor set them before any data was
        ' loaded.
        procSetUpButtons()
        
    End Sub
    
End Class
