Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmKhachHang
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' Khai bao
    Private dt_table As New DataTable ' table du lieu
    ''' <summary>
    ''' The view and adapter are created with the form, so they exist before any data is loaded into
    ''' them.
    ''' </summary>
    Private dt_view As New DataView
    Private dt_adapter As New SqlClient.SqlDataAdapter

    ''' <summary>
    ''' Until set, these start as False, False, 0 and Nothing, so code reading the two strings must
    ''' allow for Nothing.
    ''' </summary>
    Private moi As Boolean
    Private sua As Boolean
    Private indext As Integer
    Private strcapnhatcu As String
    Private strcapnhatmoi As String

    ''' <summary>
    ''' The controls declared above are Nothing until InitializeComponent runs, so any code that
    ''' touches them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the designer components throws, so
        ' the form's own handle and controls are still released.
        Try
            ' components stays Nothing when the designer added no container-owned components, and
            ' it is only disposed on an explicit Dispose, not from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
