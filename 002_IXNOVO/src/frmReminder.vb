' Declares part of a DevExpress form's state: designer-created controls (grid columns, two
' document buttons, an image collection, a label, a text box, a combo box, four radio groups and
' five check boxes), plus private fields for a vessel object, four list objects and a colour.
' Because the controls are declared WithEvents, handler methods in the class can attach to their
' events through Handles clauses.
Imports System.ComponentModel
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmReminder
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope lets any code in the same assembly reach these columns, not only this form.
    ''' </summary>
    Friend WithEvents colDOCIsExpiryDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDOCExpiryDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDOCIsUrgent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDOCIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDOCLatestVersionItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDOCIsActiveInDateRange As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDOCActiveFromDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDOCActiveToDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDOCConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolDOCPercentGone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cbtEditDocument As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtViewDocument As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlTAB As DevExpress.Utils.ImageCollection
    Friend WithEvents colCriticalEquipmentNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCriticalEquipmentNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbReportsToConfirm As ComboBox
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    ''' <summary>
    ''' Each radio group is a separate control, so a choice in one does not change the selection in
    ''' another.
    ''' </summary>
    Friend WithEvents rbtgroupUsers As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rbtgroupJobs As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rbtgroupDevices As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents chkOverdueJobs As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTodayJobs As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkPlannedJobs As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCriticalEquipment As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSaveAsDefault As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rbtgroupFilter As DevExpress.XtraEditors.RadioGroup

    ''' <summary>
    ''' A Dim at class level is Private, so these fields are visible only inside frmReminder, across
    ''' all of its partial parts.
    ''' </summary>
    Dim Vessel As clsVessel

    ''' <summary>
    ''' None of these lists is created here, so each stays Nothing until assigned, and any read
    ''' before that meets a null reference.
    ''' </summary>
    Dim JobsList As clsMAJobList
    Dim TasksList As clsTAHeaderList
    Dim DocumentsList As clsDocumentList
    Dim ReportsList As clsMALogReportItemList

    ''' <summary>
    ''' As a Color structure this field starts as Color.Empty rather than Nothing until a value is
    ''' stored.
    ''' </summary>
    Dim cellProgBarColor As Color

End Class
