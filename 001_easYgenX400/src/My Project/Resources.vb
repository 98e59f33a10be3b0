' The part's images are not in the first commit: each is a blank placeholder of the size of the
' control that shows it, but for the LED states, each a plain fill (as in AlroVia's Resources).
Namespace My.Resources
    Friend Module Resources
        Friend ReadOnly Property Green_Ulight As System.Drawing.Bitmap = CommonPrj.PlainImage(System.Drawing.Color.FromArgb(0, 100, 0))
        Friend ReadOnly Property LED亮 As System.Drawing.Bitmap = CommonPrj.PlainImage(System.Drawing.Color.FromArgb(255, 40, 40))
        Friend ReadOnly Property LeftNew As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property LeftNewRed As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property RightNew As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property RightNewRed As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property Obtanix_Stacked_2c As New System.Drawing.Bitmap(128, 64)
        Friend ReadOnly Property move As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property movered As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property openfolderHS As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property 关闭灰 As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property 关闭红 As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property 加页1 As New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property 加页2 As New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property 曲线 As New System.Drawing.Bitmap(16, 16)
    End Module
End Namespace
