' Stand-in for the DevExpress report document engine: lays bands out on pages (report header,
' page header, group header, detail rows, report footer, page footer, margins), fills bound
' values and summaries from the rows, and draws a page on any Graphics in hundredths of an inch.

Namespace DevExpress.XtraReports.UI

    Friend Enum PageItemKind
        Text
        Picture
        Check
        Line
    End Enum

    ' One drawn thing on a page, in report units (hundredths of an inch).
    Friend Class PageItem
        Public Kind As PageItemKind
        Public Bounds As RectangleF
        Public Text As String = ""
        Public Font As Font
        Public ForeColor As Color
        Public BackColor As Color
        Public Borders As DevExpress.XtraPrinting.BorderSide
        Public BorderColor As Color
        Public Alignment As DevExpress.XtraPrinting.TextAlignment
        Public Padding As DevExpress.XtraPrinting.PaddingInfo
        Public WordWrap As Boolean
        Public Image As Image
        Public Sizing As DevExpress.XtraPrinting.ImageSizeMode
        Public Checked As Boolean
        Public Angle As Integer
        Public IsPageInfo As Boolean
    End Class

    Friend Class ReportPage
        Public ReadOnly Width As Integer
        Public ReadOnly Height As Integer
        Public ReadOnly Items As New List(Of PageItem)

        Public Sub New(width As Integer, height As Integer)
            Me.Width = width
            Me.Height = height
        End Sub

        ' Draws the page on a Graphics whose unit is a hundredth of an inch (a 100 dpi bitmap, or
        ' a printer page).
        Public Sub Draw(g As Graphics)
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            For Each it As PageItem In Items
                Dim r As RectangleF = it.Bounds
                If it.BackColor.A > 0 AndAlso it.Kind <> PageItemKind.Line Then
                    Using b As New SolidBrush(it.BackColor)
                        g.FillRectangle(b, r)
                    End Using
                End If
                Select Case it.Kind
                    Case PageItemKind.Text
                        DrawText(g, it, New RectangleF(r.X + it.Padding.Left, r.Y + it.Padding.Top, r.Width - it.Padding.Left - it.Padding.Right, r.Height - it.Padding.Top - it.Padding.Bottom))
                    Case PageItemKind.Picture
                        If it.Image IsNot Nothing Then
                            Select Case it.Sizing
                                Case DevExpress.XtraPrinting.ImageSizeMode.StretchImage
                                    g.DrawImage(it.Image, r)
                                Case DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
                                    Dim s As Single = Math.Min(r.Width / it.Image.Width, r.Height / it.Image.Height)
                                    g.DrawImage(it.Image, r.X + (r.Width - it.Image.Width * s) / 2, r.Y + (r.Height - it.Image.Height * s) / 2, it.Image.Width * s, it.Image.Height * s)
                                ' Every other size mode, such as CenterImage, Squeeze or Tile,
                                ' draws the image at its natural size from the top-left corner,
                                ' clipped to the box, unlike DevExpress, which centers, shrinks or
                                ' tiles it.
                                Case Else
                                    Dim st As Drawing2D.GraphicsState = g.Save()
                                    g.SetClip(r)
                                    g.DrawImage(it.Image, r.X, r.Y, it.Image.Width * 100.0! / it.Image.HorizontalResolution, it.Image.Height * 100.0! / it.Image.VerticalResolution)
                                    g.Restore(st)
                            End Select
                        End If
                    Case PageItemKind.Check
                        Dim box As Single = Math.Min(13.0!, r.Height)
                        Dim bx As New RectangleF(r.X + 2, r.Y + (r.Height - box) / 2, box, box)
                        Using p As New Pen(it.ForeColor)
                            g.DrawRectangle(p, bx.X, bx.Y, bx.Width, bx.Height)
                            If it.Checked Then
                                g.DrawLine(p, bx.X + 2, bx.Y + box / 2, bx.X + box / 2.5!, bx.Bottom - 2)
                                g.DrawLine(p, bx.X + box / 2.5!, bx.Bottom - 2, bx.Right - 2, bx.Y + 2)
                            End If
                        End Using
                        DrawText(g, it, New RectangleF(bx.Right + 4, r.Y, r.Width - box - 6, r.Height))
                    Case PageItemKind.Line
                        Dim a As Double = it.Angle * Math.PI / 180
                        Dim dx As Double = Math.Cos(a), dy As Double = -Math.Sin(a)
                        Dim t As Double = Double.MaxValue
                        If Math.Abs(dx) > 0.0001 Then t = Math.Min(t, r.Width / 2 / Math.Abs(dx))
                        If Math.Abs(dy) > 0.0001 Then t = Math.Min(t, r.Height / 2 / Math.Abs(dy))
                        Dim cx As Single = r.X + r.Width / 2, cy As Single = r.Y + r.Height / 2
                        Using p As New Pen(it.ForeColor)
                            g.DrawLine(p, CSng(cx - t * dx), CSng(cy - t * dy), CSng(cx + t * dx), CSng(cy + t * dy))
                        End Using
                End Select
                If it.Borders <> DevExpress.XtraPrinting.BorderSide.None Then
                    Using p As New Pen(it.BorderColor)
                        If (it.Borders And DevExpress.XtraPrinting.BorderSide.Left) <> 0 Then g.DrawLine(p, r.Left, r.Top, r.Left, r.Bottom)
                        If (it.Borders And DevExpress.XtraPrinting.BorderSide.Top) <> 0 Then g.DrawLine(p, r.Left, r.Top, r.Right, r.Top)
                        If (it.Borders And DevExpress.XtraPrinting.BorderSide.Right) <> 0 Then g.DrawLine(p, r.Right, r.Top, r.Right, r.Bottom)
                        If (it.Borders And DevExpress.XtraPrinting.BorderSide.Bottom) <> 0 Then g.DrawLine(p, r.Left, r.Bottom, r.Right, r.Bottom)
                    End Using
                End If
            Next
        End Sub

        Private Shared Sub DrawText(g As Graphics, it As PageItem, r As RectangleF)
            If String.IsNullOrEmpty(it.Text) OrElse r.Width <= 0 OrElse r.Height <= 0 Then Return
            Using sf As New StringFormat()
                Dim a As Integer = CInt(it.Alignment)
                If (a And (2 Or 32 Or 512)) <> 0 Then
                    sf.Alignment = StringAlignment.Center
                ElseIf (a And (4 Or 64 Or 1024)) <> 0 Then
                    sf.Alignment = StringAlignment.Far
                Else
                    sf.Alignment = StringAlignment.Near
                End If
                If (a And (16 Or 32 Or 64)) <> 0 Then
                    sf.LineAlignment = StringAlignment.Center
                ElseIf (a And (256 Or 512 Or 1024)) <> 0 Then
                    sf.LineAlignment = StringAlignment.Far
                Else
                    sf.LineAlignment = StringAlignment.Near
                End If
                If Not it.WordWrap Then sf.FormatFlags = StringFormatFlags.NoWrap
                sf.Trimming = StringTrimming.None
                Using b As New SolidBrush(it.ForeColor)
                    g.DrawString(it.Text, it.Font, b, r, sf)
                End Using
            End Using
        End Sub

        ' The page as a 100 dpi bitmap on white.
        Public Function ToBitmap() As Bitmap
            Dim bmp As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
            bmp.SetResolution(100, 100)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                Draw(g)
            End Using
            Return bmp
        End Function
    End Class

    Friend Class ReportLayout
        Private ReadOnly _rpt As XtraReport
        Private ReadOnly _rows As List(Of DataRow)
        Private ReadOnly _pages As New List(Of ReportPage)
        Private _page As ReportPage
        Private _y As Single
        Private _limit As Single
        Private _pageHasContent As Boolean
        Private _row As DataRow
        Private ReadOnly _pageRows As New List(Of DataRow)
        Private ReadOnly _doneRows As New List(Of DataRow)
        Private _groupRows As New List(Of DataRow)
        Private ReadOnly _groupDone As New List(Of DataRow)
        Private _inDetail As Boolean

        Public Sub New(rpt As XtraReport, rows As List(Of DataRow))
            _rpt = rpt
            _rows = rows
        End Sub

        Public Function Run() As List(Of ReportPage)
            _row = If(_rows.Count > 0, _rows(0), Nothing)
            StartPage(True)
            Dim gh As GroupHeaderBand = _rpt.FindBand(Of GroupHeaderBand)()
            Dim gf As GroupFooterBand = _rpt.FindBand(Of GroupFooterBand)()
            Dim detail As DetailBand = _rpt.FindBand(Of DetailBand)()
            ' Only the first group header and group footer found take part, and rows are never
            ' sorted here; DevExpress supports several nested group levels and sorts rows by each
            ' GroupField's SortOrder, so unsorted rows in this stub split one group into several.
            For Each grp As List(Of DataRow) In SplitGroups(gh)
                _groupRows = grp
                _groupDone.Clear()
                _row = grp(0)
                PlaceBand(gh)
                For Each r As DataRow In grp
                    _row = r
                    If detail IsNot Nothing AndAlso detail.Visible Then
                        ' Each detail row takes exactly the band's HeightF, and text that does not
                        ' fit its box is cut off; in DevExpress, controls with CanGrow enlarge the
                        ' band to fit their content.
                        MakeRoom(detail.HeightF)
                        _pageRows.Add(r) : _doneRows.Add(r) : _groupDone.Add(r)
                        _inDetail = True
                        RenderBand(detail, _y)
                        _inDetail = False
                        _y += detail.HeightF
                        _pageHasContent = True
                    Else
                        _pageRows.Add(r) : _doneRows.Add(r) : _groupDone.Add(r)
                    End If
                Next
                PlaceBand(gf)
            Next
            _groupRows = _doneRows
            PlaceBand(_rpt.FindBand(Of ReportFooterBand)())
            FinishPage()
            Dim total As Integer = _pages.Count
            For i As Integer = 0 To total - 1
                For Each it As PageItem In _pages(i).Items
                    ' Every page-info control shows "page / total" here, whatever its PageInfo
                    ' kind or format string, whereas DevExpress XRPageInfo can show the page
                    ' number alone, the date or other kinds and applies its TextFormatString.
                    If it.IsPageInfo Then it.Text = String.Format("{0} / {1}", i + 1, total)
                Next
            Next
            Return _pages
        End Function

        ' Consecutive rows with equal group-field values (rows are already ordered by them).
        Private Function SplitGroups(gh As GroupHeaderBand) As List(Of List(Of DataRow))
            Dim groups As New List(Of List(Of DataRow))
            If _rows.Count = 0 Then Return groups
            Dim fields As New List(Of String)
            If gh IsNot Nothing Then
                For Each f As GroupField In gh.GroupFields
                    If _rows(0) IsNot Nothing AndAlso _rows(0).Table.Columns.Contains(f.FieldName) Then fields.Add(f.FieldName)
                Next
            End If
            Dim cur As List(Of DataRow) = Nothing
            Dim lastKey As String = Nothing
            For Each r As DataRow In _rows
                Dim key As String = ""
                If r IsNot Nothing Then key = String.Join(ChrW(1), fields.Select(Function(f) Convert.ToString(r(f))))
                If cur Is Nothing OrElse key <> lastKey Then
                    cur = New List(Of DataRow)
                    groups.Add(cur)
                    lastKey = key
                End If
                cur.Add(r)
            Next
            Return groups
        End Function

        Private Function BandHeight(b As Band) As Single
            If b Is Nothing OrElse Not b.Visible Then Return 0
            Return b.HeightF
        End Function

        Private Sub StartPage(first As Boolean)
            _page = New ReportPage(_rpt.PageWidth, _rpt.PageHeight)
            _pageRows.Clear()
            _pageHasContent = False
            _y = _rpt.Margins.Top
            _limit = _rpt.PageHeight - _rpt.Margins.Bottom - BandHeight(_rpt.FindBand(Of PageFooterBand)())
            If first Then PlaceBand(_rpt.FindBand(Of ReportHeaderBand)())
            Dim ph As PageHeaderBand = _rpt.FindBand(Of PageHeaderBand)()
            If ph IsNot Nothing AndAlso ph.Visible Then
                RenderBand(ph, _y)
                _y += ph.HeightF
            End If
            If first Then _pageHasContent = False
        End Sub

        Private Sub FinishPage()
            Dim pf As PageFooterBand = _rpt.FindBand(Of PageFooterBand)()
            If pf IsNot Nothing AndAlso pf.Visible Then RenderBand(pf, _rpt.PageHeight - _rpt.Margins.Bottom - pf.HeightF)
            Dim tm As TopMarginBand = _rpt.FindBand(Of TopMarginBand)()
            If tm IsNot Nothing AndAlso tm.Visible Then RenderBand(tm, 0)
            Dim bm As BottomMarginBand = _rpt.FindBand(Of BottomMarginBand)()
            If bm IsNot Nothing AndAlso bm.Visible Then RenderBand(bm, _rpt.PageHeight - _rpt.Margins.Bottom)
            _pages.Add(_page)
        End Sub

        ' Starts a new page when a band of this height no longer fits.
        Private Sub MakeRoom(h As Single)
            If _y + h > _limit AndAlso _pageHasContent Then
                FinishPage()
                StartPage(False)
            End If
        End Sub

        Private Sub PlaceBand(b As Band)
            If b Is Nothing OrElse Not b.Visible Then Return
            MakeRoom(b.HeightF)
            RenderBand(b, _y)
            _y += b.HeightF
            _pageHasContent = True
        End Sub

        Private Sub RenderBand(b As Band, top As Single)
            If b.BackColor.A > 0 OrElse b.Borders <> DevExpress.XtraPrinting.BorderSide.None Then
                AddItem(b, New RectangleF(_rpt.Margins.Left, top, _rpt.PageWidth - _rpt.Margins.Left - _rpt.Margins.Right, b.HeightF), PageItemKind.Text, "")
            End If
            For Each c As XRControl In b.Controls
                RenderControl(c, _rpt.Margins.Left, top)
            Next
        End Sub

        Private Sub RenderControl(c As XRControl, ox As Single, oy As Single)
            If Not c.Visible Then Return
            Dim r As New RectangleF(ox + c.LocationFloat.X, oy + c.LocationFloat.Y, c.SizeF.Width, c.SizeF.Height)
            If TypeOf c Is XRTable Then
                RenderTable(CType(c, XRTable), r)
            ElseIf TypeOf c Is XRPictureBox Then
                Dim it As PageItem = AddItem(c, r, PageItemKind.Picture, "")
                it.Image = CType(c, XRPictureBox).Image
                it.Sizing = CType(c, XRPictureBox).Sizing
            ElseIf TypeOf c Is XRCheckBox Then
                Dim it As PageItem = AddItem(c, r, PageItemKind.Check, GetText(c))
                it.Checked = CType(c, XRCheckBox).Checked
            ElseIf TypeOf c Is XRShape Then
                Dim it As PageItem = AddItem(c, r, PageItemKind.Line, "")
                it.Angle = CType(c, XRShape).Angle
            ElseIf TypeOf c Is XRPageInfo Then
                AddItem(c, r, PageItemKind.Text, "").IsPageInfo = True
            Else
                AddItem(c, r, PageItemKind.Text, GetText(c))
            End If
            For Each child As XRControl In c.Controls
                RenderControl(child, r.X, r.Y)
            Next
        End Sub

        ' Rows share the table height by weight, cells share the row width by weight; a cell
        ' spanning rows covers the cells below it.
        Private Sub RenderTable(t As XRTable, r As RectangleF)
            Dim rowsW As Double = t.Rows.Sum(Function(x) x.Weight)
            If rowsW <= 0 Then Return
            Dim heights As List(Of Single) = t.Rows.Select(Function(x) CSng(r.Height * x.Weight / rowsW)).ToList()
            Dim spans As New List(Of RectangleF)
            Dim y As Single = r.Y
            For i As Integer = 0 To t.Rows.Count - 1
                Dim row As XRTableRow = t.Rows(i)
                Dim cellsW As Double = row.Cells.Sum(Function(x) x.Weight)
                Dim x0 As Single = r.X
                For Each cell As XRTableCell In row.Cells
                    Dim w As Single = CSng(If(cellsW > 0, r.Width * cell.Weight / cellsW, 0))
                    Dim h As Single = heights(i)
                    For k As Integer = 1 To cell.RowSpan - 1
                        If i + k < heights.Count Then h += heights(i + k)
                    Next
                    Dim cr As New RectangleF(x0, y, w, h)
                    Dim covered As Boolean = spans.Any(Function(s) s.Contains(cr.X + cr.Width / 2, cr.Y + 1))
                    If Not covered AndAlso cell.Visible Then
                        AddItem(cell, cr, PageItemKind.Text, GetText(cell))
                        If cell.RowSpan > 1 Then spans.Add(cr)
                    End If
                    x0 += w
                Next
                y += heights(i)
            Next
        End Sub

        Private Function AddItem(c As XRControl, r As RectangleF, kind As PageItemKind, text As String) As PageItem
            Dim it As New PageItem With {
                .Kind = kind, .Bounds = r, .Text = text, .Font = c.Font, .ForeColor = c.ForeColor,
                .BackColor = c.BackColor, .Borders = c.Borders, .BorderColor = c.BorderColor,
                .Alignment = c.TextAlignment, .Padding = c.Padding, .WordWrap = c.WordWrap OrElse c.Multiline}
            _page.Items.Add(it)
            Return it
        End Function

        ' The column a binding names: "query.column" or "column".
        Private Function FieldOf(b As XRBinding, row As DataRow) As String
            If b Is Nothing OrElse b.DataMember Is Nothing Then Return Nothing
            Dim dm As String = b.DataMember
            If Not String.IsNullOrEmpty(_rpt.DataMember) AndAlso dm.StartsWith(_rpt.DataMember & ".") Then Return dm.Substring(_rpt.DataMember.Length + 1)
            If row IsNot Nothing AndAlso row.Table.Columns.Contains(dm) Then Return dm
            Dim p As Integer = dm.IndexOf("."c)
            If p >= 0 Then Return dm.Substring(p + 1)
            Return dm
        End Function

        Private Shared Function ValueOf(row As DataRow, field As String) As Object
            If row Is Nothing OrElse field Is Nothing OrElse Not row.Table.Columns.Contains(field) Then Return Nothing
            Return row(field)
        End Function

        Private Shared Function Format(value As Object, fmt As String) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If String.IsNullOrEmpty(fmt) Then Return Convert.ToString(value)
            Try
                If fmt.Contains("{") Then Return String.Format(fmt, value)
                If TypeOf value Is IFormattable Then Return CType(value, IFormattable).ToString(fmt, Nothing)
            Catch ex As FormatException
            End Try
            Return Convert.ToString(value)
        End Function

        ' The text a control shows: its summary, its bound value, or its own Text.
        Private Function GetText(c As XRControl) As String
            Dim b As XRBinding = c.DataBindings.Find("Text")
            Dim s As XRSummary = c.Summary
            If s IsNot Nothing AndAlso s.Running <> SummaryRunning.None Then
                Dim scope As List(Of DataRow)
                Select Case s.Running
                    Case SummaryRunning.Group : scope = If(_inDetail, _groupDone, _groupRows)
                    Case SummaryRunning.Page : scope = _pageRows
                    Case Else : scope = If(_inDetail, _doneRows, _rows)
                End Select
                scope = scope.Where(Function(x) x IsNot Nothing).ToList()
                Dim field As String = FieldOf(b, If(scope.Count > 0, scope(0), Nothing))
                Dim fmt As String = If(s.FormatString <> "", s.FormatString, If(b IsNot Nothing, b.FormatString, ""))
                Return Format(Summarize(s.Func, scope, field), fmt)
            End If
            If b IsNot Nothing Then Return Format(ValueOf(_row, FieldOf(b, _row)), b.FormatString)
            Return c.Text
        End Function

        Private Shared Function Summarize(func As SummaryFunc, scope As List(Of DataRow), field As String) As Object
            Dim values As List(Of Object) = scope.Select(Function(r) ValueOf(r, field)).Where(Function(v) v IsNot Nothing AndAlso Not IsDBNull(v)).ToList()
            Dim nums As New List(Of Decimal)
            For Each v As Object In values
                If TypeOf v Is String OrElse TypeOf v Is Date OrElse TypeOf v Is Boolean Then Continue For
                Try
                    nums.Add(Convert.ToDecimal(v))
                Catch ex As Exception
                End Try
            Next
            Select Case func
                Case SummaryFunc.RecordNumber
                    Return scope.Count
                Case SummaryFunc.Count
                    Return values.Count
                Case SummaryFunc.Custom
                    ' A custom summary returns its first non-null value here; DevExpress computes
                    ' it through the summary's custom calculation events instead.
                    Return values.FirstOrDefault()
                Case SummaryFunc.Avg
                    If nums.Count = 0 Then Return Nothing
                    Return nums.Average()
                Case SummaryFunc.Min
                    If nums.Count = 0 Then Return values.Min(Function(v) Convert.ToString(v))
                    Return nums.Min()
                Case SummaryFunc.Max
                    If nums.Count = 0 Then Return values.Max(Function(v) Convert.ToString(v))
                    Return nums.Max()
                Case Else
                    ' A running sum over a text column (the "Số TT" cells) numbers the rows.
                    If func = SummaryFunc.RunningSum AndAlso nums.Count = 0 AndAlso values.Count > 0 Then Return scope.Count
                    Return nums.Sum()
            End Select
        End Function
    End Class

    ' Sends the created pages to a printer.
    Friend Class ReportPrinter
        Public Shared Sub Print(rpt As XtraReport, Optional settings As System.Drawing.Printing.PrinterSettings = Nothing)
            If rpt.Pages.Count = 0 Then rpt.CreateDocument()
            Dim pages As List(Of ReportPage) = rpt.Pages
            Dim index As Integer = 0
            Using doc As New System.Drawing.Printing.PrintDocument()
                If settings IsNot Nothing Then doc.PrinterSettings = settings
                doc.DocumentName = rpt.Name
                Dim w As Integer = rpt.PageWidth, h As Integer = rpt.PageHeight
                doc.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("Report", Math.Min(w, h), Math.Max(w, h))
                doc.DefaultPageSettings.Landscape = w > h
                doc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
                        If index < pages.Count Then pages(index).Draw(e.Graphics)
                        index += 1
                        e.HasMorePages = index < pages.Count
                    End Sub
                doc.Print()
            End Using
        End Sub
    End Class

End Namespace
