Imports DevExpress.XtraReports.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPhieuChi
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles attach automatically whenever the field is
    ''' assigned, so swapping a control instance rewires its events.
    ''' </summary>
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents chkTiengui As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmdGuiXoa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdGuiSua As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkChiKhac As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdDanhSach As System.Windows.Forms.Button
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents txtTientungPhieu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTientungPhieu As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl

    ''' <summary>
    ''' Class-level Dim fields are private to the form, and each form instance creates its own
    ''' table, view and adapter.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' These Boolean flags start as False.
    ''' </summary>
    Dim moi As Boolean
    Dim sua As Boolean
    Dim moict As Boolean
    Dim suact As Boolean
    Dim indext As Integer
    Dim spsua As String
    Dim indextct As Integer
    Dim ts As Integer
    Dim ns As Integer
    Dim strcapnhatcu As String
    Dim strcapnhatmoi As String
    Dim strphieutruno As String
    Dim strtientruno As String
    Dim sqlIn As String
    ''' <summary>
    ''' Public fields can be read and set by any code holding this form instance.
    ''' </summary>
    Public nos As Integer
    Public tiennos As Double
    Public idsua As Integer
    Public trunomotphieunhap As Boolean
    Public mnccs As String
    Public mancccu As String
    Public manv As String
    Public ngays As Date
    Public number As Boolean
    Public tienguis As Integer

    ''' <summary>
    ''' Until InitializeComponent runs, every WithEvents control field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, not during finalization,
            ' and only when a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes sure the base Form still releases its own resources even if disposing
            ' the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
