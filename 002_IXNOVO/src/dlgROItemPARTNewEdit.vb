' Lets the user add, edit or view one part line of a requisition order, where the part is a vessel
' component. The form has two constructors. One starts a new order item from a component. The
' other wraps an existing item and reloads its component. Load fills the controls from one of the
' two objects, depending on the open mode, and then locks or enables the editors. The three
' "enclose" checkboxes rebuild the remarks text from the component's details. During load, the
' reverse parse sets those checkboxes from existing remarks. OK copies the values back into the
' item and hands it to the owning requisition order dialog, which must therefore be the form's
' Owner.
Imports DevExpress.XtraEditors
Imports System.Globalization
Public Class dlgROItemPARTNewEdit

#Region "Properties"
    ''' <summary>
    ''' Decides whether FormClosing shows the SplashUpdated dialog before the form closes. It is set
    ''' True only on a successful OK path, so Cancel closes without the splash.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' True from the start of either constructor until the end of Load. procParseDetailsFromRemarks
    ''' only acts while this is set, so the checkboxes are set from the remarks only once.
    ''' </summary>
    Public flagLoadingData As Boolean = False
    ''' <summary>
    ''' Compared against "New", "Edit" and "View" in this form, and passed on to ManageFrame when
    ''' the form closes.
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' Picks the Polish or English component title. Only the first constructor sets it, so with the
    ''' second constructor no title branch that tests it is taken.
    ''' </summary>
    Public flagLanguage As String
    ''' <summary>
    ''' Set while procParseDetailsFromRemarks ticks the checkboxes. The CheckedChanged handlers then
    ''' return at once instead of rebuilding the remarks they were read from.
    ''' </summary>
    Private flagParsing As Boolean

    ''' <summary>
    ''' The component behind the item. The checkbox handlers reload it from the database and OK
    ''' copies its fields into the item.
    ''' </summary>
    Private Part As clsMAComponent
    Private Vessel As clsVessel
    ''' <summary>
    ''' The order item being created or edited. OK writes to it, and it is then added to the owner's
    ''' order or saved.
    ''' </summary>
    Private RORequisitionOrderItemEdited As clsRORequisitionOrderItem
#End Region

