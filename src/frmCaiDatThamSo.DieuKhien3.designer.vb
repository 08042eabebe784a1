Partial Class frmCaiDatThamSo
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents chkTinhGiaBQ As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTinhgiaTheoTongTien As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDuyetPhieu As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblDiachiMail As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDiachiMail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblWebsite As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtWebsite As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTenViettat As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTenViettat As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblThangDau As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtThangDau As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTuadePN As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTuadePN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTuadePX As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTuadePX As DevExpress.XtraEditors.TextEdit
End Class
