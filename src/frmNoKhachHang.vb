' Partial designer class for a Windows Forms form that builds its controls in the constructor and
' cleans up its component container when it is disposed. It also holds form-level state: a data
' table, a data view, a SQL Server data adapter, and several integer, text, double, flag and date
' fields.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Columns.GridColumn
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.Wizards
Imports DevExpress.XtraReports.Parameters
Imports DevExpress.Printing
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UserDesigner
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.Data.Linq
Imports System.ServiceModel
Imports System.Web.Services

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNoKhachHang
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the form has no designer components, so the check
            ' avoids a null call. Disposing is False on the finalizer path, where managed objects
            ' must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still releases its resources even if disposing
            ' the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Field initializers run before the constructor body, so these objects already exist when
    ''' InitializeComponent runs.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter
    Dim t, n As Integer
    Dim diachi, dienthoai As String
    Dim dauky, cuoiky, psnos, pscos As Double
    Dim moi As Boolean
    Dim sua As Boolean
    Dim indext, indextct As Integer
    Dim ngaysps As Date
    Dim chuoigiaidoan As String

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
