' Helpers switch the form between editing and browsing, clear the entry fields, and check required
' fields before a save. MoTextP enables the entry controls when passed True and disables them when
' passed False. It also moves the grid's filter row and the month checkbox into the opposite
' state. MoButtonP sets the command buttons independently. TextRongP stops at the first empty
' required field.
Imports DevExpress.XtraPrinting, DevExpress.XtraGrid, DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns, DevExpress.XtraEditors.Repository
Imports DevExpress.Data

Partial Public Class frmPhieuChi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The date field is editable only when ts_chopepnhapngay is 1. In both modes, dTuThang and
    ''' dDenThang are disabled while chkThang is checked and enabled otherwise.
    ''' </summary>
    Private Sub MoTextP(ByVal gt As Boolean)
        txtSoPhieu.Enabled = gt
        If ts_chopepnhapngay = 1 Then
            dNgayLap.Enabled = gt
        Else
            dNgayLap.Enabled = False
        End If
        txtNoiDung.Enabled = gt
        ' Once two or more rows are selected in GridView2, txtSoTien stays disabled even in edit
        ' mode.
        If GridView2.SelectedRowsCount > 1 Then
            txtSoTien.Enabled = False
        Else
            txtSoTien.Enabled = gt
        End If
        txtSoCTGoc.Enabled = gt
        txtMaNCC.Enabled = gt
        chkChiKhac.Enabled = gt
        chkTruNo.Enabled = gt
        chkTiengui.Enabled = gt
        If gt = True Then

            ' The auto-filter row and chkThang are available only while browsing.
            Me.GridView1.OptionsView.ShowAutoFilterRow = False
            chkThang.Enabled = False
            If chkThang.Checked = True Then
                dTuThang.Enabled = False
                dDenThang.Enabled = False
            Else
                dTuThang.Enabled = True
                dDenThang.Enabled = True
            End If


        Else
            Me.GridView1.OptionsView.ShowAutoFilterRow = True
            chkThang.Enabled = True
            If chkThang.Checked = True Then
                dTuThang.Enabled = False
                dDenThang.Enabled = False
            Else
                dTuThang.Enabled = True
                dDenThang.Enabled = True
            End If


        End If
    End Sub

    ''' <summary>
    ''' Only text and checkboxes are reset; enabled states and the month range pickers are left as
    ''' they are.
    ''' </summary>
    Private Sub XoaTextP()
        txtSoPhieu.Text = ""
        dNgayLap.Text = ""
        txtMaNCC.Text = ""
        txtDiaChi.Text = ""
        txtNoiDung.Text = ""
        txtSoTien.Text = ""
        txtSoCTGoc.Text = ""
        txtSophieuTN.Text = ""
        txtTientungPhieu.Text = ""
        chkChiKhac.Checked = False
        chkTruNo.Checked = False
        chkTiengui.Checked = False

    End Sub

    ''' <summary>
    ''' Each flag enables one button in order: m to cmdMoi, l to cmdLuu, bq to cmdBoQua, x to
    ''' cmdXoa, s to cmdSua, i to cmdIn.
    ''' </summary>
    Private Sub MoButtonP(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean, ByVal i As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoQua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdIn.Enabled = i

    End Sub

    ''' <summary>
    ''' Fields are checked in the order txtSoPhieu, dNgayLap, txtMaNCC, txtNoiDung, txtSoTien.
    ''' Whitespace-only text counts as filled.
    ''' </summary>
    Private Function TextRongP() As Boolean
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa có số phiếu")
            txtSoPhieu.Focus()
            TextRongP = True
            Exit Function
        End If
        If dNgayLap.Text = "" Then
            MsgBox("Chưa có ngày lập")
            dNgayLap.Focus()
            TextRongP = True
            Exit Function
        End If

        If txtMaNCC.Text = "" Then
            MsgBox("Chưa có người nhận tiền")
            txtMaNCC.Focus()
            TextRongP = True
            Exit Function
        End If
        If txtNoiDung.Text = "" Then
            MsgBox("Chưa có nội dung chi")
            txtNoiDung.Focus()
            TextRongP = True
            Exit Function
        End If
        If txtSoTien.Text = "" Then
            MsgBox("Chưa có số tiền")
            txtSoTien.Focus()
            TextRongP = True
            Exit Function
        End If

        TextRongP = False
    End Function

End Class
