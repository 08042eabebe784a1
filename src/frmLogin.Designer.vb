<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.lblTenDN = New DevExpress.XtraEditors.LabelControl()
        Me.lblMK = New DevExpress.XtraEditors.LabelControl()
        Me.lblMKMoi = New DevExpress.XtraEditors.LabelControl()
        Me.chkDoiMK = New DevExpress.XtraEditors.CheckEdit()
        Me.txtMK = New DevExpress.XtraEditors.TextEdit()
        Me.txtMkMoi = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenDN = New DevExpress.XtraEditors.TextEdit()
        Me.p4 = New System.Windows.Forms.PictureBox()
        Me.p3 = New System.Windows.Forms.PictureBox()
        Me.p2 = New System.Windows.Forms.PictureBox()
        Me.p1 = New System.Windows.Forms.PictureBox()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.cmdDN = New System.Windows.Forms.Button()
        Me.pLogin = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.chkMember = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.chkDoiMK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMkMoi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenDN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pLogin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMember.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTenDN
        '
        Me.lblTenDN.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblTenDN.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTenDN.Location = New System.Drawing.Point(113, 74)
        Me.lblTenDN.Name = "lblTenDN"
        Me.lblTenDN.Size = New System.Drawing.Size(88, 14)
        Me.lblTenDN.TabIndex = 2
        Me.lblTenDN.Text = "Tên đăng nhập:"
        '
        'lblMK
        '
        Me.lblMK.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMK.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblMK.Location = New System.Drawing.Point(113, 98)
        Me.lblMK.Name = "lblMK"
        Me.lblMK.Size = New System.Drawing.Size(54, 14)
        Me.lblMK.TabIndex = 3
        Me.lblMK.Text = "Mật khẩu:"
        '
        'lblMKMoi
        '
        Me.lblMKMoi.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMKMoi.Location = New System.Drawing.Point(113, 121)
        Me.lblMKMoi.Name = "lblMKMoi"
        Me.lblMKMoi.Size = New System.Drawing.Size(77, 14)
        Me.lblMKMoi.TabIndex = 4
        Me.lblMKMoi.Text = "Mật khẩu mới:"
        '
        'chkDoiMK
        '
        Me.chkDoiMK.Location = New System.Drawing.Point(113, 147)
        Me.chkDoiMK.Name = "chkDoiMK"
        Me.chkDoiMK.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDoiMK.Properties.Appearance.Options.UseFont = True
        Me.chkDoiMK.Properties.AutoWidth = True
        Me.chkDoiMK.Properties.Caption = "Đổi mật khẩu"
        Me.chkDoiMK.Size = New System.Drawing.Size(94, 19)
        Me.chkDoiMK.TabIndex = 3
        '
        'txtMK
        '
        Me.txtMK.EditValue = ""
        Me.txtMK.Location = New System.Drawing.Point(228, 95)
        Me.txtMK.Name = "txtMK"
        Me.txtMK.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMK.Properties.Appearance.Options.UseFont = True
        Me.txtMK.Properties.MaxLength = 50
        Me.txtMK.Properties.UseSystemPasswordChar = True
        Me.txtMK.Size = New System.Drawing.Size(190, 20)
        Me.txtMK.TabIndex = 1
        '
        'txtMkMoi
        '
        Me.txtMkMoi.EditValue = ""
        Me.txtMkMoi.Enabled = False
        Me.txtMkMoi.Location = New System.Drawing.Point(228, 118)
        Me.txtMkMoi.Name = "txtMkMoi"
        Me.txtMkMoi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMkMoi.Properties.Appearance.Options.UseFont = True
        Me.txtMkMoi.Properties.MaxLength = 50
        Me.txtMkMoi.Properties.UseSystemPasswordChar = True
        Me.txtMkMoi.Size = New System.Drawing.Size(190, 20)
        Me.txtMkMoi.TabIndex = 2
        '
        'txtTenDN
        '
        Me.txtTenDN.EditValue = ""
        Me.txtTenDN.Location = New System.Drawing.Point(228, 71)
        Me.txtTenDN.Name = "txtTenDN"
        Me.txtTenDN.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenDN.Properties.Appearance.Options.UseFont = True
        Me.txtTenDN.Properties.MaxLength = 50
        Me.txtTenDN.Size = New System.Drawing.Size(215, 20)
        Me.txtTenDN.TabIndex = 0
        '
        'p4
        '
        Me.p4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.p4.Enabled = False
        Me.p4.Image = CType(resources.GetObject("p4.Image"), System.Drawing.Image)
        Me.p4.Location = New System.Drawing.Point(421, 120)
        Me.p4.Name = "p4"
        Me.p4.Size = New System.Drawing.Size(22, 16)
        Me.p4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.p4.TabIndex = 6
        Me.p4.TabStop = False
        Me.p4.Visible = False
        '
        'p3
        '
        Me.p3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.p3.Enabled = False
        Me.p3.Image = CType(resources.GetObject("p3.Image"), System.Drawing.Image)
        Me.p3.Location = New System.Drawing.Point(421, 120)
        Me.p3.Name = "p3"
        Me.p3.Size = New System.Drawing.Size(22, 16)
        Me.p3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.p3.TabIndex = 6
        Me.p3.TabStop = False
        '
        'p2
        '
        Me.p2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.p2.Image = CType(resources.GetObject("p2.Image"), System.Drawing.Image)
        Me.p2.Location = New System.Drawing.Point(421, 96)
        Me.p2.Name = "p2"
        Me.p2.Size = New System.Drawing.Size(22, 16)
        Me.p2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.p2.TabIndex = 6
        Me.p2.TabStop = False
        Me.p2.Visible = False
        '
        'p1
        '
        Me.p1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.p1.Image = CType(resources.GetObject("p1.Image"), System.Drawing.Image)
        Me.p1.Location = New System.Drawing.Point(421, 97)
        Me.p1.Name = "p1"
        Me.p1.Size = New System.Drawing.Size(22, 16)
        Me.p1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.p1.TabIndex = 6
        Me.p1.TabStop = False
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = True
        Me.cmdThoat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdThoat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdThoat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"), System.Drawing.Image)
        Me.cmdThoat.Location = New System.Drawing.Point(228, 177)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(66, 24)
        Me.cmdThoat.TabIndex = 5
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'cmdDN
        '
        Me.cmdDN.AutoSize = True
        Me.cmdDN.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDN.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDN.Image = CType(resources.GetObject("cmdDN.Image"), System.Drawing.Image)
        Me.cmdDN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDN.Location = New System.Drawing.Point(112, 177)
        Me.cmdDN.Name = "cmdDN"
        Me.cmdDN.Size = New System.Drawing.Size(92, 24)
        Me.cmdDN.TabIndex = 4
        Me.cmdDN.Text = "Dăng nhập"
        Me.cmdDN.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDN.UseVisualStyleBackColor = True
        '
        'pLogin
        '
        Me.pLogin.EditValue = resources.GetObject("pLogin.EditValue")
        Me.pLogin.Location = New System.Drawing.Point(7, 66)
        Me.pLogin.Name = "pLogin"
        Me.pLogin.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pLogin.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.pLogin.Size = New System.Drawing.Size(100, 100)
        Me.pLogin.TabIndex = 1
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureEdit1.EditValue = resources.GetObject("PictureEdit1.EditValue")
        Me.PictureEdit1.Location = New System.Drawing.Point(0, 0)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.PictureEdit1.Size = New System.Drawing.Size(447, 60)
        Me.PictureEdit1.TabIndex = 0
        '
        'chkMember
        '
        Me.chkMember.Location = New System.Drawing.Point(228, 147)
        Me.chkMember.Name = "chkMember"
        Me.chkMember.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMember.Properties.Appearance.Options.UseFont = True
        Me.chkMember.Properties.AutoWidth = True
        Me.chkMember.Properties.Caption = "Lưu thông tin đăng nhập"
        Me.chkMember.Size = New System.Drawing.Size(160, 19)
        Me.chkMember.TabIndex = 3
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(447, 213)
        Me.Controls.Add(Me.p4)
        Me.Controls.Add(Me.p3)
        Me.Controls.Add(Me.p2)
        Me.Controls.Add(Me.p1)
        Me.Controls.Add(Me.chkMember)
        Me.Controls.Add(Me.chkDoiMK)
        Me.Controls.Add(Me.txtMkMoi)
        Me.Controls.Add(Me.txtMK)
        Me.Controls.Add(Me.cmdThoat)
        Me.Controls.Add(Me.cmdDN)
        Me.Controls.Add(Me.lblMKMoi)
        Me.Controls.Add(Me.lblMK)
        Me.Controls.Add(Me.lblTenDN)
        Me.Controls.Add(Me.pLogin)
        Me.Controls.Add(Me.PictureEdit1)
        Me.Controls.Add(Me.txtTenDN)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Đăng nhập"
        CType(Me.chkDoiMK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMkMoi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenDN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pLogin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMember.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents pLogin As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents lblTenDN As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMK As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMKMoi As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdDN As System.Windows.Forms.Button
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
    Friend WithEvents chkDoiMK As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtMK As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMkMoi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents p1 As System.Windows.Forms.PictureBox
    Friend WithEvents p2 As System.Windows.Forms.PictureBox
    Friend WithEvents p3 As System.Windows.Forms.PictureBox
    Friend WithEvents p4 As System.Windows.Forms.PictureBox
    Friend WithEvents txtTenDN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkMember As DevExpress.XtraEditors.CheckEdit

End Class
