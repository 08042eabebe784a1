Partial Class frmCaiDatThamSo
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents lblTenTT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTenTT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkHTTT As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkHTBH As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTinhtruoc As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblTKHD As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTKHD As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTKPH As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTKPH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMKHD As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMKHD As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMKPH As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMKPH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblServicePublish As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtServicepublish As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblChuKS As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtChuKS As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMauHD As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMauHD As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblKHHD As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtKHHD As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkTinhsau As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDangnhap As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNhapgia As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkChonNgayNX As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNhapHanDung As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNhapSoLo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTrukhoHD As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTrukhohang As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkXuatChuavat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkXuatCoVat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblServiceProtalcal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtServiceProtalcal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblServiceBusiness As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtServiceBusiness As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkRangBuotTienMat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkHDDT As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblVatMD As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cobHTTTMD As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblTTMD As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVatMD As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkTrunoTheophieu As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkAmkho As DevExpress.XtraEditors.CheckEdit
End Class
