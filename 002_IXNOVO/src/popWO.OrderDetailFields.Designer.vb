Partial Class popWO
    Inherits System.Windows.Forms.Form

    Friend WithEvents provErrEntry As System.Windows.Forms.ErrorProvider
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents lstComponentsTree As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkCompleteOrder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCancelOrder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbgridComponentTechnicalDesription As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cbtNotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbtDrawings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtRemarks As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkEncloseComponentTechnicalDescription As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbgridComponentManufacturer As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents progAlreadyCompleted As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents txtlblOrderStatus As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtlblRescheduling As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpDueDateEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpDueDateBegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtplblIssueDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cmbPriority As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbgridContractorDetails As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbchkRequisitionOrders As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents cmbgridLocation As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cbtReason As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents memtxtDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents chkRequisitionOrdersEnclosed As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbWorkType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
End Class
