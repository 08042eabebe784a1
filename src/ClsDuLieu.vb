' ClsDuLieu: lớp truy cập dữ liệu của chương trình (kết nối SQL Server, đọc/ghi, sinh mã, mã hoá
' mật khẩu, nạp tham số hệ thống). Lớp này không có trong mã nguồn gốc; đây là bản viết lại theo
' cách các form gọi nó.
''' <summary>
''' Mỗi lần gọi dùng một kết nối riêng, vì nơi gọi thường còn giữ một reader đang mở trong khi gọi
''' tiếp ExeCuteReader hoặc ExeCuteNonquery trên cùng đối tượng. Riêng ExeCuteNonquery giữa
''' BatDauGiaoDich và KetThucGiaoDich chạy trên kết nối của giao dịch.
''' </summary>
Public Class ClsDuLieu

    ' Khoá và vector AES riêng của chương trình, suy ra từ hai chuỗi cố định.
    Private Shared ReadOnly khoamahoa As Byte() = System.Security.Cryptography.SHA256.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes("ClsDuLieu:khoa-ma-hoa-mat-khau:2024"))
    Private Shared ReadOnly vectormahoa As Byte() = System.Security.Cryptography.MD5.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes("ClsDuLieu:vector-ma-hoa"))

#Region "KẾT NỐI"
    ''' <summary>
    ''' Thử mở kết nối tới máy chủ/cơ sở dữ liệu. Chỉ khi mở được mới ghi chuỗi kết nối vào
    ''' connectstring, nên lần thử thất bại giữ nguyên cấu hình cũ.
    ''' </summary>
    Public Function CheckConnect(ByVal server As String, ByVal database As String, ByVal user As String, ByVal password As String) As Boolean
        Dim chuoi As New SqlClient.SqlConnectionStringBuilder
        chuoi.DataSource = server
        chuoi.InitialCatalog = database
        chuoi.UserID = user
        chuoi.Password = password
        Try
            Using cn As New SqlClient.SqlConnection(chuoi.ConnectionString)
                cn.Open()
                cn.Close()
            End Using
        Catch ex As Exception
            Return False
        End Try
        connectstring = chuoi.ConnectionString
        Return True
    End Function

    ''' <summary>
    ''' Trả về kết nối mới, chưa mở; nơi gọi tự Open và Close.
    ''' </summary>
    Public Function GetConnect() As SqlClient.SqlConnection
        Return New SqlClient.SqlConnection(connectstring)
    End Function

    ''' <summary>
    ''' Máy này có kết nối mạng hay không.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        Try
            Return My.Computer.Network.IsAvailable
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

