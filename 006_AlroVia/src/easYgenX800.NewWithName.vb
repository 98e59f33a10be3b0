Imports System.Math
Imports CommonPrj.PublicClass

Partial Public Class easYgenX800
    Inherits Controller

    '开关量输入口配置
    Sub New(ByVal strName As String)
        ' The parameterless constructor runs first, so the name is stored after its setup.
        Me.New()
        _ConName = strName
    End Sub

End Class
