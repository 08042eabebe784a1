' Windows Forms partial form whose constructor builds its designer controls and whose Dispose
' frees the component container before base disposal; it also holds a table, view, SQL adapter and
' flag and index fields for the form's other code.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPhieuGiaoHang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control on the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if component disposal throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter
    Dim strcapnhatcu, strcapnhatmoi As String
    Dim loaidvsua As Integer
    Dim moi, sua, moict, suact As Boolean
    Dim indext, idsua As Integer
    Dim indextct, idsuact As Integer
    Dim maxes, maxecu As String

End Class
