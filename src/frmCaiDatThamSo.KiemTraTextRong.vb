' Checks the system settings form before saving and builds a timestamp string. kiemtratextRong
' returns True when saving must be blocked. It first requires the key text boxes to be filled in.
' It then compares each one-time setting stored in tbl_confighethong with the form's current check
' states and start month. ngaythaotac formats the current local time by hand.
Imports System.Windows.Forms
Imports System.Data.SqlClient

Partial Public Class frmCaiDatThamSo
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Required boxes are checked in order, and only the first empty one is reported, with focus
    ''' moved to it before returning True.
    ''' </summary>
    Function kiemtratextRong() As Boolean
        Dim dt As New ClsDuLieu
        Dim sSQL As String
        Dim rs As SqlDataReader
        If txtTenDV.Text = "" Then
            MsgBox("Vui lòng nhập tên đơn vị", MsgBoxStyle.OkOnly)
            txtTenDV.Focus()
            Return True
        End If
        If txtDiachi.Text = "" Then
            MsgBox("Vui lòng nhập địa chỉ đơn vị", MsgBoxStyle.OkOnly)
            txtDiachi.Focus()
            Return True
        End If
        If txtDienthoai.Text = "" Then
            MsgBox("Vui lòng nhập điện thoại liên hệ", MsgBoxStyle.OkOnly)
            txtDienthoai.Focus()
            Return True
        End If
        If txtMST.Text = "" Then
            MsgBox("Vui lòng nhập mã số thuế đơn vị", MsgBoxStyle.OkOnly)
            txtMST.Focus()
            Return True
        End If
        If txtThangDau.Text = "" Then
            MsgBox("Vui lòng nhập tháng đầu tiên sử dụng phần mềm", MsgBoxStyle.OkOnly)
            txtThangDau.Focus()
            Return True
        End If
        ' Defaults to allowing the save; the checks below can only switch it to True. Each
        ' mismatch shows its own message, so several may appear, and focus ends on the last
        ' mismatched control.
        kiemtratextRong = False
        sSQL = "select trukhohang,trukhohd,rangbuottienmat,sdhddt,trunotheophieu,amkho,tinhgiabinhquan,thangdausd from tbl_confighethong"
        rs = dt.ExeCuteReader(sSQL)
        Try
        ' With no config row, nothing is compared and the function returns False, so the first
        ' save passes; only the first row is read.
        If rs.Read = True Then
            ' Ordinals 0 to 7 follow the column order in the SELECT above, so the two must change
            ' together. The stored value is compared with CheckState (Unchecked 0, Checked 1,
            ' Indeterminate 2): stored 1 against a checked box passes, while stored 0 against a
            ' checked box blocks.
            If rs.GetValue(0) <> chkTrukhohang.CheckState Then
                MsgBox("Tham số sử dụng kho hàng chỉ được phép cập nhật 1 lần, giá trị sử dụng ban đầu so với giá trị cập nhật lần này là khác nhau, nên không cho phép cập nhật, vui lòng kiểm tra lại hoặc liên hệ bộ phận kỹ thuật để được hỗ trợ", MsgBoxStyle.OkOnly)
                chkTrukhohang.Focus()
                kiemtratextRong = True
            End If
            If rs.GetValue(1) <> chkTrukhoHD.CheckState Then
                MsgBox("Tham số sử dụng kho hoá đơn chỉ được phép cập nhật 1 lần, giá trị sử dụng ban đầu so với giá trị cập nhật lần này là khác nhau, nên không cho phép cập nhật, vui lòng kiểm tra lại hoặc liên hệ bộ phận kỹ thuật để được hỗ trợ", MsgBoxStyle.OkOnly)
                chkTrukhoHD.Focus()
                kiemtratextRong = True
            End If
            If rs.GetValue(2) <> chkRangBuotTienMat.CheckState Then
                MsgBox("Tham số ràng buột tiền mặt khi chi tiền chỉ được phép cập nhật 1 lần, giá trị sử dụng ban đầu so với giá trị cập nhật lần này là khác nhau, nên không cho phép cập nhật, vui lòng kiểm tra lại hoặc liên hệ bộ phận kỹ thuật để được hỗ trợ", MsgBoxStyle.OkOnly)
                chkRangBuotTienMat.Focus()
                kiemtratextRong = True
            End If
            If rs.GetValue(3) <> chkHDDT.CheckState Then
                MsgBox("Tham số sử dụng hoá đơn điện tử chỉ được phép cập nhật 1 lần, giá trị sử dụng ban đầu so với giá trị cập nhật lần này là khác nhau, nên không cho phép cập nhật, vui lòng kiểm tra lại hoặc liên hệ bộ phận kỹ thuật để được hỗ trợ", MsgBoxStyle.OkOnly)
                chkHDDT.Focus()
                kiemtratextRong = True
            End If
            If rs.GetValue(4) <> chkTrunoTheophieu.CheckState Then
                MsgBox("Tham số trừ nợ theo phiếu chỉ được phép cập nhật 1 lần, giá trị sử dụng ban đầu so với giá trị cập nhật lần này là khác nhau, nên không cho phép cập nhật, vui lòng kiểm tra lại hoặc liên hệ bộ phận kỹ thuật để được hỗ trợ", MsgBoxStyle.OkOnly)
                chkTrunoTheophieu.Focus()
                kiemtratextRong = True
            End If
            If rs.GetValue(5) <> chkAmkho.CheckState Then
                MsgBox("Tham số cho phép âm kho chỉ được phép cập nhật 1 lần, giá trị sử dụng ban đầu so với giá trị cập nhật lần này là khác nhau, nên không cho phép cập nhật, vui lòng kiểm tra lại hoặc liên hệ bộ phận kỹ thuật để được hỗ trợ", MsgBoxStyle.OkOnly)
                chkAmkho.Focus()
                kiemtratextRong = True
            End If
            If rs.GetValue(6) <> chkTinhGiaBQ.CheckState Then
                MsgBox("Tham số tính giá lưu kho theo bình quân gia quyền chỉ được phép cập nhật 1 lần, giá trị sử dụng ban đầu so với giá trị cập nhật lần này là khác nhau, nên không cho phép cập nhật, vui lòng kiểm tra lại hoặc liên hệ bộ phận kỹ thuật để được hỗ trợ", MsgBoxStyle.OkOnly)
                chkTinhGiaBQ.Focus()
                kiemtratextRong = True
            End If
            ' The stored start month must match the text box contents for the save to pass.
            If rs.GetValue(7) <> txtThangDau.Text Then
                MsgBox("Tham số tháng đầu sử dụng phần mềm chỉ được phép cập nhật 1 lần, giá trị sử dụng ban đầu so với giá trị cập nhật lần này là khác nhau, nên không cho phép cập nhật, vui lòng kiểm tra lại hoặc liên hệ bộ phận kỹ thuật để được hỗ trợ", MsgBoxStyle.OkOnly)
                txtThangDau.Focus()
                kiemtratextRong = True
            End If
        End If
        Finally
            ' Closing in Finally releases the reader even when a comparison throws.
            rs.Close()
        End Try
        Return kiemtratextRong
    End Function

    ''' <summary>
    ''' Returns the current time as month/day/year hours:minutes:seconds, padding each part below 10
    ''' with a leading zero. For example, day 5 and month 3 become "03/05", and hour 9, minute 7,
    ''' second 3 become "09:07:03".
    ''' </summary>
    Function ngaythaotac() As String
        Dim ngay As String
        Dim thang As String
        Dim namTT As String
        Dim hientai As Date = Date.Now
        If hientai.Day < 10 Then
            ngay = "0" & hientai.Day
        Else
            ' Values of 10 and above need no padding; the integer is converted to text on
            ' assignment.
            ngay = hientai.Day
        End If
        If hientai.Month < 10 Then
            thang = "0" & hientai.Month
        Else
            thang = hientai.Month
        End If
        ' Month comes before day whatever the machine's culture, because the pieces are joined by
        ' hand rather than formatted.
        namTT = thang & "/" & ngay & "/" & hientai.Year
        ' Hour is the 0 to 23 value, so this is a 24-hour clock, and midnight gives "00".
        If hientai.Hour < 10 Then
            namTT = namTT & " " & "0" & hientai.Hour
        Else
            namTT = namTT & " " & hientai.Hour
        End If
        If hientai.Minute < 10 Then
            namTT = namTT & ":" & "0" & hientai.Minute
        Else
            namTT = namTT & ":" & hientai.Minute
        End If

        If hientai.Second < 10 Then
            namTT = namTT & ":" & "0" & hientai.Second
        Else
            namTT = namTT & ":" & hientai.Second
        End If
        ' The year is appended as is, without padding.
        Return namTT
    End Function
End Class
