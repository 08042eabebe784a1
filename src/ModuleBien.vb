''' <summary>
''' Holds process-wide state as public fields, plus the nested DoiDonVi class, which turns amounts
''' into Vietnamese words and builds machine identifiers. The fields cover connection and login
''' details, licence flags, the current selection, settings and print positions; nothing in this
''' module reads or initializes them. The word converters are separate paths. TienBangChu peels the
''' input into three-digit groups from the right and passes each to setNum, using getNum to cut it.
''' DSTC calls DOI12SO, which calls Doi3so per group, while Number2Text, DecimalToString and vndABC
''' work alone. GetCPUID, GetHDD and Encodes read hardware serials through WMI and turn a string
''' into a lettered code.
''' </summary>
Module ModuleBien

    ''' <summary>
    ''' Members of a Module are implicitly Shared, so each field below is a single value for the
    ''' whole process that any code can read or overwrite.
    ''' </summary>
    Public connectstring As String
    Public servername As String
    Public databasename As String
    Public taikhoankn As String
    Public matkhaukn As String
    Public taikhoan, manvdn, tennvdn, matkhau As String
    Public diachimail As String
    Public website As String
    Public tenviettat As String
    Public tenphanmem As String

    Public banquyen As Boolean
    Public loaibq As Integer
    Public loibanquyen As Boolean
    Public strloibanquyen As String
    Public hetbanquyen As Boolean
    Public unkey As String
    Public key As String
    Public songaysdpm As Integer

    Public tenkh As String
    Public diachikh As String
    Public dienthoaikh As String
    Public idbq As Integer

    Public cochon As Boolean
    Public bienchon As String
    Public bienchonloai As String
    Public maloaichon As String
    Public tenloaichon As String
    Public idchon As Integer

    Public thangchon As Integer
    Public namchon As Integer

    Public idchinham As Integer
    Public mamhchinham As String
    Public thangchinham As Integer
    Public namchinham As Integer
    Public slchinham As Integer

    Public idchinhamhd As Integer
    Public mamhchinhamhd As String
    Public thangchinhamhd As Integer
    Public namchinhamhd As Integer
    Public slchinhamhd As Integer

    Public loaichinham As Integer

    Public ts_chiphi As Double
    Public ts_loaidv As Integer
    Public ts_tlxe As Double
    Public ts_sogan As String
    Public ts_strngaychon As String

    Public makhcongno As String
    Public ngaycongno As String

    Public tienpsno As Double
    Public tienpsco As Double

    Public nhanflash As String

    Public dongformlogin As Boolean

    Public ts_thangdausd As String
    Public ts_tendonvi As String
    Public ts_diachidonvi As String
    Public ts_dienthoaidv As String
    Public ts_diadanh As String
    Public ts_mstdv As String
    Public ts_stkdv As String
    Public ts_tenbanhang As String
    Public ts_tenthutruong As String
    Public ts_taikhoanhd As String
    Public ts_matkhauhd As String
    Public ts_taikhoanph As String
    Public ts_matkhauph As String
    Public ts_servicepublish As String
    Public ts_serviceprotalcal As String
    Public ts_servicebusiness As String
    Public ts_chukyso As String

    Public ts_mauhd As String
    Public ts_khhd As String
    Public ts_pathbackground As String
    Public ts_fontName As String
    Public ts_fontsize As Integer
    Public ts_fontNamerp As String
    Public ts_fontsizerp As Integer
    Public ts_myFont As System.Drawing.Font
    Public ts_myFontrp As System.Drawing.Font
    Public ts_pathlogo As String
    Public ts_colorGrid As System.Drawing.Color
    Public ts_colorText As System.Drawing.Color
    Public ts_phantramviewrp As Integer
    Public ts_sole As Integer
    Public ts_lenmamh As Integer
    Public ts_dinhdangvb As String
    Public ts_kieusort As String
    Public ts_pathsaoluu As String
    Public ts_hienmasothue As Integer
    Public ts_hienstk As Integer
    Public ts_hientenbanhang As Integer
    Public ts_hiententhutruong As Integer
    Public ts_trukhohang As Integer
    Public ts_trukhohd As Integer
    Public ts_bbnhapsolo As Integer
    Public ts_bbnhaphandung As Integer
    Public ts_chopepnhapngay As Integer
    Public ts_nhapgia As Integer
    Public ts_dangnhap As Integer
    Public ts_tinhsolamtron As Integer
    Public ts_tinhgiaxuat As Integer
    Public ts_rangbuottienmat As Integer
    Public ts_sdhddt As Integer
    Public ts_vatmd As String
    Public ts_thanhtoanmd As String
    Public ts_trunotheophieu As Integer
    Public ts_amkho As Integer
    Public ts_tinhgiabinhquan As Integer
    Public ts_guiyeucau As String
    Public ts_tinhgiatheotongtien As Integer
    Public ts_duyetphieu As Integer
    Public ts_tuadephieunhap As String
    Public ts_tuadephieuxuat As String

    'vi tri
    Public ts_ngayTop As Double
    Public ts_ngayLeft As Double
    Public ts_thangTop As Double
    Public ts_thangLeft As Double
    Public ts_namTop As Double
    Public ts_namLeft As Double

    Public ts_tendvTop As Double
    Public ts_tendvLeft As Double
    Public ts_mstdvTop As Double
    Public ts_mstdvLeft As Double
    Public ts_diachidvTop As Double
    Public ts_diachidvLeft As Double
    Public ts_dienthoaidvTop As Double
    Public ts_dienthoaidvLeft As Double
    Public ts_faxdvTop As Double
    Public ts_faxdvLeft As Double
    Public ts_stkdvTop As Double
    Public ts_stkdvLeft As Double
    Public ts_nganhangdvTop As Double
    Public ts_nganhangdvLeft As Double

    Public ts_nguoimuaTop As Double
    Public ts_nguoimuaLeft As Double
    Public ts_donviTop As Double
    Public ts_donviLeft As Double
    Public ts_mstTop As Double
    Public ts_mstLeft As Double
    Public ts_diachiTop As Double
    Public ts_diachiLeft As Double
    Public ts_hinhthucTop As Double
    Public ts_hinhthucLeft As Double
    Public ts_stkTop As Double
    Public ts_stkLeft As Double

    Public ts_sttTop As Double
    Public ts_sttLeft As Double
    Public ts_tenhangTop As Double
    Public ts_tenhangLeft As Double
    Public ts_dvtTop As Double
    Public ts_dvtLeft As Double
    Public ts_slTop As Double
    Public ts_slLeft As Double
    Public ts_dgTop As Double
    Public ts_dgLeft As Double
    Public ts_ttTop As Double
    Public ts_ttLeft As Double

    Public ts_congtienTop As Double
    Public ts_congtienLeft As Double
    Public ts_vatTop As Double
    Public ts_vatLeft As Double
    Public ts_tienvatTop As Double
    Public ts_tienvatLeft As Double
    Public ts_tongtienTop As Double
    Public ts_tongtienLeft As Double
    Public ts_bangchuTop As Double
    Public ts_bangchuLeft As Double
    Public ts_header As Double
    Public ts_detail As Double

    Public ts_sotkdvTop As Double
    Public ts_sotkdvLeft As Double
    Public ts_tenbanhangTop As Double
    Public ts_tenbanhangLeft As Double
    Public ts_tenthutruongTop As Double
    Public ts_tenthutruongLeft As Double

    ''' <summary>
    ''' Mixes Shared converters, which are called as DoiDonVi.Name, with Doi3so, DOI12SO and DSTC,
    ''' which are instance members and need a DoiDonVi object.
    ''' </summary>
    Public Class DoiDonVi
        ''' <summary>
        ''' Expects a string of digits only, with no sign, separators or decimals. Character
        ''' comparisons in setNum convert each character to a number, so any other character throws.
        ''' </summary>
        Public Shared Function TienBangChu(ByVal sSoTien As String) As String

            Dim iDx As Byte
            Dim TienRa As String = String.Empty
            Dim sNum As String
            Dim arrDonVi() As String
            Dim sTienTam As String
            Dim sChuTam As String

            ' Indexed by group position counted from the right. Six entries cover at most 18
            ' digits; after tỷ the names repeat nghìn and triệu.
            ReDim arrDonVi(5)
            arrDonVi(0) = String.Empty
            arrDonVi(1) = "nghìn "
            arrDonVi(2) = "triệu "
            arrDonVi(3) = "tỷ "
            arrDonVi(4) = "nghìn "
            arrDonVi(5) = "triệu "

            ' Each pass cuts the last one to three digits off sSoTien and prepends their words.
            ' Example: "1500" gives "500" → "năm trăm " with unit "", then "1" → "một " with
            ' "nghìn ", so the result is "Một nghìn năm trăm đồng.".
            Do Until sSoTien.Equals(String.Empty)
                If sSoTien.Length <> 0 Then
                    sNum = getNum(sSoTien)
                    sSoTien = Left(sSoTien, sSoTien.Length - sNum.Length)
                    sTienTam = setNum(sNum)
                    sChuTam = sTienTam
                    'Kiểm tra chuỗi Tiền tạm dạng số
                    If Not sChuTam.Equals(String.Empty) Then
                        ' A group of "000" produces empty words in setNum, so neither its words
                        ' nor its unit name are added.
                        sTienTam = sTienTam + arrDonVi(iDx)
                        TienRa = sTienTam + TienRa
                    End If
                    ' Advances for every group, empty or not, so the groups further left keep
                    ' their place value.
                    iDx = iDx + 1
                End If
            Loop
            'Xử lý kết quả
            If TienRa.Equals(String.Empty) Then
                TienRa = "không "
            End If
            ' Capitalizes the first character and keeps the rest through Right with length minus
            ' one.
            sTienTam = UCase(Left$(TienRa, 1))
            ' When every group is zero, TienRa is set to "không " above so the amount reads
            ' "Không đồng.".
            TienBangChu = sTienTam & Right(TienRa, Len(TienRa) - 1) & "đồng."
        End Function

        ''' <summary>
        ''' Returns the whole string when it is shorter than three characters, so the leftmost group
        ''' may have one or two digits.
        ''' </summary>
        Private Shared Function getNum(ByVal sSoTien As String) As String
            If sSoTien.Length < 3 Then
                getNum = Right(sSoTien, sSoTien.Length)
            Else
                getNum = Right(sSoTien, 3)
            End If
        End Function

        ''' <summary>
        ''' Reads a group of one to three digits. The flags it sets on the tens digit decide how the
        ''' units digit is spoken.
        ''' </summary>
        Private Shared Function setNum(ByVal sSoTien As String) As String
            Dim arrSoChu() As String
            Dim bolChanTram As Boolean = False
            Dim bolChanChuc As Boolean = False

            setNum = String.Empty
            ReDim arrSoChu(9)
            arrSoChu(0) = "không "
            arrSoChu(1) = "một "
            arrSoChu(2) = "hai "
            arrSoChu(3) = "ba "
            arrSoChu(4) = "bốn "
            arrSoChu(5) = "năm "
            arrSoChu(6) = "sáu "
            arrSoChu(7) = "bảy "
            arrSoChu(8) = "tám "
            arrSoChu(9) = "chín "

            ' Keeps the original length so a lone "5" reads "năm" while a trailing 5 in "15" or
            ' "25" reads "lăm".
            Dim sSoTienOld As String = sSoTien
            If sSoTien.Length = 3 Then 'Tách tram
                ' Hundreds are skipped only when all three digits are zero, so "005" in a middle
                ' group reads "không trăm linh năm ".
                If (Left(sSoTien, 1) = 0 And Left(Right(sSoTien, 2), 1) = 0 And Right(sSoTien, 1) = 0) = False Then
                    setNum = arrSoChu(Left(sSoTien, 1)) + "trăm "
                End If

                sSoTien = Right(sSoTien, 2)
            End If

            If sSoTien.Length = 2 Then
                If Left(sSoTien, 1) = 0 Then 'Tách chục
                    If Right(sSoTien, 1) <> 0 Then
                        setNum = setNum + "linh "
                    End If
                    ' Zero tens: a following 5 stays "năm" instead of "lăm", as in "105" → "một
                    ' trăm linh năm ".
                    bolChanChuc = True
                ElseIf Left(sSoTien, 1) = 1 Then
                    setNum = setNum + "mười "
                Else
                    setNum = setNum + arrSoChu(Left(sSoTien, 1)) + "mươi "
                    ' Set only for tens digits 2 to 9, which lets a units 1 read "mốt".
                    bolChanTram = True
                End If
                sSoTien = Right(sSoTien, 1)
            End If
            ' A units digit of zero adds nothing, so "20" ends at "hai mươi ".
            If Right(sSoTien, 1) <> 0 Then 'Xử lý số đơn vị
                If Left(sSoTien, 1) = 5 And bolChanChuc = False Then
                    If sSoTienOld.Length = 1 Then
                        setNum = setNum + "năm "
                    Else
                        setNum = setNum + "lăm "
                    End If

                ElseIf Left(sSoTien, 1) = 1 And bolChanTram = True And bolChanChuc = False And setNum <> String.Empty Then
                    ' Reached for 21, 31 … 91. "11" reads "mười một" because the tens digit 1
                    ' leaves bolChanTram False.
                    setNum = setNum + "mốt "
                Else
                    setNum = setNum + arrSoChu(Left(sSoTien, 1)) + ""
                End If
            End If
        End Function

        ''' <summary>
        ''' Reads each digit as a word and follows it with a place name based on how many digits
        ''' stand to its right. It then repairs the spoken forms with text replacements. The input
        ''' must be digits only, since each character is converted to a Long index.
        ''' </summary>
        Public Shared Function Number2Text(ByVal sNumber As String) As String
            Dim iLen As Long
            Dim i As Long
            Dim sDigital As Long
            Dim sDocSo As String = ""
            Dim arrDigital() As String

            arrDigital = Split("không;một;hai;ba;bốn;năm;sáu;bảy;tám;chín", ";")

            iLen = Len(sNumber)
            For i = 1 To iLen
                ' Converting a non-digit character to Long throws here.
                sDigital = Mid(sNumber, i, 1)
                sDocSo = sDocSo & " " & arrDigital(sDigital)
                If iLen = i Then
                    Exit For
                End If
                ' (iLen - i) counts the digits after position i. Mod 9 gives 6 for triệu, 3 for
                ' nghìn and 0 for tỷ; other values fall to hundreds or tens inside a group.
                Select Case (iLen - i) Mod 9
                    Case 6
                        sDocSo = sDocSo & " triệu"
                        ' Jumps over groups of "000" so they are not read aloud. Example:
                        ' "1000000" reads "một triệu", then both following groups are "000" and i
                        ' reaches 7, which ends the loop.
                        If Mid(sNumber, i + 1, 3) = "000" Then i = i + 3
                        If Mid(sNumber, i + 1, 3) = "000" Then i = i + 3
                    Case 3
                        sDocSo = sDocSo & " nghìn"
                        If Mid(sNumber, i + 1, 3) = "000" Then i = i + 3
                    Case 0
                        sDocSo = sDocSo & " tỷ"
                        ' After tỷ, up to three zero groups (triệu, nghìn, units) can be skipped.
                        If Mid(sNumber, i + 1, 3) = "000" Then i = i + 3
                        If Mid(sNumber, i + 1, 3) = "000" Then i = i + 3
                        If Mid(sNumber, i + 1, 3) = "000" Then i = i + 3
                    Case Else
                        ' Position 2 in a group is hundreds and 1 is tens; 0 is the units digit
                        ' and gets no word.
                        Select Case (iLen - i) Mod 3
                            Case 2
                                sDocSo = sDocSo & " trăm"
                            Case 1
                                sDocSo = sDocSo & " mươi"
                        End Select
                End Select
            Next

            ' Order matters. "không mươi không" is removed before "không mươi " becomes "linh ".
            ' Example: "1000005" builds "một triệu không trăm không mươi năm", which becomes "một
            ' triệu không trăm linh năm".
            sDocSo = Replace(sDocSo, "không mươi không", "")
            sDocSo = Replace(sDocSo, "không mươi ", "linh ")
            sDocSo = Replace(sDocSo, "mươi không", "mươi")
            ' Runs before "mươi một" → "mươi mốt", so 11 becomes "mười một" and never matches the
            ' mốt rule.
            sDocSo = Replace(sDocSo, "một mươi", "mười")
            sDocSo = Replace(sDocSo, "mươi bốn", "mươi tư")
            sDocSo = Replace(sDocSo, "linh bốn", "linh tư")
            sDocSo = Replace(sDocSo, "mươi năm", "mươi nhăm")
            sDocSo = Replace(sDocSo, "mươi một", "mươi mốt")
            sDocSo = Replace(sDocSo, "mười năm", "mười lăm")

            ' Drops the leading space that each appended digit brings.
            sDocSo = Trim(sDocSo)

            Return UCase(Left(sDocSo, 1)) & Mid(sDocSo, 2)
        End Function

        ''' <summary>
        ''' Rounds the Decimal to a whole number and reads it in groups of three from the right.
        ''' Each group adds its unit and then its units, tens and hundreds words, all prepended, and
        ''' the result ends with "đồng chẵn".
        ''' </summary>
        Public Shared Function DecimalToString(ByVal number As Decimal) As String
            Dim arrNumber() As String = New String() {"không", "một", "hai", "ba", "bốn", "năm", "sáu", "bảy", "tám", "chín"}
            Dim arrUnit() As String = New String() {"", "nghìn", "triệu", "tỷ"}
            Dim unitNumber As String = " "
            ' The "#" format has no decimal places, so the value is rounded. Zero formats as an
            ' empty string.
            Dim number_string As String = number.ToString("#")
            Dim negative As Boolean = False
            Dim decNumber As Decimal = 0
            ' Converting the empty string for zero throws; the catch leaves decNumber at 0.
            Try
                decNumber = Convert.ToDecimal(number_string.ToString())
            Catch
            End Try
            ' A negative value is read as its absolute value and prefixed with "Âm " at the end.
            If decNumber < 0 Then
                decNumber = -(decNumber)
                number_string = decNumber.ToString()
                negative = True
            End If
            Dim i As Integer = number_string.Length
            If i = 0 Then
                unitNumber = arrNumber(0) + unitNumber
            Else
                Dim j As Integer = 0
                While i > 0
                    Dim n1 As Integer = 0
                    Dim n2 As Integer = 0
                    Dim n3 As Integer = 0
                    ' n1, n2 and n3 are the units, tens and hundreds of the current group. -1
                    ' marks a digit that lies before the start of the number.
                    n1 = Convert.ToInt32(number_string.Substring(i - 1, 1))
                    i -= 1
                    If i > 0 Then

                        n2 = Convert.ToInt32(number_string.Substring(i - 1, 1))
                    Else
                        n2 = -1
                    End If
                    i -= 1
                    If i > 0 Then
                        n3 = Convert.ToInt32(number_string.Substring(i - 1, 1))
                    Else

                        n3 = -1
                    End If
                    i -= 1
                    ' A group whose digits are all zero gets no unit, except tỷ at j = 3.
                    If n1 > 0 OrElse n2 > 0 OrElse n3 > 0 OrElse j = 3 Then

                        unitNumber = arrUnit(j) + unitNumber
                    End If
                    j += 1
                    ' After tỷ, j wraps to 1, so a fifth group reads nghìn again.
                    If j > 3 Then
                        j = 1
                    End If

                    ' 21 reads "hai mươi mốt" and 15 or 25 read with "lăm". A 1 after tens 0 or 1
                    ' keeps "một".
                    If n1 = 1 AndAlso n2 > 1 Then

                        unitNumber = "mốt " + unitNumber

                    ElseIf n1 = 5 AndAlso n2 > 0 Then
                        unitNumber = "lăm " + unitNumber

                    ElseIf n1 > 0 Then

                        unitNumber = arrNumber(n1) + " " + unitNumber
                    End If
                    ' The leftmost group can end after one or two digits, which skips the tens or
                    ' hundreds words.
                    If n2 < 0 Then
                        Exit While
                    End If
                    If n2 = 0 AndAlso n1 > 0 Then
                        unitNumber = "lẻ " + unitNumber
                    End If
                    If n2 = 1 Then
                        unitNumber = "mười " + unitNumber
                    End If
                    If n2 > 1 Then
                        unitNumber = arrNumber(n2) + " mươi " + unitNumber
                    End If
                    If n3 < 0 Then
                        Exit While
                    End If
                    ' Zero hundreds in an inner group still read "không trăm". Example: 1005 gives
                    ' "một nghìn không trăm lẻ năm" before the suffix.
                    If n3 > 0 OrElse n2 > 0 OrElse n1 > 0 Then

                        unitNumber = arrNumber(n3) + " trăm " + unitNumber
                    End If
                    unitNumber = " " + unitNumber
                End While
            End If
            If negative Then
                unitNumber = "Âm " + unitNumber
            End If
            ' For zero, unitNumber is "không " plus the initial space, giving "không  đồng chẵn".
            Return unitNumber + "đồng chẵn"
        End Function

        ''' <summary>
        ''' Splits the integer part into five three-digit groups and reads them from ngàn tỷ down to
        ''' đồng, then reads the truncated cents as xu. Zero and values above the limit return fixed
        ''' messages.
        ''' </summary>
        Public Shared Function vndABC(ByVal NumCurrency As Double) As String
            Dim strTrim As String
            If NumCurrency = 0 Then
                Return "Không đồng"
            End If
            If NumCurrency > 922337203685477.0 Then
                Return "Không đổi được số lớn hơn 922,337,203,685,477"
            End If
            ' Static keeps these values between calls, but s and k are reset below before use, so
            ' no text carries over from one call to the next.
            Static strCurr(9) As String
            Static s As String
            Static k As Integer
            Dim j, m, n, v As Integer
            Dim nhomSo As Integer
            Dim nNganTy, nTy, nTrieu, nNgan, nDong As Integer
            Dim Unit As String = ""
            Dim sDong As String = "đồng"
            Dim sXu As String = "xu"

            'Khởi tạo giá trị cho mảng đơn vị cơ bản
            strCurr(1) = "một"
            strCurr(2) = "hai"
            strCurr(3) = "ba"
            strCurr(4) = "bốn"
            strCurr(5) = "năm"
            strCurr(6) = "sáu"
            strCurr(7) = "bảy"
            strCurr(8) = "tám"
            strCurr(9) = "chín"

            ' Int truncates, so only the first two decimal places are kept and the cents are not
            ' rounded.
            v = Int((NumCurrency - Int(NumCurrency)) * 100)
            strTrim = Trim(Str(Int(NumCurrency)))
            ' Left-pads to 15 characters so the fixed Mid positions below line up with the groups;
            ' Val reads blank groups as 0.
            strTrim = Space(15 - Len(strTrim)) + strTrim

            nNganTy = Val(Left(strTrim, 3))   'ngan ty
            nTy = Val(Mid(strTrim, 4, 3))     'ty
            nTrieu = Val(Mid(strTrim, 7, 3))  'trieu
            nNgan = Val(Mid(strTrim, 10, 3))  'ngan
            nDong = Val(Mid(strTrim, 13, 3))  'dong

            'Trường hợp số bằng không
            If nNganTy = 0 And nTy = 0 And nTrieu = 0 And nNgan = 0 And nDong = 0 Then
                ' An integer part of zero skips straight to k = 5. Example: 0.5 gives v = 50 and
                ' reads "Không đồng năm mươi xu ".
                s = "không " + sDong + " " 'Không đồng
                k = 5
            Else
                s = ""
                k = 0
            End If
            'Chuẩn bị phần Đồng
            Do Until k > 5
                Select Case k
                    Case 0
                        nhomSo = nNganTy
                        Unit = "ngàn tỷ"
                    Case 1
                        nhomSo = nTy
                        Unit = "tỷ"
                    Case 2
                        nhomSo = nTrieu
                        Unit = "triệu"
                    Case 3
                        nhomSo = nNgan
                        Unit = "ngàn"
                    Case 4
                        nhomSo = nDong
                        Unit = sDong
                    Case 5
                        nhomSo = v
                        Unit = sXu
                End Select

                ' Splits the group into hundreds m, tens n and units j. A zero group adds nothing,
                ' except at k = 4, where "đồng " is still written. Example: 1000000 reads "một
                ' triệu " and then "đồng ".
                If nhomSo <> 0 Then
                    ' 3 digits
                    m = Int(nhomSo / 100)
                    n = Int((nhomSo - m * 100) / 10)
                    j = nhomSo - m * 100 - n * 10
                    'hundred
                    s = Trim(s) + IIf(Len(s) = 0, "", " ") + IIf(m <> 0, Trim(strCurr(m)) & " trăm ", "")
                    'tens
                    If n = 0 And m <> 0 And j <> 0 Then
                        ' Hundreds with zero tens and a non-zero units digit, such as 105.
                        s = s & "lẽ "
                    ElseIf n <> 0 Then
                        s = s + IIf(n <> 0 And n <> 1, Trim(strCurr(n)) & " mươi ", "mười ")
                    End If

                    ' Any non-zero tens followed by 5 reads "lăm", so 15 is "mười lăm".
                    If n <> 0 And j = 5 Then
                        s = s + "lăm " & Unit + " " 'lam
                    ElseIf n > 1 And j = 1 Then 'mot
                        s = s + "mốt " & Unit + " "
                    Else
                        s = s + IIf(j <> 0, Trim(strCurr(j)) & " " & Unit + " ", Unit + " ")
                    End If
                Else
                    ' = "đồng don vi"
                    s = s + IIf(k = 4, sDong + " ", "")
                End If
                k = k + 1
            Loop

            ' "chẵn" marks an amount with no xu part.
            If v = 0 Then
                s = s + "chẵn"
            End If

            ' The Mid statement replaces the first character in place with its upper-case form.
            Mid(s, 1, 1) = UCase(Mid(s, 1, 1))
            vndABC = s

        End Function

        ''' <summary>
        ''' Returns the first non-blank ProcessorID reported by WMI. If every reported value is
        ''' blank, the last one is returned, and an empty string if no processor is listed.
        ''' </summary>
        Public Shared Function GetCPUID() As String
            '--------------------------------------------------------------------------------------------------
            'GetCPUID : Hàm lấy ProcessorID từ phần cứng
            '--------------------------------------------------------------------------------------------------

            Dim CPU As String
            CPU = ""
            Dim objWMIService As Object
            Try
                ' Any failure to bind to WMI is caught here; the fallback returns an empty string
                ' when the machine-id file is absent.
                objWMIService = GetObject("winmgmts:")
            Catch ex As Exception
                ' No WMI (not Windows): the machine id stands in for the processor id.
                If IO.File.Exists("/etc/machine-id") Then CPU = UCase(Left(Trim(IO.File.ReadAllText("/etc/machine-id")), 16))
                Return CPU
            End Try
            Dim Item As Object
            For Each Item In objWMIService.InstancesOf("Win32_Processor")
                CPU = Item.ProcessorID
                If Trim(CPU) <> "" Then Exit For
            Next
            GetCPUID = CPU
        End Function

        ''' <summary>
        ''' Returns the first non-null, non-blank disk serial from WMI, trimmed. The WMI bind has no
        ''' handler, so a failure there propagates to the caller.
        ''' </summary>
        Public Shared Function GetHDD() As String
            '--------------------------------------------------------------------------------------------------
            'GetHDD : Hàm lấy HDdiskSerial từ phần cứng
            '--------------------------------------------------------------------------------------------------
            Dim code As String
            code = ""
            Dim objWMIService As Object = GetObject("WINMGMTS:")
            Dim objPD As Object
            Dim colPD As Object
            colPD = objWMIService.InstancesOf("Win32_PhysicalMedia")
            For Each objPD In colPD
                ' SerialNumber can come back as DBNull for some media, so those entries are
                ' skipped.
                If Not (IsDBNull(objPD.SerialNumber)) Then
                    code = objPD.SerialNumber
                    If Len(Trim(code)) > 0 Then Exit For
                End If
            Next
            GetHDD = Trim(code)
        End Function

        ''' <summary>
        ''' Derives a 20-letter code from the string's length plus the sum of its upper-cased
        ''' character codes. The letters are returned in five groups of four joined by hyphens.
        ''' </summary>
        Public Shared Function Encodes(ByVal strSm As String) As String
            Dim lngS As Integer, lngN As Integer
            Dim l As Integer, i As Integer, strCODE As String

            strCODE = ""

            l = Len(strSm)
            ' The upper bound of a For loop is evaluated once, so growing l inside the loop does
            ' not add passes.
            For i = 1 To l
                l = l + Asc(Mid(UCase(strSm), i, 1))
            Next
            ' l is an Integer, so the product must fit in it. l above 7895 overflows and throws.
            l = l * 271980.0
            lngN = 1

            Do While lngN <= 20
                ' l Mod 26 is 0–25, which maps to 'A'–'Z' through Chr(lngS + 65).
                lngS = l Mod 26
                l = Int(l / 3)
                strCODE = strCODE & Chr(lngS + 65)
                ' Hyphens follow characters 4, 8, 12 and 16 but not 20, giving
                ' "XXXX-XXXX-XXXX-XXXX-XXXX".
                If lngN Mod 4 = 0 And lngN < 20 Then
                    strCODE = strCODE & "-"
                End If
                ' Adding the fixed constant after each division keeps l from shrinking to zero, so
                ' later letters keep varying.
                l = l + 271980.0
                lngN = lngN + 1
            Loop
            Encodes = strCODE
        End Function

        ''' <summary>
        ''' Reads 0–999 with trailing spaces. For example, 105 gives "một trăm lẻ năm ", 15 gives
        ''' "mười lăm " and 21 gives "hai mươi mốt ".
        ''' </summary>
        Public Function Doi3so(ByVal Sso As Integer) As String

            Dim arrNumber(15) As Object
            Dim Tram, Chuc, Donvi As Integer
            Dim sTiengviet As String = ""
            arrNumber(1) = "một "
            arrNumber(2) = "hai "
            arrNumber(3) = "ba "
            arrNumber(4) = "bốn "
            arrNumber(5) = "năm "
            arrNumber(6) = "sáu "
            arrNumber(7) = "bảy "
            arrNumber(8) = "tám "
            arrNumber(9) = "chín "
            ' Int floors the division, so 105 splits into Tram 1, Chuc 0 and Donvi 5.
            Tram = Int(Sso / 100)
            Dim SCL As Integer
            SCL = Sso Mod 100
            Chuc = Int(SCL / 10)
            Donvi = SCL Mod 10
            If Tram > 0 Then sTiengviet = arrNumber(Tram) + "trăm "
            If Chuc = 1 Then
                sTiengviet += "mười "
            ElseIf Chuc > 1 Then
                sTiengviet = sTiengviet + arrNumber(Chuc) + "mươi "
            End If
            ' "lẻ" appears only between non-zero hundreds and a non-zero units digit with zero
            ' tens.
            If (Chuc = 0) And (Donvi > 0) And (Tram > 0) Then sTiengviet += "lẻ "

            ' 5 after any non-zero tens digit reads "lăm". 1 after tens 2 to 9 reads "mốt", while
            ' 11 stays "mười một".
            If (Chuc > 0) And (Donvi = 5) Then
                sTiengviet += "lăm "
            ElseIf (Chuc > 1) And (Donvi = 1) Then
                sTiengviet += "mốt "
            Else
                sTiengviet = sTiengviet + arrNumber(Donvi)
            End If

            Doi3so = sTiengviet

        End Function

        ''' <summary>
        ''' Reads up to 12 digits as four groups: tỉ, triệu, ngàn and units. The input must be
        ''' digits only, because Val stops at the first non-numeric character.
        ''' </summary>
        Public Function DOI12SO(ByVal Chuoi12 As String) As String
            Dim i As Integer, c As Integer, s3So As String, S12 As String
            Dim arrTien(6) As String, arr3so(5) As Integer
            arrTien(4) = ""
            arrTien(1) = "tỉ "
            arrTien(2) = "triệu "
            arrTien(3) = "ngàn "

            ' Leading spaces align the groups to fixed positions. Example: "1500000" becomes five
            ' spaces plus the digits, so the groups read 0, 1, 500 and 0.
            Do While Len(Chuoi12) < 12 ' them khoang trang vao dau cho du 12 ky tu
                Chuoi12 = " " + Chuoi12
            Loop
            arr3so(1) = 0
            s3So = Left(Chuoi12, 3)
            arr3so(2) = Val(Trim(s3So))
            s3So = Mid(Chuoi12, 4, 3)
            arr3so(3) = Val(Trim(s3So))
            s3So = Mid(Chuoi12, 7, 3)
            arr3so(4) = Val(Trim(s3So))
            s3So = Right(Chuoi12, 3)
            arr3so(5) = Val(Trim(s3So))
            S12 = ""
            ' Group c is stored at arr3so(c + 1). Zero groups are skipped with their unit, so the
            ' example above gives "một triệu năm trăm ngàn ".
            For c = 1 To 4
                i = arr3so(c + 1)
                If i > 0 Then S12 = S12 + Doi3so(i) + arrTien(c)
            Next
            ' When every group is zero, S12 is empty and the text reads "(Bằng chữ: đồng chẵn)".
            S12 = UCase(Left(S12, 1)) + Mid(S12, 2) + "đồng chẵn"
            DOI12SO = "(Bằng chữ: " + S12 + ")"

        End Function

        ''' <summary>
        ''' Goes through the current instance, so the caller needs a DoiDonVi object rather than the
        ''' class name.
        ''' </summary>
        Public Function DSTC(ByVal Sotien As String) As String
            DSTC = Me.DOI12SO(Sotien)
        End Function

    End Class
End Module
