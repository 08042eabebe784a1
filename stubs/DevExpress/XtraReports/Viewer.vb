' Stand-in for the DevExpress DocumentViewer: shows the pages a report created, one under the
' other on a scrolling panel, and prints them through a PrintDocument.

Namespace DevExpress.XtraPrinting.Preview

    Public Class DocumentViewer
        Inherits System.Windows.Forms.UserControl

        Private _source As Object
        Private ReadOnly _panel As New FlowLayoutPanel()

        Public Sub New()
            _panel.Dock = DockStyle.Fill
            _panel.AutoScroll = True
            _panel.FlowDirection = FlowDirection.TopDown
            _panel.WrapContents = False
            _panel.BackColor = Color.DimGray
            Controls.Add(_panel)
        End Sub

        ' The report whose pages are shown; its document is created when it has none yet.
        Public Property DocumentSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value
                ShowPages()
            End Set
        End Property

        Private Sub ShowPages()
            For Each c As Control In _panel.Controls.Cast(Of Control)().ToList()
                c.Dispose()
            Next
            _panel.Controls.Clear()
            Dim rpt As DevExpress.XtraReports.UI.XtraReport = TryCast(_source, DevExpress.XtraReports.UI.XtraReport)
            If rpt Is Nothing Then Return
            If rpt.Pages.Count = 0 Then rpt.CreateDocument()
            For Each p As DevExpress.XtraReports.UI.ReportPage In rpt.Pages
                Dim pb As New PictureBox()
                pb.Image = p.ToBitmap()
                pb.SizeMode = PictureBoxSizeMode.AutoSize
                pb.Margin = New Padding(12)
                pb.BorderStyle = BorderStyle.FixedSingle
                _panel.Controls.Add(pb)
            Next
        End Sub

        ' Asks for a printer and prints every page.
        Public Sub Print()
            Dim rpt As DevExpress.XtraReports.UI.XtraReport = TryCast(_source, DevExpress.XtraReports.UI.XtraReport)
            If rpt Is Nothing Then Return
            Using dlg As New PrintDialog()
                dlg.UseEXDialog = True
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
                DevExpress.XtraReports.UI.ReportPrinter.Print(rpt, dlg.PrinterSettings)
            End Using
        End Sub
    End Class

End Namespace
