''' <summary>
''' Checks the EditConfig_ number editor set up like the timer page. A user edit raises CValueChange
''' once and stores the shown value times CNTScale. A CValue past the track range is held to its
''' limit.
''' </summary>
Public Class EditConfigTests
    ''' <summary>A page's editor as the 002 timer page sets it up: register value in tenths, 0.0-20.0 s.</summary>
    Private Function TimerEditor() As UserControl.EditConfig_
        Dim ed As New UserControl.EditConfig_
        ed.CNTScale = 10
        ed.CNumIncrement = 0.1R
        ed.CNumMax = 20.0R
        ed.CNumMin = 0R
        ed.CNumPoint = 1.0R
        ed.CTrackMax = 200.0R
        ed.CTrackMin = 0R
        ed.CValue = 3
        ed.CViewStyle = UserControl.EditConfig_.CVType.CRSNumShow
        Return ed
    End Function

    <Fact>
    Public Sub User_change_raises_CValueChange_with_scaled_value()
        Dim ed As UserControl.EditConfig_ = TimerEditor()
        Dim raised As Integer = 0
        AddHandler ed.CValueChange, Sub(s, e) raised += 1
        ed.NumericUpDown1.Value = 2.5D
        Assert.Equal(1, raised)
        ' The shown 2.5 times CNTScale 10 gives the stored 25.
        Assert.Equal(25L, ed.CValue)
    End Sub

    <Fact>
    Public Sub Value_beyond_the_limits_is_held_to_them()
        Dim ed As UserControl.EditConfig_ = TimerEditor()
        ' 500 tenths would be 50.0 s, past CNumMax 20.0, so CValue reads back CTrackMax, 200.
        ed.CValue = 500
        Assert.Equal(200L, ed.CValue)
    End Sub
End Class
