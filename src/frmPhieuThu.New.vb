' Sets up the form through the designer and releases its designer-owned components on disposal,
' and holds the table, view, SQL adapter, two flags and an index for the form's lifetime.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Mask
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid
Imports DevExpress.XtraReports.UI
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPhieuThu

    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each form instance creates its own table, view and adapter as it is built, so these start
    ''' non-Nothing.
    ''' </summary>
    Dim dt_table As New DataTable, dt_view As New DataView, dt_adapter As New SqlDataAdapter
    Dim moict, suact As Boolean
    Dim indextct As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only explicit disposal releases components, and only when that container was
            ' assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
