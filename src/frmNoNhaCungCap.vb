Imports System.Data.SqlClient
Imports System.Globalization.CultureInfo
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoNhaCungCap
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is only set when the designer adds non-visual components, so it can be
            ' Nothing here; disposing is False when called from the finalizer, where managed
            ' objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form always releases its handle and child controls, even
            ' when disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Private Members"
    ''' <summary>
    ''' These initializers run before the constructor body, so the table, view and adapter already
    ''' exist when InitializeComponent executes.
    ''' </summary>
    Private dt_table As New DataTable

    Private dt_view As New DataView

    Private dt_adapter As New SqlClient.SqlDataAdapter
    Private t As Integer
    Private n As Integer
    Private diachi As String
    Private dienthoai As String
    Private dauky As Double
    Private cuoiky As Double
    Private psnos As Double
    Private pscos As Double
    Private indext As Integer
    Private indextct As Integer
    Private ngaysps As Date
    Private chuoigiaidoan As String
#End Region

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, since every WithEvents field
    ''' stays Nothing until it does.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
