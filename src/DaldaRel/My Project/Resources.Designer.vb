Option Strict On
Option Explicit On

Namespace My.Resources
    ''' <summary>
    ''' The project's images. The art is not in the tree, so each one is a blank 16x16 placeholder.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Friend ReadOnly Property Edit_16x16() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property

        Friend ReadOnly Property New_16x16() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property

        Friend ReadOnly Property nhap_nhanh() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property
    End Module
End Namespace
