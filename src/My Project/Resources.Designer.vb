Namespace My.Resources
    ''' <summary>
    ''' The program's images. The art is not part of the sources: each image is a blank 16 x 16
    ''' placeholder, the size of a status-bar icon.
    ''' </summary>
    Friend Module Resources
        Private Function Placeholder() As Global.System.Drawing.Bitmap
            Return New Global.System.Drawing.Bitmap(16, 16)
        End Function

        Friend ReadOnly Property 通讯连接() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 通讯故障() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 通讯正常() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property Green_Ulight() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property LED亮() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property GSM0() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property GSM1() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property GSM2() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property GSM3() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property _0() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property _1() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property _2() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property _3() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property _4() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property wifibk1() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property wifibk2() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 睁眼() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 闭眼() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 开关_合() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 开关_断() As Global.System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property
    End Module
End Namespace
