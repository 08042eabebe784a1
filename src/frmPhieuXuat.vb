' Partial form class that pairs designer-style disposal with a block of form-level state: an
' ADO.NET table, view and SQL adapter, several edit-mode flags, counters and key strings. The
' public fields can be read or set from outside the form, and the constructor only builds the
' designer controls.
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPhieuXuat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, and a form with no designer
            ' components is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base form still releases its resources even if component
            ' disposal throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter
    Dim strcapnhatcu As String
    Dim strcapnhatmoi As String
    Dim loaidvsua As Integer
    Dim moi As Boolean
    Dim sua As Boolean
    Dim moict As Boolean
    Dim suact As Boolean
    Dim vats As Integer
    Dim truno As Integer
    Dim indext As Integer
    Dim idsua As Integer
    Dim ts As Integer
    Dim ns As Integer
    Dim number As Boolean
    Dim xuathuy As Integer
    Dim indextct As Integer
    Dim mamhs As String
    Dim mamhcu As String
    Dim mahtcu As String
    Dim sls As Integer
    Dim idsuact As Integer
    Public nos As Integer
    Public tiennos As Double
    Public makhs As String
    Public makhcu As String
    Public manv As String
    Public manvlap As String
    Public ngays As Date
    Public socts As String
    Public manvcu As String

    ''' <summary>
    ''' Only InitializeComponent runs here, so every field keeps its declared initial value: new
    ''' data objects, zero, False or Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