#Region "Construction and destruction"
    ''' <summary>
    ''' Used for a new item. It builds a fresh order item numbered 0 for the given requisition
    ''' order, titled from the component in the chosen language.
    ''' </summary>
    Public Sub New(ByRef relPart As clsMAComponent, _
                   ByVal relRequisitionOrderNumber As String, _
                   ByVal Language As String, _
                   ByVal relVessel As clsVessel, _
                   ByVal relOpenMode As String)
        flagLoadingData = True

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        flagCanClose = False

        Me.flagOpenMode = relOpenMode
        Me.flagLanguage = Language

        Me.Part = relPart

        Me.Vessel = relVessel
        ' Only "Polish" and "English" create the item; any other language leaves
        ' RORequisitionOrderItemEdited as Nothing.
        Select Case Me.flagLanguage
            Case Is = "Polish"
                Me.RORequisitionOrderItemEdited = New clsRORequisitionOrderItem(relRequisitionOrderNumber, _
                                                                                0, _
                                                                                Part.ComponentNumber, _
                                                                                Part.ComponentTitleUni, _
                                                                                Vessel.DatabaseConnectionString, _
                                                                                Vessel.VesselsConnectionString)
            Case Is = "English"
                Me.RORequisitionOrderItemEdited = New clsRORequisitionOrderItem(relRequisitionOrderNumber, _
                                                                    0, _
                                                                    Part.ComponentNumber, _
                                                                    Part.ComponentTitleEng, _
                                                                    Vessel.DatabaseConnectionString, _
                                                                    Vessel.VesselsConnectionString)
        End Select

        ' The spell checker follows the vessel database language, not the form's display language.
        Select Case Vessel.VesselStatus.DBLanguage
            Case Is = "Polish"
                Me.SpellCheckerPOL.Culture = New Globalization.CultureInfo("pl-PL")
            Case Is = "English"
                Me.SpellCheckerPOL.Culture = New Globalization.CultureInfo("en-US")
        End Select
    End Sub

    ''' <summary>
    ''' Used to edit or view an existing item. The component is looked up again by the item's
    ''' component number so its current catalogue data and remarks are available.
    ''' </summary>
    Public Sub New(ByRef relRequisitionOrderItem As clsRORequisitionOrderItem, _
                   ByVal relVessel As clsVessel, _
                   ByVal relOpenMode As String)
        flagLoadingData = True

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        flagCanClose = False

        Me.flagOpenMode = relOpenMode

        Me.Vessel = relVessel

        Me.RORequisitionOrderItemEdited = relRequisitionOrderItem
        Me.Part = New clsMAComponent(Me.RORequisitionOrderItemEdited.ComponentNumber, Me.Vessel.DatabaseConnectionString, False, Me.Vessel.VesselsConnectionString, _
                                     Me.Vessel.VesselStatus.DBLanguage, True, True)

        Select Case Vessel.VesselStatus.DBLanguage
            Case Is = "Polish"
                Me.SpellCheckerPOL.Culture = New Globalization.CultureInfo("pl-PL")
            Case Is = "English"
                Me.SpellCheckerPOL.Culture = New Globalization.CultureInfo("en-US")
        End Select

    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Repaints the main form whenever this dialog loses focus.
    ''' </summary>
    Private Sub dlgROItemPARTNewEdit_Deactivate(ByVal sender As Object, _
                                                ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Code the Form Deactivate event
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Stores the window size for the next GetFormSize call in Load. It then tells ManageFrame that
    ''' this "ROIPDLG" frame, opened in the current mode, is closed.
    ''' </summary>
    Private Sub dlgROItemPARTNewEdit_FormClosed(ByVal sender As Object, _
                                                ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
        Call frmZALVINIA.ZALVINIA.ManageFrame("Close", "ROIPDLG", 1, flagOpenMode)
    End Sub

    Private Sub dlgROItemPARTNewEdit_FormClosing(ByVal sender As Object, _
                                                 ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is never cancelled. When flagCanClose is False it is just set, so Cancel closes
        ' silently. When it is already True, after OK, the SplashUpdated dialog is shown modally
        ' first.
        If Not flagCanClose Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' Adjusts fonts for the screen DPI, restores the saved size, fills the units list and the
    ''' fields, and then applies the mode's editing rules. flagLoadingData is cleared last so that
    ''' parsing runs only inside this call.
    ''' </summary>
    Private Sub dlgROItemPARTNewEdit_Load(ByVal sender As Object, _
                                          ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myGraphic As Graphics
        myGraphic = Me.CreateGraphics

        ' At 96 DPI the fonts keep their designer sizes and only the quantity becomes bold.
        If myGraphic.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            Me.spinQuantity.Font = New Drawing.Font(Me.spinQuantity.Font.FontFamily, Me.spinQuantity.Font.Size, FontStyle.Bold)
        Else
            ' Each font size is scaled by 100 / DpiX. For example, a 9 pt font at 120 DPI becomes
            ' 9 * 100 / 120 = 7.5 pt.
            Me.Font = New Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / myGraphic.DpiX)

            Me.lblHeader.Font = New Drawing.Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / myGraphic.DpiX, FontStyle.Bold)
            Me.cbtEditPart.Font = New Drawing.Font(Me.cbtEditPart.Font.FontFamily, Me.cbtEditPart.Font.Size * 100 / myGraphic.DpiX)
            Me.cbtOK.Font = New Drawing.Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / myGraphic.DpiX)
            Me.cbtCancel.Font = New Drawing.Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / myGraphic.DpiX)

            Me.txtlblComponentNumber.Font = New Drawing.Font(Me.txtlblComponentNumber.Font.FontFamily, Me.txtlblComponentNumber.Font.Size * 100 / myGraphic.DpiX)
            Me.txtlblCodeNumber.Font = New Drawing.Font(Me.txtlblCodeNumber.Font.FontFamily, Me.txtlblCodeNumber.Font.Size * 100 / myGraphic.DpiX)
            Me.txtlblOwnerNumber.Font = New Drawing.Font(Me.txtlblOwnerNumber.Font.FontFamily, Me.txtlblOwnerNumber.Font.Size * 100 / myGraphic.DpiX)
            Me.memoComponentTitleUni.Font = New Drawing.Font(Me.memoComponentTitleUni.Font.FontFamily, Me.memoComponentTitleUni.Font.Size * 100 / myGraphic.DpiX)
            Me.spinQuantity.Font = New Drawing.Font(Me.spinQuantity.Font.FontFamily, Me.spinQuantity.Font.Size * 100 / myGraphic.DpiX, FontStyle.Bold)
            Me.chkEnclosePartDetails.Font = New Drawing.Font(Me.chkEnclosePartDetails.Font.FontFamily, Me.chkEnclosePartDetails.Font.Size * 100 / myGraphic.DpiX)
            Me.chkEncloseCatalogueNumber.Font = New Drawing.Font(Me.chkEncloseCatalogueNumber.Font.FontFamily, Me.chkEncloseCatalogueNumber.Font.Size * 100 / myGraphic.DpiX)
            Me.chkEncloseCatalogueDetails.Font = New Drawing.Font(Me.chkEncloseCatalogueDetails.Font.FontFamily, Me.chkEncloseCatalogueDetails.Font.Size * 100 / myGraphic.DpiX)
            Me.txtlblCatalogueNumber.Font = New Drawing.Font(Me.txtlblCatalogueNumber.Font.FontFamily, Me.txtlblCatalogueNumber.Font.Size * 100 / myGraphic.DpiX)
            Me.cmbPartUnits.Font = New Drawing.Font(Me.cmbPartUnits.Font.FontFamily, Me.cmbPartUnits.Font.Size * 100 / myGraphic.DpiX)
            Me.LabelControl1.Font = New Drawing.Font(Me.LabelControl1.Font.FontFamily, Me.LabelControl1.Font.Size * 100 / myGraphic.DpiX)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If


        ' The Graphics object was created only to read the DPI, so it is released before the data
        ' is loaded.
        myGraphic.Dispose()

        Call GetFormSize(Me, True)
        Call procRefreshCmbUnits()

        Call procRefreshDataItem()
        Call procSetUpButtons()
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Offers the component's unit title and its English unit title as the two combo choices. If
    ''' the component has no unit, the first Add throws, the exception is swallowed and the list
    ''' stays empty.
    ''' </summary>
    Private Sub procRefreshCmbUnits()
        'Set combobox edittor
        Me.cmbPartUnits.Properties.Items.Clear()
        Try
            Me.cmbPartUnits.Properties.Items.Add(Me.Part.Unit.UnitTitle)
            Me.cmbPartUnits.Properties.Items.Add(Me.Part.Unit.UnitTitleEng)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' In "New" mode the fields come from the component, with quantity 1 and empty remarks. In
    ''' every other mode they come from the stored item, so the saved title, unit, quantity and
    ''' remarks are shown.
    ''' </summary>
    Private Sub procRefreshDataItem()
        If Me.flagOpenMode = "New" Then
            With Me.Part
                Me.txtlblComponentNumber.Text = .ComponentNumber
                Me.txtlblCodeNumber.Text = .CodeNumber
                Me.txtlblOwnerNumber.Text = .OwnerCodeNumber
                Select Case Me.flagLanguage
                    Case "Polish"
                        Me.memoComponentTitleUni.Text = .ComponentTitleUni
                    Case "English"
                        Me.memoComponentTitleUni.Text = .ComponentTitleEng
                End Select

                Me.spinQuantity.EditValue = 1
                If .Unit IsNot Nothing Then
                    Select Case Me.flagLanguage
                        Case "Polish"
                            Me.cmbPartUnits.Text = .Unit.UnitTitle
                        Case "English"
                            Me.cmbPartUnits.Text = .Unit.UnitTitleEng
                    End Select
                End If

                Me.txtlblCatalogueNumber.Text = .CatalogNumber
                Me.richRemarks.Text = ""
            End With
        Else
            ' Only the catalogue number is read from the component here, because the item's stored
            ' catalogue number is not displayed.
            With Me.RORequisitionOrderItemEdited
                Me.txtlblComponentNumber.Text = .ComponentNumber
                Me.txtlblCodeNumber.Text = .CodeNumber
                Me.txtlblOwnerNumber.Text = .OwnerNumber

                Me.memoComponentTitleUni.Text = .ComponentTitle

                Me.spinQuantity.EditValue = .QuantityOrdered

                Me.cmbPartUnits.Text = .UnitTitle

                Me.txtlblCatalogueNumber.Text = Me.Part.CatalogNumber
                Me.richRemarks.Text = .Remarks
            End With
        End If
    End Sub
    ''' <summary>
    ''' "View" makes every editor read-only and ticks the checkboxes from the saved remarks. The
    ''' other modes allow editing and enable each catalogue checkbox only when the component has
    ''' that catalogue value. The checkbox handlers call this again after reloading the component,
    ''' so the enabled state follows edits made to the component.
    ''' </summary>
    Private Sub procSetUpButtons()
        If Me.flagOpenMode = "View" Then
            Me.spinQuantity.Properties.ReadOnly = True
            Me.chkEnclosePartDetails.Properties.ReadOnly = True
            Me.chkEncloseCatalogueNumber.Properties.ReadOnly = True
            Me.chkEncloseCatalogueDetails.Properties.ReadOnly = True
            Me.cbtEditPart.Enabled = False
            Me.richRemarks.ReadOnly = True
            Me.cmbPartUnits.Properties.ReadOnly = True
            Call procParseDetailsFromRemarks()
        Else
            Me.spinQuantity.Properties.ReadOnly = False
            Me.chkEnclosePartDetails.Properties.ReadOnly = False
            If Me.Part.CatalogNumber <> "" Then
                Me.chkEncloseCatalogueNumber.Enabled = True
            Else
                Me.chkEncloseCatalogueNumber.Enabled = False
            End If
            If Me.Part.CatalogPartDetails <> "" Then
                Me.chkEncloseCatalogueDetails.Enabled = True
            Else
                Me.chkEncloseCatalogueDetails.Enabled = False
            End If

            Me.cbtEditPart.Enabled = True
            ' After Load has finished this call does nothing, because procParseDetailsFromRemarks
            ' checks flagLoadingData.
            If Me.flagOpenMode = "Edit" Then Call procParseDetailsFromRemarks()

            Me.cmbPartUnits.Properties.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the whole remarks box from the ticked checkboxes, replacing any text typed there.
    ''' The component's remarks are stored as RTF, so a hidden RichTextBox turns them into plain
    ''' text first. A second, empty RichTextBox turns the assembled plain text back into RTF for
    ''' richRemarks.
    ''' </summary>
    Private Sub procParseDetailsToRemarks()
        Dim relText As String = ""
        Dim relCleanText As New RichTextBox
        Dim relEmpty As New RichTextBox

        If Me.chkEnclosePartDetails.Checked Then
            relCleanText.Rtf = Me.Part.Remarks
            relText = "Remarks: " + vbLf + relCleanText.Text
        End If
        If Me.chkEncloseCatalogueNumber.Checked Then
            ' When part details are not ticked, the text starts with a line feed. For example,
            ' with only the catalogue number "ABC" it becomes line feed, then "Catalogue no: ABC".
            relText = relText + vbLf + "Catalogue no: " + Me.Part.CatalogNumber
        End If
        If Me.chkEncloseCatalogueDetails.Checked Then
            relText = relText + vbLf + "Catalogue description: " + vbLf + Me.Part.CatalogPartDetails
        End If

        relEmpty.AppendText(relText)
        Me.richRemarks.RtfText = relEmpty.Rtf
        relCleanText.Dispose()
        relEmpty.Dispose()
    End Sub
    ''' <summary>
    ''' Ticks each checkbox whose section heading appears anywhere in the item's remarks. The match
    ''' is case-insensitive because of CompareMethod.Text, and InStr returns a non-zero position,
    ''' which counts as True, when found. Boxes are only ever ticked here, never cleared.
    ''' </summary>
    Private Sub procParseDetailsFromRemarks()
        If flagLoadingData Then
            Me.flagParsing = True

            ' Setting Checked raises CheckedChanged, but flagParsing makes the handlers skip the
            ' remarks rebuild. The saved remarks therefore survive the load.
            If InStr(Me.RORequisitionOrderItemEdited.Remarks, "Remarks: ", CompareMethod.Text) Then Me.chkEnclosePartDetails.Checked = True
            If InStr(Me.RORequisitionOrderItemEdited.Remarks, "Catalogue no: ", CompareMethod.Text) Then Me.chkEncloseCatalogueNumber.Checked = True
            If InStr(Me.RORequisitionOrderItemEdited.Remarks, "Catalogue description: ", CompareMethod.Text) Then Me.chkEncloseCatalogueDetails.Checked = True

            Me.flagParsing = False
        End If
    End Sub
#End Region

#Region "Component edit"
    ''' <summary>
    ''' Opens the component editor in the vessel's open components manager, found by its window
    ''' caption. The first form with that caption is used, and nothing happens if none is open.
    ''' </summary>
    Private Sub cbtEditPart_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles cbtEditPart.Click
        Dim y As Integer
        For y = 0 To Application.OpenForms.Count - 1
            If Application.OpenForms(y).Text = Me.Vessel.VesselName + " - components manager" Then
                CType(Application.OpenForms(y), frmComponentsManager).EditComponentProc()
                Exit For
            End If
        Next y
        ' Unticking the boxes raises CheckedChanged for each box that was ticked. Each one reloads
        ' the component and rebuilds the remarks, so after this point the remarks box is empty.
        Me.chkEnclosePartDetails.Checked = False
        Me.chkEncloseCatalogueNumber.Checked = False
        Me.chkEncloseCatalogueDetails.Checked = False
    End Sub
    ''' <summary>
    ''' Reloads the component first so the remarks are built from its current database values. The
    ''' catalogue checkboxes are then re-enabled before the remarks are rebuilt. The two handlers
    ''' below follow the same steps.
    ''' </summary>
    Private Sub chkEnclosePartDetails_CheckedChanged(ByVal sender As System.Object, _
                                                     ByVal e As System.EventArgs) Handles chkEnclosePartDetails.CheckedChanged
        If Not flagParsing Then
            Me.Part.LoadByNumber(Me.Part.ComponentNumber)
            Call procSetUpButtons()
            Call procParseDetailsToRemarks()
        End If
    End Sub

    Private Sub chkEncloseCatalogueNumber_CheckedChanged(ByVal sender As System.Object, _
                                                         ByVal e As System.EventArgs) Handles chkEncloseCatalogueNumber.CheckedChanged
        If Not flagParsing Then
            Me.Part.LoadByNumber(Me.Part.ComponentNumber)
            Call procSetUpButtons()
            Call procParseDetailsToRemarks()
        End If
    End Sub

    Private Sub chkEncloseCatalogueDetails_CheckedChanged(ByVal sender As System.Object, _
                                                          ByVal e As System.EventArgs) Handles chkEncloseCatalogueDetails.CheckedChanged
        If Not flagParsing Then
            Me.Part.LoadByNumber(Me.Part.ComponentNumber)
            Call procSetUpButtons()
            Call procParseDetailsToRemarks()
        End If
    End Sub

