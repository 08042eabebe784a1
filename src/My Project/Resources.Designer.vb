'------------------------------------------------------------------------------
' My.Resources: the images the program reads (blank placeholders for the bar glyphs).
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Friend ReadOnly Property hoa_don() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(32, 32)
            End Get
        End Property

        Friend ReadOnly Property hoa_don1() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(32, 32)
            End Get
        End Property
    End Module
End Namespace
