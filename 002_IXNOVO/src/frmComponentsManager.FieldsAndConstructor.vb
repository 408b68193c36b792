Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Localization
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraGrid.Export
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors.TextEdit
Imports DevExpress.XtraPrinting

Partial Public Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    Public flagCanClose As Boolean = False

    Public SplittersPostionsInitial As New modCls.clsFrameInternalSettings
    Public SplittersPostionsFinal As New modCls.clsFrameInternalSettings

    Public flagOpenFrom As String = "Voyager"

    ' Search Control Variables Declaration
    Public flagIsRemoteSelect As Boolean = False    ' For selecting search item from General Find Form
    Public JobItemStampSelected As String = ""
    Public WorkOrderItemStampSelected As String = ""
    Public RequisitionOrderItemStampSelected As String = ""

    Public SelectedComponentItemStamp As String = "" 'component item stamp
    Public SelectedComponentNumber As String = ""
    ''' <summary>
    ''' Starts at -1, meaning no node has been selected yet.
    ''' </summary>
    Public SelectedComponentNodeIndex As Integer = -1 'node index (i.e. component id in TreeList1
    ''' <summary>
    ''' Starts at -1 until a component row is selected.
    ''' </summary>
    Public SelectedComponentListIndex As Integer = -1   'ComponentList index
    Public SelectedPartItemStamp As String = ""
    Public SelectedPartNumber As String = ""
    ''' <summary>
    ''' Starts at -1 until a part row is selected.
    ''' </summary>
    Public SelectedPartListIndex As Integer = -1 'PartList index
    Public flagCalculatedNewComponentNumber As String = ""
    Public flagCalculatedNewPartNumber As String = ""

    ''' <summary>
    ''' The search position starts at the first match.
    ''' </summary>
    Public flagComponentFindIndex As Integer = 0 'index for components search
    Public flagFindingMode As Boolean = False 'flag indicating that you are in searching components
    ''' <summary>
    ''' Holds the components found by the last search, while ComponentFindListToLoop holds the
    ''' sequence stepped through.
    ''' </summary>
    Public ComponentFindList As New ArrayList 'array containing objects from find
    Public ComponentFindListToLoop As New ArrayList  'array containing objects to loop for search sequence
    Public flagFindComponents As Boolean = True 'flag to find components
    Public flagFindParts As Boolean = True 'flag to find parts
    Public flagFindJobs As Boolean = True 'flag to find Jobs
    Public flagFindRO As Boolean = True 'flag to find RO
    Public flagFindWO As Boolean = True 'flag to find WO
    ''' <summary>
    ''' Log reports and log transactions are left out of the search by default. All other categories
    ''' are included.
    ''' </summary>
    Public flagFindLogReports As Boolean = False 'flag to find LogReports
    Public flagFindLogTransactions As Boolean = False 'flag to find LogTransactions

    Public JobFindList As New ArrayList 'array containing objects from find
    Public ROFindList As New ArrayList 'array containing objects from find
    Public WOFindList As New ArrayList 'array containing objects from find

    Public LogReportsFindList As New ArrayList 'array containing objects from find
    Public LogTransactionsFindList As New ArrayList 'array containing objects from find

    ' End of Variables Declaration 

    ' Add new options for component search   
    Public SearchItemList As New clsSearchItemList 'list for random access
    Public SearchNumberSelected As String = ""
    Public SearchNumberComponent As String = ""
    Public SearchTypeSelected As String = ""

    Public flagSelectingMode As String = ""
    ' End of Modification

    Public ComponentList As New clsMAComponentList
    Public SparePartsList As New clsMAComponentList
    Public JobsList As New clsMAJobList
    Public WorkOrdersList As New clsWOWorkOrderHeaderList
    Public RequisitionOrdersList As New clsRORequisitionOrderHeaderList
    Public LogReportsList As New clsMALogReportItemList
    Public LogTransactionsList As New clsMALogTransactionItemList

    ''' <summary>
    ''' This default vessel has an empty path collection and is always replaced by the vessel passed
    ''' to the constructor.
    ''' </summary>
    Public Vessel As New clsVessel(New clsVesselPathCollection)

    Public WaitFormManager As SplashScreenManager = New SplashScreenManager() 'add a SplashScreenManager component to your form to display a WaitForm
    ''' <summary>
    ''' Starts True because data is loading while the form is being built.
    ''' </summary>
    Public flagLoadingData As Boolean = True


    ''' <summary>
    ''' Order matters here. The controls must exist before the data is loaded. Vessel must be
    ''' assigned before JobCopied and GetDataComponents, because both read its connection strings.
    ''' </summary>
    Public Sub New(relVessel As clsVessel)
        InitializeComponent()
        Vessel = relVessel
        ' JobCopied on frmZALVINIA gets a new job each time this form is constructed, so any job
        ' held there before is replaced.
        IXNOVO.frmZALVINIA.JobCopied = New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
        GetDataComponents(False, False)
        procReloadCmbFindComponent()
    End Sub
 
    Private Sub frmComponentsManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Refreshes the main form whenever this window loses focus.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmComponentsManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Runs only once closing has completed, so a close cancelled in FormClosing never reaches
        ' this call. The frame key is "COMP" followed by the vessel's item stamp.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "COMP" & Vessel.ItemStamp, 1, "View")
    End Sub

    Private Sub frmComponentsManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' SplittersPostionsFinal receives the sizes at close, while SplittersPostionsInitial keeps
        ' its own separate instance.
        SaveFormSize(Me, SplittersPostionsFinal)

        'SaveGridLayout  for grids that are refreshed with new columns. To save from loosing changes made to columns position and size between sessions
        gviewMainViewParts.SaveLayoutToRegistry("Software\ZALVINIA\ComponentManagerPartsGridLayout")
        ' Everything above runs on every close attempt, so the window size and the parts grid
        ' layout are saved even when the close is cancelled here. The form cannot close while it
        ' still owns open windows; those must be closed first.
        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If
    End Sub

End Class
