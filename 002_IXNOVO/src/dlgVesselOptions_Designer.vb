Partial Class dlgVesselOptions
    Inherits DevExpress.XtraEditors.XtraForm

End Class
