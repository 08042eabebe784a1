Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Data

Partial Public Class frmPhieuChi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the receipt grid (gv2, GridView2) with purchase receipts for the supplier in txtMaNCC,
    ''' and does nothing unless ts_trunotheophieu is 1. In new or edit mode it lists receipts still
    ''' owing on credit. In view mode it lists only the receipts already linked to the voucher. It
    ''' reads the mode flags moi and sua and the saved values mnccs and strphieutruno. cmdLuu_Click
    ''' later reads the selection and txtSophieuTN left behind here.
    ''' </summary>
    Private Sub LoadPhieuNhap()
        If ts_trunotheophieu = 1 Then
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Windows.Forms.Application.DoEvents()
            Dim c As New ClsDuLieu
            Dim sql As String
            Dim kieusort As String
            ' Same rule as LoadPhieu: the setting maps to ASC or DESC, and any other value leaves
            ' the direction blank, so SQL Server sorts pn.id ascending.
            Select Case ModuleBien.ts_kieusort
                Case "Tăng dần"
                    kieusort = "ASC"
                Case "Giảm dần"
                    kieusort = "DESC"
                Case Else
                    kieusort = ""
            End Select
            ' In edit mode the saved receipt list is kept only while the supplier still equals the
            ' saved one in mnccs. Changing the supplier, or starting a new voucher, empties the
            ' box so no list from another supplier stays in it.
            If moi = True Or sua = True Then
                If sua = True Then
                    If txtMaNCC.Text = mnccs Then
                        txtSophieuTN.Text = strphieutruno
                    Else
                        txtSophieuTN.Text = ""
                    End If

                Else
                    txtSophieuTN.Text = ""
                End If

                If txtMaNCC.Text <> "" Then
                    ' This branch is reached only in edit mode, because a new voucher cleared
                    ' txtSophieuTN above. Linked receipts are left out here and appended
                    ' separately further down, so none of them shows twice.
                    If txtSophieuTN.Text <> "" Then
                        sql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], pn.httt as [Hình thức TT], pn.tiencovat as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], pn.id as [ID] from " + _
                   " dbo.tbl_phieunhap AS pn INNER JOIN dbo.tbl_nhacungcap AS cc ON pn.mancc = cc.mancc" + _
                 " where cc.mancc= N'" & txtMaNCC.Text.Replace("'", "''") & "' and pn.sophieu not in (" & txtSophieuTN.Text & ")" + _
                " and conno>0 and pn.httt=N'Công nợ' order by pn.id  " & kieusort
                    Else
                        sql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], pn.httt as [Hình thức TT], pn.tiencovat as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], pn.id as [ID] from " + _
                   " dbo.tbl_phieunhap AS pn INNER JOIN dbo.tbl_nhacungcap AS cc ON pn.mancc = cc.mancc" + _
                 " where cc.mancc= N'" & txtMaNCC.Text.Replace("'", "''") & "' and conno>0 and pn.httt=N'Công nợ' order by pn.id  " & kieusort
                    End If
                Else
                    ' With no supplier entered, the query still runs, with a blank supplier code
                    ' in the filter.
                    If txtSophieuTN.Text <> "" Then
                        sql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], pn.httt as [Hình thức TT], pn.tiencovat as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], pn.id as [ID] from " + _
                   " dbo.tbl_phieunhap AS pn INNER JOIN dbo.tbl_nhacungcap AS cc ON pn.mancc = cc.mancc" + _
                 " where cc.mancc= N'" & "" & "' and pn.sophieu not in (" & txtSophieuTN.Text & ")" + _
                " and conno>0 and pn.httt=N'Công nợ' and conno>0 order by pn.id  " & kieusort
                    Else
                        sql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], pn.httt as [Hình thức TT], pn.tiencovat as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], pn.id as [ID] from " + _
                 " dbo.tbl_phieunhap AS pn INNER JOIN dbo.tbl_nhacungcap AS cc ON pn.mancc = cc.mancc" + _
               " where cc.mancc= N'" & "" & "' and conno>0 and pn.httt=N'Công nợ' and conno>0 order by pn.id  " & kieusort
                    End If

                End If
                dt_adapter = New SqlClient.SqlDataAdapter(sql, connectstring)
                dt_table = New DataTable("tbl_phieuxuat")
                dt_adapter.Fill(dt_table)

                ' dt_table and dt_view are the same members LoadPhieu filled for gv1. From here on
                ' they point at the receipt table, while gv1 keeps the view it was given earlier.
                dt_view = New DataView(dt_table)
                gv2.DataSource = dt_view
                Dim i As Integer
                ' Indexes follow the SELECT list order. Column 1 is Ngày lập. Columns 3 to 5 are
                ' Tổng tiền, Đã trả and Còn nợ, which get whole-number formatting and footer sums.
                ' Column 6 is ID. Changing the select list shifts all of these.
                For i = 0 To 6
                    GridView2.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
                Next
                GridView2.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
                GridView2.Columns(1).DisplayFormat.FormatType = FormatType.Custom

                GridView2.Columns(3).DisplayFormat.FormatString = "n0"
                GridView2.Columns(3).DisplayFormat.FormatType = FormatType.Custom

                GridView2.Columns(4).DisplayFormat.FormatString = "n0"
                GridView2.Columns(4).DisplayFormat.FormatType = FormatType.Custom

                GridView2.Columns(5).DisplayFormat.FormatString = "n0"
                GridView2.Columns(5).DisplayFormat.FormatType = FormatType.Custom

                GridView2.Columns(3).SummaryItem.SummaryType = SummaryItemType.Sum
                GridView2.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"

                GridView2.Columns(4).SummaryItem.SummaryType = SummaryItemType.Sum
                GridView2.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"

                GridView2.Columns(5).SummaryItem.SummaryType = SummaryItemType.Sum
                GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
                GridView2.BestFitColumns()

                ' In edit mode the receipts already linked to this voucher are added below the
                ' open ones, whether or not they still owe anything.
                If sua = True Then
                    If txtSophieuTN.Text <> "" Then
                        sql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], pn.httt as [Hình thức TT], pn.tiencovat as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], pn.id as [ID] from " + _
                   " dbo.tbl_phieunhap AS pn INNER JOIN dbo.tbl_nhacungcap AS cc ON pn.mancc = cc.mancc" + _
                  " where cc.mancc= N'" & txtMaNCC.Text.Replace("'", "''") & "' and pn.sophieu in (" & txtSophieuTN.Text & ")" + _
                 " order by pn.id  " & kieusort

                        ' GetString needs columns 0 and 2 to hold non-null text; a DBNull there
                        ' makes the reader throw.
                        Dim r1 As SqlDataReader = c.ExeCuteReader(sql)
                        ' j2 is the row count before appending, so the selection loop below picks
                        ' out only the appended, already-linked receipts. The open receipts stay
                        ' unselected for the user to choose.
                        Dim j2 As Integer = GridView2.RowCount
                        While r1.Read
                            ' The new row is committed before it is filled, and the values are
                            ' then written into row RowCount - 1, so this relies on the new row
                            ' landing last.
                            GridView2.AddNewRow()
                            GridView2.UpdateCurrentRow()
                            Dim a As Integer = GridView2.RowCount - 1
                            GridView2.SetRowCellValue(a, GridView2.Columns(0), r1.GetString(0))
                            GridView2.SetRowCellValue(a, GridView2.Columns(1), r1.GetValue(1))
                            GridView2.SetRowCellValue(a, GridView2.Columns(2), r1.GetString(2))
                            GridView2.SetRowCellValue(a, GridView2.Columns(3), r1.GetValue(3))
                            GridView2.SetRowCellValue(a, GridView2.Columns(4), r1.GetValue(4))
                            GridView2.SetRowCellValue(a, GridView2.Columns(5), r1.GetValue(5))
                            GridView2.SetRowCellValue(a, GridView2.Columns(6), r1.GetValue(6))

                        End While
                        r1.Close()
                        For a As Integer = j2 To GridView2.RowCount - 1
                            GridView2.SelectRow(a)
                        Next
                    End If
                End If
                GridView2.BestFitColumns()
            Else
                ' View mode shows only the receipts listed in txtSophieuTN and selects every row.
                ' Here Tổng tiền comes from pn.tongtien, while the new and edit queries above read
                ' pn.tiencovat.
                If txtMaNCC.Text <> "" Then
                    If txtSophieuTN.Text <> "" Then
                        sql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], pn.httt as [Hình thức TT], pn.tongtien as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], pn.id as [ID] from " + _
                " dbo.tbl_phieunhap AS pn INNER JOIN dbo.tbl_nhacungcap AS cc ON pn.mancc = cc.mancc" + _
               " where cc.mancc= N'" & txtMaNCC.Text.Replace("'", "''") & "' and pn.sophieu in (" & txtSophieuTN.Text & ")" + _
               " order by pn.id  " & kieusort

                    Else
                        ' With no linked receipts, the query runs with a blank supplier code and
                        ' no list filter.
                        sql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], pn.httt as [Hình thức TT], pn.tongtien as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], pn.id as [ID] from " + _
                " dbo.tbl_phieunhap AS pn INNER JOIN dbo.tbl_nhacungcap AS cc ON pn.mancc = cc.mancc" + _
               " where cc.mancc= N'" & "" & "' order by pn.id  " & kieusort
                    End If

                    dt_adapter = New SqlClient.SqlDataAdapter(sql, connectstring)
                    dt_table = New DataTable("tbl_phieuxuat")
                    dt_adapter.Fill(dt_table)

                    dt_view = New DataView(dt_table)
                    gv2.DataSource = dt_view
                    Dim i As Integer
                    For i = 0 To 6
                        GridView2.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
                    Next

                    GridView2.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
                    GridView2.Columns(1).DisplayFormat.FormatType = FormatType.Custom

                    GridView2.Columns(3).DisplayFormat.FormatString = "n0"
                    GridView2.Columns(3).DisplayFormat.FormatType = FormatType.Custom

                    GridView2.Columns(4).DisplayFormat.FormatString = "n0"
                    GridView2.Columns(4).DisplayFormat.FormatType = FormatType.Custom

                    GridView2.Columns(5).DisplayFormat.FormatString = "n0"
                    GridView2.Columns(5).DisplayFormat.FormatType = FormatType.Custom

                    GridView2.Columns(3).SummaryItem.SummaryType = SummaryItemType.Sum
                    GridView2.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"

                    GridView2.Columns(4).SummaryItem.SummaryType = SummaryItemType.Sum
                    GridView2.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"

                    GridView2.Columns(5).SummaryItem.SummaryType = SummaryItemType.Sum
                    GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
                    GridView2.BestFitColumns()
                    ' Every row shown is selected, marking all of them as linked to this voucher.
                    For j As Integer = 0 To GridView2.RowCount - 1
                        GridView2.SelectRow(j)
                    Next
                Else
                    ' Without a supplier, the same blank-code query is run.
                    sql = "select pn.sophieu as [Số phiếu], pn.ngaylap as [Ngày lập], pn.httt as [Hình thức TT], pn.tongtien as [Tổng tiền], datra as [Đã trả], conno as [Còn nợ], pn.id as [ID] from " + _
                " dbo.tbl_phieunhap AS pn INNER JOIN dbo.tbl_nhacungcap AS cc ON pn.mancc = cc.mancc" + _
               " where cc.mancc= N'" & "" & "' order by pn.id  " & kieusort

                    dt_adapter = New SqlClient.SqlDataAdapter(sql, connectstring)
                    dt_table = New DataTable("tbl_phieuxuat")
                    dt_adapter.Fill(dt_table)

                    dt_view = New DataView(dt_table)
                    gv2.DataSource = dt_view
                    Dim i As Integer
                    For i = 0 To 6
                        GridView2.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
                    Next

                    GridView2.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
                    GridView2.Columns(1).DisplayFormat.FormatType = FormatType.Custom

                    GridView2.Columns(3).DisplayFormat.FormatString = "n0"
                    GridView2.Columns(3).DisplayFormat.FormatType = FormatType.Custom

                    GridView2.Columns(4).DisplayFormat.FormatString = "n0"
                    GridView2.Columns(4).DisplayFormat.FormatType = FormatType.Custom

                    GridView2.Columns(5).DisplayFormat.FormatString = "n0"
                    GridView2.Columns(5).DisplayFormat.FormatType = FormatType.Custom

                    GridView2.Columns(3).SummaryItem.SummaryType = SummaryItemType.Sum
                    GridView2.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"

                    GridView2.Columns(4).SummaryItem.SummaryType = SummaryItemType.Sum
                    GridView2.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"

                    GridView2.Columns(5).SummaryItem.SummaryType = SummaryItemType.Sum
                    GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
                    GridView2.BestFitColumns()
                    For j As Integer = 0 To GridView2.RowCount - 1
                        GridView2.SelectRow(j)
                    Next
                End If
            End If
            ' An empty grid clears both lists. If the voucher is then saved in edit mode,
            ' cmdLuu_Click writes blank idphieunhap and strtien.
            If GridView2.RowCount <= 0 Then
                txtSophieuTN.Text = ""
                txtTientungPhieu.Text = ""
            End If
            frmFlash.Close()
            Windows.Forms.Application.DoEvents()
        End If
    End Sub

    Private Sub frmPhieuChi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' At startup the edit boxes are locked and cleared, and only the first button flag is set.
    ''' chkThang is checked with both date pickers disabled, so the first LoadPhieu lists the
    ''' vouchers of the current month taken from the clock.
    ''' </summary>
    Private Sub frmPhieuChi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        moi = False : sua = False
        MoTextP(False)
        XoaTextP()
        MoButtonP(True, False, False, False, False, False)
        chkThang.Checked = True
        dTuThang.Enabled = False
        dDenThang.Enabled = False
        LoadPhieu()
        ' LoadPhieu already ends by calling LoadPhieuNhap, so with the setting on, the receipt
        ' grid is filled twice at startup. This branch also decides whether grp2 is shown at all.
        If ts_trunotheophieu = 1 Then
            grp2.Visible = True
            LoadPhieuNhap()
        Else
            grp2.Visible = False
        End If
        cmdMoi.Select()
        cochon = False
    End Sub
End Class
