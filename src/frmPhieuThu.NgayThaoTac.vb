' Builds the current local date and time as a fixed-width text stamp in month/day/year
' hour:minute:second order, using 24-hour time and zero-padding every field below 10.
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI


Partial Public Class frmPhieuThu
    Inherits System.Windows.Forms.Form

    Public Function ngaythaotac() As String
        Dim namhienhanh, thanghienhanh, ngaythang, ngayhienhanh As String
        Dim ketqua As String
        ' Reading the clock once means every field comes from the same instant, so the stamp
        ' cannot mix values from either side of a second or midnight rollover.
        Dim thoidiemhienhanh As DateTime = DateTime.Now
        ' A day below 10 gets a leading zero, so 5 becomes "05".
        If thoidiemhienhanh.Day < 10 Then
            ngayhienhanh = "0" & CStr(thoidiemhienhanh.Day)
        Else
            ngayhienhanh = CStr(thoidiemhienhanh.Day)
        End If

        If thoidiemhienhanh.Month < 10 Then
            thanghienhanh = "0" & CStr(thoidiemhienhanh.Month)
        Else
            thanghienhanh = CStr(thoidiemhienhanh.Month)
        End If
        namhienhanh = CStr(thoidiemhienhanh.Year)
        ' The month comes before the day, and the year keeps all its digits.
        ngaythang = thanghienhanh & "/" & ngayhienhanh & "/" & namhienhanh
        ' Hour runs 0 to 23, so hour 9 appends " 09".
        If thoidiemhienhanh.Hour < 10 Then
            ketqua = ngaythang + " 0" + CStr(thoidiemhienhanh.Hour)
        Else
            ketqua = ngaythang + " " + CStr(thoidiemhienhanh.Hour)
        End If
        If thoidiemhienhanh.Minute < 10 Then
            ketqua = ketqua + ":0" + CStr(thoidiemhienhanh.Minute)
        Else
            ketqua = ketqua + ":" + CStr(thoidiemhienhanh.Minute)
        End If
        ' Padding seconds the same way fixes the result at 19 characters.
        If thoidiemhienhanh.Second < 10 Then
            ketqua = ketqua + ":0" + CStr(thoidiemhienhanh.Second)
        Else
            ketqua = ketqua + ":" + CStr(thoidiemhienhanh.Second)
        End If
        Return ketqua
    End Function

End Class
