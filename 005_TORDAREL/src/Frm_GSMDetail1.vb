''' <summary>The detail dialog of the SMS page for the reply content: entries 112-126 of BigConfig_GSM1.</summary>
Public Class Frm_GSMDetail1
    Inherits Frm_GSMDetail

    Public Sub New()
        MyBase.New(112, 15)
    End Sub
End Class
