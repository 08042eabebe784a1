' Declares the designer-side half of a Windows Forms form whose constructor only calls
' InitializeComponent, and whose Dispose releases the designer component container before the base
' form. It declares DevExpress text editors, a drop-down button, bar items and bar docks, plus a
' standard context menu, all WithEvents so handlers can attach by Handles clauses. Private fields
' hold a DataTable, DataView and SqlDataAdapter alongside flags, indexes and code strings, while
' public fields can be set or read by other classes.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPhieuNhapTra
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' The container is disposed only on an explicit Dispose call and only when it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtDVT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDonGia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdIn As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents cmdInA5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdInA4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl

    ''' <summary>
    ''' All three are created with the form, so none starts as Nothing; these lines do not link
    ''' them.
    ''' </summary>
    Private dt_table As New DataTable
    Private dt_view As New DataView
    Private dt_adapter As New SqlDataAdapter
    Private strcapnhatcu, strcapnhatmoi As String
    ''' <summary>
    ''' Unassigned Booleans start False, and Integers below start at 0.
    ''' </summary>
    Private moi, sua As Boolean
    Private moict, suact As Boolean
    Private vats, indext, idsua, ts, ns As Integer
    Private number As Boolean
    Private indextct As Integer
    Private mamhs, mamhcu, mahtcu As String
    Private sls, idsuact As Integer
    Public nos As Integer
    Public tiennos As Double
    Public makhs, makhcu, manv As String
    ''' <summary>
    ''' ngays holds DateTime.MinValue until assigned.
    ''' </summary>
    Public ngays As DateTime
    Public socts As String
End Class
