Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraEditors.ViewInfo

Partial Class dlgJobNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents spinPeriodHours As SpinEdit
    Friend WithEvents cbtViewAdvancedReport As SimpleButton
    Friend WithEvents cbtViewJobLayout As SimpleButton
    Friend WithEvents txtlblDifferAdvance As TextEdit
    Friend WithEvents lblDifferAdvanceType As Label
    Friend WithEvents gboxJobLayout As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtJobHistory As SimpleButton
    Friend WithEvents SpellCheckerPOL As SpellChecker
    Friend WithEvents gboxAutomation As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbAPNUnit As ComboBoxEdit
    Friend WithEvents txtAPNLocation As TextEdit
    Friend WithEvents spinAPNRangeL As SpinEdit
    Friend WithEvents spinAPNRangeH As SpinEdit
    Friend WithEvents cmbAPNCode As LookUpEdit
    Friend WithEvents ClsMAAutomationCodeBindingSource As BindingSource
    Friend WithEvents cmbMultireportMasterJob As ComboBoxEdit
    Friend WithEvents txtAPNFunction As TextEdit
    Friend WithEvents txtAPNNumber As TextEdit
    Friend WithEvents cmbDevice As ComboBoxEdit
    Friend WithEvents cbtTrendReportsValues As SimpleButton
    Friend WithEvents cbtTrendAdvancedReports As SimpleButton
    Friend WithEvents txtCriticalEquipmentNumber As TextEdit
    Friend WithEvents gboxDueWindow As DevExpress.XtraEditors.GroupControl
    Friend WithEvents spinDueWindow As SpinEdit
    Friend WithEvents cmbDueWindowType As ComboBoxEdit
    Friend WithEvents chkIsDueWindow As CheckEdit
    Friend WithEvents cbtReportExclusions As SimpleButton
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPeriodType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDueWindowPeriod As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
End Class
