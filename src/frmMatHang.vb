' Holds the controls and working state of a Windows Forms window: buttons, a drop-down import
' button with a popup menu managed by a bar manager and its four dock controls, a file-open
' dialog, and a memo editor item. It also holds a data table, view and SQL adapter, two Boolean
' flags and several saved string values.
Imports System.Data.SqlClient
Imports SignTokenCore

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMatHang
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdInDS As System.Windows.Forms.Button
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents cmdImport As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents mnImport1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnMauchuan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnImport As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' The table, view and adapter are created with the form, so they are never Nothing when first
    ''' used.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    ''' <summary>
    ''' Both flags start as False.
    ''' </summary>
    Dim moi, sua As Boolean
    Dim indext As Integer
    Dim msg, maloaicu, mansxcu, manuocsxcu, strcapnhatcu, strcapnhatmoi As String
    Dim gialuukho As Double

    ''' <summary>
    ''' The controls declared above stay Nothing until InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skip when called from a finalizer or when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
