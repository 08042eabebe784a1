<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIn
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdIn = New System.Windows.Forms.ToolStripButton()
        Me.cmdCauHinh = New System.Windows.Forms.ToolStripButton()
        Me.HoaDon = New System.Windows.Forms.ToolStripButton()
        Me.UyNhiemChi = New System.Windows.Forms.ToolStripButton()
        Me.GiayNopTien = New System.Windows.Forms.ToolStripButton()
        Me.cmdDong = New System.Windows.Forms.ToolStripButton()
        Me.DocumentViewer1 = New DevExpress.XtraPrinting.Preview.DocumentViewer()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdIn, Me.cmdCauHinh, Me.HoaDon, Me.UyNhiemChi, Me.GiayNopTien, Me.cmdDong})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'cmdIn
        '
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Size = New System.Drawing.Size(30, 22)
        Me.cmdIn.Text = "In"
        '
        'cmdCauHinh
        '
        Me.cmdCauHinh.Name = "cmdCauHinh"
        Me.cmdCauHinh.Size = New System.Drawing.Size(60, 22)
        Me.cmdCauHinh.Text = "Cấu hình"
        '
        'HoaDon
        '
        Me.HoaDon.Enabled = False
        Me.HoaDon.Name = "HoaDon"
        Me.HoaDon.Size = New System.Drawing.Size(55, 22)
        Me.HoaDon.Text = "Hóa đơn"
        '
        'UyNhiemChi
        '
        Me.UyNhiemChi.Enabled = False
        Me.UyNhiemChi.Name = "UyNhiemChi"
        Me.UyNhiemChi.Size = New System.Drawing.Size(80, 22)
        Me.UyNhiemChi.Text = "Ủy nhiệm chi"
        '
        'GiayNopTien
        '
        Me.GiayNopTien.Enabled = False
        Me.GiayNopTien.Name = "GiayNopTien"
        Me.GiayNopTien.Size = New System.Drawing.Size(85, 22)
        Me.GiayNopTien.Text = "Giấy nộp tiền"
        '
        'cmdDong
        '
        Me.cmdDong.Name = "cmdDong"
        Me.cmdDong.Size = New System.Drawing.Size(40, 22)
        Me.cmdDong.Text = "Đóng"
        '
        'DocumentViewer1
        '
        Me.DocumentViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DocumentViewer1.Location = New System.Drawing.Point(0, 25)
        Me.DocumentViewer1.Name = "DocumentViewer1"
        Me.DocumentViewer1.Size = New System.Drawing.Size(984, 636)
        Me.DocumentViewer1.TabIndex = 1
        '
        'frmIn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 661)
        Me.Controls.Add(Me.DocumentViewer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmIn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Xem bản in"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCauHinh As System.Windows.Forms.ToolStripButton
    Friend WithEvents HoaDon As System.Windows.Forms.ToolStripButton
    Friend WithEvents UyNhiemChi As System.Windows.Forms.ToolStripButton
    Friend WithEvents GiayNopTien As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDong As System.Windows.Forms.ToolStripButton
    Friend WithEvents DocumentViewer1 As DevExpress.XtraPrinting.Preview.DocumentViewer
End Class
