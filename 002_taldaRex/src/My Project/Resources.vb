' The part's images are not in the first commit: each is a blank placeholder of the size of the
' control that shows it, but for the LED and switch states, each a plain fill (as in AlroVia's
' Resources).
Namespace My.Resources
    Friend Module Resources
        Friend ReadOnly Property Green_Ulight As System.Drawing.Bitmap = CommonPrj.PlainImage(System.Drawing.Color.FromArgb(0, 100, 0))
        Friend ReadOnly Property LED亮 As System.Drawing.Bitmap = CommonPrj.PlainImage(System.Drawing.Color.FromArgb(255, 40, 40))
        Friend ReadOnly Property openfolderHS As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property 曲线 As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property 开关_合 As System.Drawing.Bitmap = CommonPrj.PlainImage(System.Drawing.Color.FromArgb(0, 0, 200))
        Friend ReadOnly Property 开关_断 As System.Drawing.Bitmap = CommonPrj.PlainImage(System.Drawing.Color.FromArgb(180, 200, 255))
    End Module
End Namespace
