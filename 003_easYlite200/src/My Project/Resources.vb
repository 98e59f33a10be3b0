' The part's images (LED亮, ULight, 开关_合, 开关_断) are not in the first commit: each is a
' placeholder of the size of an indicator, a plain fill of its own colour for each state (as in
' AlroVia's Resources).
Namespace My.Resources
    Friend Module Resources
        Friend ReadOnly Property LED亮() As System.Drawing.Bitmap
            Get
                Return CommonPrj.PlainImage(System.Drawing.Color.FromArgb(255, 40, 40))
            End Get
        End Property
        Friend ReadOnly Property ULight() As System.Drawing.Bitmap
            Get
                Return CommonPrj.PlainImage(System.Drawing.Color.FromArgb(200, 200, 200))
            End Get
        End Property
        Friend ReadOnly Property 开关_合() As System.Drawing.Bitmap
            Get
                Return CommonPrj.PlainImage(System.Drawing.Color.FromArgb(0, 0, 200))
            End Get
        End Property
        Friend ReadOnly Property 开关_断() As System.Drawing.Bitmap
            Get
                Return CommonPrj.PlainImage(System.Drawing.Color.FromArgb(180, 200, 255))
            End Get
        End Property
    End Module
End Namespace
