' A Windows Forms form, written as a partial class, that declares its labels, a DevExpress text
' box, two panels and three memo-edit repository items. It also holds a data table, a view and a
' SQL adapter, plus private per-form values. The constructor runs InitializeComponent, and Dispose
' releases the component container before the base form.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmChitietCongNoMua
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers that use Handles clauses receive these controls' events.
    ''' </summary>
    Friend WithEvents lblDienthoai As System.Windows.Forms.Label
    Friend WithEvents txtMST As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMST As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemMemoEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemMemoEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit

    ''' <summary>
    ''' These objects are created with the form, so they are never Nothing. The view starts empty
    ''' and is not linked to the table here.
    ''' </summary>
    Dim dt_table As DataTable = New DataTable
    Dim dt_view As DataView = New DataView
    Dim dt_adapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter

    Private indext As Integer
    Private idphieu As Integer
    Private sophieu As String
    Private ngaylap As String
    Private httt As String
    Private nguoiban As String
    Private mancc As String
    Private tennv As String
    Private manv As String
    Private manvsell As String
    Private ngaynhap As String
    Private khhd As String
    Private vat As Integer
    Private tienvat As Double
    Private tiencov As Double
    Private strphieutruno As String
    Private strtientruno As String
    Private manccs As String
    Private noidung As String
    Private sotien As Double
    Private soctgoc As Integer
    Private tiengui As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components are disposed only on an explicit Dispose (disposing is True, not
            ' finalization) and only when the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This call sits in Finally so the base form is still disposed if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
