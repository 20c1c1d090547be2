Option Strict On
Option Explicit On

Namespace My.Resources
    ''' <summary>The images that 001_4CLOCK's frmshow, compiled into this program, reads.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module ResourcesFrmshow
        Private Function Image(ByVal name As String) As System.Drawing.Bitmap
            Return CType(Resources.ResourceManager.GetObject(name), System.Drawing.Bitmap)
        End Function
        Friend ReadOnly Property Command1_Image() As System.Drawing.Bitmap
            Get
                Return Image("Command1_Image")
            End Get
        End Property
        Friend ReadOnly Property Command5_Image() As System.Drawing.Bitmap
            Get
                Return Image("Command5_Image")
            End Get
        End Property
        Friend ReadOnly Property Image1_image() As System.Drawing.Bitmap
            Get
                Return Image("Image1_image")
            End Get
        End Property
        Friend ReadOnly Property Image2_Image() As System.Drawing.Bitmap
            Get
                Return Image("Image2_Image")
            End Get
        End Property
        Friend ReadOnly Property Image3_Image() As System.Drawing.Bitmap
            Get
                Return Image("Image3_Image")
            End Get
        End Property
    End Module
End Namespace
