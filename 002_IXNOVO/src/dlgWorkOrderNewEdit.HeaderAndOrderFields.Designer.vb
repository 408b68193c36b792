Partial Class dlgWorkOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents panHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button

    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtlblWorkOrderNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtWorkOrderTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbWorkOrderGroup As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbWorkOrderSource As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbGeneralDepartment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCompanyDepartment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtlblIssuedBy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbTechnicalManager As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbIncharged As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbContractorType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbWorkType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbgridContractorDetails As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents chkRequisitionOrdersEnclosed As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents memtxtDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents cbtReason As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbPriority As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtplblIssueDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpDueDateEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpDueDateBegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtlblRescheduling As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cbtReschedule As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtlblOrderStatus As DevExpress.XtraEditors.TextEdit
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents progAlreadyCompleted As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents chkEncloseComponentTechnicalDescription As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
End Class
