' Holds the tasks manager form's layout-settings state and its form lifecycle handlers. When the
' form is shown, it loads stored layout settings into SplittersPostionsInitial, then either
' applies the stored splitter position or records the current one, and scrolls the Gantt chart to
' today. When the form is closing, it passes SplittersPostionsFinal to SaveFormSize, and after it
' closes it reports the close to frmZALVINIA's frame manager.
Imports System.Runtime.Serialization.Formatters.Binary
Imports ClsESRVesselFlatRecord
Imports DevExpress.Utils
Imports System.Data.OleDb
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.TextEdit
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraEditors.ButtonEdit
Imports DevExpress.XtraEditors.Popup.ButtonPopupControl
Imports DevExpress.XtraGantt
Imports DevExpress.Mvvm.UI.Interactivity
Imports DevExpress.XtraTreeList.Columns

Partial Public Class frmTasksManager
    Inherits DevExpress.XtraEditors.XtraForm

    Public SplittersPostionsInitial As New clsFrameInternalSettings
    Public SplittersPostionsFinal As New clsFrameInternalSettings
    Public flagOpenFrom As String = "Voyager"
    Public flagIsRemoteSelect As Boolean = False
    Public flagEditSerie As Boolean = False
    Dim TAListItems As New ArrayList
    Private datInitialDateTime As DateTime = DateTime.Now
    Private datFinalDateTime As DateTime = DateTime.Now
    Private datInitialDueDateTime As DateTime = DateTime.Now
    Private datFinalDueDateTime As DateTime = DateTime.Now

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmTasksManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Refreshes the main form each time this form loses activation.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmTasksManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "TasksManager", 1, "View")
    End Sub

    Private Sub frmTasksManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormSize(Me, SplittersPostionsFinal)
    End Sub

    Private Sub frmTasksManager_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        SplittersPostionsInitial = GetFormSize(Me, False)
        ' Final starts from the loaded settings, so SaveFormSize receives them at closing even if
        ' nothing else updates them.
        SplittersPostionsFinal = SplittersPostionsInitial
        With SplittersPostionsInitial
            ' A Position1 of -1 means no position is stored, so the splitter keeps its current
            ' position and that value is written back into the settings.
            If .Position1 <> -1 Then
                splitBase.SplitterPosition = .Position1
            Else
                .Position1 = splitBase.SplitterPosition
            End If
        End With
        ' Opens the Gantt chart scrolled to the current date.
        ganttTasks.ScrollChartToDate(DateTime.Today)
    End Sub
End Class
