Partial Class frmLogReports
    Inherits DevExpress.XtraEditors.XtraForm

    Private WithEvents cbtPrint As DevExpress.XtraEditors.SimpleButton
End Class