#End Region

#Region "Help"
    ''' <summary>
    ''' Shows this dialog's help page, in the chosen help language, either in the application's help
    ''' viewer or in an external browser.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim frmHelpFORM As frmHelp
        ' Only the settings "Help viewer" and "Web browser", the locations "On-line" and "Local
        ' server", and the languages "English" and "Polish" are handled. Any other value does
        ' nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case Is = "Help viewer"
                ' ManageFrame returns False when no further help window may be opened. In that
                ' case only a message is shown.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    frmHelpFORM = New frmHelp

                    frmHelpFORM.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                    frmHelpFORM.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case Is = "On-line"
                            ' The help viewer is switched to the local server when the internet
                            ' connection test fails.
                            If Not frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                frmHelpFORM.HelpFilesLocation = "Local server"
                            Else
                                frmHelpFORM.HelpFilesLocation = "On-line"
                            End If


                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case Is = "English"
                                    frmHelpFORM.HelpFile = "10300_RequisitionOrderReceive.html"
                                Case Is = "Polish"
                                    frmHelpFORM.HelpFile = "10300_RequisitionOrderReceivePOL.html"
                            End Select

                        Case Is = "Local server"
                            frmHelpFORM.HelpFilesLocation = "Local server"

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case Is = "English"
                                    frmHelpFORM.HelpFile = "10300_RequisitionOrderReceive.html"
                                Case Is = "Polish"
                                    frmHelpFORM.HelpFile = "10300_RequisitionOrderReceivePOL.html"
                            End Select
                    End Select
                    frmHelpFORM.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' The browser branch opens the page address directly and does not test the connection.
            Case Is = "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case Is = "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case Is = "English"
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/10300_RequisitionOrderReceive.html")
                            Case Is = "Polish"
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/10300_RequisitionOrderReceivePOL.html")
                        End Select
                    Case Is = "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case Is = "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "10300_RequisitionOrderReceive.html")
                            Case Is = "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "10300_RequisitionOrderReceivePOL.html")
                        End Select
                End Select
        End Select
    End Sub
#End Region

    Private Sub cbtCancel_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' In "View" mode the item is left unchanged and the form just closes. Otherwise the item is
    ''' filled from the form and the component, then added in "New" mode or saved in "Edit" mode. On
    ''' success the owner dialog selects the item's row and the form closes; on failure a message is
    ''' shown and the form stays open.
    ''' </summary>
    Private Sub cbtOK_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles cbtOK.Click
        If Me.flagOpenMode <> "View" Then
            With Me.RORequisitionOrderItemEdited
                ' The number, code, owner code, catalogue number and title come from the
                ' component, not from the form's fields. This means they reflect any reload done
                ' by the checkbox handlers.
                .CatalogNumber = Me.Part.CatalogNumber
                .CodeNumber = Me.Part.CodeNumber
                .ComponentNumber = Me.Part.ComponentNumber
                Select Case Me.flagLanguage
                    Case "Polish"
                        .ComponentTitle = Me.Part.ComponentTitleUni
                    Case "English"
                        .ComponentTitle = Me.Part.ComponentTitleEng
                End Select

                .OrderingReason = ""
                .OwnerNumber = Me.Part.OwnerCodeNumber
                .UnitTitle = Me.cmbPartUnits.Text
                ' Ordered and expected quantities both start as the spin value converted with
                ' CInt.
                .QuantityOrdered = CInt(Me.spinQuantity.EditValue)
                .QuantityExpected = CInt(Me.spinQuantity.EditValue)
                ' Only the plain text of the remarks is stored, so the RTF formatting is dropped.
                ' procParseDetailsFromRemarks can still find the section headings in this text
                ' later.
                .Remarks = Me.richRemarks.Text
                .SetOrderItemStatus("")
            End With

            Select Case Me.flagOpenMode
                Case "New"
                    ' Both the order header and the refresh and selection calls come from the
                    ' Owner, so the dialog must be shown with a dlgRequisitionOrderNewEdit as its
                    ' owner.
                    With CType(Me.Owner, dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited
                        If .CanAddOrderItem(Me.RORequisitionOrderItemEdited) Then
                            ' OrderItem returns 1 on success. The item's ItemStamp is then used to
                            ' select the new row in the owner's list.
                            If .OrderItem(Me.RORequisitionOrderItemEdited) = 1 Then
                                CType(Me.Owner, dlgRequisitionOrderNewEdit).RequisitionOrderItemStampSelected = Me.RORequisitionOrderItemEdited.ItemStamp
                                CType(Me.Owner, dlgRequisitionOrderNewEdit).RefreshRequisitionOrderItemsData()
                                CType(Me.Owner, dlgRequisitionOrderNewEdit).RemoteSelectRequisitionOrderItem(Me.RORequisitionOrderItemEdited.ItemStamp)
                                ' Setting flagCanClose before Close makes FormClosing show the
                                ' SplashUpdated dialog.
                                Me.flagCanClose = True
                                Me.Close()
                            Else
                                DevExpress.XtraEditors.XtraMessageBox.Show("Can't add position.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Else

                            DevExpress.XtraEditors.XtraMessageBox.Show("Can't add. Position already in requisition order.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End With

                Case "Edit"
                    ' UpdateEdit returns 1 when the item is saved. Any other result keeps the
                    ' dialog open so the user can retry.
                    If Me.RORequisitionOrderItemEdited.UpdateEdit(False, "") = 1 Then
                        With CType(Me.Owner, dlgRequisitionOrderNewEdit)
                            .RequisitionOrderItemStampSelected = Me.RORequisitionOrderItemEdited.ItemStamp
                            .RefreshRequisitionOrderItemsData()
                            .RemoteSelectRequisitionOrderItem(Me.RORequisitionOrderItemEdited.ItemStamp)
                        End With

                        Me.flagCanClose = True
                        Me.Close()
                    Else
                        DevExpress.XtraEditors.XtraMessageBox.Show("Can't update position.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
            End Select
        Else
            ' Closing from "View" also sets flagCanClose, so the SplashUpdated dialog appears here
            ' too.
            Me.flagCanClose = True
            Me.Close()
        End If

    End Sub
End Class
