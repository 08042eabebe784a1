' Designer-generated partial XtraForm whose constructor builds the controls through
' InitializeComponent and whose Dispose releases the component container before the base form
' cleans up.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCaiDatThamSo
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim number As Boolean
    Dim strcapnhatcu As String
    Dim strcapnhatmoi As String

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing, and it is released only on explicit disposal, not
        ' finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
