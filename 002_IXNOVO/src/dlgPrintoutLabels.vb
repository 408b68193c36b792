' Dialog for choosing which part labels to print, on which label-sheet layout and from which
' starting cell, ending in a print preview of repLabels. The constructors set the open mode
' ("Component", "AllParts" or "Order"). Load scales fonts, fills the component lookup and, for the
' first two modes, the part list. The EditValueChanged handlers check each range end against the
' database and recount LabelsRangeCount from positions in PartsAllNumbersArrayList, which enables
' the SVG layout box where the start cell is clicked. OK validates through the error provider,
' builds PartsNumbersArrayList in print order and passes it with SelectedLabelID and
' SelectedPaperLayout to the report. flagLoadingData keeps the change handlers idle until Load has
' finished setting values.
Option Explicit On
Option Strict On

Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Public Class dlgPrintoutLabels
    ''' <summary>
    ''' Read by FormClosing, where False cancels the close with a message. Both constructors set it
    ''' True, and FormClosed overwrites it with the result of ManageFrame.
    ''' </summary>
    Public flagCanClose As Boolean
    ''' <summary>
    ''' Stays True until the end of Load, so the CheckedChanged and EditValueChanged handlers return
    ''' at once while Load presets the controls.
    ''' </summary>
    Private flagLoadingData As Boolean = True
    ''' <summary>
    ''' Expected to be "Component", "AllParts" or "Order". Load, procSetUpButtons,
    ''' funValidateControls and cbtOK_Click branch on it, and any other value matches none of their
    ''' Select Case branches.
    ''' </summary>
    Private flagOpenMode As String
    ''' <summary>
    ''' Owner number that filters the part query. The component constructor sets it, the parts
    ''' constructor sets it to "", and the lookup handler replaces it only when the new value is an
    ''' existing non-part component.
    ''' </summary>
    Public SelectedComponentNumber As String
    ''' <summary>
    ''' Set only when cmbNumberFrom holds an existing part number and reset to "" otherwise.
    ''' cbtOK_Click needs both ends non-empty before it builds the list.
    ''' </summary>
    Public SelectedPartNumberFrom As String
    Public SelectedPartNumberTo As String
    ''' <summary>
    ''' Id of the last clicked SVG item. It is reset whenever the range or the layout changes, so
    ''' the start cell has to be picked again, and funValidateControls rejects an empty value.
    ''' </summary>
    Private SelectedLabelID As String
    ''' <summary>
    ''' Text of the chosen layout item, handed unchanged to repLabels.
    ''' </summary>
    Private SelectedPaperLayout As String = ""
    ''' <summary>
    ''' Inclusive count of labels in the range. While it is zero, procSetUpButtons disables the
    ''' layout box, so no start cell can be clicked.
    ''' </summary>
    Private LabelsRangeCount As Integer = 0
    ''' <summary>
    ''' Part numbers to print, in print order. In Order mode the caller supplies them and they are
    ''' used as given. In the other modes cbtOK_Click clears and refills this list from
    ''' PartsAllNumbersArrayList.
    ''' </summary>
    Public PartsNumbersArrayList As New ArrayList
    ''' <summary>
    ''' Every part number from the last procGetCmbPartNumbers call, in query order. Both combos show
    ''' this list, and the range is defined by index positions in it, not by comparing the number
    ''' strings.
    ''' </summary>
    Private PartsAllNumbersArrayList As New ArrayList
    'My objects
    Public Vessel As clsVessel

    ''' <summary>
    ''' Used for the component and all-parts modes. LabelsRangeCount stays 0, so the layout box
    ''' starts disabled until both ends of a range are chosen.
    ''' </summary>
    Public Sub New(nVessel As clsVessel, nOpenMode As String, nSelectedComponentNumber As String)
        ' Constucror for component
        InitializeComponent()
        flagCanClose = True
        flagOpenMode = nOpenMode
        SelectedComponentNumber = nSelectedComponentNumber
        Me.Vessel = nVessel
    End Sub

    ''' <summary>
    ''' Used for Order mode. The count of the passed list becomes LabelsRangeCount at once, so
    ''' procSetUpButtons enables the layout box if the list is non-empty.
    ''' </summary>
    Public Sub New(nVessel As clsVessel, nOpenMode As String, nPartsNumbersArrayList As ArrayList)
        ' Constucror for parts
        InitializeComponent()
        flagCanClose = True
        flagOpenMode = nOpenMode
        SelectedComponentNumber = ""
        Me.Vessel = nVessel
        'Numbers for order
        PartsNumbersArrayList = nPartsNumbersArrayList
        LabelsRangeCount = PartsNumbersArrayList.Count
        'Info
        lblNumberOfLabels.Text = LabelsRangeCount.ToString + " labels selected to print"
        'look in cbtOk_Click sub for populating of PartsNumbersArrayList
    End Sub
    Private Sub dlgPrintoutLabels_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        'ZALVINIA HACK - Deactivate menu for one click
        frmZALVINIA.Refresh()
    End Sub
    ''' <summary>
    ''' Runs after the form has closed. It stores the window size and releases the frame registered
    ''' under "LABEPRI" plus the vessel stamp.
    ''' </summary>
    Private Sub dlgPrintoutLabels_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "LABEPRI" + Vessel.ItemStamp, 1, "View")
    End Sub
    ''' <summary>
    ''' Blocks the close, including the one from cbtCancel, while flagCanClose is False.
    ''' </summary>
    Private Sub dlgPrintoutLabels_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flagCanClose = False Then
            XtraMessageBox.Show("Close print preview before close.", "Print label", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        Else
            e.Cancel = False
        End If
    End Sub
    ''' <summary>
    ''' Scales fonts, restores the size, fills the component lookup, presets controls for the open
    ''' mode, sets enabled states and only then lets the change handlers run.
    ''' </summary>
    Private Sub dlgPrintoutLabels_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim gr As Graphics
        'Setting 15" screen font 8,25 p.t
        gr = Me.CreateGraphics
        ' At 96 DPI the designer fonts are kept. Otherwise each listed font is scaled by 100/DpiX,
        ' e.g. at 120 DPI a 10 pt font becomes 10*100/120 ≈ 8.33 pt.
        If gr.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / gr.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / gr.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / gr.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / gr.DpiX)
            Me.lookupComponentNumber.Font = New Font(Me.lookupComponentNumber.Font.FontFamily, Me.lookupComponentNumber.Font.Size * 100 / gr.DpiX)
            Me.cmbNumberFrom.Font = New Font(Me.cmbNumberFrom.Font.FontFamily, Me.cmbNumberFrom.Font.Size * 100 / gr.DpiX)
            Me.cmbNumberTo.Font = New Font(Me.cmbNumberTo.Font.FontFamily, Me.cmbNumberTo.Font.Size * 100 / gr.DpiX)
            Me.rbtgroupFilterComponent.Font = New Font(Me.rbtgroupFilterComponent.Font.FontFamily, Me.rbtgroupFilterComponent.Font.Size * 100 / gr.DpiX)
            Me.chkWithSubcomponents.Font = New Font(Me.chkWithSubcomponents.Font.FontFamily, Me.chkWithSubcomponents.Font.Size * 100 / gr.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics object from CreateGraphics is only needed to read DpiX, so it is disposed
        ' here.
        gr.Dispose()
        ' Called after the font change. SaveFormSize in FormClosed is its counterpart.
        Call GetFormSize(Me, True)

        'Filling combos
        Call procGetCmbComponentNumbers()
        'Top settings
        Select Case flagOpenMode
            ' Setting the lookup's EditValue here does not trigger a reload, because
            ' flagLoadingData is still True. The parts are loaded explicitly, with subcomponents,
            ' on the next lines.
            Case "Component"
                Me.rbtgroupFilterComponent.SelectedIndex = 0
                Me.lookupComponentNumber.EditValue = SelectedComponentNumber

                Me.chkWithSubcomponents.Checked = True
                Call procGetCmbPartNumbers(SelectedComponentNumber, True)
            ' An empty component number selects the query over all undeleted parts.
            Case "AllParts"
                Me.rbtgroupFilterComponent.SelectedIndex = 1
                Me.chkWithSubcomponents.Checked = True
                Call procGetCmbPartNumbers("", True)
            ' No part query runs here, so both combos stay empty. The numbers to print come from
            ' the constructor's list.
            Case "Order"
                Me.rbtgroupFilterComponent.SelectedIndex = 1
                Me.chkWithSubcomponents.Checked = True
        End Select
        Call procSetUpButtons()
        ' From here on, user edits reach the change handlers.
        flagLoadingData = False
    End Sub
    ''' <summary>
    ''' Replaces the items of both range combos and PartsAllNumbersArrayList with part numbers read
    ''' from MAComponents. If the vessel has no database connection string, nothing changes.
    ''' </summary>
    Private Sub procGetCmbPartNumbers(ComponentNumber As String, WithSubcomponents As Boolean)
        Dim PartNumber As String
        If Vessel.DatabaseConnectionString <> "" Then
            Dim MyConnection As SqlConnection
            Dim MyConnectionString As String
            MyConnectionString = Vessel.DatabaseConnectionString
            MyConnection = New SqlConnection(MyConnectionString)
            Dim MySQL As String = ""
            ' Empty ComponentNumber means all undeleted parts, whatever WithSubcomponents is.
            If ComponentNumber = "" Then
                MySQL = "SELECT MAC_ComponentNumber " & _
                        "FROM MAComponents " & _
                        "WHERE MAC_IsDeleted='False' AND MAC_IsPart='True' " & _
                        "ORDER BY MAC_ComponentNumberOwner ASC, MAC_ComponentTreeNumber ASC"
            Else
                ' Without subcomponents the owner must match exactly. With them, LIKE takes the
                ' number plus "%", so "A1" also matches owners "A10" or "A1.2".
                If Not WithSubcomponents Then
                    MySQL = "SELECT MAC_ComponentNumber " & _
                            "FROM MAComponents " & _
                            "WHERE MAC_ComponentNumberOwner=@MAC_ComponentNumberOwner AND MAC_IsDeleted='False' AND MAC_IsPart='True' " & _
                            "ORDER BY MAC_ComponentNumberOwner ASC, MAC_ComponentTreeNumber ASC"
                Else
                    MySQL = "SELECT MAC_ComponentNumber " & _
                            "FROM MAComponents " & _
                            "WHERE MAC_ComponentNumberOwner LIKE @MAC_ComponentNumberOwner AND MAC_IsDeleted='False' AND MAC_IsPart='True' " & _
                            "ORDER BY MAC_ComponentNumberOwner ASC, MAC_ComponentTreeNumber ASC"
                End If
            End If
            Dim MyCommand As SqlCommand
            MyCommand = New SqlCommand(MySQL, MyConnection)
            ' The parameter is added in every case, even for the all-parts query that does not
            ' reference it.
            If Not WithSubcomponents Then
                MyCommand.Parameters.AddWithValue("@MAC_ComponentNumberOwner", ComponentNumber)
            Else
                MyCommand.Parameters.AddWithValue("@MAC_ComponentNumberOwner", ComponentNumber + "%")
            End If
            Try
                MyConnection.Open()
                Dim MyDataReader As SqlDataReader
                MyDataReader = MyCommand.ExecuteReader
                ' The lists are cleared only after the reader has opened, so a failed connection
                ' leaves the previous items in place.
                cmbNumberFrom.Properties.Items.Clear()
                cmbNumberTo.Properties.Items.Clear()
                PartsAllNumbersArrayList.Clear()
                While MyDataReader.Read()
                    ' Rows with a NULL number are skipped, so list indexes count only non-NULL
                    ' numbers.
                    If MyDataReader.Item("MAC_ComponentNumber") IsNot DBNull.Value Then
                        PartNumber = MyDataReader.Item("MAC_ComponentNumber").ToString
                        PartsAllNumbersArrayList.Add(PartNumber)
                    End If
                End While
                ' Both combos receive the same list, so their items share index positions with
                ' PartsAllNumbersArrayList.
                cmbNumberFrom.Properties.Items.AddRange(PartsAllNumbersArrayList)
                cmbNumberTo.Properties.Items.AddRange(PartsAllNumbersArrayList)
                MyDataReader.Close()
                MyConnection.Close()
            Catch ex As Exception
                ' An error is shown as a message only. If it happens during reading, the lists may
                ' be partly filled.
                MyConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Binds a new clsMAComponentList, built from the vessel's two connection strings, as the
    ''' lookup's data source and refreshes the shown value.
    ''' </summary>
    Private Sub procGetCmbComponentNumbers()
        Dim clsMAComponents As clsMAComponentList
        clsMAComponents = New clsMAComponentList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, "English", False, False, False)
        lookupComponentNumber.Properties.DataSource = clsMAComponents
        lookupComponentNumber.RefreshEditValue()
    End Sub

    ''' <summary>
    ''' Returns True when at least one row with this number is not a part. An empty connection
    ''' string or any exception gives False without a message.
    ''' </summary>
    Public Function IsComponentNumber(ComponentNumber As String, VesselConnectionString As String) As Boolean
        Dim MyConnection As SqlConnection
        Dim MyConnectionString As String
        IsComponentNumber = False
        MyConnectionString = VesselConnectionString
        If MyConnectionString <> "" Then
            MyConnection = New SqlConnection(MyConnectionString)
            Dim MySQL As String = "SELECT MAC_ComponentNumber " & _
                                  "FROM MAComponents " & _
                                  "WHERE MAC_ComponentNumber=@MAC_ComponentNumber AND MAC_IsPart='False'"
            Dim MyCommand As SqlCommand
            MyCommand = New SqlCommand(MySQL, MyConnection)
            MyCommand.Parameters.AddWithValue("@MAC_ComponentNumber", ComponentNumber)
            Try
                MyConnection.Open()
                Dim MyDataReader As SqlDataReader
                MyDataReader = MyCommand.ExecuteReader
                ' A single row is enough. Further rows only set True again.
                While MyDataReader.Read()
                    IsComponentNumber = True
                End While
                MyDataReader.Close()
                MyConnection.Close()
            Catch ex As Exception
                MyConnection.Close()
            End Try
        End If
    End Function
    ''' <summary>
    ''' Same check as IsComponentNumber, but for rows flagged as parts. It gates the range handlers.
    ''' </summary>
    Public Function IsPartNumber(PartNumber As String, VesselConnectionString As String) As Boolean
        Dim MyConnection As SqlConnection
        Dim MyConnectionString As String
        IsPartNumber = False
        MyConnectionString = VesselConnectionString
        If MyConnectionString <> "" Then
            MyConnection = New SqlConnection(MyConnectionString)
            Dim MySQL As String = "SELECT MAC_ComponentNumber " & _
                                  "FROM MAComponents " & _
                                  "WHERE MAC_ComponentNumber=@MAC_ComponentNumber AND MAC_IsPart='True'"
            Dim MyCommand As SqlCommand
            MyCommand = New SqlCommand(MySQL, MyConnection)
            MyCommand.Parameters.AddWithValue("@MAC_ComponentNumber", PartNumber)
            Try
                MyConnection.Open()
                Dim MyDataReader As SqlDataReader
                MyDataReader = MyCommand.ExecuteReader
                While MyDataReader.Read()
                    IsPartNumber = True
                End While
                MyDataReader.Close()
                MyConnection.Close()
            Catch ex As Exception
                MyConnection.Close()
            End Try
        End If
    End Function

    ''' <summary>
    ''' In all three modes the filter radio group is read-only. In Order mode the range combos are
    ''' disabled too, since the list is fixed. The layout box follows LabelsRangeCount.
    ''' </summary>
    Private Sub procSetUpButtons()
        Select Case flagOpenMode
            Case "Component"
                Me.rbtgroupFilterComponent.ReadOnly = True
                Me.lookupComponentNumber.Enabled = True
                Me.chkWithSubcomponents.Enabled = True
            Case "AllParts"
                Me.rbtgroupFilterComponent.ReadOnly = True
                Me.lookupComponentNumber.Enabled = False
                Me.chkWithSubcomponents.Enabled = False
            Case "Order"
                Me.rbtgroupFilterComponent.ReadOnly = True
                Me.lookupComponentNumber.Enabled = False
                Me.chkWithSubcomponents.Enabled = False
                Me.cmbNumberFrom.Enabled = False
                Me.cmbNumberTo.Enabled = False
        End Select
        If LabelsRangeCount = 0 Then
            Me.svgboxPaperLayout.Enabled = False
        Else
            Me.svgboxPaperLayout.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the error text left by the Validating handlers. Non-empty text shows a message, moves
    ''' focus back to the control and returns True, so the caller stops.
    ''' </summary>
    Public Function funIsInvalidField(ValidatedControl As System.Windows.Forms.Control) As Boolean
        'Sprawdzenie czy okno edycyjne posiada wartość false = OK
        If Me.provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            'Komunikat o błędzie
            XtraMessageBox.Show("Improper data entry !" + Me.provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            funIsInvalidField = True
        Else
            funIsInvalidField = False
        End If
    End Function
    ''' <summary>
    ''' Sets the provider error for an empty combo and clears it otherwise. funIsInvalidField reads
    ''' this text later.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmbBox As ComboBoxEdit, ByVal cancel_event As Boolean)
        If myCmbBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If (cancel_event) Then
            Me.provErrEntry.SetError(myCmbBox, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myCmbBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Same empty check for the image combo that holds the paper layout.
    ''' </summary>
    Private Sub procValidateCmbImageNoEmptyDX(ByVal myCmbBox As ImageComboBoxEdit, ByVal cancel_event As Boolean)
        If myCmbBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If (cancel_event) Then
            Me.provErrEntry.SetError(myCmbBox, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myCmbBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Same empty check for the component lookup.
    ''' </summary>
    Private Sub procValidateCmbGridNoEmptyDX(ByVal myCmbGrid As LookUpEdit, ByVal cancel_event As Boolean)
        If myCmbGrid.Text.Length = 0 Then
            cancel_event = True
        End If
        If (cancel_event) Then
            Me.provErrEntry.SetError(myCmbGrid, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myCmbGrid, "")
        End If
    End Sub

    ''' <summary>
    ''' Checks run in this order: the range ends (skipped in Order mode), then the layout, then the
    ''' component when radio index 0 is selected, and finally the start cell. The first failure
    ''' shows a message and returns False.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        'Validate PartNumberFrom
        If flagOpenMode <> "Order" Then
            ' Moving focus to btnHelp and back onto the combo makes the leaving control raise
            ' Validating, which refreshes the provider error before funIsInvalidField reads it.
            Me.btnHelp.Focus()
            Me.cmbNumberFrom.Focus()
            If funIsInvalidField(Me.cmbNumberFrom) Then Return False
            Dim newPartListEvents As New clsMAComponentList
            ' Beyond the empty check, the typed number must exist as a part, checked through a new
            ' clsMAComponentList.
            If newPartListEvents.IsPartNumber(Me.cmbNumberFrom.Text, Vessel.DatabaseConnectionString) = False Then
                XtraMessageBox.Show("Part number from not found !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            'Validate PartNumberTo
            Me.btnHelp.Focus()
            Me.cmbNumberTo.Focus()
            If funIsInvalidField(Me.cmbNumberTo) Then Return False
            Dim newPartListEvents1 As New clsMAComponentList
            If newPartListEvents1.IsPartNumber(Me.cmbNumberTo.Text, Vessel.DatabaseConnectionString) = False Then
                XtraMessageBox.Show("Part number to not found !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End If
        'Validate paper layout
        Me.btnHelp.Focus()
        Me.cmbLabelsPaperLayout.Focus()
        ' The layout combo only has to be non-empty. No further check of its value is made.
        If funIsInvalidField(Me.cmbLabelsPaperLayout) Then Return False
        'Validate LabelLocation is selected
        If Me.rbtgroupFilterComponent.SelectedIndex = 0 Then
            'Validate ComponentNumberTo
            Me.btnHelp.Focus()
            Me.cmbNumberTo.Focus()
            If funIsInvalidField(Me.lookupComponentNumber) Then Return False
            Dim newComponentListEvents As New clsMAComponentList
            If newComponentListEvents.IsComponentNumber(Me.lookupComponentNumber.Text, Vessel.DatabaseConnectionString) = False Then
                XtraMessageBox.Show("Component number to not found !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End If
        ' This is checked last, so every field error is reported before a missing start cell.
        If SelectedLabelID = "" Then
            XtraMessageBox.Show("First label location on paper layout not selected !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Records an empty-field error on the provider for cmbNumberFrom. The same applies to the two
    ''' handlers below.
    ''' </summary>
    Private Sub cmbNumberFrom_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbNumberFrom.Validating
        Call procValidateCmbNoEmptyDX(Me.cmbNumberFrom, e.Cancel)
    End Sub
    Private Sub cmbNumberTo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbNumberTo.Validating
        Call procValidateCmbNoEmptyDX(Me.cmbNumberTo, e.Cancel)
    End Sub
    Private Sub cmbLabelsPaperLayout_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbLabelsPaperLayout.Validating
        Call procValidateCmbImageNoEmptyDX(Me.cmbLabelsPaperLayout, e.Cancel)
    End Sub
    Private Sub lookupComponentNumber_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles lookupComponentNumber.Validating
        ' The component lookup is only required when radio index 0 is selected. Otherwise no error
        ' is set.
        If Not Me.rbtgroupFilterComponent.SelectedIndex = 0 Then Exit Sub
        Call procValidateCmbGridNoEmptyDX(Me.lookupComponentNumber, e.Cancel)
    End Sub

    ''' <summary>
    ''' Reloads the parts for SelectedComponentNumber with the new subcomponent setting. Load's own
    ''' change of the box is ignored.
    ''' </summary>
    Private Sub chkWithSubcomponents_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkWithSubcomponents.CheckedChanged
        If flagLoadingData = True Then Exit Sub
        Call procGetCmbPartNumbers(SelectedComponentNumber, Me.chkWithSubcomponents.Checked)
    End Sub
    ''' <summary>
    ''' Acts only when the new value is an existing non-part component. It then clears both range
    ''' ends, resets the count text and reloads the part list for that component.
    ''' </summary>
    Private Sub lookupComponentNumber_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles lookupComponentNumber.EditValueChanged
        If flagLoadingData = True Then Exit Sub
        If IsComponentNumber(Convert.ToString(Me.lookupComponentNumber.EditValue), Vessel.DatabaseConnectionString) = True Then
            Me.cmbNumberFrom.EditValue = "" : Me.cmbNumberTo.EditValue = ""
            SelectedComponentNumber = Me.lookupComponentNumber.EditValue.ToString
            Me.lblNumberOfLabels.Text = "Number of labels selected to print"
            Call procGetCmbPartNumbers(SelectedComponentNumber, Me.chkWithSubcomponents.Checked)
        End If
    End Sub
    ''' <summary>
    ''' When the value is an existing part, LabelsRangeCount is recounted from list positions.
    ''' Example: with the list [P1,P2,P3,P4,P5], From P4 and To P2 give start index 3 and end index
    ''' 1, so the count is 3-1+1 = 3.
    ''' </summary>
    Private Sub cmbNumberFrom_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbNumberFrom.EditValueChanged
        Dim myStartIndexNumber As Integer = -1
        Dim myEndIndexNumber As Integer = -1
        If flagLoadingData = True Then Exit Sub
        If IsPartNumber(Convert.ToString(Me.cmbNumberFrom.EditValue), Vessel.DatabaseConnectionString) = True Then
            SelectedPartNumberFrom = Me.cmbNumberFrom.EditValue.ToString
            ' The count is only recomputed once a To number is also chosen. Until then the label
            ' keeps its previous text.
            If Not SelectedPartNumberFrom = "" And Not SelectedPartNumberTo = "" Then
                LabelsRangeCount = 0
                'Count printed labels
                'StartIndexNumber
                For icount As Integer = 0 To PartsAllNumbersArrayList.Count - 1
                    ' The start is found searching forward and the end searching backward, so a
                    ' duplicated number gives the widest span.
                    If PartsAllNumbersArrayList.Item(icount).ToString = cmbNumberFrom.Text Then
                        myStartIndexNumber = icount
                        Exit For
                    End If
                Next
                'EndIndexNumber
                For icount As Integer = PartsAllNumbersArrayList.Count - 1 To 0 Step -1
                    If PartsAllNumbersArrayList.Item(icount).ToString = cmbNumberTo.Text Then
                        myEndIndexNumber = icount
                        Exit For
                    End If
                Next
                ' Either end missing from the list leaves LabelsRangeCount at 0.
                If Not myStartIndexNumber = -1 And Not myEndIndexNumber = -1 Then
                    If myStartIndexNumber <= myEndIndexNumber Then
                        LabelsRangeCount = myEndIndexNumber - myStartIndexNumber + 1
                    Else
                        LabelsRangeCount = myStartIndexNumber - myEndIndexNumber + 1
                    End If
                    Me.lblNumberOfLabels.Text = LabelsRangeCount.ToString + " labels selected to print"
                End If
            End If
        Else
            ' A value that is not a part clears this end and the count, which disables the layout
            ' box in procSetUpButtons.
            SelectedPartNumberFrom = ""
            LabelsRangeCount = 0
            Me.lblNumberOfLabels.Text = "Number of labels selected to print"
        End If

        'Reset selected label location
        SelectedLabelID = ""
        ' Any change of the range invalidates the start cell. All "LBL" items are deselected, and
        ' the outer Try covers a layout box with no root items.
        Try
            For iscan As Integer = 0 To Me.svgboxPaperLayout.RootItems(0).Items.Count - 1
                Try
                    If Me.svgboxPaperLayout.RootItems(0).Items(iscan).Id.StartsWith("LBL") = True Then
                        Me.svgboxPaperLayout.RootItems(0).Items(iscan).Selected = False
                    End If
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try

        ' Re-enables or disables the layout box for the new count.
        Call procSetUpButtons()
    End Sub
    ''' <summary>
    ''' Mirror of cmbNumberFrom_EditValueChanged, except that the count is recomputed without first
    ''' checking SelectedPartNumberFrom. With no matching From text, the start index stays -1 and
    ''' the count stays 0.
    ''' </summary>
    Private Sub cmbNumberTo_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbNumberTo.EditValueChanged
        Dim myStartIndexNumber As Integer = -1
        Dim myEndIndexNumber As Integer = -1
        If flagLoadingData = True Then Exit Sub
        If IsPartNumber(Convert.ToString(Me.cmbNumberTo.EditValue), Vessel.DatabaseConnectionString) = True Then
            SelectedPartNumberTo = Me.cmbNumberTo.EditValue.ToString
            LabelsRangeCount = 0
            'Count printed labels
            'StartIndexNumber
            For icount As Integer = 0 To PartsAllNumbersArrayList.Count - 1
                If PartsAllNumbersArrayList.Item(icount).ToString = cmbNumberFrom.Text Then
                    myStartIndexNumber = icount
                    Exit For
                End If
            Next
            'EndIndexNumber
            For icount As Integer = PartsAllNumbersArrayList.Count - 1 To 0 Step -1
                If PartsAllNumbersArrayList.Item(icount).ToString = cmbNumberTo.Text Then
                    myEndIndexNumber = icount
                    Exit For
                End If
            Next
            If Not myStartIndexNumber = -1 And Not myEndIndexNumber = -1 Then
                If myStartIndexNumber <= myEndIndexNumber Then
                    LabelsRangeCount = myEndIndexNumber - myStartIndexNumber + 1
                Else
                    LabelsRangeCount = myStartIndexNumber - myEndIndexNumber + 1
                End If
                Me.lblNumberOfLabels.Text = LabelsRangeCount.ToString + " labels selected to print"
            End If
        Else
            SelectedPartNumberTo = ""
            LabelsRangeCount = 0
            Me.lblNumberOfLabels.Text = "Number of labels selected to print"
        End If

        'Reset selected label location
        SelectedLabelID = ""
        Try
            For iscan As Integer = 0 To Me.svgboxPaperLayout.RootItems(0).Items.Count - 1
                Try
                    If Me.svgboxPaperLayout.RootItems(0).Items(iscan).Id.StartsWith("LBL") = True Then
                        Me.svgboxPaperLayout.RootItems(0).Items(iscan).Selected = False
                    End If
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try

        Call procSetUpButtons()
    End Sub
    ''' <summary>
    ''' Changing the layout clears the start cell. Indexes 0 to 8 each load the matching label-sheet
    ''' SVG, and any other index keeps the current image.
    ''' </summary>
    Private Sub cmbLabelsPaperLayout_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLabelsPaperLayout.SelectedIndexChanged
        'Set labels location reset
        SelectedLabelID = ""

        SelectedPaperLayout = Me.cmbLabelsPaperLayout.Text
        'Set image
        Select Case Me.cmbLabelsPaperLayout.SelectedIndex
            Case 0
                Me.svgboxPaperLayout.SvgImage = My.Resources.Resources.Label_4x12
            Case 1
                Me.svgboxPaperLayout.SvgImage = My.Resources.Resources.Label_4x10
            Case 2
                Me.svgboxPaperLayout.SvgImage = My.Resources.Resources.Label_3x10
            Case 3
                Me.svgboxPaperLayout.SvgImage = My.Resources.Resources.Label_3x8
            Case 4
                Me.svgboxPaperLayout.SvgImage = My.Resources.Resources.Label_3x7
            Case 5
                Me.svgboxPaperLayout.SvgImage = My.Resources.Resources.Label_3x4
            Case 6
                Me.svgboxPaperLayout.SvgImage = My.Resources.Resources.Label_2x8
            Case 7
                Me.svgboxPaperLayout.SvgImage = My.Resources.Resources.Label_2x6
            Case 8
                Me.svgboxPaperLayout.SvgImage = My.Resources.Resources.Label_2x4
        End Select
    End Sub

    ''' <summary>
    ''' Ids of the form "LBL" followed by two digits give the cell number. Example: clicking LBL05
    ''' with a count of 4 gives FirstNumber 5 and LastNumber 8, so cells 06 to 08 are set selected
    ''' and every other cell is set unselected.
    ''' </summary>
    Private Sub svgboxPaperLayout_ItemClick(sender As Object, e As DevExpress.XtraEditors.SvgImageItemMouseEventArgs) Handles svgboxPaperLayout.ItemClick
        Dim FirstNumber As Integer = 0
        Dim LastNumber As Integer = 0
        SelectedLabelID = e.Item.Id
        If SelectedLabelID.StartsWith("LBL") Then
            ' An id without the "LBL" prefix leaves FirstNumber and LastNumber at 0.
            FirstNumber = CInt(SelectedLabelID.Substring(3, 2))
            LastNumber = FirstNumber + LabelsRangeCount - 1
        End If
        For icount As Integer = 0 To Me.svgboxPaperLayout.RootItems(0).Items.Count - 1
            Try
                If Me.svgboxPaperLayout.RootItems(0).Items(icount).Id.StartsWith("LBL") = True Then
                    ' Cells numbered at or below the clicked one, the clicked cell included, are
                    ' set unselected by this loop.
                    If CInt(Me.svgboxPaperLayout.RootItems(0).Items(icount).Id.Substring(3, 2)) > CInt(SelectedLabelID.Substring(3, 2)) Then
                        ' Only cells after the clicked one, up to the last needed, are marked, so
                        ' the marked cells plus the clicked one show where the range will print.
                        If CInt(Me.svgboxPaperLayout.RootItems(0).Items(icount).Id.Substring(3, 2)) > FirstNumber And CInt(Me.svgboxPaperLayout.RootItems(0).Items(icount).Id.Substring(3, 2)) <= LastNumber Then
                            Me.svgboxPaperLayout.RootItems(0).Items(icount).Selected = True
                        Else
                            Me.svgboxPaperLayout.RootItems(0).Items(icount).Selected = False
                        End If
                    Else
                        Me.svgboxPaperLayout.RootItems(0).Items(icount).Selected = False
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Validates, builds PartsNumbersArrayList when not in Order mode, then opens a ribbon print
    ''' preview of repLabels with the list, start cell, layout text and both connection strings.
    ''' </summary>
    Private Sub cbtOK_Click(sender As System.Object, e As System.EventArgs) Handles cbtOK.Click
        Dim myStartIndexNumber As Integer = -1
        Dim myEndIndexNumber As Integer = -1
        If Me.funValidateControls() = False Then Exit Sub
        ' In Order mode the caller's list is printed as it is, provided it is not empty.
        If Not flagOpenMode = "Order" Then
            'get numbers from arraylist and put them to PartsNumbersArrayList
            If Not SelectedPartNumberFrom = "" And Not SelectedPartNumberTo = "" Then
                ' The list is rebuilt on each OK, so printing twice does not append duplicates.
                PartsNumbersArrayList.Clear()
                'StartIndexNumber
                For icount As Integer = 0 To PartsAllNumbersArrayList.Count - 1
                    If PartsAllNumbersArrayList.Item(icount).ToString = cmbNumberFrom.Text Then
                        myStartIndexNumber = icount
                        Exit For
                    End If
                Next
                'EndIndexNumber
                For icount As Integer = PartsAllNumbersArrayList.Count - 1 To 0 Step -1
                    If PartsAllNumbersArrayList.Item(icount).ToString = cmbNumberTo.Text Then
                        myEndIndexNumber = icount
                        Exit For
                    End If
                Next
                If Not myStartIndexNumber = -1 And Not myEndIndexNumber = -1 Then
                    ' A reversed range is collected in descending index order. Example: start 3
                    ' and end 1 add items 3, 2, 1. Equal indexes add one item.
                    If myStartIndexNumber >= myEndIndexNumber Then
                        For icount As Integer = myStartIndexNumber To myEndIndexNumber Step -1
                            PartsNumbersArrayList.Add(PartsAllNumbersArrayList.Item(icount).ToString)
                        Next
                    Else
                        For icount As Integer = myStartIndexNumber To myEndIndexNumber
                            PartsNumbersArrayList.Add(PartsAllNumbersArrayList.Item(icount).ToString)
                        Next
                    End If
                End If
            Else
                ' Reached when either end was never accepted as a part number.
                XtraMessageBox.Show("Part number missing!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            'already in the list
            If Not PartsNumbersArrayList.Count = 0 Then
            Else
                ' Reached in Order mode when the caller passed an empty list.
                XtraMessageBox.Show("No parts to print!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        'Send PartsNumbersArrayList and SelectedLabelID to report
        Dim MyReport As New repLabels(PartsNumbersArrayList, SelectedLabelID, SelectedPaperLayout, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
        Dim printTool As New ReportPrintTool(MyReport, False)
        printTool.ShowRibbonPreview()
    End Sub

    ''' <summary>
    ''' Goes through FormClosing, so the close is refused while flagCanClose is False.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As System.Object, e As System.EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the labels help page in the viewer or the web browser chosen in frmZALVINIA settings,
    ''' in English or Polish. Any other language leaves the page unset. btnHelp is also the focus
    ''' target that funValidateControls uses to force Validating.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' The help window is only created when ManageFrame allows another window.
                ' Otherwise the user is told no more windows can open.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim vFormHelp As frmHelp
                    vFormHelp = New frmHelp
                    vFormHelp.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                    vFormHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' When the on-line location has no internet connection, the viewer
                            ' falls back to the local server files.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                vFormHelp.HelpFilesLocation = "Local server"
                            Else
                                vFormHelp.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    vFormHelp.HelpFile = "17000_Labels.html"
                                Case "Polish"
                                    vFormHelp.HelpFile = "17000_LabelsPOL.html"
                            End Select
                        Case "Local server"
                            vFormHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    vFormHelp.HelpFile = "17000_Labels.html"
                                Case "Polish"
                                    vFormHelp.HelpFile = "17000_LabelsPOL.html"
                            End Select
                    End Select
                    vFormHelp.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' In browser mode the page is started as a process, built from the on-line directory
            ' or from HelpDirectoryLocal plus the file name.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/17000_Labels.html")
                            Case "Polish"
                                Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/17000_LabelsPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "17000_Labels.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "17000_LabelsPOL.html")
                        End Select
                End Select
        End Select
    End Sub
End Class
