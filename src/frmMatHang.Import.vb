' Imports products from the "Mat_hang" sheet of an Excel workbook into tbl_mathang, and opens a
' bundled template for the user to fill in. The import menu handler asks for a file and passes its
' path to DocExcel, which drives Excel through interop and runs one insert per row through a
' single ClsDuLieu object. A transaction is begun only when the user picks Yes, but
' KetThucGiaoDich is called on every exit: True after a full pass, False on a blank row or an
' exception. Each exit closes the splash form, releases the Excel COM objects and reloads the list
' with LoadMatHang. The template handler drives Excel by late binding under an en-US culture and
' restores the caller's culture in Finally.
Imports UsbLicence.Usb
Imports System.IO
Imports System
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class frmMatHang
    Inherits System.Windows.Forms.Form

    Private Sub DocExcel(ByVal path As String)
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' Pumps messages so the splash form can paint before the long Excel and database work
        ' blocks the UI thread.
        Application.DoEvents()
        Dim Dua_Du_Lieu As New ClsDuLieu
        Dim alstmh As List(Of List(Of Object))
        Dim sql As String
        'mở tài liệu excel
        Dim oExcel As Excel.Application = Nothing
        Dim oBooks As Excel.Workbooks = Nothing
        Dim oBook As Excel.Workbook = Nothing
        Dim oSheets As Excel.Sheets = Nothing
        Dim oSheet As Excel.Worksheet = Nothing
        Dim oRng As Excel.Range = Nothing
        Dim UsRage3 As Excel.Range = Nothing
        Dim UsRage4 As Excel.Range = Nothing

        'Start EXCEL and get Application object
        oExcel = New Excel.Application

        'Nap toan bo du lieu excel vao 1 list
        alstmh = New List(Of List(Of Object))

        Try
            ' Alerts are off so the later oBook.Close calls close the workbook without a save
            ' prompt.
            oExcel.DisplayAlerts = False
            oBooks = oExcel.Workbooks
            'Open file Excel
            oBook = oBooks.Open(path)
            oExcel.Visible = False
            oSheets = oBook.Sheets
            ' If no sheet is named "Mat_hang", Item throws and the Catch path rolls back and
            ' reports the error.
            oSheet = oSheets.Item("Mat_hang")
            UsRage4 = oSheet.UsedRange.CurrentRegion
            ' luachonmh is True for Yes; the loop sets it back to False after its one delete so
            ' that later rows are never followed by another delete.
            Dim luachonmh As Boolean = (MsgBoxResult.Yes = MsgBox("Chọn Yes để thay thế dữ liệu đang có, chọn No để thêm vào cuối danh sách dữ liệu đang có", MsgBoxStyle.YesNo))
            If luachonmh = True Then
                Dua_Du_Lieu.BatDauGiaoDich()
            End If
            ' Yes deletes every existing product once the first spreadsheet row has passed the check.
            ' Row 1 holds the column headers, so data starts at row 2; the row count comes from
            ' the block of cells around the used range.
            For i As Integer = 2 To UsRage4.Rows.Count Step 1
                Dim all As New List(Of Object)
                ' A row with any of columns 1, 2, 4, 10, 11 or 12 blank stops the whole import.
                ' With No, rows before it stay inserted; with Yes the delete and those rows are
                ' rolled back, so the old list is kept.
                Dim kiemtra1 As Boolean = (UsRage4.Cells(i, 1).Value = Nothing) Or _
                                        (UsRage4.Cells(i, 2).Value = Nothing) Or _
                                        (UsRage4.Cells(i, 4).Value = Nothing) Or _
                                        (UsRage4.Cells(i, 10).Value = Nothing) Or _
                                        (UsRage4.Cells(i, 11).Value = Nothing) Or _
                                        (UsRage4.Cells(i, 12).Value = Nothing)
                If kiemtra1 = True Then
                    ' With No, no transaction was begun, yet this call is still made before the
                    ' cleanup.
                    Dua_Du_Lieu.KetThucGiaoDich(False)
                    frmFlash.Close()
                    Application.DoEvents()
                    MsgBox("Dữ liệu cột 1, 2, 4, 10, 11, 12 trong file dữ liệu không thể rổng")
                    releaseObject(oRng)
                    releaseObject(UsRage3)
                    releaseObject(UsRage4)
                    oBook.Close()
                    oExcel.Quit()
                    releaseObject(oSheets)
                    releaseObject(oSheet)
                    releaseObject(oBook)
                    releaseObject(oBooks)
                    releaseObject(oExcel)

                    LoadMatHang()
                    Exit Sub

                End If
                If luachonmh = True Then
                    sql = "delete from tbl_mathang"
                    Dua_Du_Lieu.ExeCuteNonquery(sql)
                    luachonmh = False
                End If
                ' Columns 1–4 and 10–12 are trimmed, single quotes are doubled and each is sent as
                ' N'...' Unicode text. Columns 5–9 go through Val and invariant formatting, so the
                ' decimal separator is always a point; Val reads only a point, so "12,5" becomes
                ' 12. Without a column list, the values must match the column order of
                ' tbl_mathang.
                sql = "insert into tbl_mathang values(N'" & Replace(Trim(UsRage4.Cells(i, 1).value), "'", "''") & "',N'" & Replace(Trim(UsRage4.Cells(i, 2).value), "'", "''") & "',N'" & _
                        Replace(Trim(UsRage4.Cells(i, 3).value), "'", "''") & "',N'" & Replace(Trim(UsRage4.Cells(i, 4).value), "'", "''") & "'," & Val(UsRage4.Cells(i, 5).value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                        Val(UsRage4.Cells(i, 6).value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & Val(UsRage4.Cells(i, 7).value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & Val(UsRage4.Cells(i, 8).value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                        Val(UsRage4.Cells(i, 9).value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",N'" & Replace(Trim(UsRage4.Cells(i, 10).value), "'", "''") & "',N'" & Replace(Trim(UsRage4.Cells(i, 11).value), "'", "''") & "',N'" & Replace(Trim(UsRage4.Cells(i, 12).value), "'", "''") & "')"
                Dua_Du_Lieu.ExeCuteNonquery(sql)
                'insert du lieu vao bang bang vat hang
            Next
            ' Still True only if the loop body never ran, for a sheet holding just the header row
            ' (Rows.Count 1). Then the existing products are deleted and nothing is inserted.
            If luachonmh = True Then
                sql = "delete from tbl_mathang"
                Dua_Du_Lieu.ExeCuteNonquery(sql)
            End If

            releaseObject(oRng)
            releaseObject(UsRage3)
            releaseObject(UsRage4)
            oBook.Close()
            oExcel.Quit()
            releaseObject(oSheets)
            releaseObject(oSheet)
            releaseObject(oBook)
            releaseObject(oBooks)
            releaseObject(oExcel)
            ' Commits only after Excel has quit and every COM reference is released.
            Dua_Du_Lieu.KetThucGiaoDich(True)

        Catch
            ' Any exception in the Try, including a failed open, a missing sheet or a failing SQL
            ' statement, ends here and the work is ended with False.
            Dua_Du_Lieu.KetThucGiaoDich(False)
            frmFlash.Close()
            Application.DoEvents()
            releaseObject(oRng)
            releaseObject(UsRage3)
            releaseObject(UsRage4)
            ' oBook is still Nothing when Open itself failed, so Close is skipped then.
            If oBook IsNot Nothing Then oBook.Close()
            ' oExcel was created before the Try, so it is set on every path into the Catch.
            oExcel.Quit()
            releaseObject(oSheets)
            releaseObject(oSheet)
            releaseObject(oBook)
            releaseObject(oBooks)
            releaseObject(oExcel)

            MsgBox("Lỗi import!")
            LoadMatHang()
            Exit Sub
        End Try
        frmFlash.Close()
        Application.DoEvents()
        LoadMatHang()
        MsgBox("Import thành công")

    End Sub
    Private Sub mnImport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnImport.ItemClick

        OpenFileDialog1.Title = "Chọn file dữ liệu import"
        ' Two filter entries; the dialog shows one extension at a time until the user switches
        ' entries.
        OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls|Excel files (*.xlsx)|*.xlsx"
        ' On any result other than Cancel, FileName holds the full path of the chosen workbook.
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        DocExcel(OpenFileDialog1.FileName)
    End Sub

    Private Sub mnMauchuan_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnMauchuan.ItemClick
        nhanflash = "Đang xuất dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim languagelocal As System.Globalization.CultureInfo
        languagelocal = System.Threading.Thread.CurrentThread.CurrentCulture
        ' The late-bound Excel calls run under en-US; the caller's culture is saved above and put
        ' back in Finally.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim xlsApp As Object = Nothing
        Dim xlsBooks As Object
        Dim xlsBook As Object
        Dim xlsSheets As Object
        Try
            xlsApp = CreateObject("Excel.Application")
            xlsBooks = xlsApp.Workbooks
            ' The template is Import.xlsx in the program's startup folder.
            xlsBook = xlsBooks.Open(Application.StartupPath & "\Import.xlsx")
            xlsSheets = xlsBook.Worksheets("Mat_hang")
            xlsSheets.select()
            frmFlash.Close()
            Application.DoEvents()
            ' The template is left open and visible for the user to fill in; this Excel is not closed
            ' here unless opening fails.
            xlsSheets.application.visible = True
        Catch ex As Exception
            ' xlsApp stays Nothing when CreateObject fails, so there is then no Excel instance to
            ' quit.
            If xlsApp IsNot Nothing Then
                xlsApp.Quit()
                releaseObject(xlsApp)
            End If
            frmFlash.Close()
            Application.DoEvents()
            MsgBox(ex.Message)
        Finally
            ' Runs on success and on failure, so the thread culture is restored either way.
            System.Threading.Thread.CurrentThread.CurrentCulture = languagelocal
        End Try
    End Sub
End Class
