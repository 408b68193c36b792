' Lets the user add a part either to a new requisition order or to one already being edited for
' the same vessel. On load it scales fonts for non-96 DPI screens, restores the saved size and
' preselects the vessel's database language. It then scans the vessel's components manager window
' and the edit dialogs it owns, directly or through a requisition orders manager, for a matching
' order. The result of that scan enables or disables the "opened order" option. OK hands the work
' to the components manager's AddToNewRequisitionOrder or AddToOpenedRequisitionOrder, and closing
' reports the dialog to ManageFrame under "ROSDLG" plus the vessel's ItemStamp.
Imports System.ComponentModel
Imports DevExpress.XtraEditors

Public Class dlgRequisitionOrderSelect

    ''' <summary>
    ''' Public flag set to True by both OK paths just before they close the dialog; FormClosing also
    ''' sets it on the first close.
    ''' </summary>
    Public flagCanClose As New Boolean
    ''' <summary>
    ''' Result of the most recent procGetDataOpenRequisitionOrder scan. procSetUpButtons and the OK
    ''' handler read it, so the scan must run before either of them.
    ''' </summary>
    Private tempFoundOpenRequisitionOrder As New Boolean
    ''' <summary>
    ''' Only its first two characters are used, e.g. "AB123" is compared as "AB". Substring(0, 2)
    ''' throws ArgumentOutOfRangeException if the string is shorter than two characters.
    ''' </summary>
    Private flagPartNumber As String = ""
    ''' <summary>
    ''' Supplies the vessel name used to find the components manager by window title, the default
    ''' language, and the ItemStamp used in the ManageFrame key.
    ''' </summary>
    Private Vessel As clsVessel

    Sub New(relVessel As clsVessel, PartNumber As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False
        flagPartNumber = PartNumber

        Me.Vessel = relVessel

    End Sub

    ''' <summary>
    ''' Refreshes frmZALVINIA whenever this dialog loses focus.
    ''' </summary>
    Private Sub dlgRequisitionOrderSelect_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub dlgRequisitionOrderSelect_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Saves the size before deregistering, so the next GetFormSize on load can restore it.
        SaveFormSize(Me, Nothing)
        ' The key must match the "ROSDLG" & ItemStamp key under which the dialog was registered,
        ' or the slot stays counted as open.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "ROSDLG" & Vessel.ItemStamp, 1, "New")
    End Sub

    Private Sub dlgRequisitionOrderSelect_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Cancel is False in both branches, so a close always goes ahead; the first branch only
        ' sets flagCanClose on the way.
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgRequisitionOrderSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim g As Graphics = CreateGraphics()
        ' At 96 DPI the designer fonts are kept. Otherwise each size becomes size * 100 / DpiX,
        ' e.g. a 9 pt font at 120 DPI becomes 7.5 pt. Every listed control gets a new Font object
        ' because Font instances are immutable.
        If g.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Font = New Font(Font.FontFamily, Font.Size * 100 / g.DpiX) 'rozmiar czcionki formularza

            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / g.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / g.DpiX)
            rbtgroupROFilter.Font = New Font(rbtgroupROFilter.Font.FontFamily, rbtgroupROFilter.Font.Size * 100 / g.DpiX)
            cmbRequisitionOrderLanguage.Font = New Font(cmbRequisitionOrderLanguage.Font.FontFamily, cmbRequisitionOrderLanguage.Font.Size * 100 / g.DpiX)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If

        ' The Graphics object came from CreateGraphics and is only needed for DpiX, so it is
        ' released here.
        g.Dispose()

        ' Restores the saved size after the border style is fixed.
        GetFormSize(Me, True)

        ' Any other DBLanguage value leaves the combo at its designer text. A matching open order
        ' found by the scan below overwrites this choice.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                cmbRequisitionOrderLanguage.Text = "Polish"
            Case "English"
                cmbRequisitionOrderLanguage.Text = "English"
        End Select

        ' Must run before procSetUpButtons, which reads the flag this scan sets.
        procGetDataOpenRequisitionOrder()

        procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Walks Application.OpenForms for the vessel's components manager, matched by its title text.
    ''' It checks each dlgRequisitionOrderNewEdit that the manager owns directly, and each one owned
    ''' by a frmRequisitionOrdersManager that the manager owns. A dialog matches when its order is
    ''' not "Consumables", its ComponentTree shares the part number's first two characters, its
    ''' status is "Active", it is "Not sent" and it is not new. On a match it shows the order's
    ''' number and title and copies the order's language into the combo.
    ''' </summary>
    Private Sub procGetDataOpenRequisitionOrder()

        ' Reset first so a rerun from the OK handler cannot keep a stale True from an earlier
        ' scan.
        tempFoundOpenRequisitionOrder = False


        For i = 0 To Application.OpenForms.Count - 1
            If Application.OpenForms.Item(i).Text = Vessel.VesselName & " - components manager" Then
                For ii = 0 To CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.Count - 1
                    If CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii).Name = "dlgRequisitionOrderNewEdit" Then
                        ' The VB And here is not short-circuit, so Substring runs even for
                        ' "Consumables" orders and throws when ComponentTree is shorter than two
                        ' characters.
                        If CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.ComponentNumber <> "Consumables" And CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.ComponentTree.Substring(0, 2) = flagPartNumber.Substring(0, 2) Then
                            If CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.OrderStatus = "Active" And CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.SendingStatus = "Not sent" And Not CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.IsNew Then
                                tempFoundOpenRequisitionOrder = True
                                lblRequisitionOrderNumberTitle.Text = CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.RequisitionOrderNumber & " " & CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.RequisitionOrderTitle
                                cmbRequisitionOrderLanguage.Text = CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.Language
                                ' Leaves only the loop over owned forms. The outer loop over open
                                ' forms keeps running, so a later matching window would overwrite
                                ' the label and language.
                                Exit For
                            End If
                        End If
                    Else
                        ' Edit dialogs opened from the requisition orders manager are owned by
                        ' that manager, not by the components manager, so one more level is
                        ' searched.
                        If CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii).Name = "frmRequisitionOrdersManager" Then
                            For iii = 0 To CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), frmRequisitionOrdersManager).OwnedForms.Count - 1
                                If CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), frmRequisitionOrdersManager).OwnedForms.ElementAt(iii).Name = "dlgRequisitionOrderNewEdit" Then
                                    If CType(CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), frmRequisitionOrdersManager).OwnedForms.ElementAt(iii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.ComponentNumber <> "Consumables" And CType(CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), frmRequisitionOrdersManager).OwnedForms.ElementAt(iii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.ComponentTree.Substring(0, 2) = flagPartNumber.Substring(0, 2) Then
                                        If CType(CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), frmRequisitionOrdersManager).OwnedForms.ElementAt(iii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.OrderStatus = "Active" And CType(CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), frmRequisitionOrdersManager).OwnedForms.ElementAt(iii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.SendingStatus = "Not sent" And Not CType(CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), frmRequisitionOrdersManager).OwnedForms.ElementAt(iii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.IsNew Then
                                            tempFoundOpenRequisitionOrder = True
                                            lblRequisitionOrderNumberTitle.Text = CType(CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), frmRequisitionOrdersManager).OwnedForms.ElementAt(iii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.RequisitionOrderNumber & " " & CType(CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), frmRequisitionOrdersManager).OwnedForms.ElementAt(iii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.RequisitionOrderTitle
                                            cmbRequisitionOrderLanguage.Text = CType(CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), frmRequisitionOrdersManager).OwnedForms.ElementAt(iii), dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.Language
                                            ' Leaves only the loop over the orders manager's owned
                                            ' forms; the scan of the remaining components manager
                                            ' owned forms continues.
                                            Exit For
                                        End If
                                    End If
                                End If
                            Next
                        End If

                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Item 1 of the radio group is the "add to opened order" choice. When a matching order exists,
    ''' that choice is selected and the language combo is locked, because the order already carries
    ''' its own language. Otherwise item 1 is disabled and the selection stays at the designer
    ''' default.
    ''' </summary>
    Private Sub procSetUpButtons()

        If tempFoundOpenRequisitionOrder = True Then
            rbtgroupROFilter.Properties.Items.Item(1).Enabled = True
            rbtgroupROFilter.SelectedIndex = 1
            cmbRequisitionOrderLanguage.Enabled = False
        Else
            rbtgroupROFilter.Properties.Items.Item(1).Enabled = False
            cmbRequisitionOrderLanguage.Enabled = True
        End If


    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

        ' "Help viewer" opens the in-app frmHelp. "Web browser" hands the page to the system's
        ' default handler via Process.Start. Any other setting does nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"

                ' ManageFrame "Open" returns False when no further help window may be opened,
                ' which leads to the message below.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim frmHLP As New frmHelp
                    frmHLP.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHLP.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' An "On-line" setting falls back to the local server when the
                            ' connection test fails.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                frmHLP.HelpFilesLocation = "Local server"
                            Else
                                frmHLP.HelpFilesLocation = "On-line"
                            End If

                            ' A HelpLanguage other than English or Polish leaves HelpFile unset on
                            ' the viewer.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHLP.HelpFile = "10000_RequisitionOrders.html"
                                Case "Polish"
                                    frmHLP.HelpFile = "10000_RequisitionOrdersPOL.html"
                            End Select


                        Case "Local server"
                            frmHLP.HelpFilesLocation = "Local server"

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHLP.HelpFile = "10000_RequisitionOrders.html"
                                Case "Polish"
                                    frmHLP.HelpFile = "10000_RequisitionOrdersPOL.html"
                            End Select

                    End Select

                    frmHLP.Show()

                Else

                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/10000_RequisitionOrders.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/10000_RequisitionOrdersPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "10000_RequisitionOrders.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "10000_RequisitionOrdersPOL.html")
                        End Select
                End Select
        End Select
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        ' Index 0 creates a new order. This path is refused if any requisition order edit dialog
        ' is open under the vessel's components manager, whatever order that dialog holds.
        If rbtgroupROFilter.SelectedIndex = 0 Then

            Dim FoundOpendForm As New Boolean

            FoundOpendForm = False
            For i = 0 To Application.OpenForms.Count - 1
                If Application.OpenForms.Item(i).Text = Vessel.VesselName & " - components manager" Then
                    For ii = 0 To CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.Count - 1
                        If CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii).Name = "dlgRequisitionOrderNewEdit" Then
                            FoundOpendForm = True
                        Else
                            If CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii).Name = "frmRequisitionOrdersManager" Then
                                For iii = 0 To CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), frmRequisitionOrdersManager).OwnedForms.Count - 1
                                    If CType(CType(Application.OpenForms.Item(i), frmComponentsManager).OwnedForms.ElementAt(ii), frmRequisitionOrdersManager).OwnedForms.ElementAt(iii).Name = "dlgRequisitionOrderNewEdit" Then
                                        FoundOpendForm = True
                                    End If
                                Next
                            End If
                        End If
                    Next
                End If
            Next

            If FoundOpendForm = True Then
                XtraMessageBox.Show("Another requisition order already opened.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Only the first matching components manager receives the call, with the language
                ' chosen in the combo.
                For i = 0 To Application.OpenForms.Count - 1
                    If Application.OpenForms.Item(i).Text = Vessel.VesselName & " - components manager" Then
                        CType(Application.OpenForms.Item(i), frmComponentsManager).AddToNewRequisitionOrder(cmbRequisitionOrderLanguage.Text)
                        Exit For
                    End If
                Next
                flagCanClose = True
                Me.Close()
            End If
        Else
            ' Rescans rather than trusting the load-time result, because edit dialogs may have
            ' been opened, closed or changed while this dialog was shown.
            procGetDataOpenRequisitionOrder()

            If tempFoundOpenRequisitionOrder = True Then
                For i = 0 To Application.OpenForms.Count - 1
                    If Application.OpenForms.Item(i).Text = Vessel.VesselName & " - components manager" Then
                        ' Unlike the new-order call, this passes no language; the opened order
                        ' already has one.
                        CType(Application.OpenForms.Item(i), frmComponentsManager).AddToOpenedRequisitionOrder()
                        Exit For
                    End If
                Next
                flagCanClose = True
                Me.Close()
            Else
                XtraMessageBox.Show("Requisition order for component not opened.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If

    End Sub

    ''' <summary>
    ''' The language is editable only for a new order (index 0). This mirrors the locking done in
    ''' procSetUpButtons.
    ''' </summary>
    Private Sub rbtgroupROFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupROFilter.SelectedIndexChanged
        Select Case rbtgroupROFilter.SelectedIndex
            Case 0
                cmbRequisitionOrderLanguage.Enabled = True
            Case 1
                cmbRequisitionOrderLanguage.Enabled = False
        End Select
    End Sub
End Class
