<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInButBox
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
        Me.txtNoiDung = New System.Windows.Forms.TextBox()
        Me.cmdDongy = New System.Windows.Forms.Button()
        Me.cmdBoqua = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtNoiDung
        '
        Me.txtNoiDung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoiDung.Location = New System.Drawing.Point(12, 12)
        Me.txtNoiDung.Multiline = True
        Me.txtNoiDung.Name = "txtNoiDung"
        Me.txtNoiDung.Size = New System.Drawing.Size(458, 78)
        Me.txtNoiDung.TabIndex = 0
        '
        'cmdDongy
        '
        Me.cmdDongy.Location = New System.Drawing.Point(297, 107)
        Me.cmdDongy.Name = "cmdDongy"
        Me.cmdDongy.Size = New System.Drawing.Size(75, 28)
        Me.cmdDongy.TabIndex = 1
        Me.cmdDongy.Text = "Đồng ý"
        Me.cmdDongy.UseVisualStyleBackColor = True
        '
        'cmdBoqua
        '
        Me.cmdBoqua.Location = New System.Drawing.Point(395, 107)
        Me.cmdBoqua.Name = "cmdBoqua"
        Me.cmdBoqua.Size = New System.Drawing.Size(75, 28)
        Me.cmdBoqua.TabIndex = 1
        Me.cmdBoqua.Text = "Bỏ qua"
        Me.cmdBoqua.UseVisualStyleBackColor = True
        '
        'frmInButBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 151)
        Me.Controls.Add(Me.cmdBoqua)
        Me.Controls.Add(Me.cmdDongy)
        Me.Controls.Add(Me.txtNoiDung)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInButBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nhập nội dung yêu cầu"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNoiDung As System.Windows.Forms.TextBox
    Friend WithEvents cmdDongy As System.Windows.Forms.Button
    Friend WithEvents cmdBoqua As System.Windows.Forms.Button
End Class
