' Windows Forms designer half of the form class: it disposes the component container, holds
' form-level data and filter string fields, and its constructor calls InitializeComponent.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmThongKeXuat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, and only when the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placing the base call in Finally lets the form finish its own disposal even if
            ' disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' One table, view and adapter are created per form instance.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter
    Dim gd As String
    Dim dk As String, strdv As String, strhuy As String, strnhanvien As String, strthanhtoan As String, strloaihang As String, strkhachhang As String, strboloc As String
    Dim makhcu As String
    Dim strbp As String
    Dim strnv As String
    '---------
    Dim strhttt As String
    Dim strloai As String
    Dim strkh As String

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
