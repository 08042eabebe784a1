Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI


Partial Public Class frmPhieuThu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds month/day/year and a 24-hour time, padding every part but the year to two digits, so
    ''' month 3, day 5, hour 9, minute 5, second 7 give "03/05/yyyy 09:05:07".
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim namhienhanh, thanghienhanh, dudoana, ngayhienhanh As String
        Dim dodoiketquarasangchuoi As String
        If DateTime.Now.Day < 10 Then
            ngayhienhanh = "0" & CStr(DateTime.Now.Day)
        Else
            ngayhienhanh = CStr(DateTime.Now.Day)
        End If

        If DateTime.Now.Month < 10 Then
            thanghienhanh = "0" & CStr(DateTime.Now.Month)
        Else
            thanghienhanh = CStr(DateTime.Now.Month)
        End If
        namhienhanh = CStr(DateTime.Now.Year)
        ' Month comes before day, so anything reading this text back must parse it as
        ' month/day/year.
        dudoana = thanghienhanh & "/" & ngayhienhanh & "/" & namhienhanh
        ' Hour runs 0–23 with no AM/PM marker.
        If DateTime.Now.Hour < 10 Then
            dodoiketquarasangchuoi = dudoana + " 0" + CStr(DateTime.Now.Hour)
        Else
            dodoiketquarasangchuoi = dudoana + " " + CStr(DateTime.Now.Hour)
        End If
        If DateTime.Now.Minute < 10 Then
            dodoiketquarasangchuoi = dodoiketquarasangchuoi + ":0" + CStr(DateTime.Now.Minute)
        Else
            dodoiketquarasangchuoi = dodoiketquarasangchuoi + ":" + CStr(DateTime.Now.Minute)
        End If
        If DateTime.Now.Second < 10 Then
            dodoiketquarasangchuoi = dodoiketquarasangchuoi + ":0" + CStr(DateTime.Now.Second)
        Else
            dodoiketquarasangchuoi = dodoiketquarasangchuoi + ":" + CStr(DateTime.Now.Second)
        End If
        Return dodoiketquarasangchuoi
    End Function

End Class
