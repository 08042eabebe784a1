' Holds the designer-side state of a Windows Forms form: DevExpress text editors, labels, panels
' and memo editor repository items, plus form-level fields for a DataTable, DataView,
' SqlDataAdapter and many scalar values. The constructor runs the designer setup, and Dispose
' releases the component container before the base form.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmChitietCongNoBan
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtDienthoai As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDienthoai As System.Windows.Forms.Label
    Friend WithEvents txtMST As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMST As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemMemoEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemMemoEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit

    ''' <summary>
    ''' The table, view and adapter are created along with each form instance, so they already exist
    ''' when any other member first uses them.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    Dim indext As Integer
    Dim idphieu As Integer
    Dim sophieu As String
    Dim ngaylap As String
    Dim sophieuthu, ngaylapthu As String
    Dim httt As String
    Dim nguoimua As String
    Dim makh As String
    Dim tennv As String
    Dim manv As String
    Dim manvsell As String
    Dim vat As Integer
    Dim tienvat As Double
    Dim tiencov As Double
    Dim strphieutruno As String
    Dim strtientruno As String
    Dim makhs As String
    Dim noidung As String
    Dim sotien As Double
    Dim soctgoc As Integer
    Dim tiengui As String

    ''' <summary>
    ''' Added construction code belongs after InitializeComponent, the designer-generated setup
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Form disposal run even if releasing the component container
        ' throws.
        Try
            ' The container is released only on explicit disposal (disposing True) and only if it
            ' was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
