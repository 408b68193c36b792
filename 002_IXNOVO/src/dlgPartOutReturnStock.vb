' Records one stock movement for a single component of a vessel: units are either taken out of
' stock or returned to it. Each movement is written as a log transaction and as a change to the
' component's stored stock count. The constructor only stores the component, vessel and mode. Load
' scales fonts, fills the fields from the component through procGetDataPart, then sets limits
' through procSetUpButtons; flagLoadingData keeps the operation-type handler quiet until that is
' done. In cbtOK_Click, the chosen operation type in flagOperationType picks the log flags and
' whether stock goes down or up. On success the open components manager for the same vessel is
' refreshed and the dialog closes; on failure it stays open so OK can be pressed again.
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Xml.Serialization
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

Public Class dlgPartOutReturnStock
    'variables
    Public flagCanClose As Boolean = False
    Public flagLoadingData As Boolean = False
    ''' <summary>
    ''' procGetDataPart and procSetUpButtons compare this to these exact strings; any other value
    ''' fills no operation types and sets no header or quantity limits.
    ''' </summary>
    Public flagDialogMode As String    'OutOfStock, ReturnToStock
    ''' <summary>
    ''' Taken from the combo's text, and cbtOK_Click matches these exact strings, so a value outside
    ''' them makes OK do nothing at all.
    ''' </summary>
    Public flagOperationType As String    'Out of stock, Out of stock - inventarisation, Return to stock - inventarisation, Return to stock - transfer
    Private Part As clsMAComponent
    Private Vessel As clsVessel
    ' The log entry of this dialog's operation, kept across presses of OK so that a retry after a
    ' failure writes the same entry again rather than a second one.
    Private Transaction As clsMALogTransactionItem

    ''' <summary>
    ''' Only stores the part, vessel and mode; the controls are filled later in Load, which is why
    ''' flagLoadingData is raised here and lowered only at the end of Load.
    ''' </summary>
    Public Sub New(ByRef relPart As clsMAComponent, ByVal relVessel As clsVessel, ByVal relDialogMode As String)
        flagLoadingData = True

        'initiate components
        InitializeComponent()

        ' An empty string clears any error marker shown beside the date.
        provErrEntry.SetError(dtpOperationDate, "")
        flagCanClose = False

        flagDialogMode = relDialogMode

        'add part entries
        Part = relPart
        Vessel = relVessel

        ' Both Polish and English set the culture of the same spell checker; any other DBLanguage
        ' leaves its culture as the designer set it.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                Dim myLang As New CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = myLang
            Case "English"
                Dim myLang As New CultureInfo("en-US")
                SpellCheckerPOL.Culture = myLang
        End Select
    End Sub

    ''' <summary>
    ''' Makes the main form redraw whenever this dialog loses focus.
    ''' </summary>
    Private Sub dlgPartOutReturnStock_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate
        frmZALVINIA.Refresh()

    End Sub

    ''' <summary>
    ''' Saves the size so GetFormSize in Load can restore it next time, then closes the frame entry
    ''' keyed by "STOCDLG" plus the vessel's ItemStamp.
    ''' </summary>
    Private Sub dlgPartOutReturnStock_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        modCom.SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "STOCDLG" + Vessel.ItemStamp, 1, "New")
    End Sub

    ''' <summary>
    ''' With flagCanClose False (Cancel or the close box), the flag is flipped and the form closes
    ''' without the splash. After a successful OK the flag is already True, so SplashUpdated is
    ''' shown modally first. In neither case is the close cancelled.
    ''' </summary>
    Private Sub dlgPartOutReturnStock_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
            Exit Sub
        End If
        SplashUpdated.ShowDialog(Me)
        e.Cancel = False
    End Sub

    Private Sub dlgPartOutReturnStock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' At 96 DPI the fonts are kept and only the quantity is made bold. At any other DPI each
        ' listed control's font is rescaled by 100 / DpiX: a 10-point font at 120 DPI becomes 10 *
        ' 100 / 120 ≈ 8.33 points.
        Dim g As Graphics = CreateGraphics()
        If g.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            spinQuantity.Font = New Font(spinQuantity.Font.FontFamily, spinQuantity.Font.Size, FontStyle.Bold)
        Else
            Me.Font = New Font(Me.Font.FontFamily, (Me.Font.Size * 100) / g.DpiX)
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, (lblHeader.Font.Size * 100) / g.DpiX, FontStyle.Bold)

            cbtOK.Font = New Font(cbtOK.Font.FontFamily, (cbtOK.Font.Size * 100) / g.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, (cbtCancel.Font.Size * 100) / g.DpiX)

            txtlblComponentNumber.Font = New Font(txtlblComponentNumber.Font.FontFamily, (txtlblComponentNumber.Font.Size * 100) / g.DpiX)
            txtlblCatalogueNumber.Font = New Font(txtlblCatalogueNumber.Font.FontFamily, (txtlblCatalogueNumber.Font.Size * 100) / g.DpiX)
            txtlblCodeNumber.Font = New Font(txtlblCodeNumber.Font.FontFamily, (txtlblCodeNumber.Font.Size * 100) / g.DpiX)
            txtlblOwnerNumber.Font = New Font(txtlblOwnerNumber.Font.FontFamily, (txtlblOwnerNumber.Font.Size * 100) / g.DpiX)
            memoComponentTitleUni.Font = New Font(memoComponentTitleUni.Font.FontFamily, (memoComponentTitleUni.Font.Size * 100) / g.DpiX)

            dtpOperationDate.Font = New Font(dtpOperationDate.Font.FontFamily, (dtpOperationDate.Font.Size * 100) / g.DpiX)

            cmbOperationType.Font = New Font(cmbOperationType.Font.FontFamily, (cmbOperationType.Font.Size * 100) / g.DpiX)
            spinQuantity.Font = New Font(spinQuantity.Font.FontFamily, (spinQuantity.Font.Size * 100) / g.DpiX, FontStyle.Bold)
            txtlblUnit.Font = New Font(txtlblUnit.Font.FontFamily, (txtlblUnit.Font.Size * 100) / g.DpiX)
            memoRemarks.Font = New Font(memoRemarks.Font.FontFamily, (memoRemarks.Font.Size * 100) / g.DpiX)

            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If

        g.Dispose()

        ' Runs after the fonts are set, so the saved size is applied to the final layout.
        modCom.GetFormSize(Me, True)

        'add parts entries
        procGetDataPart()

        'set up buttons
        procSetUpButtons()

        ' Only from here on does a change of operation type reset the quantity and its limits;
        ' while True, the text set in procGetDataPart cannot trigger that.
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Sets both the combo text and flagOperationType to the same default, so procSetUpButtons,
    ''' which reads only the flag, applies limits that match what the user sees. Quantity starts at
    ''' 0 and the date at today.
    ''' </summary>
    Private Sub procGetDataPart()
        With Part
            txtlblComponentNumber.Text = .ComponentNumber
            txtlblCodeNumber.Text = .CodeNumber
            txtlblOwnerNumber.Text = .OwnerCodeNumber
            memoComponentTitleUni.Text = .ComponentTitleUni

            dtpOperationDate.DateTime = Date.Today
            Select Case flagDialogMode
                Case "OutOfStock"
                    cmbOperationType.Properties.Items.Clear()
                    cmbOperationType.Properties.Items.Add("Out of stock")
                    cmbOperationType.Text = "Out of stock"
                    flagOperationType = "Out of stock"
                Case "ReturnToStock"
                    cmbOperationType.Properties.Items.Clear()
                    cmbOperationType.Properties.Items.Add("Return to stock - inventarisation")
                    cmbOperationType.Properties.Items.Add("Return to stock - transfer")
                    ' Out-of-stock inventarisation is offered only when there is something to take
                    ' out; with InStock 0 the list holds just the two return types.
                    If .InStock > 0 Then
                        cmbOperationType.Properties.Items.Add("Out of stock - inventarisation")
                    End If

                    cmbOperationType.Text = "Return to stock - inventarisation"
                    flagOperationType = "Return to stock - inventarisation"
            End Select

            spinQuantity.EditValue = 0
            txtlblUnit.Text = .Unit.UnitTitle
            txtlblCatalogueNumber.Text = .CatalogNumber
            memoRemarks.Text = ""
        End With
    End Sub

    ''' <summary>
    ''' Works in two stages. The mode decides the header, the icons and whether the type can be
    ''' changed. The operation type then decides the quantity range. It runs again on every type
    ''' change.
    ''' </summary>
    Private Sub procSetUpButtons()
        Select Case flagDialogMode
            Case "OutOfStock"
                cmbOperationType.Properties.ReadOnly = True
                gboxOperationDetails.CaptionImage = imlIML.Images(3)
                picHeader.Image = imlHeader.Images(0)
                lblHeader.Text = "Out of stock operation"
            Case "ReturnToStock"
                cmbOperationType.Properties.ReadOnly = False
                gboxOperationDetails.CaptionImage = imlIML.Images(4)
                picHeader.Image = imlHeader.Images(1)
                lblHeader.Text = "Inventarisation stock operation"
        End Select
        Select Case flagOperationType
            Case "Out of stock"
                spinQuantity.Properties.MinValue = 0
                ' The upper bound is the stock count loaded with the part, e.g. InStock 7 allows 0
                ' to 7, so an out operation cannot be entered larger than the stock shown.
                spinQuantity.Properties.MaxValue = Part.InStock
            Case "Out of stock - inventarisation"
                spinQuantity.Properties.MinValue = 0
                spinQuantity.Properties.MaxValue = Part.InStock
            Case "Return to stock - inventarisation"
                spinQuantity.Properties.MinValue = 0
                ' Returns have no stock-based bound, only the fixed 999999 ceiling.
                spinQuantity.Properties.MaxValue = 999999

            Case "Return to stock - transfer"
                spinQuantity.Properties.MinValue = 0
                spinQuantity.Properties.MaxValue = 999999
        End Select
        ' Dates after today cannot be picked; earlier dates can, for back-dated entries.
        dtpOperationDate.Properties.MaxValue = Date.Today
    End Sub

    ''' <summary>
    ''' The quantity is reset to 0 before the new range is applied. Otherwise a value valid for one
    ''' type, such as 500 returned, would be carried into an out operation capped at the stock
    ''' count.
    ''' </summary>
    Private Sub cmbOperationType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOperationType.SelectedIndexChanged
        If flagLoadingData = True Then Exit Sub
        flagOperationType = cmbOperationType.Text
        spinQuantity.EditValue = 0
        procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Settings on frmZALVINIA.ZALVINIA choose between the in-app viewer and the system's default
    ''' handler, and between on-line and local files. HelpLanguage picks the English or Polish page;
    ''' any other language leaves HelpFile unset in the viewer and opens nothing in the browser.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                'to open the window once only
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim helpNew As New frmHelp()
                    helpNew.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    helpNew.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' Falls back to local files when the connection test fails; only the
                            ' viewer branch tests the connection, and the browser branch does not.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                helpNew.HelpFilesLocation = "Local server"
                            Else
                                helpNew.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    helpNew.HelpFile = "9195_OutReturnStockOperation.html"
                                Case "Polish"
                                    helpNew.HelpFile = "9195_OutReturnStockOperationPOL.html"
                            End Select
                        Case "Local server"
                            helpNew.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    helpNew.HelpFile = "9195_OutReturnStockOperation.html"
                                Case "Polish"
                                    helpNew.HelpFile = "9195_OutReturnStockOperationPOL.html"
                            End Select
                    End Select
                    helpNew.Show()
                    Exit Sub
                    'all instances of help are being used, its impossible to creat new one
                Else
                    ' Reached when ManageFrame refuses to open another help frame.
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                    Exit Sub
                End If
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9195_OutReturnStockOperation.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9195_OutReturnStockOperationPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The local directory and the file name are joined with no
                                ' separator, so HelpDirectoryLocal must already end with one.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9195_OutReturnStockOperation.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9195_OutReturnStockOperationPOL.html")
                        End Select
                End Select
        End Select
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        ' flagCanClose is still False here, so FormClosing skips the splash.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The four branches differ only in IsInventarisation, IsTransfer, the Operation code and the
    ''' sign of the stock change: "C" with a decrease for the two out types, and "D" with an
    ''' increase for the two return types. Each branch writes the log entry first, then reloads the
    ''' part and writes its new stock.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' Created on the first press and reused on later ones, so its key survives a failed
        ' attempt.
        If Transaction Is Nothing Then Transaction = New clsMALogTransactionItem(Vessel.DatabaseConnectionString)

        Select Case flagOperationType
            Case "Out of stock"
                'add operation log entry to db
                Dim output As Integer = 0
                With Transaction
                    .CodeNumber = Part.CodeNumber
                    .ComponentNumber = Part.ComponentNumber
                    .ComponentTitle = Part.ComponentTitleUni
                    ' Only the date part is kept; the time of day is dropped.
                    .DateTime = dtpOperationDate.DateTime.Date
                    .DelivererName = ""
                    .Invoice = ""
                    .IsInventarisation = False
                    .IsTransfer = False
                    .Operation = "C"
                    .OperationPlace = ""
                    .Quantity = spinQuantity.Value
                    .Remarks = memoRemarks.Text
                    .RequisitionOrder = ""
                    .Unit = Part.Unit.UnitTitle
                    ' output starts at 0, so after this line it holds UpdateNew's result
                    ' unchanged; only a final 1 lets the stock update below run.
                    output += .UpdateNew(False, "")
                    ' -1: an earlier press wrote this entry; it takes the values entered now.
                    If output = -1 Then output = .UpdateEdit(False, "")

                End With

                'decrease number in stock in db
                Part.LoadByNumber(Part.ComponentNumber)

                ' Part was just reloaded, so the decrement applies to the stored count at the
                ' moment of pressing, not the one loaded when the dialog opened: stored 5,
                ' quantity 2 gives 3. CInt rounds a fractional Value to a whole number, with
                ' halves going to the even one.
                With Part
                    .InStock -= CInt(spinQuantity.Value)
                End With

                ' Stock is written only when the log step gave exactly 1; UpdateEditInStock's
                ' result is added, so both succeeding gives 2.
                If output = 1 Then output += Part.UpdateEditInStock(Vessel.VesselStatus.DBSystem, True)

                ' The stock is changed only once the log entry is written, each adding its result
                ' to output, and only a total of 2 is taken as success. If either fails, the
                ' message is shown and the dialog stays open; OK again rewrites the same entry.
                If output = 2 Then
                    ' Looks for the first open form whose caption is the vessel name plus " -
                    ' components manager", refreshes its tree at its selected component and
                    ' reloads that component's details. If no such form is open, nothing is
                    ' refreshed and the dialog still closes.
                    For i = 0 To Application.OpenForms.Count - 1 Step 1
                        If Application.OpenForms(i).Text = Vessel.VesselName & " - components manager" Then
                            CType(Application.OpenForms(i), frmComponentsManager).RefreshComponentsTree(CType(Application.OpenForms(i), frmComponentsManager).SelectedComponentNumber, "Edit", False, False, False)
                            CType(Application.OpenForms(i), frmComponentsManager).GetDataComponentSingle(False)
                            Exit For
                        End If
                    Next
                    ' Setting the flag before Close makes FormClosing show SplashUpdated.
                    flagCanClose = True
                    Me.Close()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't make out of stock operation.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                End If
            ' Same steps as the plain out case but flagged as inventarisation; it is reachable
            ' only in ReturnToStock mode, and only when stock was above 0 as the dialog opened.
            Case "Out of stock - inventarisation"
                'add operation log entry to db
                Dim output As Integer = 0
                With Transaction
                    .CodeNumber = Part.CodeNumber
                    .ComponentNumber = Part.ComponentNumber
                    .ComponentTitle = Part.ComponentTitleUni
                    .DateTime = dtpOperationDate.DateTime.Date
                    .DelivererName = ""
                    .Invoice = ""
                    .IsInventarisation = True
                    .IsTransfer = False
                    .Operation = "C"
                    .OperationPlace = ""
                    .Quantity = spinQuantity.Value
                    .Remarks = memoRemarks.Text
                    .RequisitionOrder = ""
                    .Unit = Part.Unit.UnitTitle
                    output += .UpdateNew(False, "")
                    If output = -1 Then output = .UpdateEdit(False, "")
                End With

                'decrease number in stock in db
                Part.LoadByNumber(Part.ComponentNumber)

                With Part
                    ' The maximum was set from InStock when this type was chosen, while the
                    ' subtraction uses the freshly reloaded count.
                    .InStock -= CInt(spinQuantity.Value)
                End With

                If output = 1 Then output += Part.UpdateEditInStock(Vessel.VesselStatus.DBSystem, True)

                If output = 2 Then
                    For i = 0 To Application.OpenForms.Count - 1 Step 1
                        If Application.OpenForms(i).Text = Vessel.VesselName & " - components manager" Then
                            CType(Application.OpenForms(i), frmComponentsManager).RefreshComponentsTree(CType(Application.OpenForms(i), frmComponentsManager).SelectedComponentNumber, "Edit", False, False, False)
                            CType(Application.OpenForms(i), frmComponentsManager).GetDataComponentSingle(False)
                            Exit For
                        End If
                    Next
                    flagCanClose = True
                    Me.Close()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't make inventarisation out of stock operation.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                End If
            ' Return flagged as inventarisation: code "D", and the stored stock grows by the
            ' quantity.
            Case "Return to stock - inventarisation"
                'add operation log entry to db
                Dim output As Integer = 0
                With Transaction
                    .CodeNumber = Part.CodeNumber
                    .ComponentNumber = Part.ComponentNumber
                    .ComponentTitle = Part.ComponentTitleUni
                    .DateTime = dtpOperationDate.DateTime.Date
                    .DelivererName = ""
                    .Invoice = ""
                    .IsInventarisation = True
                    .IsTransfer = False
                    .Operation = "D"
                    .OperationPlace = ""
                    .Quantity = spinQuantity.Value
                    .Remarks = memoRemarks.Text
                    .RequisitionOrder = ""
                    .Unit = Part.Unit.UnitTitle
                    output += .UpdateNew(False, "")
                    If output = -1 Then output = .UpdateEdit(False, "")
                End With

                'increase number in stock in db
                Part.LoadByNumber(Part.ComponentNumber)

                With Part
                    ' E.g. stored 3, quantity 4 gives 7; a quantity of 0 still writes a log entry
                    ' and leaves the count unchanged.
                    .InStock += CInt(spinQuantity.Value)
                End With

                If output = 1 Then output += Part.UpdateEditInStock(Vessel.VesselStatus.DBSystem, True)

                If output = 2 Then
                    For i = 0 To Application.OpenForms.Count - 1 Step 1
                        If Application.OpenForms(i).Text = Vessel.VesselName & " - components manager" Then
                            CType(Application.OpenForms(i), frmComponentsManager).RefreshComponentsTree(CType(Application.OpenForms(i), frmComponentsManager).SelectedComponentNumber, "Edit", False, False, False)
                            CType(Application.OpenForms(i), frmComponentsManager).GetDataComponentSingle(False)
                            Exit For
                        End If
                    Next
                    flagCanClose = True
                    Me.Close()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't make inventarisation return to stock operation.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                End If
            ' Differs from the branch above only in marking the entry as a transfer and not as
            ' inventarisation.
            Case "Return to stock - transfer"
                'add operation log entry to db
                Dim output As Integer = 0
                With Transaction
                    .CodeNumber = Part.CodeNumber
                    .ComponentNumber = Part.ComponentNumber
                    .ComponentTitle = Part.ComponentTitleUni
                    .DateTime = dtpOperationDate.DateTime.Date
                    .DelivererName = ""
                    .Invoice = ""
                    .IsInventarisation = False
                    .IsTransfer = True
                    .Operation = "D"
                    .OperationPlace = ""
                    .Quantity = spinQuantity.Value
                    .Remarks = memoRemarks.Text
                    .RequisitionOrder = ""
                    .Unit = Part.Unit.UnitTitle
                    output += .UpdateNew(False, "")
                    If output = -1 Then output = .UpdateEdit(False, "")
                End With

                'increase number in stock in db
                Part.LoadByNumber(Part.ComponentNumber)

                With Part
                    .InStock += CInt(spinQuantity.Value)
                End With

                If output = 1 Then output += Part.UpdateEditInStock(Vessel.VesselStatus.DBSystem, True)

                If output = 2 Then
                    For i = 0 To Application.OpenForms.Count - 1 Step 1
                        If Application.OpenForms(i).Text = Vessel.VesselName & " - components manager" Then
                            CType(Application.OpenForms(i), frmComponentsManager).RefreshComponentsTree(CType(Application.OpenForms(i), frmComponentsManager).SelectedComponentNumber, "Edit", False, False, False)
                            CType(Application.OpenForms(i), frmComponentsManager).GetDataComponentSingle(False)
                            Exit For
                        End If
                    Next
                    flagCanClose = True
                    Me.Close()
                Else
                    ' Uses the same failure message as the inventarisation return branch.
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't make inventarisation return to stock operation.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                End If
        End Select
    End Sub

End Class
