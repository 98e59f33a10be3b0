Imports CommonPrj.Common

''' <summary>
''' The lamps of the two extension LED boards: LED n of board 1 shows bit n Mod 8 of
''' RealTimeByte1(4 + n \ 8) (board 2: bytes 6 and 7), labelled with the function the controller
''' holds for it (ModValue of BigConfig_4000/4100 entry 4 + 4n).
''' </summary>
Public Class FrmWW_EXPLED_Monitor
    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the flag this form sets on load.
        ComCmd.ReadMonitorData = False
        Timer1.Enabled = False
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GroupBox1.Text = GetLanString("扩展灯板1", "擴展燈板1", "Ext. discrete LEDs 1")
        GroupBox2.Text = GetLanString("扩展灯板2", "擴展燈板2", "Ext. discrete LEDs 2")
        For n As Integer = 0 To 31
            LedLabel(n).Text = Format(n Mod 16 + 1, "00")
        Next
        Timer1.Enabled = True
        ComCmd.ReadMonitorData = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' While the link fails the boards are greyed out and keep their last state.
        GroupBox1.Enabled = Not ComData_Err
        GroupBox2.Enabled = Not ComData_Err
        If ComData_Err Then Exit Sub
        For n As Integer = 0 To 31
            Dim block As BigConfig = If(n < 16, BigConfig_4000, BigConfig_4100)
            Dim k As Integer = n Mod 16
            ' The table texts start with their two-digit code and a blank, which the label replaces
            ' with the LED number.
            If ContrConfigName = "easYgen-1400" Then
                LedLabel(n).Text = Format(k + 1, "00") & " " & GetLanString(block.ConfigList(4 + 4 * k).ModValue, Output_20_C, Output_20_TW, Output_20_E).Substring(3)
            Else
                LedLabel(n).Text = Format(k + 1, "00") & " " & GetLanString(block.ConfigList(4 + 4 * k).ModValue, Output_10_C, Output_10_TW, Output_10_E).Substring(3)
            End If
            SetOutputPic(RealTimeByte1(4 + n \ 8), CByte(n Mod 8), LedPicture(n))
        Next
    End Sub
End Class
