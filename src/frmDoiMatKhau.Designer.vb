<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDoiMatKhau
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDoiMatKhau))
        Me.lblMatKhauCu = New DevExpress.XtraEditors.LabelControl()
        Me.txtMatKhauCu = New DevExpress.XtraEditors.TextEdit()
        Me.lblMatKhauMoi = New DevExpress.XtraEditors.LabelControl()
        Me.txtMatKhauMoi = New DevExpress.XtraEditors.TextEdit()
        Me.lblXacNhanMatKhau = New DevExpress.XtraEditors.LabelControl()
        Me.txtXacNhanMatKhau = New DevExpress.XtraEditors.TextEdit()
        Me.p4 = New System.Windows.Forms.PictureBox()
        Me.p3 = New System.Windows.Forms.PictureBox()
        Me.p2 = New System.Windows.Forms.PictureBox()
        Me.p1 = New System.Windows.Forms.PictureBox()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.cmdChapNhan = New System.Windows.Forms.Button()
        CType(Me.txtMatKhauCu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMatKhauMoi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXacNhanMatKhau.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMatKhauCu
        '
        Me.lblMatKhauCu.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatKhauCu.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblMatKhauCu.Location = New System.Drawing.Point(13, 16)
        Me.lblMatKhauCu.Name = "lblMatKhauCu"
        Me.lblMatKhauCu.Size = New System.Drawing.Size(71, 14)
        Me.lblMatKhauCu.TabIndex = 0
        Me.lblMatKhauCu.Text = "Mật khẩu củ:"
        '
        'txtMatKhauCu
        '
        Me.txtMatKhauCu.Location = New System.Drawing.Point(131, 13)
        Me.txtMatKhauCu.Name = "txtMatKhauCu"
        Me.txtMatKhauCu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMatKhauCu.Properties.Appearance.Options.UseFont = True
        Me.txtMatKhauCu.Properties.MaxLength = 50
        Me.txtMatKhauCu.Properties.UseSystemPasswordChar = True
        Me.txtMatKhauCu.Size = New System.Drawing.Size(147, 20)
        Me.txtMatKhauCu.TabIndex = 0
        '
        'lblMatKhauMoi
        '
        Me.lblMatKhauMoi.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatKhauMoi.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblMatKhauMoi.Location = New System.Drawing.Point(13, 42)
        Me.lblMatKhauMoi.Name = "lblMatKhauMoi"
        Me.lblMatKhauMoi.Size = New System.Drawing.Size(77, 14)
        Me.lblMatKhauMoi.TabIndex = 0
        Me.lblMatKhauMoi.Text = "Mật khẩu mới:"
        '
        'txtMatKhauMoi
        '
        Me.txtMatKhauMoi.Location = New System.Drawing.Point(131, 39)
        Me.txtMatKhauMoi.Name = "txtMatKhauMoi"
        Me.txtMatKhauMoi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMatKhauMoi.Properties.Appearance.Options.UseFont = True
        Me.txtMatKhauMoi.Properties.MaxLength = 50
        Me.txtMatKhauMoi.Properties.UseSystemPasswordChar = True
        Me.txtMatKhauMoi.Size = New System.Drawing.Size(147, 20)
        Me.txtMatKhauMoi.TabIndex = 1
        '
        'lblXacNhanMatKhau
        '
        Me.lblXacNhanMatKhau.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXacNhanMatKhau.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblXacNhanMatKhau.Location = New System.Drawing.Point(13, 68)
        Me.lblXacNhanMatKhau.Name = "lblXacNhanMatKhau"
        Me.lblXacNhanMatKhau.Size = New System.Drawing.Size(109, 14)
        Me.lblXacNhanMatKhau.TabIndex = 0
        Me.lblXacNhanMatKhau.Text = "Xác nhận mật khẩu:"
        '
        'txtXacNhanMatKhau
        '
        Me.txtXacNhanMatKhau.Location = New System.Drawing.Point(131, 65)
        Me.txtXacNhanMatKhau.Name = "txtXacNhanMatKhau"
        Me.txtXacNhanMatKhau.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXacNhanMatKhau.Properties.Appearance.Options.UseFont = True
        Me.txtXacNhanMatKhau.Properties.MaxLength = 50
        Me.txtXacNhanMatKhau.Properties.UseSystemPasswordChar = True
        Me.txtXacNhanMatKhau.Size = New System.Drawing.Size(147, 20)
        Me.txtXacNhanMatKhau.TabIndex = 2
        '
        'p4
        '
        Me.p4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.p4.Image = CType(resources.GetObject("p4.Image"), System.Drawing.Image)
        Me.p4.Location = New System.Drawing.Point(279, 41)
        Me.p4.Name = "p4"
        Me.p4.Size = New System.Drawing.Size(22, 16)
        Me.p4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.p4.TabIndex = 5
        Me.p4.TabStop = False
        Me.p4.Visible = False
        '
        'p3
        '
        Me.p3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.p3.Image = CType(resources.GetObject("p3.Image"), System.Drawing.Image)
        Me.p3.Location = New System.Drawing.Point(279, 41)
        Me.p3.Name = "p3"
        Me.p3.Size = New System.Drawing.Size(22, 16)
        Me.p3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.p3.TabIndex = 5
        Me.p3.TabStop = False
        '
        'p2
        '
        Me.p2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.p2.Image = CType(resources.GetObject("p2.Image"), System.Drawing.Image)
        Me.p2.Location = New System.Drawing.Point(279, 15)
        Me.p2.Name = "p2"
        Me.p2.Size = New System.Drawing.Size(22, 16)
        Me.p2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.p2.TabIndex = 5
        Me.p2.TabStop = False
        Me.p2.Visible = False
        '
        'p1
        '
        Me.p1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.p1.Image = CType(resources.GetObject("p1.Image"), System.Drawing.Image)
        Me.p1.Location = New System.Drawing.Point(279, 15)
        Me.p1.Name = "p1"
        Me.p1.Size = New System.Drawing.Size(22, 16)
        Me.p1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.p1.TabIndex = 5
        Me.p1.TabStop = False
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = True
        Me.cmdThoat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"), System.Drawing.Image)
        Me.cmdThoat.Location = New System.Drawing.Point(141, 104)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(66, 24)
        Me.cmdThoat.TabIndex = 4
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'cmdChapNhan
        '
        Me.cmdChapNhan.AutoSize = True
        Me.cmdChapNhan.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdChapNhan.Image = CType(resources.GetObject("cmdChapNhan.Image"), System.Drawing.Image)
        Me.cmdChapNhan.Location = New System.Drawing.Point(47, 104)
        Me.cmdChapNhan.Name = "cmdChapNhan"
        Me.cmdChapNhan.Size = New System.Drawing.Size(91, 24)
        Me.cmdChapNhan.TabIndex = 3
        Me.cmdChapNhan.Text = "Chấp nhận"
        Me.cmdChapNhan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdChapNhan.UseVisualStyleBackColor = True
        '
        'frmDoiMatKhau
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(312, 140)
        Me.Controls.Add(Me.p4)
        Me.Controls.Add(Me.p3)
        Me.Controls.Add(Me.p2)
        Me.Controls.Add(Me.p1)
        Me.Controls.Add(Me.cmdThoat)
        Me.Controls.Add(Me.cmdChapNhan)
        Me.Controls.Add(Me.txtXacNhanMatKhau)
        Me.Controls.Add(Me.lblXacNhanMatKhau)
        Me.Controls.Add(Me.txtMatKhauMoi)
        Me.Controls.Add(Me.lblMatKhauMoi)
        Me.Controls.Add(Me.txtMatKhauCu)
        Me.Controls.Add(Me.lblMatKhauCu)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDoiMatKhau"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Đổi mật khẩu"
        CType(Me.txtMatKhauCu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMatKhauMoi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXacNhanMatKhau.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMatKhauCu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMatKhauCu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMatKhauMoi As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMatKhauMoi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblXacNhanMatKhau As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtXacNhanMatKhau As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdChapNhan As System.Windows.Forms.Button
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
    Friend WithEvents p1 As System.Windows.Forms.PictureBox
    Friend WithEvents p2 As System.Windows.Forms.PictureBox
    Friend WithEvents p3 As System.Windows.Forms.PictureBox
    Friend WithEvents p4 As System.Windows.Forms.PictureBox
End Class