#Region "ĐỌC GHI"
    ''' <summary>
    ''' Reader đóng kèm kết nối riêng của nó khi nơi gọi Close reader.
    ''' </summary>
    Public Function ExeCuteReader(ByVal sql As String) As SqlClient.SqlDataReader
        Return ExeCuteReader(sql, Nothing)
    End Function

    Public Function ExeCuteReader(ByVal sql As String, ByVal thamso As SqlClient.SqlParameter()) As SqlClient.SqlDataReader
        Dim cn As SqlClient.SqlConnection = GetConnect()
        Try
            cn.Open()
            Dim cm As New SqlClient.SqlCommand(sql, cn)
            If thamso IsNot Nothing Then
                cm.Parameters.AddRange(thamso)
            End If
            Return cm.ExecuteReader(CommandBehavior.CloseConnection)
        Catch
            cn.Close()
            Throw
        End Try
    End Function

    Public Function ExeCuteNonquery(ByVal sql As String) As Integer
        If cnGiaoDich IsNot Nothing Then
            Using cm As New SqlClient.SqlCommand(sql, cnGiaoDich)
                Return cm.ExecuteNonQuery()
            End Using
        End If
        Using cn As SqlClient.SqlConnection = GetConnect()
            cn.Open()
            Using cm As New SqlClient.SqlCommand(sql, cn)
                Return cm.ExecuteNonQuery()
            End Using
        End Using
    End Function

    ' Kết nối của giao dịch đang mở; khi có, ExeCuteNonquery của đối tượng này chạy trên nó.
    Private cnGiaoDich As SqlClient.SqlConnection

    ''' <summary>
    ''' Mở một kết nối riêng và bắt đầu giao dịch (begin tran bằng T-SQL): các ExeCuteNonquery sau đó
    ''' của đối tượng này chỉ được ghi hẳn khi KetThucGiaoDich(True).
    ''' </summary>
    Public Sub BatDauGiaoDich()
        Dim cn As SqlClient.SqlConnection = GetConnect()
        cn.Open()
        cnGiaoDich = cn
        ExeCuteNonquery("begin tran")
    End Sub

    ''' <summary>
    ''' Ghi hẳn (luu = True) hoặc huỷ giao dịch đang mở rồi đóng kết nối của nó; không có giao dịch
    ''' nào đang mở thì không làm gì.
    ''' </summary>
    Public Sub KetThucGiaoDich(ByVal luu As Boolean)
        If cnGiaoDich Is Nothing Then Exit Sub
        Try
            ExeCuteNonquery(If(luu, "commit tran", "rollback tran"))
        Finally
            cnGiaoDich.Close()
            cnGiaoDich = Nothing
        End Try
    End Sub

    Private Function LayGiaTriDau(ByVal sql As String) As Object
        Using cn As SqlClient.SqlConnection = GetConnect()
            cn.Open()
            Using cm As New SqlClient.SqlCommand(sql, cn)
                Return cm.ExecuteScalar()
            End Using
        End Using
    End Function
#End Region

#Region "SINH MÃ"
    ''' <summary>
    ''' Mã kế tiếp của cột mã: phần số ở cuối lớn nhất trong bảng cộng 1, thêm số 0 bên trái cho
    ''' đủ dodai ký tự. Ví dụ có 00001, 00007 thì NextId(..., 5) = "00008"; bảng rỗng cho "00001".
    ''' </summary>
    Public Function NextId(ByVal table As String, ByVal column As String, ByVal length As Integer) As String
        Dim lonnhat As Long = 0
        Dim dr As SqlClient.SqlDataReader = ExeCuteReader("select " & column & " from " & table)
        While dr.Read
            If Not dr.IsDBNull(0) Then
                Dim ma As String = Trim(CStr(dr.GetValue(0)))
                Dim i As Integer = ma.Length
                While i > 0 AndAlso ma(i - 1) >= "0"c AndAlso ma(i - 1) <= "9"c AndAlso ma.Length - i < 18
                    i = i - 1
                End While
                If i < ma.Length Then
                    Dim so As Long = CLng(ma.Substring(i))
                    If so > lonnhat Then
                        lonnhat = so
                    End If
                End If
            End If
        End While
        dr.Close()
        Dim kq As String = (lonnhat + 1).ToString()
        If length > kq.Length Then
            kq = kq.PadLeft(length, "0"c)
        End If
        Return kq
    End Function

    ''' <summary>
    ''' Số kế tiếp của cột số (id): lớn nhất + 1, bảng rỗng cho 1.
    ''' </summary>
    Public Function NextIdNum(ByVal table As String, ByVal column As String) As Integer
        Dim kq As Object = LayGiaTriDau("select max(" & column & ") from " & table)
        If kq Is Nothing OrElse IsDBNull(kq) Then
            Return 1
        End If
        Return CInt(kq) + 1
    End Function

    ''' <summary>
    ''' stt kế tiếp của bảng (công nợ, sổ quỹ): stt lớn nhất + 1, bảng rỗng cho 1.
    ''' </summary>
    Public Function MaxStt(ByVal table As String) As Integer
        Return NextIdNum(table, "stt")
    End Function

    ''' <summary>
    ''' Họ tên nhân viên theo mã; không có nhân viên thì trả về chuỗi rỗng.
    ''' </summary>
    Public Function Laytendangnhap(ByVal manv As String) As String
        Dim kq As String = ""
        Dim thamso As SqlClient.SqlParameter() = {New SqlClient.SqlParameter("@manv", SqlDbType.NVarChar)}
        thamso(0).Value = If(manv Is Nothing, CObj(DBNull.Value), manv)
        Dim dr As SqlClient.SqlDataReader = ExeCuteReader("select hoten from tbl_nhanvien where manv=@manv", thamso)
        If dr.Read AndAlso Not dr.IsDBNull(0) Then
            kq = CStr(dr.GetValue(0))
        End If
        dr.Close()
        Return kq
    End Function
#End Region

