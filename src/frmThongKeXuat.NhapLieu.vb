' Event handlers for this form keep each name combo box in step with its code combo box, number
' the rows of three grids, and move focus to cmdXem when Enter is pressed. They also resolve a
' customer code against tbl_khachhang through ClsDuLieu. The customer code box uses form-level
' state: Enter stores cochon and makhcu, and Leave reads them to decide whether to query. The
' lookup dialog exchanges values through the shared variables bienchonloai, maloaichon and
' tenloaichon.
Imports System.Data.SqlClient
Partial Public Class frmThongKeXuat
    Inherits System.Windows.Forms.Form

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds a cell address from the column label and row, so "B" and 7 give "B7", and writes
    ''' tValue there. tSheet is late-bound, so any object that has a Range member works here.
    ''' </summary>
    Public Sub Set_Range_Value(ByVal tSheet As Object, ByVal Column_Label As String, _
       ByVal Row_Num As Integer, ByVal tValue As Object)
        ' Get the range.
        Dim tRange As Object = tSheet.Range(Column_Label & Row_Num)

        ' Set the range value. 
        tRange.Value = tValue
    End Sub
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Only data rows have non-negative handles, so other rows keep their default indicator
        ' text. Handle 0 shows "1".
        If e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString()
        End If
    End Sub
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        If e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString()
        End If
    End Sub

    Private Sub GridView3_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView3.CustomDrawRowIndicator
        If e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString()
        End If
    End Sub

    Private Sub cobNhanVienSel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobNhanVienSel.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem.Focus()
        End If
    End Sub
    Private Sub cobTenNV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobTenNV.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The name box and code box must list their items in the same order. Picking item 2 by name
    ''' copies item 2 of the code list.
    ''' </summary>
    Private Sub cobTenNV_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobTenNV.SelectedIndexChanged
        If cobTenNV.Text = "" Then
            cobMaNV.Text = ""
        Else
            ' SelectedIndex is -1 when the typed text matches no item. The code is then left as it
            ' was.
            If cobTenNV.SelectedIndex >= 0 Then cobMaNV.Text = cobMaNV.Properties.Items(cobTenNV.SelectedIndex)
        End If
    End Sub
    Private Sub cobNhanVienSel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobNhanVienSel.SelectedIndexChanged
        If cobNhanVienSel.Text = "" Then
            cobMaNVSell.Text = ""
        Else
            If cobNhanVienSel.SelectedIndex >= 0 Then cobMaNVSell.Text = cobMaNVSell.Properties.Items(cobNhanVienSel.SelectedIndex)
        End If
    End Sub
    Private Sub cobTenBP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobTenBP.SelectedIndexChanged
        If cobTenBP.Text = "" Then
            cobMaBP.Text = ""
        Else
            If cobTenBP.SelectedIndex >= 0 Then cobMaBP.Text = cobMaBP.Properties.Items(cobTenBP.SelectedIndex)
        End If
    End Sub

    Private Sub cobTenLoai_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobTenLoai.SelectedIndexChanged
        If cobTenLoai.Text = "" Then
            cobMaloai.Text = ""
        Else
            If cobTenLoai.SelectedIndex >= 0 Then cobMaloai.Text = cobMaloai.Properties.Items(cobTenLoai.SelectedIndex)
        End If
    End Sub
    Private Sub dNam_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dNam.SelectedIndexChanged
        ' The parsed value is thrown away. The test only stops LoadThang from running when the
        ' year text is not an integer.
        If Integer.TryParse(dNam.Text, Nothing) Then LoadThang()
    End Sub
    ''' <summary>
    ''' Saves the code as it was when focus arrived, so Leave can tell whether the user changed it.
    ''' cochon is reset so that Leave does its lookup.
    ''' </summary>
    Private Sub cobMaKH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobMaKH.Enter
        cochon = False
        makhcu = Me.cobMaKH.Text
    End Sub
    Private Sub cobMaKH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobMaKH.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty code opens the customer picker as a modal dialog. After it closes, its
            ' choice is read back from maloaichon and tenloaichon. Setting cobMaKH.Text raises
            ' TextChanged, which looks the code up again.
            If Me.cobMaKH.Text = "" Then
                bienchonloai = "tkxuat"
                Dim frm As New frmKhachHang
                frm.StartPosition = FormStartPosition.CenterScreen
                frm.ShowDialog()
                Me.cobMaKH.Text = maloaichon
                Me.cobKhachHang.Text = tenloaichon
                frm.Dispose()
            End If
            Me.cmdXem.Focus()
        End If
    End Sub
    Private Sub cobMaKH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobMaKH.Leave
        ' A lookup runs on leave when the code differs from the one saved on Enter. It also runs
        ' when the code is unchanged but the name is still empty. Both are skipped while cochon is
        ' True.
        If Me.cobMaKH.Text <> "" Then
            If Me.cobMaKH.Text <> makhcu Then
                If Not cochon Then
                    Dim cls As New ClsDuLieu
                    Dim read As SqlDataReader
                    ' Single quotes are doubled so they stay inside the SQL literal; for example,
                    ' A'1 becomes A''1.
                    Dim sql As String = "select makh, tenkh from tbl_khachhang where makh=N'" & Replace(Me.cobMaKH.Text, "'", "''") & "'"
                    read = cls.ExeCuteReader(sql)
                    If read.Read Then
                        ' The box is overwritten with the code as it is stored, and the name is
                        ' filled beside it.
                        Me.cobMaKH.Text = read.GetString(0)
                        Me.cobKhachHang.Text = read.GetString(1)
                        read.Close()
                    Else
                        ' The reader is closed before the message box, so no reader stays open
                        ' while the dialog waits. An unknown code clears both boxes.
                        read.Close()
                        MsgBox("Không tìm thấy khách hàng có mã số: " & Me.cobMaKH.Text)
                        Me.cobMaKH.Text = ""
                        Me.cobKhachHang.Text = ""
                    End If
                End If
            Else
                ' This covers an unchanged code whose name was cleared, for example by TextChanged
                ' finding no exact match.
                If Me.cobKhachHang.Text = "" Then
                    If Not cochon Then
                        Dim cls As New ClsDuLieu
                        Dim read As SqlDataReader
                        Dim sql As String = "select makh, tenkh from tbl_khachhang where makh=N'" & Replace(Me.cobMaKH.Text, "'", "''") & "'"
                        read = cls.ExeCuteReader(sql)
                        If read.Read Then
                            Me.cobMaKH.Text = read.GetString(0)
                            Me.cobKhachHang.Text = read.GetString(1)
                            read.Close()
                        Else
                            read.Close()
                            MsgBox("Không tìm thấy khách hàng có mã số: " & Me.cobMaKH.Text)
                            Me.cobMaKH.Text = ""
                            Me.cobKhachHang.Text = ""
                        End If
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' This runs on every change, including each keystroke. A code with no exact match clears only
    ''' the name, so a code can be typed key by key; Leave reports a code that stays unknown.
    ''' </summary>
    Private Sub cobMaKH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobMaKH.TextChanged
        If Me.cobMaKH.Text = "" Then
            Me.cobKhachHang.Text = ""
        Else
            Dim cls As New ClsDuLieu
            Dim sql As String = "select makh, tenkh from tbl_khachhang where makh=N'" & Replace(Me.cobMaKH.Text, "'", "''") & "'"
            ' This query runs against the database on every change to the text, so each keystroke
            ' costs one round trip.
            Dim read As SqlDataReader = cls.ExeCuteReader(sql)
            If read.Read Then
                Me.cobMaKH.Text = read.GetString(0)
                Me.cobKhachHang.Text = read.GetString(1)
                read.Close()
            Else
                read.Close()
                Me.cobKhachHang.Text = ""
            End If
        End If
    End Sub

End Class
