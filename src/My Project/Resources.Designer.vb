Namespace My.Resources

    ''' <summary>
    ''' The images the designer reads. The art is missing, so each one is the same blank
    ''' placeholder.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private ReadOnly Property Blank() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Blank"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Close_Very_Small() As System.Drawing.Bitmap
            Get
                Return Blank
            End Get
        End Property

        Friend ReadOnly Property Handshake1() As System.Drawing.Bitmap
            Get
                Return Blank
            End Get
        End Property

        Friend ReadOnly Property Handshake2() As System.Drawing.Bitmap
            Get
                Return Blank
            End Get
        End Property

        Friend ReadOnly Property logo0() As System.Drawing.Bitmap
            Get
                Return Blank
            End Get
        End Property

        Friend ReadOnly Property Calberix() As System.Drawing.Bitmap
            Get
                Return Blank
            End Get
        End Property

        Friend ReadOnly Property _3D_Dil_Switch_red() As System.Drawing.Bitmap
            Get
                Return Blank
            End Get
        End Property

    End Module

End Namespace
