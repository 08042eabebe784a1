' Partial Windows form class that releases its designer component container on disposal and
' declares form-level state: a DataTable, DataView and SqlDataAdapter created with each instance,
' plus integer, boolean, string, date and double fields.
Imports System.Data.SqlClient
Imports SignTokenCore.SignTokenCore
Imports System.Security.Cryptography.X509Certificates
Imports System.Runtime.InteropServices
Imports System.Xml.Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHoaDonDienTu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's disposal run even if releasing the components throws.
        Try
            ' Components are released only on explicit disposal; when disposing is False they are
            ' left alone.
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
    ''' These three objects are created with each form instance, so they start non-Nothing.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    Dim strcapnhatcu, strcapnhatmoi As String

    Dim loaidvsua As Integer
    Dim moi, sua As Boolean
    Dim moict, suact As Boolean
    Dim vats As Integer
    Dim indext As Integer
    Dim idsua As Integer
    Dim ts, ns As Integer
    Dim number As Boolean
    Dim indextct As Integer
    Dim mamhs, mamhcu, mahtcu As String
    Dim sls As Double
    Dim idsuact As Integer
    Dim nos As Integer
    Dim tiennos As Double
    Dim makhs, makhcu, manv As String
    Dim ngays As Date
    Dim socts, kyhieus As String
    Dim phathanh, thanhtoan, xoabo As Integer

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
