' Swaps the numbers of two maintenance components through a dialog: the user enters the number of
' an existing component to trade places with the one passed to the constructor. The OK handler
' moves both components through a temporary number. It moves log reports and work orders so they
' follow each component record, swaps job assignments by item stamp, and refreshes an open
' components manager. Untouched ghost copies of both components supply the original numbers and
' titles after the working copies are changed. flagCanClose links the OK path to the closing
' handler, which shows an update splash only when the exchange set it.
Imports System.ComponentModel
Imports DevExpress.XtraEditors

Public Class dlgExchangeComponent
    ''' <summary>
    ''' True once an exchange has finished, so FormClosing shows the update splash; stays False on
    ''' Cancel or the window close box.
    ''' </summary>
    Dim flagCanClose As Boolean = False
    Dim ComponentOLD As clsMAComponent
    ''' <summary>
    ''' A second load of the same component that is never edited, so its original number and titles
    ''' stay readable after ComponentOLD is renumbered.
    ''' </summary>
    Dim ComponentGhostOLD As clsMAComponent
    Dim ComponentNEW As clsMAComponent
    ''' <summary>
    ''' Unedited copy of the target component; its number and titles are read after ComponentOLD has
    ''' taken them over.
    ''' </summary>
    Dim ComponentGhostNEW As clsMAComponent
    Dim Vessel As clsVessel


    'Methods
    Public Sub New(ByVal ReplacedComponentNumber As String, relVessel As clsVessel)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        flagCanClose = False
        Vessel = relVessel
        ComponentOLD = New clsMAComponent(ReplacedComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
        ' Both objects are built with identical arguments, so the ghost starts as an exact
        ' duplicate of ComponentOLD.
        ComponentGhostOLD = New clsMAComponent(ReplacedComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
    End Sub


    Private Sub dlgExchangeComponent_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        'Saving form size and location
        Call modCom.SaveFormSize(Me, Nothing)
        'Logging closng time
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "ECODLG" & Vessel.ItemStamp, DialogResult.OK, "Edit")
    End Sub

    Private Sub dlgExchangeComponent_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is never cancelled here; the flag only decides whether the update splash
        ' appears. Cancel leaves it False, so that path closes without the splash.
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            ' Reached after cbtOK_Click sets the flag, so the splash is shown modally before the
            ' dialog goes away.
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgExchangeComponent_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Display at 100% zoom
        Dim graP As Graphics
        'This will get the current WindowsDPI  
        graP = Me.CreateGraphics
        ' At 96 DPI the fonts are left as designed; at any other DPI each font is scaled by
        ' 100/DpiX, e.g. a 9 pt font at 120 DPI becomes 9*100/120 = 7.5 pt.
        If graP.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Font.FontFamily, Me.Font.Size * 100 / graP.DpiX)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / graP.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / graP.DpiX)
            txtNEWComponentNumber.Font = New Font(txtNEWComponentNumber.Font.FontFamily, txtNEWComponentNumber.Font.Size * 100 / graP.DpiX)
            txtOLDComponentNumber.Font = New Font(txtOLDComponentNumber.Font.FontFamily, txtOLDComponentNumber.Font.Size * 100 / graP.DpiX)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        graP.Dispose()

        ' Restores the saved size and location after the font scaling, so a stored layout wins
        ' over the scaled defaults.
        Call modCom.GetFormSize(Me, True)
        txtOLDComponentNumber.Text = ComponentOLD.ComponentNumber
    End Sub

    Private Sub txtNEWComponentNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNEWComponentNumber.KeyPress
        ' Accepts only control keys such as Backspace, digits and punctuation such as the dots in
        ' component numbers; letters and spaces are swallowed.
        If Char.IsControl(e.KeyChar) = False And Char.IsNumber(e.KeyChar) = False And Char.IsPunctuation(e.KeyChar) = False Then e.Handled = True
    End Sub

    'Methods
    Function funIsInvalidField(ValidatedControl As Control) As Boolean
        ' A non-empty error text converts to True; an empty string gives length 0 and counts as
        ' valid.
        If provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub procValidateTxtNoEmptyDX(myTextBox As TextEdit, cancel_event As Boolean)
        ' The field is flagged when it is empty or when the caller already passed True. The flag
        ' is only used to choose between setting and clearing the error text.
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    Private Function funValidateControls() As Boolean
        'Validating all entry controls
        txtNEWComponentNumber.Focus()
        txtOLDComponentNumber.Focus()
        If funIsInvalidField(txtNEWComponentNumber) Then Return False
        Return True
    End Function

    Private Sub txtNEWComponentNumber_Validating(sender As Object, e As CancelEventArgs) Handles txtNEWComponentNumber.Validating
        procValidateTxtNoEmptyDX(txtNEWComponentNumber, e.Cancel)
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Dim NumberOld As String
        Dim NumberNew As String
        Dim freeNumber As String
        NumberOld = ComponentOLD.ComponentNumber
        NumberNew = txtNEWComponentNumber.Text
        ' Parking number that holds the old component and its records while NumberOld is handed to
        ' the other component.
        freeNumber = "999.999.999"
        If funValidateControls() Then
            ' Proceeds only when NumberNew is already in use by a component; a free number means
            ' there is nothing to swap with, so a warning is shown.
            If Not ComponentOLD.IsFreeNumber(NumberNew) Then
                ComponentNEW = New clsMAComponent(NumberNew, ComponentOLD.ConnectionString, False, ComponentOLD.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
                ComponentGhostNEW = New clsMAComponent(NumberNew, ComponentOLD.ConnectionString, False, ComponentOLD.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)

                ' Moves the old component to the parking number first, so NumberOld is vacated
                ' before ComponentNEW takes it.
                ComponentOLD.ComponentNumber = freeNumber
                ComponentOLD.ComponentNumberOwner = ComponentOLD.GetOwnerComponentNumber
                ComponentOLD.UpdateEdit(False, "")

                'Logreports 
                Dim LogReportsOld As New clsMALogReportItemList(NumberOld, Vessel, True)
                For i = 0 To LogReportsOld.Count - 1
                    LogReportsOld.Item(i).ComponentNumber = freeNumber
                    LogReportsOld.Item(i).UpdateEdit(False, "")
                Next i
                'Work orders
                Dim WOsOld As New clsWOWorkOrderHeaderList(NumberOld, Vessel)
                For i = 0 To WOsOld.Count - 1
                    WOsOld.Item(i).ComponentNumber = freeNumber
                    WOsOld.Item(i).UpdateEdit(False, "")
                Next

                ' The record that had NumberNew now takes NumberOld and the old titles. Example:
                ' old 100.200.300 and new 100.200.400 end up with their item records swapped,
                ' while each number keeps its own titles.
                ComponentNEW.ComponentNumber = NumberOld
                ComponentNEW.ComponentNumberOwner = ComponentNEW.GetOwnerComponentNumber
                ComponentNEW.ComponentTitleUni = ComponentGhostOLD.ComponentTitleUni
                ComponentNEW.ComponentTitleEng = ComponentGhostOLD.ComponentTitleEng
                ComponentNEW.UpdateEdit(False, "")

                'Logreports
                Dim LogReportsNew As New clsMALogReportItemList(NumberNew, Vessel, True)
                For i = 0 To LogReportsNew.Count - 1
                    LogReportsNew.Item(i).ComponentNumber = NumberOld
                    LogReportsNew.Item(i).ComponentTitle = ComponentGhostOLD.ComponentTitleUni
                    LogReportsNew.Item(i).UpdateEdit(False, "")
                Next i
                'Work orders
                Dim WOsNew As New clsWOWorkOrderHeaderList(NumberNew, Vessel)
                For i = 0 To WOsNew.Count - 1
                    WOsNew.Item(i).ComponentNumber = NumberOld
                    WOsNew.Item(i).UpdateEdit(False, "")
                Next

                ' The original record now takes NumberNew and the target's titles, read from the
                ' unedited ghost.
                ComponentOLD.ComponentNumber = NumberNew
                ComponentOLD.ComponentNumberOwner = ComponentOLD.GetOwnerComponentNumber
                ComponentOLD.ComponentTitleUni = ComponentGhostNEW.ComponentTitleUni
                ComponentOLD.ComponentTitleEng = ComponentGhostNEW.ComponentTitleEng
                ComponentOLD.UpdateEdit(False, "")

                'Logreports
                For i = 0 To LogReportsOld.Count - 1
                    ' The ghost's number is still NumberNew, so the parked log reports leave the
                    ' parking number and follow their component.
                    LogReportsOld.Item(i).ComponentNumber = ComponentGhostNEW.ComponentNumber
                    LogReportsOld.Item(i).ComponentTitle = ComponentGhostNEW.ComponentTitleUni
                    LogReportsOld.Item(i).UpdateEdit(False, "")
                Next i
                'Work orders
                For i = 0 To WOsOld.Count - 1
                    WOsOld.Item(i).ComponentNumber = ComponentGhostNEW.ComponentNumber
                    WOsOld.Item(i).UpdateEdit(False, "")
                Next


                ' Jobs are keyed by item stamp rather than by number. Both lists are loaded before
                ' either loop runs, so reassigning one set cannot pull it into the other list.
                Dim OldJobList As New clsMAJobList(True, ComponentOLD.ItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
                Dim NewJobList As New clsMAJobList(True, ComponentNEW.ItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
                For i = 0 To OldJobList.Count - 1
                    OldJobList.Item(i).ComponentItemStamp = ComponentNEW.ItemStamp
                    ' Runs after the log reports above have been renumbered, so each job reads its
                    ' last report data from the exchanged state.
                    OldJobList.Item(i).GetLastReportData()
                    OldJobList.Item(i).UpdateEdit(False, "", False, False, False)
                Next

                For i = 0 To NewJobList.Count - 1
                    NewJobList.Item(i).ComponentItemStamp = ComponentOLD.ItemStamp
                    NewJobList.Item(i).GetLastReportData()
                    NewJobList.Item(i).UpdateEdit(False, "", False, False, False)
                Next

                'Refreshing component manager list
                For i = 0 To Application.OpenForms.Count - 1
                    ' Finds the open components manager of this vessel by its window title and
                    ' refreshes only the first match.
                    If Application.OpenForms.Item(i).Text = Vessel.VesselName & " - components manager" Then
                        Dim ComponentsManagerForm As frmComponentsManager
                        ComponentsManagerForm = Application.OpenForms.Item(i)
                        ComponentsManagerForm.RefreshComponentsTree(NumberOld, "Replace", False, False, False)
                        Exit For
                    End If
                Next

                ' Setting the flag before Close makes FormClosing show the update splash.
                flagCanClose = True
                Me.Close()

            Else
                XtraMessageBox.Show("Component number " & NumberNew & " not found.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub cbtHelp_Click(sender As Object, e As EventArgs) Handles cbtHelp.Click

        ' The help viewer opens only if ManageFrame allows another window. Its on-line mode falls
        ' back to the local server when the connection test fails, while the web browser mode
        ' below launches the chosen location directly without testing.
        If frmZALVINIA.ZALVINIA.HelpFilesViewer = "Help viewer" Then
            If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", Windows.Forms.DialogResult.OK, "View") Then
                Dim cbeForm As New frmHelp
                cbeForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                cbeForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        If frmZALVINIA.ZALVINIA.TestInternetConnection Then
                            cbeForm.HelpFilesLocation = "On-line"
                        Else
                            cbeForm.HelpFilesLocation = "Local server"
                        End If
                        ' Only English and Polish set a help file; any other language leaves
                        ' HelpFile unset on the viewer.
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                cbeForm.HelpFile = "9005_ComponentExchange.html"
                            Case "Polish"
                                cbeForm.HelpFile = "9005_ComponentExchangePOL.html"
                        End Select
                    Case "Local server"
                        cbeForm.HelpFilesLocation = "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                cbeForm.HelpFile = "9005_ComponentExchange.html"
                            Case "Polish"
                                cbeForm.HelpFile = "9005_ComponentExchangePOL.html"
                        End Select
                End Select
                cbeForm.Show()
            Else
                XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        ElseIf frmZALVINIA.ZALVINIA.HelpFilesViewer = "Web browser" Then
            ' Builds the address from the configured directory and the language-specific page
            ' name; languages other than English and Polish open nothing.
            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                Case "On-line"
                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                        Case "English"
                            System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9005_ComponentExchange.html")
                        Case "Polish"
                            System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9005_ComponentExchangePOL.html")
                    End Select
                Case "Local server"
                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                        Case "English"
                            System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9005_ComponentExchange.html")
                        Case "Polish"
                            System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9005_ComponentExchangePOL.html")
                    End Select
            End Select
        End If

    End Sub
End Class
