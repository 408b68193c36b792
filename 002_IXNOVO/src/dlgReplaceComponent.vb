' Shows a confirmation dialog that resets a component and its sub-tree to a fresh "replaced" state
' in the vessel database, then refreshes an open components manager window. The constructor only
' stores the component number and vessel; no data is loaded until OK is confirmed. cbtOK_Click
' runs the whole replacement in a fixed sequence: reset the component, reset its non-part
' children, archive its log reports, restart its jobs, then apply the optional cancellations
' chosen by the three check boxes. flagCanClose is shared between the OK handler and the closing
' events to decide whether a splash dialog is shown on close.
Imports System.Windows.Forms
Imports System.Drawing

Imports DevExpress.XtraEditors

Public Class dlgReplaceComponent
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Tells FormClosing whether to show the SplashUpdated dialog; cbtOK_Click sets it to True just
    ''' before closing after a replacement.
    ''' </summary>
    Dim flagCanClose As Boolean = False
    ''' <summary>
    ''' Key used by every list and object loaded in cbtOK_Click; it is set only by the constructor.
    ''' </summary>
    Dim ReplacedComponentNumber As String
    Dim ReplacedComponent As clsMAComponent
    ''' <summary>
    ''' Loaded before any changes are made, so the same list drives both the reset of non-part
    ''' children and, when spare parts are cancelled, the deletion of part items.
    ''' </summary>
    Dim ReplacedComponentTree As clsMAComponentList
    ''' <summary>
    ''' Supplies the connection strings, database language, name and item stamp used for loading,
    ''' for the frame key and for finding the components manager by its caption.
    ''' </summary>
    Dim Vessel As clsVessel

    Public Sub New(ByVal nReplacedComponentNumber As String, ByVal nVessel As clsVessel)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False

        Vessel = nVessel
        ReplacedComponentNumber = nReplacedComponentNumber

    End Sub

    ''' <summary>
    ''' Saves the window size before releasing the frame slot registered under "RCODLG" plus the
    ''' vessel's item stamp. The ManageFrame result overwrites flagCanClose, but the form has
    ''' already closed by then.
    ''' </summary>
    Private Sub dlgReplaceComponent_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "RCODLG" & Vessel.ItemStamp, 1, "Edit")
    End Sub

    ''' <summary>
    ''' Neither branch cancels the close. The first close attempt after construction, such as from
    ''' Cancel, only flips the flag. A close that follows a completed replacement, where the flag is
    ''' already True, first shows SplashUpdated modally.
    ''' </summary>
    Private Sub dlgReplaceComponent_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Not flagCanClose Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If

    End Sub

    Private Sub dlgReplaceComponent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' At exactly 96 DPI only the border style changes. At any other DPI the form and the three
        ' named controls get fonts scaled by 100/DpiX. For example, at 120 DPI a 9 pt font becomes
        ' 9 * 100 / 120 = 7.5 pt.
        Dim ScreenDPIGraphics As Graphics = Me.CreateGraphics
        If ScreenDPIGraphics.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / ScreenDPIGraphics.DpiX)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / ScreenDPIGraphics.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / ScreenDPIGraphics.DpiX)
            Me.lblDescription.Font = New Font(Me.lblDescription.Font.FontFamily, Me.lblDescription.Font.Size * 100 / ScreenDPIGraphics.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics object comes from CreateGraphics and is released here once the DPI has been
        ' read.
        ScreenDPIGraphics.Dispose()

        ' Restores the stored form size after the font changes.
        GetFormSize(Me, True)

    End Sub

    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click

        Dim ReportItems As clsMALogReportItemList
        Dim Jobs As clsMAJobList

        ' Any answer other than Yes makes no database changes and leaves the dialog open.
        If DevExpress.XtraEditors.XtraMessageBox.Show("Replace component?", "Confirm replace of component.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ReplacedComponent = New clsMAComponent(ReplacedComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
            If Not chkCancelSP.Checked Then
                ' The two branches differ only in the last constructor argument, which follows the
                ' state of the spare-parts check box.
                ReplacedComponentTree = New clsMAComponentList(ReplacedComponentNumber, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, False)
            Else
                ReplacedComponentTree = New clsMAComponentList(ReplacedComponentNumber, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
            End If
            With ReplacedComponent
                ' Run hours are zeroed and saved through their own update call, and only for
                ' components that track them.
                If .IsRunHours = True Then
                    .RunHours = 0
                    .UpdateEditRunHours()
                End If
                .CodeNumber = ""
                ' Replaces the remarks with a blank RTF template whose labels (manufacturer,
                ' model, serial no, year of production, spare parts supplier, additional details)
                ' have empty values, ready for the new unit's details.
                .Remarks = "{\rtf1\deff0{\fonttbl{\f0 Times New Roman;}}{\colortbl\red0\green0\blue0 ;\red0\green0\blue255 ;}{\*\listoverridetable}{\stylesheet {\ql\cf0 Normal;}{\*\cs1\cf0 Default Paragraph Font;}{\*\cs2\sbasedon1\cf0 Line Number;}{\*\cs3\ul\cf1 Hyperlink;}}\splytwnine\htmautsp\sectd\pard\plain\ql{\cf0 Manufacturer: }\par\pard\plain\ql{\cf0 Model: }\par\pard\plain\ql{\cf0 Serial no: }\par\pard\plain\ql{\cf0 Year of production: }\par\pard\plain\ql{\cf0 Spare parts supplier: }\par\pard\plain\ql{\cf0 Additional details: }\par\pard\plain\ql\par}"
                .Notes = ""
                .ManufacturerItemStamp = ""
                .DrawingItemStamp = ""
                ' Deletes every drawing attached to the old component before the component itself
                ' is saved with UpdateEdit.
                For i As Integer = 0 To .Drawings.Count - 1
                    .Drawings(i).UpdateDelete(False, "")
                Next
                .UpdateEdit(False, "")
            End With
            ' Applies the same reset to each child in the tree. Items flagged as parts are skipped
            ' here and handled only in the spare-parts branch.
            For ci As Integer = 0 To ReplacedComponentTree.Count - 1
                With ReplacedComponentTree.Item(ci)
                    If Not .IsPart Then
                        If .IsRunHours = True Then
                            .RunHours = 0
                            .UpdateEditRunHours()
                        End If
                        .CodeNumber = ""
                        .Remarks = "{\rtf1\deff0{\fonttbl{\f0 Times New Roman;}}{\colortbl\red0\green0\blue0 ;\red0\green0\blue255 ;}{\*\listoverridetable}{\stylesheet {\ql\cf0 Normal;}{\*\cs1\cf0 Default Paragraph Font;}{\*\cs2\sbasedon1\cf0 Line Number;}{\*\cs3\ul\cf1 Hyperlink;}}\splytwnine\htmautsp\sectd\pard\plain\ql{\cf0 Manufacturer: }\par\pard\plain\ql{\cf0 Model: }\par\pard\plain\ql{\cf0 Serial no: }\par\pard\plain\ql{\cf0 Year of production: }\par\pard\plain\ql{\cf0 Spare parts supplier: }\par\pard\plain\ql{\cf0 Additional details: }\par\pard\plain\ql\par}"
                        .Notes = ""
                        .ManufacturerItemStamp = ""
                        .DrawingItemStamp = ""
                        For i As Integer = 0 To .Drawings.Count - 1
                            .Drawings.Item(i).UpdateDelete(False, "")
                        Next
                        .UpdateEdit(False, "")
                    End If
                End With
            Next
            ' Every log report item loaded for the component is marked as archived and saved.
            ReportItems = New clsMALogReportItemList(ReplacedComponent.ComponentNumber, "", Vessel, True)
            For i As Integer = 0 To ReportItems.Count - 1
                With ReportItems.Item(i)
                    .IsArchive = True
                    .UpdateEdit(False, "")
                End With
            Next
            Jobs = New clsMAJobList(ReplacedComponent.ComponentNumber, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True)
            For i As Integer = 0 To Jobs.Count - 1
                With Jobs.Item(i)
                    .IsReported = False
                    .AdvanceDiffer = 0
                    .LastReportRunHours = 0
                    ' The last-report fields are reset first, so that SetDueDatesHours
                    ' recalculates due dates and hours from today and zero run hours. Only then is
                    ' the job saved.
                    .LastReportDate = Today
                    .SetDueDatesHours(True)
                    .UpdateEdit(False, "", False, False, False)
                End With
            Next
            ' Part items are deleted in two ways: from a parts list loaded through a separate
            ' constructor overload, and from the tree items flagged IsPart.
            If chkCancelSP.Checked Then
                Dim Parts As clsMAComponentList
                Parts = New clsMAComponentList(True, ReplacedComponent.ComponentNumber, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
                For i As Integer = 0 To Parts.Count - 1
                    Parts.Item(i).UpdateDelete(False, "")
                Next
                For ci As Integer = 0 To ReplacedComponentTree.Count - 1
                    With ReplacedComponentTree.Item(ci)
                        If .IsPart Then .UpdateDelete(False, "")
                    End With
                Next
            End If
            If chkCancelRO.Checked Then
                Dim cRequisitionOrders As clsRORequisitionOrderHeaderList

                ' Each loaded requisition order is passed to CancelRequisitionOrder rather than
                ' being deleted.
                cRequisitionOrders = New clsRORequisitionOrderHeaderList(ReplacedComponent.ComponentNumber, True, Vessel, False)
                For iRO As Integer = 0 To cRequisitionOrders.Count - 1
                    cRequisitionOrders.Item(iRO).CancelRequisitionOrder()
                Next
            End If
            If chkCancelWO.Checked Then
                Dim cWorkOModelAdd As clsWOWorkOrderHeaderList

                ' Loaded work orders are deleted outright, unlike requisition orders.
                cWorkOModelAdd = New clsWOWorkOrderHeaderList(ReplacedComponent.ComponentNumber, True, Vessel, False)
                For io As Integer = 0 To cWorkOModelAdd.Count - 1
                    Dim OpenWorkOrderHeader As clsWOWorkOrderHeader
                    OpenWorkOrderHeader = cWorkOModelAdd.Item(io)
                    OpenWorkOrderHeader.UpdateDelete(False, "")
                Next io
            End If

            ' Find components manager
            For intCount As Integer = 0 To Application.OpenForms.Count - 1
                ' The manager window is found by matching its exact caption text. If no open form
                ' has that caption, the tree is simply not refreshed. The first match is cast to
                ' frmComponentsManager and told to refresh with the "Replace" action.
                If Application.OpenForms.Item(intCount).Text = Vessel.VesselName & " - components manager" Then
                    Dim CompManager As frmComponentsManager
                    CompManager = Application.OpenForms.Item(intCount)
                    CompManager.RefreshComponentsTree(ReplacedComponent.ComponentNumber, "Replace", False, False, False)
                    Exit For
                End If
            Next

            ' Set before Close, so that FormClosing takes the branch that shows the SplashUpdated
            ' dialog.
            flagCanClose = True

            Me.Close()
        Else
            XtraMessageBox.Show("Component replace aborted.", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If

    End Sub

    Private Sub cbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtCancel.Click

        ' The flag is still False here, so closing skips the splash dialog and makes no changes.
        Me.Close()

    End Sub

    Private Sub cbtHelp_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtHelp.Click

        ' The configured viewer decides between an in-app help window and the system's default
        ' handler for the help address.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                Dim dockDocumentation As frmHelp
                ' ManageFrame limits how many help windows are open. When it refuses, only a
                ' message is shown.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    dockDocumentation = New frmHelp
                    dockDocumentation.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    dockDocumentation.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' On-line help falls back to the local server when the internet
                            ' connection test fails. The web browser branch below has no such
                            ' fallback.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                dockDocumentation.HelpFilesLocation = "On-line"
                            Else
                                dockDocumentation.HelpFilesLocation = "Local server"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                ' Only English and Polish have help files. For any other language,
                                ' HelpFile is left unset, yet the window is still shown.
                                Case "English" : dockDocumentation.HelpFile = "9006_ComponentReplace.html"
                                Case "Polish" : dockDocumentation.HelpFile = "9006_ComponentReplacePOL.html"
                            End Select
                        Case "Local server"
                            dockDocumentation.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English" : dockDocumentation.HelpFile = "9006_ComponentReplace.html"
                                Case "Polish" : dockDocumentation.HelpFile = "9006_ComponentReplacePOL.html"
                            End Select
                    End Select
                    dockDocumentation.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            ' Process.Start hands the address to the system's default handler. For
                            ' languages other than English or Polish, nothing is started.
                            Case "English" : System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9006_ComponentReplace.html")
                            Case "Polish" : System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9006_ComponentReplacePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English" : System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9006_ComponentReplace.html")
                            Case "Polish" : System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9006_ComponentReplacePOL.html")
                        End Select
                End Select
        End Select

    End Sub
End Class