#Region "MÃ HOÁ"
    ''' <summary>
    ''' Mã hoá mật khẩu: AES (khoá riêng của chương trình, vector cố định) rồi base64. Cùng một mật
    ''' khẩu luôn cho cùng một chuỗi, vì frmDoiMatKhau so sánh chuỗi đã mã hoá trong SQL.
    ''' </summary>
    Public Function Encrypt(ByVal s As String) As String
        If s Is Nothing Then
            s = ""
        End If
        Using aes As System.Security.Cryptography.Aes = System.Security.Cryptography.Aes.Create()
            Using bomahoa As System.Security.Cryptography.ICryptoTransform = aes.CreateEncryptor(khoamahoa, vectormahoa)
                Dim dulieu As Byte() = System.Text.Encoding.UTF8.GetBytes(s)
                Return Convert.ToBase64String(bomahoa.TransformFinalBlock(dulieu, 0, dulieu.Length))
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Giải mã chuỗi do Encrypt tạo ra. Chuỗi rỗng hoặc không giải mã được cho chuỗi rỗng (form
    ''' đăng nhập không nhận mật khẩu rỗng, nên chuỗi lạ không mở được tài khoản nào).
    ''' </summary>
    Public Function Decrypt(ByVal s As String) As String
        If s Is Nothing OrElse s = "" Then
            Return ""
        End If
        Try
            Dim dulieu As Byte() = Convert.FromBase64String(s)
            Using aes As System.Security.Cryptography.Aes = System.Security.Cryptography.Aes.Create()
                Using bogiaima As System.Security.Cryptography.ICryptoTransform = aes.CreateDecryptor(khoamahoa, vectormahoa)
                    Return System.Text.Encoding.UTF8.GetString(bogiaima.TransformFinalBlock(dulieu, 0, dulieu.Length))
                End Using
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function
#End Region

#Region "THAM SỐ"
    ''' <summary>
    ''' Màu lưu dạng "A,R,G,B", ví dụ "255,255,0,0" là đỏ. Chuỗi sai dạng cho Color.Empty.
    ''' </summary>
    Public Function GetColor(ByVal s As String) As Color
        If s Is Nothing Then
            Return Color.Empty
        End If
        Dim phan As String() = s.Split(","c)
        If phan.Length <> 4 Then
            Return Color.Empty
        End If
        Try
            Return Color.FromArgb(CInt(Trim(phan(0))), CInt(Trim(phan(1))), CInt(Trim(phan(2))), CInt(Trim(phan(3))))
        Catch ex As Exception
            Return Color.Empty
        End Try
    End Function

    Private Function DocChuoi(ByVal dr As SqlClient.SqlDataReader, ByVal cot As String) As String
        Dim giatri As Object = dr(cot)
        If IsDBNull(giatri) Then
            Return ""
        End If
        Return CStr(giatri)
    End Function

    Private Function DocSo(ByVal dr As SqlClient.SqlDataReader, ByVal cot As String) As Integer
        Dim giatri As Object = dr(cot)
        If IsDBNull(giatri) Then
            Return 0
        End If
        Return CInt(giatri)
    End Function

    ''' <summary>
    ''' Nạp tham số hệ thống từ dòng của tbl_confighethong (cùng các cột frmCaiDatThamSo lưu). Bảng
    ''' chưa có dòng nào thì các biến giữ nguyên.
    ''' </summary>
    Public Sub LoadConfig()
        Dim dr As SqlClient.SqlDataReader = ExeCuteReader("select * from tbl_confighethong")
        If dr.Read Then
            ts_tendonvi = DocChuoi(dr, "tendv")
            ts_diachidonvi = DocChuoi(dr, "diachidv")
            ts_dienthoaidv = DocChuoi(dr, "dienthoaidv")
            ts_diadanh = DocChuoi(dr, "diadanh")
            ts_mstdv = DocChuoi(dr, "mstdv")
            ts_stkdv = DocChuoi(dr, "stkdv")
            ts_tenbanhang = DocChuoi(dr, "tenbanhang")
            ts_tenthutruong = DocChuoi(dr, "tenthutruong")
            ts_taikhoanhd = DocChuoi(dr, "taikhoanhd")
            ts_matkhauhd = DocChuoi(dr, "matkhauhd")
            ts_taikhoanph = DocChuoi(dr, "taikhoanph")
            ts_matkhauph = DocChuoi(dr, "matkhauph")
            ts_servicepublish = DocChuoi(dr, "chuoiservicepublish")
            ts_serviceprotalcal = DocChuoi(dr, "chuoiserviceprotalcal")
            ts_servicebusiness = DocChuoi(dr, "chuoiservicebusiness")
            ts_chukyso = DocChuoi(dr, "chukyso")
            ts_mauhd = DocChuoi(dr, "mauhd")
            ts_khhd = DocChuoi(dr, "khhd")
            ts_pathbackground = DocChuoi(dr, "duongdanhinhnen")
            ts_fontName = DocChuoi(dr, "fontname")
            ts_fontsize = DocSo(dr, "fontsize")
            ts_fontNamerp = DocChuoi(dr, "fontnamerp")
            ts_fontsizerp = DocSo(dr, "fontsizerp")
            ts_pathlogo = DocChuoi(dr, "logo")
            ts_colorText = GetColor(DocChuoi(dr, "colortext"))
            ts_colorGrid = GetColor(DocChuoi(dr, "colorgrid"))
            ts_phantramviewrp = DocSo(dr, "phantramviewrp")
            ts_sole = DocSo(dr, "sole")
            ts_lenmamh = DocSo(dr, "lenmamh")
            ts_dinhdangvb = DocChuoi(dr, "dinhdangvb")
            ts_kieusort = DocChuoi(dr, "kieusort")
            ts_pathsaoluu = DocChuoi(dr, "pathsaoluu")
            ts_hienmasothue = DocSo(dr, "hienmst")
            ts_hienstk = DocSo(dr, "hienstk")
            ts_hientenbanhang = DocSo(dr, "hientenbanhang")
            ts_hiententhutruong = DocSo(dr, "hiententhutruong")
            ts_trukhohang = DocSo(dr, "trukhohang")
            ts_trukhohd = DocSo(dr, "trukhohd")
            ts_bbnhapsolo = DocSo(dr, "nhapsolo")
            ts_bbnhaphandung = DocSo(dr, "nhaphandung")
            ts_chopepnhapngay = DocSo(dr, "chophepnhapngay")
            ts_nhapgia = DocSo(dr, "nhapgia")
            ts_dangnhap = DocSo(dr, "dangnhap")
            ts_tinhsolamtron = DocSo(dr, "tinhsolamtron")
            ts_tinhgiaxuat = DocSo(dr, "tinhgiaxuat")
            ts_rangbuottienmat = DocSo(dr, "rangbuottienmat")
            ts_sdhddt = DocSo(dr, "sdhddt")
            ts_vatmd = DocChuoi(dr, "vatmd")
            ts_thanhtoanmd = DocChuoi(dr, "thanhtoanmd")
            ts_trunotheophieu = DocSo(dr, "trunotheophieu")
            ts_amkho = DocSo(dr, "amkho")
            ts_tinhgiabinhquan = DocSo(dr, "tinhgiabinhquan")
            ts_tinhgiatheotongtien = DocSo(dr, "tinhgiatheotongtien")
            ts_duyetphieu = DocSo(dr, "duyetphieu")
            diachimail = DocChuoi(dr, "diachimail")
            website = DocChuoi(dr, "website")
            tenviettat = DocChuoi(dr, "tenviettat")
            ts_thangdausd = DocChuoi(dr, "thangdausd")
            ts_tuadephieunhap = DocChuoi(dr, "tuadepn")
            ts_tuadephieuxuat = DocChuoi(dr, "tuadepx")
        End If
        dr.Close()
    End Sub

    ''' <summary>
    ''' Vị trí in hoá đơn (rpHoaDonXuat). Không bảng nào lưu các vị trí này, nên chúng lấy theo vị
    ''' trí thiết kế của rpHoaDonXuat; ts_detail là chiều cao vùng chi tiết (10 dòng x 30).
    ''' </summary>
    Public Sub LoadConfigHD()
        ts_ngayTop = 21.45831 : ts_ngayLeft = 211.4584
        ts_thangTop = 21.45831 : ts_thangLeft = 317.75
        ts_namTop = 21.45831 : ts_namLeft = 410.4583
        ts_sotkdvTop = 104.7916 : ts_sotkdvLeft = 196.875

        ts_nguoimuaTop = 199.9583 : ts_nguoimuaLeft = 196.875
        ts_donviTop = 222.9584 : ts_donviLeft = 196.875
        ts_mstTop = 245.9584 : ts_mstLeft = 196.875
        ts_diachiTop = 268.9583 : ts_diachiLeft = 196.875
        ts_hinhthucTop = 291.9583 : ts_hinhthucLeft = 196.875
        ts_stkTop = 291.9583 : ts_stkLeft = 495.8334
        ts_header = 314.9583

        ts_sttTop = 0 : ts_sttLeft = 0
        ts_tenhangTop = 0 : ts_tenhangLeft = 50.00003
        ts_dvtTop = 0 : ts_dvtLeft = 330.25
        ts_slTop = 0 : ts_slLeft = 397.9584
        ts_dgTop = 0 : ts_dgLeft = 472.9584
        ts_ttTop = 0 : ts_ttLeft = 614.5837
        ts_detail = 300

        ts_congtienTop = 30.20833 : ts_congtienLeft = 614.5837
        ts_vatTop = 58.20834 : ts_vatLeft = 150.0001
        ts_tienvatTop = 58.20834 : ts_tienvatLeft = 614.5838
        ts_tongtienTop = 86.20834 : ts_tongtienLeft = 614.5838
        ts_bangchuTop = 104.9584 : ts_bangchuLeft = 150.0001
        ts_tenbanhangTop = 132.9584 : ts_tenbanhangLeft = 150.0001
        ts_tenthutruongTop = 132.9584 : ts_tenthutruongLeft = 495.8334
    End Sub
#End Region

End Class
