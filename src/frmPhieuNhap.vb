' Designer-side part of the frmPhieuNhap form: it releases the designer component container on
' disposal, declares the form's data-access objects and state fields, and calls
' InitializeComponent when constructed.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Windows.Forms.LinkLabel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPhieuNhap
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on explicit disposal, and base Dispose sits in Finally so
        ' it runs even if that throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Created with each form instance, so every open form has its own table, view and adapter.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    Dim strcapnhatcu As String
    Dim strcapnhatmoi As String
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
    Dim indextct As Integer
    Dim mamhs As String
    Dim mamhcu As String
    Dim mahtcu As String
    Dim sls As Integer
    Dim idsuact As Integer

    ''' <summary>
    ''' Public, so code holding the form can read or set these directly; mnccs through manvlap and
    ''' socts are all String.
    ''' </summary>
    Public nos As Integer, tiennos As Double, mnccs, mncccu, manv, manvlap As String, ngays As Date, socts As String

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
