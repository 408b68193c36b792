' Holds the controls and shared state of a DevExpress dialog used to view, edit or create a task.
' Callers set the public connection strings, vessel identifiers, open mode and edited task fields
' before showing the dialog. They read flagRefreshRequired, TasksEdited and the send-back result
' flags after it closes. The constructor builds the controls, and Dispose releases the component
' container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlgTaskNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's Dispose run even if disposing the component container
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone; components can be Nothing if no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtTaskDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtTaskTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkIsTaskPrivate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents dtpTaskCreatedDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpTaskDueDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtTaskComments As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents TaskEnclosureItemStamp As DataGridViewTextBoxColumn
    Friend WithEvents TaskEnclosurePicture As DataGridViewImageColumn
    Friend WithEvents TaskEnclosureTitle As DataGridViewTextBoxColumn
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents ItemStamp As DataGridViewTextBoxColumn
    Friend WithEvents TaskStatusPicture As DataGridViewImageColumn
    Friend WithEvents InvolvedPicture As DataGridViewImageColumn
    Friend WithEvents OwnerType As DataGridViewTextBoxColumn
    Friend WithEvents OwnerPosition As DataGridViewTextBoxColumn
    Friend WithEvents StatusPicture As DataGridViewImageColumn
    Friend WithEvents TaskItemStatus As DataGridViewTextBoxColumn
    Friend WithEvents CompletedDate As DataGridViewTextBoxColumn
    Friend WithEvents CompletedBy As DataGridViewTextBoxColumn
    Friend WithEvents EditTaskItem As DataGridViewButtonColumn
    Friend WithEvents Editable As DataGridViewTextBoxColumn
    Friend WithEvents tabpageRoles As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabpageTable As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents txtTaskNumber As DevExpress.XtraEditors.TextEdit

#Region " DECLARATIONS "

    ' Object properties
    Private flagLoadingData As Boolean = False
    Private flagInProgressPicture As Integer = 0
    Private flagInProgressRow As Integer = 0
    Private flagSelectedRealizationRow As Integer = 0

    ' Public properties
    Public flagCanClose As Boolean = False
    Public flagOpenMode As String                                       ' VIEW, EDIT or NEW
    Public flagOpenFrom As String                                       ' Call key, vessel dir item stamp or "ZALVINIA_TSCOMMON"
    Public flagEditSerie As Boolean = False
    Public flagEditSerieClippingName as string = ""
    ''' <summary>
    ''' Has no initializer, so it reads False until code assigns it.
    ''' </summary>
    Public flagRefreshRequired As Boolean                               ' TRUE if at least one task is modified
    Public flagVesselsConnectionString As String                        ' Vessels connection string
    Public flagDatabaseConectionString As String                        ' Connection string
    Public flagOwnerVesselItemStamp As String                           ' Vessel object included in this task/memo
    Public flagOwnerVesselIMONo As String
    Public flagTaskEditedItemStamp As String
    Public flagOwnerVesselPrefix As String
    Public flagDocumentsPath As String                                  ' Documents path
    ''' <summary>
    ''' Created with each dialog instance; adding a second task with the same ItemStamp key throws
    ''' an ArgumentException, so repeated edits must replace the entry instead of adding it again.
    ''' Keys are kept in sorted string order.
    ''' </summary>
    Public TasksEdited As New SortedList(Of String, clsTAHeader)        ' Vessel tasks/memos edited, included removed (key is task ItemStamp)
    Public TaskEdited As clsTAHeader
    ''' <summary>
    ''' Each dialog builds its own clsVessel on a new clsVesselPathCollection, so two open dialogs
    ''' do not share vessel state unless a caller assigns the same object to both.
    ''' </summary>
    Public Vessel As New clsVessel(New clsVesselPathCollection)         ' Vessels object

    ' Public flags set/got after Send Back To Owner
    Public flagSendBackToOwnerResultIsSent As Boolean                   ' True if sent
    Public flagSendBackToOwnerResultSentReason As String                ' Reason for NOT sent
    Public flagSendBackToRealizationResultIsSent As Boolean             ' True if sent
    Public flagSendBackToRealizationResultSentReason As String          ' Reason for NOT sent

#End Region

    ''' <summary>
    ''' VB runs the field initializers, including TasksEdited and Vessel, after the base constructor
    ''' and before InitializeComponent. The WithEvents control fields stay Nothing until
    ''' InitializeComponent assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
