Imports System.Text.RegularExpressions
Imports System.Net.Mail
Imports Microsoft.Win32
Imports System.ServiceModel
Imports System.Web.Services
Imports System.Data
Imports System.Data.SqlClient

Partial Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the licence record stored in the registry key named after tenphanmem, checks it, and
    ''' sets the shared licence fields (banquyen, loibanquyen, hetbanquyen, strloibanquyen, loaibq,
    ''' songaysdpm, unkey and the customer fields). Every failure branch closes the splash form and
    ''' asks a Yes/No question. Yes opens frmKichHoat modally, and No runs End, which terminates the
    ''' whole application. When the machine is online, the record is refreshed from the web service
    ''' and written back to the same key.
    ''' </summary>
    Private Sub Docthongtin()

        Dim nt As New ClsDuLieu
        ' w supplies both the server date (GetDateNow) and the licence rows (DocTableBanquyen), so
        ' the online branch depends on it twice.
        Dim w As New wsvnhanai.WebService

        ' The splash text is set before Show, and DoEvents lets it paint, because everything below
        ' runs synchronously on the UI thread.
        nhanflash = "Đọc thông tin..."
        frmFlash.Show()
        Application.DoEvents()

        Dim bq As Object
        Dim bg1, bg2, count, types, datenow As Object
        Dim keyset As Object
        Dim unkeyset As Object
        Dim dateset As DateTime
        Dim thisnow As DateTime
        Dim datenowstr As String

        Dim keydks As RegistryKey

        ' The key is opened writable (True) because both the offline and online branches write
        ' values back to it. OpenSubKey returns Nothing when the key is absent, which is the
        ' unregistered case below.
        keydks = Registry.CurrentUser.OpenSubKey("System\CurrentControlSet\Control\Nettransfer\Session" + tenphanmem, True)

        If keydks Is Nothing Then
            frmFlash.Close()
            Application.DoEvents()
            ' In this unregistered case banquyen is set to False. The other failure branches leave
            ' it True and signal the problem through loibanquyen and hetbanquyen instead.
            If MsgBoxResult.Yes = MsgBox("Phần mềm chưa được đăng ký. Bạn có muốn đăng ký bản quyền hoặc chạy thử không?", MsgBoxStyle.YesNo, "Cảnh báo!") Then
                bq = 0
                idbq = 0
                banquyen = False
                loibanquyen = True
                hetbanquyen = True
                tenkh = ""
                diachikh = ""
                dienthoaikh = ""
                loaibq = 3
                strloibanquyen = "Bản quyền chưa đăng ký"
                ' Every path that opens frmKichHoat fills unkey from DoiDonVi.GetCPUID first.
                ' There are six such paths.
                unkey = DoiDonVi.GetCPUID
                songaysdpm = 0
                frmKichHoat.ShowDialog()
            Else
                End
            End If
        Else
            ' GetValue returns Nothing for a missing value, so any absent entry reaches the
            ' completeness check below as Nothing.
            bq = keydks.GetValue("#idbq")
            idbq = keydks.GetValue("#idbq")
            If idbq = 0 Then
                bq = 0
                idbq = 0
            End If
            bg1 = keydks.GetValue("#bg1")
            bg2 = keydks.GetValue("#bg2")
            count = keydks.GetValue("#count")
            unkeyset = keydks.GetValue("#unkeyset")
            keyset = keydks.GetValue("#keyset")
            types = keydks.GetValue("#typeset")
            datenow = keydks.GetValue("#datenow")
            tenkh = keydks.GetValue("#namesub")
            diachikh = keydks.GetValue("#address")
            dienthoaikh = keydks.GetValue("#numphone")
            ' Or rather than OrElse, so every comparison is evaluated even after one is already
            ' true. Any missing field or a negative count sends the user to re-registration.
            If bg1 = Nothing Or bg2 = Nothing Or count < 0 Or keyset = Nothing Or unkeyset = Nothing Or types = Nothing Or datenow = Nothing Or bq = Nothing Then
                frmFlash.Close()
                Application.DoEvents()
                If MsgBoxResult.Yes = MsgBox("Lỗi bản quyền do thông số bản quyền chưa đầy đủ, bạn muốn đăng ký lại không?", MsgBoxStyle.YesNo, "Cảnh báo!") Then
                    songaysdpm = 0
                    strloibanquyen = "Lỗi bản quyền"
                    banquyen = True
                    loibanquyen = True
                    hetbanquyen = True
                    loaibq = 3
                    unkey = DoiDonVi.GetCPUID()
                    frmKichHoat.ShowDialog()
                Else
                    End
                End If
            Else
                ' The stored key is valid only if it equals DoiDonVi.Encodes applied to the stored
                ' unkey. A mismatch in either value fails here.
                If keyset <> DoiDonVi.Encodes(unkeyset) Then
                    frmFlash.Close()
                    Application.DoEvents()
                    If MsgBoxResult.Yes = MsgBox("Bản quyền không hợp lệ, bạn muốn đăng ký lại không?", MsgBoxStyle.YesNo, "Cảnh báo!") Then
                        songaysdpm = 0
                        strloibanquyen = "Bản quyền không hợp lệ"
                        loaibq = 3
                        banquyen = True
                        loibanquyen = True
                        hetbanquyen = True
                        unkey = DoiDonVi.GetCPUID
                        frmKichHoat.ShowDialog()
                    Else
                        End
                    End If
                ElseIf Not nt.IsConnectionAvailable Then
                    If count >= 10 Then
                        frmFlash.Close()
                        Application.DoEvents()
                        MsgBox("Phần mềm cần kết nối internet để cập nhật")
                        End
                    Else
                        ' bg2 is parsed by position as dd/MM/yyyy, which relies on the zero-padded
                        ' format written by the online branch. For example, "05/03/2025" gives
                        ' year 2025 (Right 4), month 3 (Mid 4,2) and day 5 (Mid 1,2). If today is
                        ' 01/03/2025, songaysdpm becomes 4.
                        dateset = New Date(Val(Strings.Right(bg2, 4)), Val(Mid(bg2, 4, 2)), Val(Mid(bg2, 1, 2)))
                        strloibanquyen = "Bản quyền cần được cập nhật"
                        songaysdpm = DateDiff(DateInterval.Day, Now.Date, dateset.Date)
                        ' Offline, the licence type is taken from the registry value instead of
                        ' the server.
                        loaibq = types
                        banquyen = True
                        loibanquyen = True
                        hetbanquyen = False
                        ' Builds a zero-padded dd/MM/yyyy string by hand from the local clock. For
                        ' example, day 7 of month 4 gives "07/04/2025". The same four-way pattern
                        ' is repeated for the server date and for the bg1 and bg2 values below.
                        If Now.Date.Day < 10 Then
                            If Now.Date.Month < 10 Then
                                datenowstr = "0" & Now.Date.Day & "/0" & Now.Date.Month & "/" & Now.Date.Year
                            Else
                                datenowstr = "0" & Now.Date.Day & "/" & Now.Date.Month & "/" & Now.Date.Year
                            End If
                        Else
                            If Now.Date.Month < 10 Then
                                datenowstr = Now.Date.Day & "/0" & Now.Date.Month & "/" & Now.Date.Year
                            Else
                                datenowstr = Now.Date.Day & "/" & Now.Date.Month & "/" & Now.Date.Year
                            End If
                        End If

                        ' Writing count and datenow only on a day change is what makes count a day
                        ' counter rather than a launch counter.
                        If datenow <> datenowstr Then
                            keydks.SetValue("#count", count + 1)
                            keydks.SetValue("#datenow", datenowstr)
                        End If
                    End If
                Else
                    ' Online, the server date is used instead of the local clock. It sets both the
                    ' days remaining and the datenow value that gets stored.
                    thisnow = w.GetDateNow
                    If thisnow.Date.Day < 10 Then
                        If thisnow.Date.Month < 10 Then
                            datenow = "0" & thisnow.Date.Day & "/0" & thisnow.Date.Month & "/" & thisnow.Date.Year
                        Else
                            datenow = "0" & thisnow.Date.Day & "/" & thisnow.Date.Month & "/" & thisnow.Date.Year
                        End If
                    Else
                        If thisnow.Date.Month < 10 Then
                            datenow = thisnow.Date.Day & "/0" & thisnow.Date.Month & "/" & thisnow.Date.Year
                        Else
                            datenow = thisnow.Date.Day & "/" & thisnow.Date.Month & "/" & thisnow.Date.Year
                        End If
                    End If
                    Dim dt As New DataTable
                    Dim dv As New DataView
                    Dim da As New SqlDataAdapter

                    ' Selects at most one row (top 1, newest id first). The row must match the
                    ' stored sodk, sobq, licence type, product name and idbq. Single quotes in the
                    ' string values are doubled inside the N'...' literals, and types goes through
                    ' Val so that it is inserted as a number.
                    dt = w.DocTableBanquyen("select top 1 id, tenphanmem, ngaybd, ngaykt, sodk, sobq, loaibq, tenkh, diachi, dienthoai, hoatdong, handung " & _
                                       "from tbl_banquyen Group by id, tenphanmem, ngaybd, ngaykt, sodk, sobq, loaibq, tenkh, diachi, dienthoai, hoatdong, handung " & _
                                       "Having sodk=N'" & Replace(CStr(unkeyset), "'", "''") & "' and sobq=N'" & Replace(CStr(keyset), "'", "''") & "' and loaibq=" & Val(types) & " and tenphanmem=N'" & Replace(tenphanmem, "'", "''") & "' and id=" & idbq & " order by id Desc")

                    ' After this dialog returns, execution continues. With zero rows the loop
                    ' below does nothing, and the later checks and registry writes use whatever
                    ' the fields hold at that point.
                    If dt.Rows.Count <= 0 Then
                        frmFlash.Close()
                        Application.DoEvents()
                        If MsgBoxResult.Yes = MsgBox("Không tìm thấy bản quyền phù hợp với phiên bản đang sử dụng, bạn muốn đăng ký lại không?", MsgBoxStyle.YesNo, "Cảnh báo!") Then
                            songaysdpm = 0
                            strloibanquyen = "Bản quyền không hợp lệ"
                            loaibq = 3
                            banquyen = True
                            loibanquyen = True
                            hetbanquyen = True
                            unkey = DoiDonVi.GetCPUID
                            frmKichHoat.ShowDialog()
                        Else
                            End
                        End If
                    End If

                    For i = 0 To dt.Rows.Count - 1
                        ' songaysdpm must be computed from the server date before thisnow is
                        ' reused for the start date on the next line. The item indexes follow the
                        ' select list: 0 id, 2 ngaybd, 3 ngaykt, 4 sodk, 5 sobq, 6 loaibq, 7 to 9
                        ' customer details.
                        songaysdpm = DateDiff(DateInterval.Day, thisnow, CDate(dt.Rows(i).Item(3)))
                        thisnow = CDate(dt.Rows(i).Item(2))

                        If thisnow.Date.Day < 10 Then
                            If thisnow.Date.Month < 10 Then
                                bg1 = "0" & thisnow.Date.Day & "/0" & thisnow.Date.Month & "/" & thisnow.Date.Year
                            Else
                                bg1 = "0" & thisnow.Date.Day & "/" & thisnow.Date.Month & "/" & thisnow.Date.Year
                            End If
                        Else
                            If thisnow.Date.Month < 10 Then
                                bg1 = thisnow.Date.Day & "/0" & thisnow.Date.Month & "/" & thisnow.Date.Year
                            Else
                                bg1 = thisnow.Date.Day & "/" & thisnow.Date.Month & "/" & thisnow.Date.Year
                            End If
                        End If

                        thisnow = CDate(dt.Rows(i).Item(3))
                        If thisnow.Date.Day < 10 Then
                            If thisnow.Date.Month < 10 Then
                                bg2 = "0" & thisnow.Date.Day & "/0" & thisnow.Date.Month & "/" & thisnow.Date.Year
                            Else
                                bg2 = "0" & thisnow.Date.Day & "/" & thisnow.Date.Month & "/" & thisnow.Date.Year
                            End If
                        Else
                            If thisnow.Date.Month < 10 Then
                                bg2 = thisnow.Date.Day & "/0" & thisnow.Date.Month & "/" & thisnow.Date.Year
                            Else
                                bg2 = thisnow.Date.Day & "/" & thisnow.Date.Month & "/" & thisnow.Date.Year
                            End If
                        End If

                        unkey = dt.Rows(i).Item(4)
                        key = dt.Rows(i).Item(5)
                        loaibq = dt.Rows(i).Item(6)
                        ' Resetting count here restarts the offline allowance of 10 days each time
                        ' the licence is confirmed online.
                        count = 0
                        tenkh = dt.Rows(i).Item(7)
                        diachikh = dt.Rows(i).Item(8)
                        dienthoaikh = dt.Rows(i).Item(9)
                        idbq = dt.Rows(i).Item(0)
                        bq = dt.Rows(i).Item(0)
                    Next

                    ' Nothing used as a number is 0, so a trial (type 3) expires when the days
                    ' remaining are zero or fewer.
                    If loaibq = 3 Then                 'bản quyền dung thử
                        If songaysdpm <= Nothing Then
                            frmFlash.Close()
                            Application.DoEvents()
                            If MsgBoxResult.Yes = MsgBox("Bản quyền hết hạn, bạn muốn đăng ký lại không?", MsgBoxStyle.YesNo, "Cảnh báo!") Then
                                strloibanquyen = "Bản quyền hết hạn"
                                unkey = DoiDonVi.GetCPUID()
                                banquyen = True
                                loibanquyen = True
                                hetbanquyen = True
                                frmKichHoat.ShowDialog()
                            Else
                                End
                            End If
                        End If
                    ElseIf loaibq = 1 Then             'bản quyền theo tháng
                        ' A monthly licence (type 1) has 10 days of grace, because Nothing - 10 is
                        ' -10. An end date 12 days ago gives -12 and triggers the prompt; one 5
                        ' days ago gives -5 and continues. Types other than 1 and 3 have no expiry
                        ' check here.
                        If songaysdpm <= Nothing - 10 Then
                            frmFlash.Close()
                            Application.DoEvents()
                            If MsgBoxResult.Yes = MsgBox("Bản quyền hết hạn, bạn muốn đăng ký lại không?", MsgBoxStyle.YesNo, "Cảnh báo!") Then
                                strloibanquyen = "Bản quyền hết hạn"
                                unkey = DoiDonVi.GetCPUID()
                                banquyen = True
                                loibanquyen = True
                                hetbanquyen = True
                                frmKichHoat.ShowDialog()
                            Else
                                End
                            End If
                        End If
                    End If

                    ' Persists the server-derived values for the offline branch to use on later
                    ' launches. bg1 and bg2 are now the zero-padded start and end dates, and
                    ' datenow is the server date.
                    keydks.SetValue("#idbq", bq)
                    keydks.SetValue("#bg1", bg1)
                    keydks.SetValue("#bg2", bg2)
                    keydks.SetValue("#count", count)
                    keydks.SetValue("#unkeyset", unkey)
                    keydks.SetValue("#keyset", key)
                    keydks.SetValue("#typeset", loaibq)
                    keydks.SetValue("#datenow", datenow)
                    keydks.SetValue("#namesub", tenkh)
                    keydks.SetValue("#address", diachikh)
                    keydks.SetValue("#numphone", dienthoaikh)

                    ' The valid state is set only at the end of the online branch. The offline
                    ' branch leaves loibanquyen True with the message asking for an update.
                    strloibanquyen = "Bản quyền hợp lệ"
                    banquyen = True
                    loibanquyen = False
                    hetbanquyen = False
                    frmFlash.Close()
                    Application.DoEvents()

                End If

            End If

        End If

    End Sub

End Class
