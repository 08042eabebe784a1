' Imports customer rows from the Khach_hang sheet of an Excel workbook into tbl_khachhang, and
' opens the bundled template workbook for the user to fill. The import menu handler picks a file
' and passes its path to DocExcel. DocExcel drives Excel through COM, builds one insert per sheet
' row through SqlText, runs each with clsDuLieu, then reloads the customer list with
' LoadKhachHang. A splash form is shown for each long step and closed on every exit path. Excel
' objects are closed and released both on success and in the error handler.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports Microsoft.Office.Interop

Partial Public Class frmKhachHang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Trims the cell value and doubles each single quote so it can sit inside an N'...' literal;
    ''' for example O'Hara becomes O''Hara.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(Trim(value), "'", "''")
    End Function

    Private Sub DocExcel(ByVal path As String)
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim clsNs As New clsDuLieu
        Dim sSql As String
        Dim oExcel As New Excel.Application
        Dim oBooks As Excel.Workbooks
        Dim oBook As Excel.Workbook
        Dim oSheets As Excel.Sheets
        Dim oSheet As Excel.Worksheet
        Dim oRange As Excel.Range
        Dim oRange1, oRange2, oRange3 As Excel.Range
        oBooks = Nothing
        oBook = Nothing
        oSheets = Nothing
        oSheet = Nothing
        oRange1 = Nothing
        oRange2 = Nothing
        oRange3 = Nothing
        oRange = Nothing
        Try
            oExcel.DisplayAlerts = False
            oBooks = oExcel.Workbooks
            oBook = oBooks.Open(path)
            oExcel.Visible = False
            oSheets = oBook.Sheets
            oSheet = oSheets("Khach_hang")
            ' CurrentRegion around the used range gives the block of cells read below; its first
            ' row is taken as the header, so the loop starts at row 2.
            oRange2 = oSheet.UsedRange.CurrentRegion

            ' Yes deletes all existing customers once the first row has passed the check; No appends.
            ' With Yes the delete and the inserts are committed only after the last row, so a row
            ' that stops the import or fails leaves the old customers as they were.
            Dim thaythe As Boolean = False
            If MsgBoxResult.Yes = MsgBox("Chọn Yes để thay thế dữ liệu đang có, chọn No để thêm vào cuối danh sách dữ liệu đang có", MsgBoxStyle.YesNo) Then
                thaythe = True
                clsNs.BatDauGiaoDich()
            End If
            Dim i As Integer
            For i = 2 To oRange2.Rows.Count
                ' A row missing any of cells 1 to 3 stops the import; with No, rows inserted before
                ' it stay in the table.
                If oRange2.Cells(i, 1).Value = Nothing Or oRange2.Cells(i, 2).Value = Nothing Or oRange2.Cells(i, 3).Value = Nothing Then
                    clsNs.KetThucGiaoDich(False)
                    frmFlash.Close()
                    Application.DoEvents()
                    MsgBox("Dữ liệu cột 1, 2, 3, 11 trong file dữ liệu không thể rổng")
                    Call releaseObject(oRange1)
                    Call releaseObject(oRange3)
                    Call releaseObject(oRange2)

                    oBook.Close()
                    oExcel.Quit()
                    Call releaseObject(oSheets)
                    Call releaseObject(oSheet)
                    Call releaseObject(oBook)
                    Call releaseObject(oBooks)
                    Call releaseObject(oExcel)
                    LoadKhachHang()
                    Exit Sub
                End If
                If thaythe = True Then
                    sSql = "delete from tbl_khachhang"
                    clsNs.ExeCuteNonquery(sSql)
                    thaythe = False
                End If
                ' Values go in table column order with no column list: cells 1 to 10 as Unicode
                ' text and cell 11 as a number. Val reads the leading digits, so 12.5 gives 12.5,
                ' 12,5 gives 12 and an empty cell gives 0. The invariant culture keeps the dot as
                ' the decimal separator in the SQL.
                sSql = "insert into tbl_khachhang values(N'" + SqlText(oRange2.Cells(i, 1).value) + "',N'" + SqlText(oRange2.Cells(i, 2).value) + "',N'" + SqlText(oRange2.Cells(i, 3).value) + "',N'" + SqlText(oRange2.Cells(i, 4).value) + "',N'" + SqlText(oRange2.Cells(i, 5).value) + "',N'" + SqlText(oRange2.Cells(i, 6).value) + "',N'" + SqlText(oRange2.Cells(i, 7).value) + "',N'" + SqlText(oRange2.Cells(i, 8).value) + "',N'" + SqlText(oRange2.Cells(i, 9).value) + "',N'" + SqlText(oRange2.Cells(i, 10).value) + "'," & Val(oRange2.Cells(i, 11).value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                clsNs.ExeCuteNonquery(sSql)
            Next
            ' This delete only runs when thaythe was never cleared, that is with Yes and a region
            ' of one row or less, so choosing Yes on a sheet with no data rows empties the table.
            If thaythe = True Then
                sSql = "delete from tbl_khachhang"
                clsNs.ExeCuteNonquery(sSql)
            End If
            ' Ranges are released first, then the book is closed and Excel quit before the
            ' remaining COM wrappers are released; the early exit and the error handler keep the
            ' same order.
            Call releaseObject(oRange1)
            Call releaseObject(oRange3)
            Call releaseObject(oRange2)
            oBook.Close()
            oExcel.Quit()
            Call releaseObject(oSheets)
            Call releaseObject(oSheet)
            Call releaseObject(oBook)
            Call releaseObject(oBooks)
            Call releaseObject(oExcel)
            ' Runs after Excel is closed, so a transaction started by Yes covers the delete and
            ' every insert together.
            clsNs.KetThucGiaoDich(True)
        Catch
            clsNs.KetThucGiaoDich(False)
            frmFlash.Close()
            Application.DoEvents()
            Call releaseObject(oRange1)
            Call releaseObject(oRange3)
            Call releaseObject(oRange2)
            ' oBook is still Nothing when Open or any step before it failed, so Close is skipped
            ' then.
            If oBook IsNot Nothing Then oBook.Close()
            oExcel.Quit()
            Call releaseObject(oSheets)
            Call releaseObject(oSheet)
            Call releaseObject(oBook)
            Call releaseObject(oBooks)
            Call releaseObject(oExcel)
            MsgBox("Lỗi import!")
            LoadKhachHang()
            Exit Sub
        End Try
        frmFlash.Close()
        Application.DoEvents()
        LoadKhachHang()
        MsgBox("Import thành công")
    End Sub

    Private Sub mnImport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnImport.ItemClick
        OpenFileDialog1.Title = "Chọn file dữ liệu import"
        OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls|Excel files (*.xlsx)|*.xlsx"
        ' Cancel leaves the data untouched; any chosen file goes straight to DocExcel.
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
        Else
            DocExcel(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub mnMauchuan_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnMauchuan.ItemClick
        nhanflash = "Đang xuất dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        ' The thread culture is switched to en-US for the late-bound Excel calls and restored in
        ' Finally on both success and failure.
        Dim Culture As New System.Globalization.CultureInfo("en-US")
        Dim PrevCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = Culture

        Dim xlApp, xlBI, xlBooks, ProjectSheet As Object
        Try
            xlApp = CreateObject("Excel.Application")
            xlBooks = xlApp.Workbooks
            ' Opens the Import.xlsx template from the program folder; on success Excel stays open
            ' and visible for the user and is not quit here.
            xlBI = xlBooks.Open(Application.StartupPath + "\Import.xlsx")
            ProjectSheet = xlBI.Worksheets("Khach_hang")
            ProjectSheet.select()
            frmFlash.Close()
            Application.DoEvents()
            ProjectSheet.application.visible = True
        Catch ex As Exception
            ' xlApp is Nothing when CreateObject itself failed, so there is no instance to quit.
            If xlApp IsNot Nothing Then
                xlApp.Quit()
                releaseObject(xlApp)
            End If
            frmFlash.Close()
            Application.DoEvents()
            MsgBox(ex.Message)
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = PrevCulture
        End Try
    End Sub

End Class
