' The part's images are not in the first commit: each is a blank placeholder of the size of the
' control that shows it.
Namespace My.Resources
    Friend Module Resources
        Friend ReadOnly Property Green_Ulight As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property LED亮 As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property openfolderHS As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property 曲线 As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property 开关_合 As New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property 开关_断 As New System.Drawing.Bitmap(16, 16)
    End Module
End Namespace
