' Runs a dialog for saving selected configuration tables from the vessels database to a file,
' loading such a file, and applying the loaded tables back. On Shown it builds a clsConfigurator
' from VesselsConnectionString, and every later handler works through that shared instance. Save
' and Apply first copy the grid checkboxes into the configurator's per-table Boolean collections,
' keyed by table name. They then call GenerateConfigurationFile or ApplyConfiguration once and
' paint status images from imlConfigurationStatus into each grid row. Load fills the second grid,
' which Apply needs, and closing is guarded while a configuration is in progress.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen

Public Class dlgConfigurationManager
    ''' <summary>
    ''' Must be assigned by the caller before the form is shown, because the Shown handler passes it
    ''' to the clsConfigurator constructor and nothing else in this form sets it.
    ''' </summary>
    Public VesselsConnectionString As String  ' current DB connection
    ''' <summary>
    ''' Assigned in the Shown handler and then shared by every button handler and by FormClosing.
    ''' Its selection collections are the only channel through which the grids tell it which tables
    ''' to save or apply.
    ''' </summary>
    Public VoyagerConfigurator As clsConfigurator
    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    ''' <summary>
    ''' Reports the close to frmZALVINIA.ZALVINIA.ManageFrame under the name "ConfigurationManager". The help
    ''' button calls the same method with "Open", and a False result there means no further window
    ''' may be opened.
    ''' </summary>
    Private Sub dlgConfigurationManager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' FormClosed fires only after a close has actually happened, and FormClosing may still
        ' cancel before that. ManageFrame therefore hears "Close" only for real closes, not for
        ' attempts the user refused.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "ConfigurationManager", 1, "View")
    End Sub

    ''' <summary>
    ''' Asks the user only when the configurator reports a configuration in progress. Yes clears
    ''' that flag on the shared configurator and lets the close go ahead. No sets e.Cancel so the
    ''' dialog stays open. When nothing is in progress, e.Cancel is left as it came in, so Cancel,
    ''' the title-bar close button and the Me.Close calls after Apply all close the form directly.
    ''' </summary>
    Private Sub dlgConfigurationManager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If VoyagerConfigurator.ConfigurationInProgress Then
            If XtraMessageBox.Show("Configuration in progress. Cancel configuration?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                ' The flag is reset on the configurator before the form goes away, so later code
                ' reading ConfigurationInProgress from this instance sees False.
                VoyagerConfigurator.ConfigurationInProgress = False
                e.Cancel = False
            Else
                ' Cancelling the close here also stops Me.Close called from cbtCancel or from the
                ' end of Apply, because both route through this same event.
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the screen DPI from a Graphics created on the form. At exactly 96 DPI no font is
    ''' touched and only the border style is set. At any other DPI, the form font and five control
    ''' fonts are multiplied by 100 / DpiX. For example, at 120 DPI an 8.25 pt font becomes 8.25 *
    ''' 100 / 120 = 6.875 pt, and at 144 DPI a 9 pt font becomes 6.25 pt.
    ''' </summary>
    Private Sub dlgConfigurationManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim g As System.Drawing.Graphics
        ' CreateGraphics returns an object that holds a device context, which is why it is
        ' disposed at the end of this handler.
        g = Me.CreateGraphics()
        If g.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' Rescale the Font according to the new DPI setting
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            ' The Font constructor with only family and size gives a regular style, so the header
            ' passes FontStyle.Bold explicitly to keep its bold look after rescaling. The buttons
            ' below get regular style.
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            Me.cbtApplyConfiguration.Font = New Font(Me.cbtApplyConfiguration.Font.FontFamily, Me.cbtApplyConfiguration.Font.Size * 100 / g.DpiX)
            Me.cbtSaveConfiguration.Font = New Font(Me.cbtSaveConfiguration.Font.FontFamily, Me.cbtSaveConfiguration.Font.Size * 100 / g.DpiX)
            Me.cbtLoadConfiguration.Font = New Font(Me.cbtLoadConfiguration.Font.FontFamily, Me.cbtLoadConfiguration.Font.Size * 100 / g.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / g.DpiX)
            ' Both branches end with a fixed dialog border, so the window cannot be resized by the
            ' user whatever the DPI.
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' Releases the Graphics created above. Any new early exit added between the two calls
        ' would skip this Dispose.
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Work is done in Shown rather than Load so the wait form can appear over a visible dialog
    ''' while the configurator is built and the save grid filled. The order matters:
    ''' procUpdateAvailableConfigurationsToSave reads VoyagerConfigurator, so the configurator must
    ''' exist first. The advisory message comes only after the wait form is closed.
    ''' </summary>
    Private Sub dlgConfigurationManager_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The static SplashScreenManager shows a WaitF wait form owned by this dialog. Each
        ' handler in this class pairs ShowForm with a later CloseForm on its normal path.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))

        ' Any previous configurator is replaced, so selections stored in an earlier instance are
        ' lost. The save-grid rows are built from this new instance's collections.
        VoyagerConfigurator = New clsConfigurator(VesselsConnectionString)
        procUpdateAvailableConfigurationsToSave()
        SplashScreenManager.CloseForm()
        XtraMessageBox.Show("Before loading new configuration it is recomended to save actual configuration.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Rebuilds the save grid from scratch, adding one row per key in
    ''' ConfigurationsToSaveSelectedCollection in that collection's enumeration order. For each
    ''' known key, it shows the stored Boolean in the checkbox and a fixed description. It locks the
    ''' row with a tooltip when the matching ...ToDeleteCollection is empty. A key not listed in the
    ''' Select Case still gets a row with its name and status image, but no description or checkbox
    ''' value.
    ''' </summary>
    Private Sub procUpdateAvailableConfigurationsToSave()
        Dim index As Integer
        Dim i As Integer
        ' Clearing first keeps the grid from gaining duplicate rows if this routine is ever called
        ' again on the same instance.
        dbgConfigurationToSave.Rows.Clear()
        ' ElementAt(i) walks the collection in its own enumeration order, so row order in the grid
        ' follows the configurator's key order, not the order of the Case branches below.
        For i = 0 To VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Count - 1
            ' Rows.Add returns the index of the new row, and every cell write below addresses that
            ' index rather than the last row.
            index = dbgConfigurationToSave.Rows.Add(New DataGridViewRow)

            ' The raw key is kept in the TableName cell because the Save handler later matches
            ' that exact text to write the checkbox back to the same collection entry.
            dbgConfigurationToSave.Rows(index).Cells("TableName").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.ElementAt(i).Key
            Select Case VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.ElementAt(i).Key
                ' Each Case follows the same pattern: checkbox from the selection collection, a
                ' human-readable description, then a lock based on whether the configurator holds
                ' any rows for that table.
                Case "AccessDetails"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("AccessDetails")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "Program access configuration"
                    ' The lock depends on the item count of the table's ...ToDeleteCollection, not
                    ' on the selection flag. For example, if that collection has 0 items, the row
                    ' becomes read-only with the tooltip shown, while the checkbox still displays
                    ' whatever Boolean the selection collection held.
                    If VoyagerConfigurator.AccessDetailsToDeleteCollection.Count = 0 Then
                        ' Making the whole row read-only prevents the user from toggling the
                        ' checkbox cell. Save still reads that cell, so the stored value goes back
                        ' into the collection unchanged.
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No access configuration to save"
                    Else
                        ' An empty tooltip is written explicitly so an editable row never shows an
                        ' explanatory text.
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
                Case "DocumentsGroups"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("DocumentsGroups")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "Documents groups"
                    If VoyagerConfigurator.DocumentsGroupsToDeleteCollection.Count = 0 Then
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No document group to save"
                    Else
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
                Case "DocumentsLocations"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("DocumentsLocations")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "Documents locations"
                    If VoyagerConfigurator.DocumentsLocationsToDeleteCollection.Count = 0 Then
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No document location to save"
                    Else
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
                Case "TransfersLocations"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("TransfersLocations")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "Transfers locations"
                    If VoyagerConfigurator.TransfersLocationsToDeleteCollection.Count = 0 Then
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No transfer location to save"
                    Else
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
                ' Ports follows the same pattern as the rows above: the description shown equals
                ' the key, and the lock uses PortsToDeleteCollection.
                Case "Ports"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("Ports")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "Ports"
                    If VoyagerConfigurator.PortsToDeleteCollection.Count = 0 Then
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No port to save"
                    Else
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
                Case "Positions"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("Positions")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "Users positions"
                    If VoyagerConfigurator.PositionsToDeleteCollection.Count = 0 Then
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No task position to save"
                    Else
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
                Case "TasksGroups"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("TasksGroups")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "Tasks groups"
                    If VoyagerConfigurator.TasksGroupsToDeleteCollection.Count = 0 Then
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No task group to save"
                    Else
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
                Case "TasksLayouts"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("TasksLayouts")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "Tasks layouts"
                    If VoyagerConfigurator.TasksLayoutsToDeleteCollection.Count = 0 Then
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No task layout to save"
                    Else
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
                Case "TasksScenarios"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("TasksScenarios")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "Tasks scenarios"
                    If VoyagerConfigurator.TasksScenariosToDeleteCollection.Count = 0 Then
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No task scenario to save"
                    Else
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
                Case "GeneralDepartments"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("GeneralDepartments")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "General departments"
                    If VoyagerConfigurator.GeneralDepartmentsToDeleteCollection.Count = 0 Then
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No general department to save"
                    Else
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
                ' The ComponentTypes description uses the plural "Components types", and its
                ' tooltip and lock follow the shared pattern with
                ' ComponentTypesToDeleteCollection.
                Case "ComponentTypes"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("ComponentTypes")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "Components types"
                    If VoyagerConfigurator.ComponentTypesToDeleteCollection.Count = 0 Then
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No components types to save"
                    Else
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
                Case "Devices"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("Devices")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "Devices"
                    If VoyagerConfigurator.DevicesToDeleteCollection.Count = 0 Then
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No Devices to save"
                    Else
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
                Case "AutomationCodes"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("AutomationCodes")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "Automation codes"
                    If VoyagerConfigurator.AutomationCodesToDeleteCollection.Count = 0 Then
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No automation codes to save"
                    Else
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
                Case "Units"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("Units")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "Units"
                    If VoyagerConfigurator.UnitsToDeleteCollection.Count = 0 Then
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No Units to save"
                    Else
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
                Case "Consumables"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("Consumables")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "Consumables"
                    If VoyagerConfigurator.ConsumablesToDeleteCollection.Count = 0 Then
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No Consumables to save"
                    Else
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
                ' ConsumableGroups is the last key handled. Any further key added to the
                ' configurator needs its own Case here and in the Save, Load and Apply handlers to
                ' get a description, lock and round-trip.
                Case "ConsumableGroups"
                    dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").Value = VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("ConsumableGroups")
                    dbgConfigurationToSave.Rows(index).Cells("TableDescription").Value = "Consumable groups"
                    If VoyagerConfigurator.ConsumableGroupsToDeleteCollection.Count = 0 Then
                        dbgConfigurationToSave.Rows(index).ReadOnly = True
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = "No Consumable groups to save"
                    Else
                        dbgConfigurationToSave.Rows(index).Cells("IsTableSelected").ToolTipText = ""
                    End If
            End Select
            ' Every row starts with Images(0) as its neutral status. Save replaces it with
            ' Images(2) for ticked rows when generation returns 1.
            dbgConfigurationToSave.Rows(index).Cells("TableConfigured").Value = Me.imlConfigurationStatus.Images(0)
        Next
    End Sub

    ''' <summary>
    ''' Closing through Me.Close still raises FormClosing, so the in-progress prompt applies to this
    ''' button too.
    ''' </summary>
    Private Sub cbtCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Applies the tables listed in the load grid. It resets each row's status to Images(0), copies
    ''' each row's checkbox into ConfigurationsToLoadSelectedCollection under the row's table name,
    ''' calls ApplyConfiguration once, and then maps each table's result code to a status image. A
    ''' result of -2 on any table marks the whole run as failed. Every other outcome shows the
    ''' success message. Either way the dialog closes at the end.
    ''' </summary>
    Private Sub cbtApplyConfiguration_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtApplyConfiguration.Click
        Dim IndexRow As Integer
        Dim OperationsSummary As structConfigurationResults
        Dim OperationsSuccess As Boolean = True
        Dim OperationsPerformed As Boolean = True
        ' The load grid gets rows only from cbtLoadConfiguration_Click. If no file has been
        ' loaded, or the loaded file produced no tables, the handler stops here before showing the
        ' wait form.
        If dbgConfigurationToLoad.Rows.Count = 0 Then
            XtraMessageBox.Show("There is nothing to apply.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        SplashScreenManager.ShowForm(Me, GetType(WaitF))

        For IndexRow = 0 To dbgConfigurationToLoad.Rows.Count - 1
            ' Resetting every row to the neutral image first means a row whose result code is not
            ' -2, 0 or 2 still shows Images(0) instead of an icon left over from an earlier run.
            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
            ' TableNameToLoad holds the exact key written by the Load handler. A name not matched
            ' below is skipped, so that table's entry in ConfigurationsToLoadSelectedCollection
            ' keeps whatever value it had before.
            Select Case dbgConfigurationToLoad.Rows(IndexRow).Cells("TableNameToLoad").Value.ToString
                Case "AccessDetails"
                    ' CBool turns the checkbox value into the flag. A checkbox cell never touched
                    ' has no value, and CBool(Nothing) gives False in Visual Basic, so such a
                    ' table is not selected.
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("AccessDetails") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
                Case "DocumentsGroups"
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("DocumentsGroups") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
                Case "DocumentsLocations"
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("DocumentsLocations") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
                Case "TransfersLocations"
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("TransfersLocations") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
                Case "Ports"
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("Ports") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
                Case "Positions"
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("Positions") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
                Case "TasksGroups"
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("TasksGroups") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
                Case "TasksLayouts"
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("TasksLayouts") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
                Case "TasksScenarios"
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("TasksScenarios") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
                Case "GeneralDepartments"
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("GeneralDepartments") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
                Case "ComponentTypes"
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("ComponentTypes") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
                Case "Devices"
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("Devices") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
                Case "AutomationCodes"
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("AutomationCodes") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
                Case "Units"
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("Units") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
                Case "Consumables"
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("Consumables") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
                Case "ConsumableGroups"
                    VoyagerConfigurator.ConfigurationsToLoadSelectedCollection.Item("ConsumableGroups") = CBool(dbgConfigurationToLoad.Rows(IndexRow).Cells("IsTableSelectedToLoad").Value)
            End Select
        Next

        ' One call applies every selected table and returns a structConfigurationResults with one
        ' Integer result field per table. The grid loop below reads the field that matches each
        ' row.
        OperationsSummary = VoyagerConfigurator.ApplyConfiguration

        ' Only tables that have a row in the load grid are reported. A table absent from the
        ' loaded file has no row, so its result field is never read.
        For IndexRow = 0 To dbgConfigurationToLoad.Rows.Count - 1
            Select Case dbgConfigurationToLoad.Rows(IndexRow).Cells("TableNameToLoad").Value.ToString
                Case "AccessDetails"
                    ' Result codes handled: -2 sets the error image Images(3) and clears
                    ' OperationsSuccess, 0 keeps Images(0), and 2 sets Images(2). For example, if
                    ' PortsResult is -2 and every other result is 0, only the Ports row shows
                    ' Images(3), but the whole run reports failure.
                    Select Case OperationsSummary.AccessDetailsResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        ' Code 0 leaves the neutral image already written before
                        ' ApplyConfiguration, so the row looks the same as an untouched one.
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        ' Code 2 shows Images(2), the same image the Save handler uses for a table
                        ' written successfully.
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
                Case "DocumentsGroups"
                    Select Case OperationsSummary.DocumentsGroupsResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
                Case "DocumentsLocations"
                    Select Case OperationsSummary.DocumentsLocationsResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
                Case "TransfersLocations"
                    Select Case OperationsSummary.TransfersLocationsResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
                ' Same mapping as the rows above, read from OperationsSummary.PortsResult. Each
                ' table has its own field, so a new table needs a new field and a new Case here.
                Case "Ports"
                    Select Case OperationsSummary.PortsResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
                Case "Positions"
                    Select Case OperationsSummary.PositionsResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
                Case "TasksGroups"
                    Select Case OperationsSummary.TasksGroupsResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
                Case "TasksLayouts"
                    Select Case OperationsSummary.TasksLayoutsResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
                Case "TasksScenarios"
                    Select Case OperationsSummary.TasksScenariosResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
                Case "GeneralDepartments"
                    Select Case OperationsSummary.GeneralDepartmentsResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
                ' ComponentTypes uses ComponentTypesResult with the same -2 / 0 / 2 mapping. Any
                ' other value leaves the row at Images(0) and does not affect OperationsSuccess.
                Case "ComponentTypes"
                    Select Case OperationsSummary.ComponentTypesResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
                Case "Devices"
                    Select Case OperationsSummary.DevicesResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
                Case "AutomationCodes"
                    Select Case OperationsSummary.AutomationCodesResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
                Case "Units"
                    Select Case OperationsSummary.UnitsResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
                Case "Consumables"
                    Select Case OperationsSummary.ConsumablesResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
                ' ConsumableGroupsResult is the last result mapped. Only -2 can clear
                ' OperationsSuccess, so unexpected codes still count as success.
                Case "ConsumableGroups"
                    Select Case OperationsSummary.ConsumableGroupsResult
                        Case -2 ' Error in table generation
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(3)
                            OperationsSuccess = False
                        Case 0
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                        Case 2
                            dbgConfigurationToLoad.Rows(IndexRow).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(2)
                    End Select
            End Select

        Next

        ' The wait form is closed before either message box appears.
        SplashScreenManager.CloseForm()
        ' A single -2 from any table is enough to report failure for the whole apply. The dialog
        ' then closes, and the per-row icons are no longer visible.
        If OperationsSuccess = False Then
            XtraMessageBox.Show("Applying configuration falied. Try again to load previous configuration.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            ' OperationsPerformed is set to True at its declaration and not changed in this
            ' method. In this branch OperationsSuccess is also True, so the comparison holds and
            ' the success message is shown.
            If OperationsSuccess = OperationsPerformed Then
                XtraMessageBox.Show("Applying completed successfully.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks for a target file and, on OK, copies each save-grid checkbox into
    ''' ConfigurationsToSaveSelectedCollection. It then sets ConfigPathFileName and calls
    ''' GenerateConfigurationFile, which takes no arguments and returns a code. On code 1 every
    ''' ticked row gets Images(2). The code is then turned into one of four messages. Pressing
    ''' Cancel in the file dialog skips all of this and shows nothing.
    ''' </summary>
    Private Sub cbtSaveConfiguration_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtSaveConfiguration.Click
        Dim configFileName As String = ""
        Dim IndexRow As Integer
        Dim ReturnedValue As Integer

        ' The dialog opens in the same starting folder every time rather than the last folder
        ' used.
        dlgSaveConfiguration.InitialDirectory = "c:\"

        If dlgSaveConfiguration.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The wait form appears only after the user has picked a file, so it is never shown
            ' over the file dialog.
            SplashScreenManager.ShowForm(Me, GetType(WaitF))
            configFileName = dlgSaveConfiguration.FileName
            ' An empty file name skips generation and sets the code -2, which the message block
            ' below reports as a user cancellation.
            If configFileName <> "" Then
                For IndexRow = 0 To dbgConfigurationToSave.Rows.Count - 1
                    ' Each row is reset to the neutral image before the new selections are
                    ' written, so icons from an earlier save do not remain.
                    dbgConfigurationToSave.Rows(IndexRow).Cells("TableConfigured").Value = Me.imlConfigurationStatus.Images(0)
                    Select Case dbgConfigurationToSave.Rows(IndexRow).Cells("TableName").Value.ToString
                        Case "AccessDetails"
                            ' Read-only rows are copied too. Their checkbox still holds the value
                            ' loaded into it by procUpdateAvailableConfigurationsToSave, so their
                            ' stored selection goes back unchanged.
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("AccessDetails") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                        Case "DocumentsGroups"
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("DocumentsGroups") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                        Case "DocumentsLocations"
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("DocumentsLocations") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                        Case "TransfersLocations"
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("TransfersLocations") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                        Case "Ports"
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("Ports") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                        Case "Positions"
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("Positions") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                        Case "TasksGroups"
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("TasksGroups") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                        Case "TasksLayouts"
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("TasksLayouts") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                        Case "TasksScenarios"
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("TasksScenarios") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                        Case "GeneralDepartments"
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("GeneralDepartments") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                        Case "ComponentTypes"
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("ComponentTypes") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                        Case "Devices"
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("Devices") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                        Case "AutomationCodes"
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("AutomationCodes") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                        Case "Units"
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("Units") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                        Case "Consumables"
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("Consumables") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                        Case "ConsumableGroups"
                            VoyagerConfigurator.ConfigurationsToSaveSelectedCollection.Item("ConsumableGroups") = CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value)
                    End Select
                Next
                ' The path must be set before GenerateConfigurationFile is called, because that
                ' call receives no file name of its own.
                VoyagerConfigurator.ConfigPathFileName = configFileName
                ' Codes seen by this handler: 1 success, 0 nothing to generate, -1 generation
                ' error, and -2 set locally for an empty file name.
                ReturnedValue = VoyagerConfigurator.GenerateConfigurationFile
                For IndexRow = 0 To dbgConfigurationToSave.Rows.Count - 1
                    ' The grid cell is checked again here instead of the collection. Both hold the
                    ' same value after the loop above. For example, with code 1 and only Ports and
                    ' Units ticked, exactly those two rows get Images(2), and the rest keep
                    ' Images(0).
                    If ReturnedValue = 1 AndAlso CBool(dbgConfigurationToSave.Rows(IndexRow).Cells("IsTableSelected").Value) Then
                        dbgConfigurationToSave.Rows(IndexRow).Cells("TableConfigured").Value = Me.imlConfigurationStatus.Images(2)
                    End If
                Next
            Else
                ' No configurator call is made on this path, so the selection collections keep the
                ' values they had before.
                ReturnedValue = -2
            End If
            SplashScreenManager.CloseForm()
            ' A code outside -2 to 1 shows no message at all, and the grid keeps the neutral icons
            ' set above.
            Select Case ReturnedValue
                Case -2 ' Generation canceld by user
                    XtraMessageBox.Show("Generation canceled by user.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case -1 ' Error in configuration file generation
                    XtraMessageBox.Show("Configuration generation error. Configuration not saved.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case 0  ' No data to generate Configuration
                    XtraMessageBox.Show("Nothing to generate.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case 1  ' Configuration generated correctly
                    XtraMessageBox.Show("Successfully generated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Asks for a configuration file, points the configurator at it, and calls
    ''' LoadConfigurationFile. It then rebuilds the load grid with one row for each table whose
    ''' ...ToLoadCollection has at least one item. Rows appear in a fixed order covering sixteen
    ''' tables. The checkbox cell is not written here, so the user chooses which listed tables Apply
    ''' will use.
    ''' </summary>
    Private Sub cbtLoadConfiguration_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtLoadConfiguration.Click
        Dim configFileName As String = ""
        Dim index As Integer

        ' Like Save, the file dialog always opens in the same starting folder.
        dlgLoadConfiguration.InitialDirectory = "c:\"

        If dlgLoadConfiguration.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SplashScreenManager.ShowForm(Me, GetType(WaitF))
            configFileName = dlgLoadConfiguration.FileName
            ' With an empty file name, the grid is not cleared, so rows from an earlier load stay
            ' in place and Apply would still use them.
            If configFileName <> "" Then
                ' ConfigPathFileName is shared with Save, so after a load it points at the loaded
                ' file until another save or load changes it.
                VoyagerConfigurator.ConfigPathFileName = configFileName
                ' The return value is not read. The grid is rebuilt from whatever the
                ' ...ToLoadCollection counts hold after this call.
                VoyagerConfigurator.LoadConfigurationFile()
                ' Update list of available table configuration
                dbgConfigurationToLoad.Rows.Clear()
                ' The name written to TableNameToLoad must match the Case labels in
                ' cbtApplyConfiguration_Click exactly. Otherwise Apply ignores the row's checkbox
                ' and its result.
                If VoyagerConfigurator.AccessDetailsToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "AccessDetails"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "Program access configuration"
                    ' The status image starts neutral. Apply overwrites it with the per-table
                    ' result.
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If
                If VoyagerConfigurator.DocumentsGroupsToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "DocumentsGroups"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "Documents groups"
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If
                If VoyagerConfigurator.DocumentsLocationsToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "DocumentsLocations"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "Documents locations"
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If
                If VoyagerConfigurator.TransfersLocationsToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "TransfersLocations"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "Transfers locations"
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If
                ' The Ports row is added only when PortsToLoadCollection is non-empty. A file
                ' whose Ports section is empty produces no Ports row and therefore no Ports result
                ' display.
                If VoyagerConfigurator.PortsToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "Ports"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "Ports"
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If
                If VoyagerConfigurator.PositionsToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "Positions"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "Users positions"
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If
                If VoyagerConfigurator.TasksGroupsToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "TasksGroups"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "Tasks groups"
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If
                If VoyagerConfigurator.TasksLayoutsToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "TasksLayouts"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "Tasks layouts"
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If
                If VoyagerConfigurator.TasksScenariosToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "TasksScenarios"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "Tasks scenarios"
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If
                If VoyagerConfigurator.GeneralDepartmentsToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "GeneralDepartments"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "General departments"
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If
                ' The ComponentTypes row reuses the description "Components types" from the save
                ' grid, so both grids show the same label for this key.
                If VoyagerConfigurator.ComponentTypesToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "ComponentTypes"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "Components types"
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If
                If VoyagerConfigurator.DevicesToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "Devices"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "Devices"
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If
                If VoyagerConfigurator.AutomationCodesToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "AutomationCodes"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "Automation codes"
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If
                If VoyagerConfigurator.UnitsToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "Units"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "Units"
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If
                If VoyagerConfigurator.ConsumablesToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "Consumables"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "Consumables"
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If
                ' ConsumableGroups is the last table checked, which fixes its position as the
                ' final row whenever it is present.
                If VoyagerConfigurator.ConsumableGroupsToLoadCollection.Count <> 0 Then
                    index = dbgConfigurationToLoad.Rows.Add(New DataGridViewRow)
                    dbgConfigurationToLoad.Rows(index).Cells("TableNameToLoad").Value = "ConsumableGroups"
                    dbgConfigurationToLoad.Rows(index).Cells("TableDescriptionToLoad").Value = "Consumable groups"
                    dbgConfigurationToLoad.Rows(index).Cells("TableConfiguredToLoad").Value = Me.imlConfigurationStatus.Images(0)
                End If

            End If
            ' The wait form closes whether or not a file name was given. It is not reached if the
            ' user cancelled the file dialog, since it was never shown then.
            SplashScreenManager.CloseForm()
        End If
    End Sub

    ''' <summary>
    ''' Opens help according to three settings on frmZALVINIA.ZALVINIA: HelpFilesViewer chooses
    ''' between the in-program frmHelp window and the system's default handler, HelpFilesLocation
    ''' chooses on-line or local files, and HelpLanguage picks the English or Polish page. A setting
    ''' value not listed in a Select Case leads to no action for that branch.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' Open Microsoft help viewer
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim FormToOpen As New frmHelp
                    ' The on-line base is built from HelpDirectoryOnLine with a scheme and host
                    ' prefix and a trailing slash. frmHelp receives both directories, so it can
                    ' use either location.
                    FormToOpen.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"  ' Set on-line directory
                    FormToOpen.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal  ' Set local help file directory
                    ' Set help file location
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' The Internet check runs only for the on-line setting. Without a
                            ' connection the window falls back to local files, but the file name
                            ' is still chosen from HelpLanguage as below.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                FormToOpen.HelpFilesLocation = "On-line"
                            Else
                                FormToOpen.HelpFilesLocation = "Local server" ' If no Internet connection force to open local help files
                            End If
                            ' Set help file language
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    ' If HelpLanguage is neither English nor Polish, HelpFile is
                                    ' left unset on frmHelp before it is shown.
                                    FormToOpen.HelpFile = "6000_Configurator.html"
                                Case "Polish"
                                    FormToOpen.HelpFile = "6000_ConfiguratorPOL.html"
                            End Select
                        Case "Local server"
                            FormToOpen.HelpFilesLocation = "Local server"
                            ' Set help file language
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    FormToOpen.HelpFile = "6000_Configurator.html"
                                Case "Polish"
                                    FormToOpen.HelpFile = "6000_ConfiguratorPOL.html"
                            End Select
                    End Select
                    ' Show is non-modal, so the help window and this dialog stay usable side by
                    ' side.
                    FormToOpen.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' In browser mode, ManageFrame is not consulted and no frmHelp is created.
            ' Process.Start hands the address or path to the system's default handler.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The page address is the on-line directory with the scheme and
                                ' host prefix, plus the page name.
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/6000_Configurator.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/6000_ConfiguratorPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The local directory and file name are joined without a
                                ' separator. For example, a HelpDirectoryLocal ending in a
                                ' backslash yields a valid path, while one without a trailing
                                ' separator produces a merged file name.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "6000_Configurator.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "6000_ConfiguratorPOL.html")
                        End Select
                End Select
        End Select
    End Sub
End Class
