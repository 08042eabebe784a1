' Defines a Windows Forms window that holds DevExpress text, combo, check and date editors
' arranged by a layout control, plus per-instance working state. That state is a data table, view
' and SQL adapter, mode flags, and index and id fields. Public fields let other code read or set
' values on the form.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHoaDonNhap
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs even if disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose (disposing is True), and only
            ' when the container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents txtID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lblTuThang As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblDenThang As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtDVT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDonGia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cobHTTT As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkKM As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtVat As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmdImportPhieu As System.Windows.Forms.Button
    Friend WithEvents dNgayNhap As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblNgayNhap As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkTheoNgayNhap As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemMemoEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents txtGhichu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblGhichu As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' These initializers give each form instance its own table, view and adapter, so they are
    ''' never Nothing when first used.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    Dim strcapnhatcu As String
    Dim strcapnhatmoi As String
    ''' <summary>
    ''' A single Dim with one type per name makes both variables Boolean, and each starts as False.
    ''' </summary>
    Dim moi As Boolean, sua As Boolean
    Dim moict As Boolean, suact As Boolean
    Dim vats As Integer
    Dim indext As Integer
    Dim idsua As Integer
    ''' <summary>
    ''' In VB.NET the trailing As Integer applies to both names, so ts and ns are Integer and start
    ''' at 0.
    ''' </summary>
    Dim ts, ns As Integer
    Dim number As Boolean
    Dim indextct As Integer
    ''' <summary>
    ''' All three names are String and start as Nothing, not an empty string.
    ''' </summary>
    Dim mamhs, mamhcu, mahtcu As String
    Dim sls As Integer
    Dim idsuact As Integer
    Public nos As Integer
    Public tiennos As Double
    Public mnccs, mncccu As String
    Public manv As String
    Public ngays As Date
    Public ngaynhaps As Date
    Public socts As String

    ''' <summary>
    ''' Field initializers run before InitializeComponent, so the data objects already exist when
    ''' the controls are built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
