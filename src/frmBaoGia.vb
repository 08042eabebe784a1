' Holds the designer-side half of a Windows Forms form: the DevExpress bar manager, popup menu,
' editors and repository items it hosts, plus private data and edit-state fields that the rest of
' the class shares, with the constructor building the controls before anything else touches them.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBaoGia
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' The container is released only on explicit disposal; on the finalizer path
            ' (disposing False) managed objects are left alone.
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
    ''' WithEvents lets handlers declared with Handles attach automatically whenever these fields
    ''' are assigned.
    ''' </summary>
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdInA5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdInA4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lblSeriAll As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSeriAll As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblBH As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtBH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdIn As System.Windows.Forms.Button
    Friend WithEvents txtGhichu As System.Windows.Forms.TextBox
    Friend WithEvents lblGhichu As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemMemoEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit

    '   Khai bao bien
    Private dt_table As New DataTable
    ''' <summary>
    ''' These start as empty instances rather than Nothing, so they can be used before any query
    ''' fills them.
    ''' </summary>
    Private dt_view As New DataView
    Private dt_adapter As New SqlDataAdapter
    Private strcapnhatcu As String
    Dim strcapnhatmoi As String
    ''' <summary>
    ''' Boolean flags default to False until code in the class sets them.
    ''' </summary>
    Private moi, sua As Boolean
    Private moict, suact As Boolean
    Private indext As Integer
    Private idsua As Integer
    Private ts As Integer
    Private ns As Integer
    Dim number As Boolean
    Private indextct As Integer
    Private mamhs, mamhcu, mahtcu As String
    Dim sls As Integer
    ''' <summary>
    ''' Public fields can be read and set from outside the form.
    ''' </summary>
    Public makhs, makhcu As String
    Public ngays As Date
    Public socts As String

    ''' <summary>
    ''' The WithEvents control fields stay Nothing until InitializeComponent assigns them, so it
    ''' runs first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
