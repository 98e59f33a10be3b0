' Returns the message for an info_Text entry in the current language, falling back to English.
Imports CommonPrj.Common

Module Common_TORDAREL
    Public Function Info(ByVal inftxt As info_Text) As String
        If Language = _Language.简体中文 Then
            Return info_Text_C(inftxt)
        ElseIf Language = _Language.繁體中文 Then
            Return info_Text_TW(inftxt)
        Else
            Return info_Text_E(inftxt)
        End If
    End Function
End Module
