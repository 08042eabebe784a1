<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGioiThieu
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
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents LabelCompanyName As System.Windows.Forms.Label
    Friend WithEvents TextBoxDescription As System.Windows.Forms.TextBox
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGioiThieu))
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.LabelCopyright = New System.Windows.Forms.Label()
        Me.LabelCompanyName = New System.Windows.Forms.Label()
        Me.TextBoxDescription = New System.Windows.Forms.TextBox()
        Me.Website = New System.Windows.Forms.LinkLabel()
        Me.LabelProductName = New DevExpress.XtraEditors.LabelControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdCapnhatCauTruc = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdChekUpdate = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOK = New DevExpress.XtraEditors.SimpleButton()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelVersion.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersion.ForeColor = System.Drawing.Color.Red
        Me.LabelVersion.Location = New System.Drawing.Point(189, 49)
        Me.LabelVersion.Margin = New System.Windows.Forms.Padding(7, 0, 3, 0)
        Me.LabelVersion.MaximumSize = New System.Drawing.Size(0, 18)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(52, 14)
        Me.LabelVersion.TabIndex = 0
        Me.LabelVersion.Text = "Version"
        Me.LabelVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCopyright
        '
        Me.LabelCopyright.AutoSize = True
        Me.LabelCopyright.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelCopyright.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelCopyright.Location = New System.Drawing.Point(189, 72)
        Me.LabelCopyright.Margin = New System.Windows.Forms.Padding(7, 0, 3, 0)
        Me.LabelCopyright.MaximumSize = New System.Drawing.Size(0, 18)
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.Size = New System.Drawing.Size(59, 14)
        Me.LabelCopyright.TabIndex = 0
        Me.LabelCopyright.Text = "Copyright"
        Me.LabelCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCompanyName
        '
        Me.LabelCompanyName.AutoSize = True
        Me.LabelCompanyName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelCompanyName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LabelCompanyName.Location = New System.Drawing.Point(189, 94)
        Me.LabelCompanyName.Margin = New System.Windows.Forms.Padding(7, 0, 3, 0)
        Me.LabelCompanyName.MaximumSize = New System.Drawing.Size(0, 18)
        Me.LabelCompanyName.Name = "LabelCompanyName"
        Me.LabelCompanyName.Size = New System.Drawing.Size(92, 14)
        Me.LabelCompanyName.TabIndex = 0
        Me.LabelCompanyName.Text = "Company Name"
        Me.LabelCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBoxDescription
        '
        Me.TextBoxDescription.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TextBoxDescription.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TextBoxDescription.Location = New System.Drawing.Point(189, 118)
        Me.TextBoxDescription.Margin = New System.Windows.Forms.Padding(7, 3, 3, 3)
        Me.TextBoxDescription.Multiline = True
        Me.TextBoxDescription.Name = "TextBoxDescription"
        Me.TextBoxDescription.ReadOnly = True
        Me.TextBoxDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxDescription.Size = New System.Drawing.Size(327, 91)
        Me.TextBoxDescription.TabIndex = 0
        Me.TextBoxDescription.TabStop = False
        Me.TextBoxDescription.Text = resources.GetString("TextBoxDescription.Text")
        '
        'Website
        '
        Me.Website.AutoSize = True
        Me.Website.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Website.LinkVisited = True
        Me.Website.Location = New System.Drawing.Point(13, 221)
        Me.Website.Name = "Website"
        Me.Website.Size = New System.Drawing.Size(214, 14)
        Me.Website.TabIndex = 1
        Me.Website.TabStop = True
        Me.Website.Text = "Website: http://software.example"
        '
        'LabelProductName
        '
        Me.LabelProductName.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProductName.Appearance.ForeColor = System.Drawing.Color.Green
        Me.LabelProductName.Location = New System.Drawing.Point(189, 13)
        Me.LabelProductName.Name = "LabelProductName"
        Me.LabelProductName.Size = New System.Drawing.Size(129, 23)
        Me.LabelProductName.TabIndex = 2
        Me.LabelProductName.Text = "ProductName"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 265)
        Me.Label1.Margin = New System.Windows.Forms.Padding(7, 0, 3, 0)
        Me.Label1.MaximumSize = New System.Drawing.Size(0, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(431, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Địa chỉ: Số 1, Đường Mẫu, Phường Mẫu, Quận Mẫu, Tỉnh Mẫu"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 243)
        Me.Label2.Margin = New System.Windows.Forms.Padding(7, 0, 3, 0)
        Me.Label2.MaximumSize = New System.Drawing.Size(0, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Điện thoại: 0900 00 00 00"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCapnhatCauTruc
        '
        Me.cmdCapnhatCauTruc.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmdCapnhatCauTruc.Appearance.Options.UseFont = True
        Me.cmdCapnhatCauTruc.Image = CType(resources.GetObject("cmdCapnhatCauTruc.Image"), System.Drawing.Image)
        Me.cmdCapnhatCauTruc.Location = New System.Drawing.Point(150, 296)
        Me.cmdCapnhatCauTruc.Name = "cmdCapnhatCauTruc"
        Me.cmdCapnhatCauTruc.Size = New System.Drawing.Size(145, 31)
        Me.cmdCapnhatCauTruc.TabIndex = 4
        Me.cmdCapnhatCauTruc.Text = "Cập nhật cấu trúc"
        '
        'cmdChekUpdate
        '
        Me.cmdChekUpdate.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmdChekUpdate.Appearance.Options.UseFont = True
        Me.cmdChekUpdate.Image = CType(resources.GetObject("cmdChekUpdate.Image"), System.Drawing.Image)
        Me.cmdChekUpdate.Location = New System.Drawing.Point(301, 296)
        Me.cmdChekUpdate.Name = "cmdChekUpdate"
        Me.cmdChekUpdate.Size = New System.Drawing.Size(145, 31)
        Me.cmdChekUpdate.TabIndex = 4
        Me.cmdChekUpdate.Text = "Kiểm tra cập nhật"
        '
        'cmdOK
        '
        Me.cmdOK.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmdOK.Appearance.Options.UseFont = True
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.Location = New System.Drawing.Point(452, 296)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(51, 31)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "OK"
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.ErrorImage = Nothing
        Me.LogoPictureBox.Image = CType(resources.GetObject("LogoPictureBox.Image"), System.Drawing.Image)
        Me.LogoPictureBox.InitialImage = Nothing
        Me.LogoPictureBox.Location = New System.Drawing.Point(20, 37)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(159, 172)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPictureBox.TabIndex = 0
        Me.LogoPictureBox.TabStop = False
        '
        'frmGioiThieu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(529, 348)
        Me.Controls.Add(Me.cmdCapnhatCauTruc)
        Me.Controls.Add(Me.cmdChekUpdate)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.LabelProductName)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.LabelCopyright)
        Me.Controls.Add(Me.LabelCompanyName)
        Me.Controls.Add(Me.Website)
        Me.Controls.Add(Me.TextBoxDescription)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGioiThieu"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Giới thiệu"
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Website As System.Windows.Forms.LinkLabel
    Friend WithEvents LabelProductName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdChekUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCapnhatCauTruc As DevExpress.XtraEditors.SimpleButton
End Class
