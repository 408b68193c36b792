Partial Class dlgJobNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxJobGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents panHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents txtJobTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtlblJobNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtlblComponent As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cbtChangeComponent As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtSurveyNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbDepartment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbJobType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbIncharged As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkCriticalEquipment As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbConfirmedBy As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents gboxPeriod As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbPeriod As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cbtRescheduleJob As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxHoursDependent As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxDateDependent As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbLayoutNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLayoutTitle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbAdvancedReportTitle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtlblWeekNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpDueDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpLastReportDateDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents progAlreadyGone As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents spinRunHoursAlert As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtlblLastReport As DevExpress.XtraEditors.TextEdit
    Friend WithEvents spinDueHours As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents dtpLastReportHours As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cbtSaveLayout As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtWorkOrder As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents cbtPrintJob As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtWorkOrdersHistory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtReportsHistory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtReportJob As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents spinPeriodDate As DevExpress.XtraEditors.SpinEdit
End Class
