Partial Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents provMessage As ErrorProvider
    Friend WithEvents provInformation As ErrorProvider
    Friend WithEvents Label1 As Label
    Friend WithEvents lblMADraftFWD As Label
    Friend WithEvents lblMADraftAFT As Label
    Friend WithEvents txtMADraftFWD As TextBox
    Friend WithEvents txtMADraftAFT As TextBox
    Friend WithEvents ClsPortLocalBindingSource As BindingSource
    Friend WithEvents cmbMAPortsLocal As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtCODWTCarried As TextBox
    Friend WithEvents lblCODWTCarried As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents txtCOWaterDensity As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents lblCOWaterDensity As Label
    Friend WithEvents lblMAPortCode As Label
    Friend WithEvents imlStatusDX As DevExpress.Utils.ImageCollection
    Friend WithEvents tlpanpicDRItemMAStatusPicture As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents tlpanpicDRItemCOStatusPicture As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents tlpanpicDRItemCEStatusPicture As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents tlpanpicDRItemStatusPicture As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents tlpanpicDRItemMAEnablePicture As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents tlpanpicDRItemCOEnablePicture As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents tlpanpicDRItemCEEnablePicture As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents imlExpandsDX As DevExpress.Utils.ImageCollection
    Friend WithEvents cbtNewDocument As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEditDocument As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDeleteDocument As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDeleteSurvey As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEditSurvey As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNewSurvey As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNewDelivery As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEditDelivery As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDeleteDelivery As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNewStoppage As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEditStoppage As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDeleteStoppage As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtExpandDelivery As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtExpandConsumption As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtExpandDischarge As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtExpandLoad As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCargoOnBoardInfo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDWTCarriedInfo As DevExpress.XtraEditors.SimpleButton
End Class
