' Drives the entry side of a receipt form. One routine switches the input fields between editing
' and browsing, one blanks them, one sets which of six command buttons are usable, and a function
' checks the required fields in a fixed order. They share no state beyond the controls themselves.
' MoTextP reads the GridView2 selection count and chkThang at the moment it runs, so both should
' be set before switching modes.
Partial Public Class frmPhieuThu
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkTienGui As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmdGuiXoa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdGuiSua As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkThukhac As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdDanhSach As System.Windows.Forms.Button
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents txtTienTungPhieu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTientungPhieu As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit

    ''' <summary>
    ''' When gt is True the fields are editable, and when it is False they are locked. txtSoTien
    ''' stays locked whenever GridView2 has more than one selected row: with three rows selected it
    ''' is disabled even when gt is True.
    ''' </summary>
    Private Sub MoTextP(ByVal gt As Boolean)
        txtSoPhieu.Enabled = gt

        ' The date can be typed only when ts_chopepnhapngay is exactly 1. Any other value keeps
        ' dNgayLap locked in both modes.
        If ts_chopepnhapngay = 1 Then
            dNgayLap.Enabled = gt
        Else
            dNgayLap.Enabled = False
        End If
        txtNoiDung.Enabled = gt
        If GridView2.SelectedRowsCount > 1 Then
            txtSoTien.Enabled = False
        Else
            txtSoTien.Enabled = gt
        End If
        txtSoCTGoc.Enabled = gt
        txtMaKH.Enabled = gt
        chkThukhac.Enabled = gt

        chkTruNo.Enabled = gt
        chkTienGui.Enabled = gt

        ' Editing hides GridView1's filter row and freezes chkThang, while browsing shows the row
        ' and frees the box. In both branches the month range is enabled only while chkThang is
        ' unchecked.
        If gt = True Then

            GridView1.OptionsView.ShowAutoFilterRow = False
            chkThang.Enabled = False
            If chkThang.Checked = True Then
                dTuThang.Enabled = False
                dDenThang.Enabled = False
            Else
                dTuThang.Enabled = True
                dDenThang.Enabled = True
            End If
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True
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
    ''' Clears text and unchecks the three boxes but leaves enabled state alone, so callers pair it
    ''' with MoTextP.
    ''' </summary>
    Private Sub XoaTextP()
        txtSoPhieu.Text = ""
        dNgayLap.Text = ""
        txtMaKH.Text = ""
        txtDiaChi.Text = ""
        txtNoiDung.Text = ""
        txtSoTien.Text = ""
        txtSoCTGoc.Text = ""
        txtSoPhieuTN.Text = ""
        txtTienTungPhieu.Text = ""
        chkThukhac.Checked = False
        chkTruNo.Checked = False
        chkTienGui.Checked = False
    End Sub

    ''' <summary>
    ''' The arguments map in order to cmdMoi, cmdLuu, cmdBoQua, cmdXoa, cmdSua and cmdIn.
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
    ''' Checks txtSoPhieu, dNgayLap, txtMaKH, txtNoiDung and txtSoTien in that order. It stops at
    ''' the first empty one, shows its message, focuses it and returns True, so each call reports a
    ''' single gap. It returns False only when all five hold text.
    ''' </summary>
    Private Function TextRongP() As Boolean
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa có số phiếu")
            txtSoPhieu.Focus()
            Return True
        ElseIf dNgayLap.Text = "" Then
            MsgBox("Chưa có ngày lập")
            dNgayLap.Focus()
            Return True
        ElseIf txtMaKH.Text = "" Then
            MsgBox("Chưa có người nộp tiền")
            txtMaKH.Focus()
            Return True
        ElseIf txtNoiDung.Text = "" Then
            MsgBox("Chưa có nội dung thu tiền")
            txtNoiDung.Focus()
            Return True
        ElseIf txtSoTien.Text = "" Then
            MsgBox("Chưa có số tiền")
            txtSoTien.Focus()
            Return True
        Else
            Return False
        End If
    End Function
End Class
