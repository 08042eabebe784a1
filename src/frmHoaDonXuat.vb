' Declares a Windows Forms class built from DevExpress editors, layout items and bar menus,
' holding its control fields, a block of form state, a constructor and disposal. The constructor
' calls InitializeComponent before anything else. Public fields such as makhs, ngays, socts and
' tiennos are open to other code in the program, while the data table, view, adapter and flags
' stay private. Dispose frees the components container and then hands off to the base Form.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraReports.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHoaDonXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for designer components; it can be Nothing, which is why Dispose checks it first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these controls' events, and Friend
    ''' exposes them within the assembly.
    ''' </summary>
    Friend WithEvents txtDonGia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cobHTTT As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkKM As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdInA5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdInA4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents txtKHHD As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblKHHD As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblVat As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtTenKH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtTongTien As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTienVat As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTongTien As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTienVat As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdIn As System.Windows.Forms.Button
    Friend WithEvents txtVat As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkHuy As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdImport As System.Windows.Forms.Button
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemMemoEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents txtGhichu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblGhichu As DevExpress.XtraLayout.LayoutControlItem

#Region "Khai bao bien"

    ''' <summary>
    ''' Created with New at declaration, so the table, view and adapter are never Nothing once the
    ''' form is built.
    ''' </summary>
    Private dt_table As New DataTable
    Private dt_view As New DataView
    Private dt_adapter As New SqlDataAdapter
    Private strcapnhatcu As String
    Private strcapnhatmoi As String
    Private loaidvsua As Integer
    ''' <summary>
    ''' Unset fields start at their type defaults: False for these flags, 0 for the integers and
    ''' Nothing for the strings.
    ''' </summary>
    Private moi, sua, moict, suact As Boolean
    Private vats As Integer
    Private xoabo, indext, idsua, ts, ns As Integer
    Private number As Boolean
    Private indextct As Integer
    Private mamhs, mamhcu, mahtcu As String
    Private sls As Double, idsuact As Integer
    ''' <summary>
    ''' Public fields that other code can read or assign directly on an instance of this form.
    ''' </summary>
    Public nos As Integer
    Public tiennos As Double
    Public makhs, makhcu, manv As String
    Public ngays As Date
    Public socts, kyhieus As String

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The debugger steps over this method instead of stopping inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if components.Dispose throws.
        Try
            ' A False disposing value means the call came from finalization, so managed components
            ' are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
