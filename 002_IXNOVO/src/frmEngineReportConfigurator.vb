' Declares the controls and state of a DevExpress wizard form built around an engine report
' object: a welcome page, four intermediate pages and a completion page, two spin editors, two
' check buttons, a scrollable panel, a grid bound through a BindingSource, and save and load
' buttons paired with file dialogs. Public fields expose the report object and a closing flag,
' while private fields hold vessel, job, component, connection string and mode state. The Dispose
' override releases the designer's component container before handing off to the base form.
Imports DevExpress.XtraSplashScreen

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEngineReportConfigurator
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so event handlers elsewhere in the partial class can attach through
    ''' Handles clauses; the same holds for every control field below.
    ''' </summary>
    Friend WithEvents wizEngineReport As DevExpress.XtraWizard.WizardControl
    Friend WithEvents PageIntro As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents Page2NumberEngines As DevExpress.XtraWizard.WizardPage
    Friend WithEvents CompletionWizardPage1 As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents Page1NewEdit As DevExpress.XtraWizard.WizardPage
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' SpinEdit holds a numeric value, so the count entered here comes back as a Decimal through
    ''' its Value property and needs converting before any integer use.
    ''' </summary>
    Friend WithEvents spinAENumber As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinMENumber As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Page3EnginesConfigurations As DevExpress.XtraWizard.WizardPage
    ''' <summary>
    ''' CheckButton keeps a pressed or released state, so this and the next button act as toggles
    ''' rather than one-shot clicks.
    ''' </summary>
    Friend WithEvents chkcbtEditEngineReport As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkbtnNewEngineReport As DevExpress.XtraEditors.CheckButton
    Friend WithEvents gboxNewEdit As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxEngineNumbers As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' XtraScrollableControl scrolls its child controls, so content added at run time that exceeds
    ''' the page height stays reachable.
    ''' </summary>
    Friend WithEvents scrEngineConfigurationBase As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents Page4EnginesItemsConfiguration As DevExpress.XtraWizard.WizardPage
    Friend WithEvents gridEngineReportItems As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' The grid's rows come from this BindingSource; whatever list is assigned to its DataSource
    ''' decides what the grid shows.
    ''' </summary>
    Friend WithEvents ClsEREngineReportItemBindingSource As BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsCommon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colJobNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colJobLayoutNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colJobTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEngineName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEngineBlockNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEngineCylinderCountType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEngineCylinderCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colArrowDirection As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colX As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colY As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colActualRunHours As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDifferAdvance As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPeriodType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPeriod As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLastReportRunHours As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLastReportDueDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDueDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRunHoursAlert As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPercentGone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsJobNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cbtSaveERConfiguration As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtLoadERConfiguration As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' The save and load dialogs are separate instances, so each keeps its own last folder and
    ''' filter settings.
    ''' </summary>
    Friend WithEvents dlgSaveConfiguration As SaveFileDialog
    Friend WithEvents dlgLoadConfiguration As OpenFileDialog
    Friend WithEvents colAlterNumber As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A repository item is a shared editor definition that grid columns can reuse for in-place
    ''' editing.
    ''' </summary>
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant

    ' PUBLIC MEMBERS
    Public EngineReport As clsEREngineReport
    ''' <summary>
    ''' A plain Boolean that defaults to False until some code sets it.
    ''' </summary>
    Public flagCanClose As Boolean

    ' PRIVATE MEMBERS

    Private Vessel As clsVessel
    Private EngineReportJob As clsMAJob
    Private EngineReportComponent As clsMAComponent
    Private flagVesselConnectionString As String
    ''' <summary>
    ''' Typed as String rather than Boolean, so it can hold a mode name; before assignment it is
    ''' Nothing.
    ''' </summary>
    Private flagNewEditMode As String
    ''' <summary>
    ''' Defaults to False; as a Boolean it can hold only one of two states at a time.
    ''' </summary>
    Private flagLoadingData As Boolean

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from finalization, so managed components must
            ' not be touched; components stays Nothing if the designer created nothing that needs
            ' a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form releases its handle and controls even if disposing
            ' the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
