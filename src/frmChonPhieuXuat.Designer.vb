<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChonPhieuXuat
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChonPhieuXuat))
        Me.cmdChapNhan = New System.Windows.Forms.Button()
        Me.cmdDong = New System.Windows.Forms.Button()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdChapNhan
        '
        Me.cmdChapNhan.AutoSize = True
        Me.cmdChapNhan.Image = CType(resources.GetObject("cmdChapNhan.Image"), System.Drawing.Image)
        Me.cmdChapNhan.Location = New System.Drawing.Point(232, 279)
        Me.cmdChapNhan.Name = "cmdChapNhan"
        Me.cmdChapNhan.Size = New System.Drawing.Size(91, 24)
        Me.cmdChapNhan.TabIndex = 0
        Me.cmdChapNhan.Text = "Chấp nhận"
        Me.cmdChapNhan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdChapNhan.UseVisualStyleBackColor = True
        '
        'cmdDong
        '
        Me.cmdDong.AutoSize = True
        Me.cmdDong.Image = CType(resources.GetObject("cmdDong.Image"), System.Drawing.Image)
        Me.cmdDong.Location = New System.Drawing.Point(329, 279)
        Me.cmdDong.Name = "cmdDong"
        Me.cmdDong.Size = New System.Drawing.Size(76, 24)
        Me.cmdDong.TabIndex = 0
        Me.cmdDong.Text = "Thoát"
        Me.cmdDong.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDong.UseVisualStyleBackColor = True
        '
        'gv1
        '
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Top
        Me.gv1.Location = New System.Drawing.Point(0, 0)
        Me.gv1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.LookAndFeel.UseWindowsXPTheme = True
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(452, 273)
        Me.gv1.TabIndex = 1
        Me.gv1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.ColumnPanelRowHeight = 25
        Me.GridView1.GridControl = Me.gv1
        Me.GridView1.IndicatorWidth = 30
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.GridView1.OptionsSelection.ShowCheckBoxSelectorInColumnHeader = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.PaintStyleName = "Skin"
        '
        'frmChonPhieuXuat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(452, 315)
        Me.Controls.Add(Me.gv1)
        Me.Controls.Add(Me.cmdDong)
        Me.Controls.Add(Me.cmdChapNhan)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChonPhieuXuat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chọn phiếu xuất hàng"
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdChapNhan As System.Windows.Forms.Button
    Friend WithEvents cmdDong As System.Windows.Forms.Button
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
End Class
