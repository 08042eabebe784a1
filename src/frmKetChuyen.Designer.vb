<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKetChuyen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKetChuyen))
        Me.rdo2 = New System.Windows.Forms.RadioButton()
        Me.rdo1 = New System.Windows.Forms.RadioButton()
        Me.lblThang2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblThang1 = New DevExpress.XtraEditors.LabelControl()
        Me.dThang1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dThang2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.cmdKC = New System.Windows.Forms.Button()
        CType(Me.dThang1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dThang2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rdo2
        '
        Me.rdo2.AutoSize = True
        Me.rdo2.Checked = True
        Me.rdo2.Location = New System.Drawing.Point(206, 68)
        Me.rdo2.Name = "rdo2"
        Me.rdo2.Size = New System.Drawing.Size(146, 20)
        Me.rdo2.TabIndex = 3
        Me.rdo2.TabStop = True
        Me.rdo2.Text = "Chuyển tồn lý thuyết"
        Me.rdo2.UseVisualStyleBackColor = True
        '
        'rdo1
        '
        Me.rdo1.AutoSize = True
        Me.rdo1.Location = New System.Drawing.Point(21, 68)
        Me.rdo1.Name = "rdo1"
        Me.rdo1.Size = New System.Drawing.Size(138, 20)
        Me.rdo1.TabIndex = 2
        Me.rdo1.TabStop = True
        Me.rdo1.Text = "Chuyển tồn thực tế"
        Me.rdo1.UseVisualStyleBackColor = True
        '
        'lblThang2
        '
        Me.lblThang2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThang2.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblThang2.Location = New System.Drawing.Point(184, 27)
        Me.lblThang2.Name = "lblThang2"
        Me.lblThang2.Size = New System.Drawing.Size(62, 14)
        Me.lblThang2.TabIndex = 0
        Me.lblThang2.Text = "Đến tháng:"
        '
        'lblThang1
        '
        Me.lblThang1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThang1.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblThang1.Location = New System.Drawing.Point(9, 27)
        Me.lblThang1.Name = "lblThang1"
        Me.lblThang1.Size = New System.Drawing.Size(56, 14)
        Me.lblThang1.TabIndex = 0
        Me.lblThang1.Text = "Từ tháng:"
        '
        'dThang1
        '
        Me.dThang1.Location = New System.Drawing.Point(75, 24)
        Me.dThang1.Name = "dThang1"
        Me.dThang1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dThang1.Properties.Appearance.Options.UseFont = True
        Me.dThang1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dThang1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dThang1.Size = New System.Drawing.Size(92, 20)
        Me.dThang1.TabIndex = 0
        '
        'dThang2
        '
        Me.dThang2.Location = New System.Drawing.Point(260, 24)
        Me.dThang2.Name = "dThang2"
        Me.dThang2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dThang2.Properties.Appearance.Options.UseFont = True
        Me.dThang2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dThang2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dThang2.Size = New System.Drawing.Size(92, 20)
        Me.dThang2.TabIndex = 1
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = True
        Me.cmdThoat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"), System.Drawing.Image)
        Me.cmdThoat.Location = New System.Drawing.Point(271, 110)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(66, 26)
        Me.cmdThoat.TabIndex = 7
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'cmdKC
        '
        Me.cmdKC.AutoSize = True
        Me.cmdKC.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdKC.Image = CType(resources.GetObject("cmdKC.Image"), System.Drawing.Image)
        Me.cmdKC.Location = New System.Drawing.Point(149, 110)
        Me.cmdKC.Name = "cmdKC"
        Me.cmdKC.Size = New System.Drawing.Size(100, 26)
        Me.cmdKC.TabIndex = 4
        Me.cmdKC.Text = "Kết chuyển"
        Me.cmdKC.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdKC.UseVisualStyleBackColor = True
        '
        'frmKetChuyen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(389, 156)
        Me.Controls.Add(Me.rdo2)
        Me.Controls.Add(Me.rdo1)
        Me.Controls.Add(Me.cmdThoat)
        Me.Controls.Add(Me.cmdKC)
        Me.Controls.Add(Me.lblThang1)
        Me.Controls.Add(Me.lblThang2)
        Me.Controls.Add(Me.dThang1)
        Me.Controls.Add(Me.dThang2)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKetChuyen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kết chuyển dữ liệu"
        CType(Me.dThang1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dThang2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblThang2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblThang1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdKC As System.Windows.Forms.Button
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
    Friend WithEvents rdo2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo1 As System.Windows.Forms.RadioButton
    Friend WithEvents dThang1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dThang2 As DevExpress.XtraEditors.ComboBoxEdit
End Class
