Namespace My.Resources

    ''' <summary>
    ''' The images of Resources.resx (My.Resources.X and My.Resources.Resources.X).
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("AlroVia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property BlackL() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BlackL"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSM0() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSM0"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSM1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSM1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSM2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSM2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSM3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSM3"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Green_Ulight() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Green_Ulight"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Help() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Help"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LED亮() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LED亮"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Language() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Language"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NEW0() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NEW0"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PrintHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PrintHS"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ULight() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ULight"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ULight2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ULight2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ULightBlack() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ULightBlack"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property curve() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("curve"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fix() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fix"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("info"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property unfix() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("unfix"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property warning() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("warning"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 保存() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("保存"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 开关_合() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("开关_合"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 开关_断() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("开关_断"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 睁眼() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("睁眼"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 通讯故障() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("通讯故障"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 通讯正常() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("通讯正常"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 通讯连接() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("通讯连接"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 闭眼() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("闭眼"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
