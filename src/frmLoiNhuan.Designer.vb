' frmLoiNhuan: hộp thoại lợi nhuận mở từ frmDoanhThu (không có trong mã nguồn gốc, viết lại theo nơi gọi).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoiNhuan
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
        Me.lblTuaDe = New System.Windows.Forms.Label()
        Me.lblGiaiDoan = New System.Windows.Forms.Label()
        Me.lblDoanhThu = New System.Windows.Forms.Label()
        Me.txtDoanhThu = New System.Windows.Forms.TextBox()
        Me.lblTienVon = New System.Windows.Forms.Label()
        Me.txtTienVon = New System.Windows.Forms.TextBox()
        Me.lblLoiNhuan = New System.Windows.Forms.Label()
        Me.txtLoiNhuan = New System.Windows.Forms.TextBox()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTuaDe
        '
        Me.lblTuaDe.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblTuaDe.Location = New System.Drawing.Point(12, 9)
        Me.lblTuaDe.Name = "lblTuaDe"
        Me.lblTuaDe.Size = New System.Drawing.Size(376, 23)
        Me.lblTuaDe.TabIndex = 0
        Me.lblTuaDe.Text = "LỢI NHUẬN"
        Me.lblTuaDe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGiaiDoan
        '
        Me.lblGiaiDoan.Location = New System.Drawing.Point(12, 34)
        Me.lblGiaiDoan.Name = "lblGiaiDoan"
        Me.lblGiaiDoan.Size = New System.Drawing.Size(376, 20)
        Me.lblGiaiDoan.TabIndex = 1
        Me.lblGiaiDoan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDoanhThu
        '
        Me.lblDoanhThu.Location = New System.Drawing.Point(12, 68)
        Me.lblDoanhThu.Name = "lblDoanhThu"
        Me.lblDoanhThu.Size = New System.Drawing.Size(150, 20)
        Me.lblDoanhThu.TabIndex = 2
        Me.lblDoanhThu.Text = "Doanh thu:"
        '
        'txtDoanhThu
        '
        Me.txtDoanhThu.Location = New System.Drawing.Point(168, 66)
        Me.txtDoanhThu.Name = "txtDoanhThu"
        Me.txtDoanhThu.ReadOnly = True
        Me.txtDoanhThu.Size = New System.Drawing.Size(220, 20)
        Me.txtDoanhThu.TabIndex = 3
        Me.txtDoanhThu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTienVon
        '
        Me.lblTienVon.Location = New System.Drawing.Point(12, 98)
        Me.lblTienVon.Name = "lblTienVon"
        Me.lblTienVon.Size = New System.Drawing.Size(150, 20)
        Me.lblTienVon.TabIndex = 4
        Me.lblTienVon.Text = "Tiền vốn:"
        '
        'txtTienVon
        '
        Me.txtTienVon.Location = New System.Drawing.Point(168, 96)
        Me.txtTienVon.Name = "txtTienVon"
        Me.txtTienVon.ReadOnly = True
        Me.txtTienVon.Size = New System.Drawing.Size(220, 20)
        Me.txtTienVon.TabIndex = 5
        Me.txtTienVon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLoiNhuan
        '
        Me.lblLoiNhuan.Location = New System.Drawing.Point(12, 128)
        Me.lblLoiNhuan.Name = "lblLoiNhuan"
        Me.lblLoiNhuan.Size = New System.Drawing.Size(150, 20)
        Me.lblLoiNhuan.TabIndex = 6
        Me.lblLoiNhuan.Text = "Lợi nhuận:"
        '
        'txtLoiNhuan
        '
        Me.txtLoiNhuan.Location = New System.Drawing.Point(168, 126)
        Me.txtLoiNhuan.Name = "txtLoiNhuan"
        Me.txtLoiNhuan.ReadOnly = True
        Me.txtLoiNhuan.Size = New System.Drawing.Size(220, 20)
        Me.txtLoiNhuan.TabIndex = 7
        Me.txtLoiNhuan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdThoat
        '
        Me.cmdThoat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdThoat.Location = New System.Drawing.Point(298, 162)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(90, 28)
        Me.cmdThoat.TabIndex = 8
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'frmLoiNhuan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdThoat
        Me.ClientSize = New System.Drawing.Size(400, 202)
        Me.Controls.Add(Me.cmdThoat)
        Me.Controls.Add(Me.txtLoiNhuan)
        Me.Controls.Add(Me.lblLoiNhuan)
        Me.Controls.Add(Me.txtTienVon)
        Me.Controls.Add(Me.lblTienVon)
        Me.Controls.Add(Me.txtDoanhThu)
        Me.Controls.Add(Me.lblDoanhThu)
        Me.Controls.Add(Me.lblGiaiDoan)
        Me.Controls.Add(Me.lblTuaDe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLoiNhuan"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lợi nhuận"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTuaDe As System.Windows.Forms.Label
    Friend WithEvents lblGiaiDoan As System.Windows.Forms.Label
    Friend WithEvents lblDoanhThu As System.Windows.Forms.Label
    Friend WithEvents txtDoanhThu As System.Windows.Forms.TextBox
    Friend WithEvents lblTienVon As System.Windows.Forms.Label
    Friend WithEvents txtTienVon As System.Windows.Forms.TextBox
    Friend WithEvents lblLoiNhuan As System.Windows.Forms.Label
    Friend WithEvents txtLoiNhuan As System.Windows.Forms.TextBox
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
End Class
