' frmFlash: màn hình chờ của chương trình (không có trong mã nguồn gốc, viết lại theo nơi gọi).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFlash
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
        Me.lblThongBao = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblThongBao
        '
        Me.lblThongBao.BackColor = System.Drawing.Color.White
        Me.lblThongBao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblThongBao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblThongBao.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblThongBao.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblThongBao.Location = New System.Drawing.Point(0, 0)
        Me.lblThongBao.Name = "lblThongBao"
        Me.lblThongBao.Size = New System.Drawing.Size(360, 80)
        Me.lblThongBao.TabIndex = 0
        Me.lblThongBao.Text = "Đang xử lý..."
        Me.lblThongBao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmFlash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 80)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblThongBao)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmFlash"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmFlash"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblThongBao As System.Windows.Forms.Label
End Class
