<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaoLuu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaoLuu))
        Me.lblĐuonDan = New DevExpress.XtraEditors.LabelControl()
        Me.txtPath = New DevExpress.XtraEditors.ButtonEdit()
        Me.cmdSaoLuu = New System.Windows.Forms.Button()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.lblServer = New DevExpress.XtraEditors.LabelControl()
        Me.lblDatabase = New DevExpress.XtraEditors.LabelControl()
        Me.txtMaychu = New DevExpress.XtraEditors.TextEdit()
        Me.txtDatabase = New DevExpress.XtraEditors.TextEdit()
        CType(Me.txtPath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaychu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDatabase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblĐuonDan
        '
        Me.lblĐuonDan.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblĐuonDan.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblĐuonDan.Location = New System.Drawing.Point(13, 75)
        Me.lblĐuonDan.Name = "lblĐuonDan"
        Me.lblĐuonDan.Size = New System.Drawing.Size(108, 14)
        Me.lblĐuonDan.TabIndex = 0
        Me.lblĐuonDan.Text = "Đường dẫn sao lưu:"
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(127, 72)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPath.Properties.Appearance.Options.UseFont = True
        Me.txtPath.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtPath.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtPath.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtPath.Size = New System.Drawing.Size(276, 20)
        Me.txtPath.TabIndex = 1
        '
        'cmdSaoLuu
        '
        Me.cmdSaoLuu.AutoSize = True
        Me.cmdSaoLuu.Image = CType(resources.GetObject("cmdSaoLuu.Image"), System.Drawing.Image)
        Me.cmdSaoLuu.Location = New System.Drawing.Point(127, 98)
        Me.cmdSaoLuu.Name = "cmdSaoLuu"
        Me.cmdSaoLuu.Size = New System.Drawing.Size(74, 24)
        Me.cmdSaoLuu.TabIndex = 3
        Me.cmdSaoLuu.Text = "Sao lưu"
        Me.cmdSaoLuu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSaoLuu.UseVisualStyleBackColor = True
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = True
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"), System.Drawing.Image)
        Me.cmdThoat.Location = New System.Drawing.Point(216, 98)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(76, 24)
        Me.cmdThoat.TabIndex = 3
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'lblServer
        '
        Me.lblServer.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServer.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblServer.Location = New System.Drawing.Point(12, 27)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(91, 14)
        Me.lblServer.TabIndex = 0
        Me.lblServer.Text = "Máy chủ kết nối:"
        '
        'lblDatabase
        '
        Me.lblDatabase.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatabase.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblDatabase.Location = New System.Drawing.Point(12, 51)
        Me.lblDatabase.Name = "lblDatabase"
        Me.lblDatabase.Size = New System.Drawing.Size(75, 14)
        Me.lblDatabase.TabIndex = 0
        Me.lblDatabase.Text = "Cơ sở dữ liệu:"
        '
        'txtMaychu
        '
        Me.txtMaychu.Enabled = False
        Me.txtMaychu.Location = New System.Drawing.Point(127, 24)
        Me.txtMaychu.Name = "txtMaychu"
        Me.txtMaychu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaychu.Properties.Appearance.Options.UseFont = True
        Me.txtMaychu.Size = New System.Drawing.Size(276, 20)
        Me.txtMaychu.TabIndex = 5
        '
        'txtDatabase
        '
        Me.txtDatabase.Enabled = False
        Me.txtDatabase.Location = New System.Drawing.Point(127, 48)
        Me.txtDatabase.Name = "txtDatabase"
        Me.txtDatabase.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatabase.Properties.Appearance.Options.UseFont = True
        Me.txtDatabase.Size = New System.Drawing.Size(276, 20)
        Me.txtDatabase.TabIndex = 6
        '
        'frmSaoLuu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 136)
        Me.Controls.Add(Me.cmdThoat)
        Me.Controls.Add(Me.cmdSaoLuu)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.lblServer)
        Me.Controls.Add(Me.lblDatabase)
        Me.Controls.Add(Me.lblĐuonDan)
        Me.Controls.Add(Me.txtMaychu)
        Me.Controls.Add(Me.txtDatabase)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSaoLuu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sao lưu dữ liệu"
        CType(Me.txtPath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaychu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDatabase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblĐuonDan As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPath As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents cmdSaoLuu As System.Windows.Forms.Button
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblServer As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDatabase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMaychu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDatabase As DevExpress.XtraEditors.TextEdit
End Class
