' Shows a live view of thirty-two outputs in two groups of sixteen, one group named from
' BigConfig_4000 and the other from BigConfig_4100. Loading the form first copies every label's
' design-time text into two arrays, then starts Timer1 and sets ComCmd.ReadMonitorData, and
' closing clears both again. On each tick the form either refreshes every label and picture from
' RealTimeByte1 bytes 4 to 7, or, while ComData_Err is set, disables the four panels and puts back
' the saved texts and the default picture. The two arrays are the only state the refresh and reset
' paths share.
Imports CommonPrj.SharedFun
Imports CommonPrj.Common

Public Class FrmWW_EXPLED_Monitor

    ''' <summary>
    ''' Design-time texts of the sixteen first-group labels, filled once by GetLoadName; slot i
    ''' belongs to output i+1, in the same order InitOutputs writes them back.
    ''' </summary>
    Dim tempStr1(0 To 15) As String
    ''' <summary>
    ''' The same for the second-group labels, Label00 through Label29.
    ''' </summary>
    Dim tempStr2(0 To 15) As String

    Private Sub FrmWW_EXPLED_Monitor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Undoes both settings made in Load, and with the timer off no further tick runs for this
        ' form.
        ComCmd.ReadMonitorData = False
        Timer1.Enabled = False
    End Sub

    Private Sub FrmWW_EXPLED_Monitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Must run before the first tick, because SetOutputs overwrites the labels and these saved
        ' copies are what InitOutputs restores after an error.
        GetLoadName()

        Timer1.Enabled = True
        ComCmd.ReadMonitorData = True

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' While the error flag stays set, every tick resets the view again; the panels are enabled
        ' only on the next tick without an error.
        If ComData_Err Then
            InitOutputs()
            Exit Sub
        End If

        Panel2.Enabled = True
        Panel4.Enabled = True
        Panel3.Enabled = True
        Panel5.Enabled = True

        ' Each output takes its name from every fourth ConfigList entry and its state from one
        ' bit: output n uses ConfigList(4*n), so output 5 reads ConfigList(20); outputs 1 to 8 use
        ' bits 0 to 7 of RealTimeByte1(4), outputs 9 to 16 those of byte 5.
        SetOutputs(1, Label8, BigConfig_4000.ConfigList(4).ModValue, PictureBox8, RealTimeByte1(4), 0)
        SetOutputs(2, Label7, BigConfig_4000.ConfigList(8).ModValue, PictureBox7, RealTimeByte1(4), 1)
        SetOutputs(3, Label6, BigConfig_4000.ConfigList(12).ModValue, PictureBox6, RealTimeByte1(4), 2)
        SetOutputs(4, Label5, BigConfig_4000.ConfigList(16).ModValue, PictureBox5, RealTimeByte1(4), 3)
        SetOutputs(5, Label4, BigConfig_4000.ConfigList(20).ModValue, PictureBox4, RealTimeByte1(4), 4)
        SetOutputs(6, Label3, BigConfig_4000.ConfigList(24).ModValue, PictureBox3, RealTimeByte1(4), 5)
        SetOutputs(7, Label2, BigConfig_4000.ConfigList(28).ModValue, PictureBox2, RealTimeByte1(4), 6)
        SetOutputs(8, Label1, BigConfig_4000.ConfigList(32).ModValue, PictureBox1, RealTimeByte1(4), 7)

        SetOutputs(9, Label31, BigConfig_4000.ConfigList(36).ModValue, PictureBox9, RealTimeByte1(5), 0)
        SetOutputs(10, Label9, BigConfig_4000.ConfigList(40).ModValue, PictureBox10, RealTimeByte1(5), 1)
        SetOutputs(11, Label12, BigConfig_4000.ConfigList(44).ModValue, PictureBox12, RealTimeByte1(5), 2)
        SetOutputs(12, Label14, BigConfig_4000.ConfigList(48).ModValue, PictureBox15, RealTimeByte1(5), 3)
        SetOutputs(13, Label13, BigConfig_4000.ConfigList(52).ModValue, PictureBox32, RealTimeByte1(5), 4)
        SetOutputs(14, Label11, BigConfig_4000.ConfigList(56).ModValue, PictureBox14, RealTimeByte1(5), 5)
        SetOutputs(15, Label10, BigConfig_4000.ConfigList(60).ModValue, PictureBox13, RealTimeByte1(5), 6)
        SetOutputs(16, Label30, BigConfig_4000.ConfigList(64).ModValue, PictureBox11, RealTimeByte1(5), 7)

        ' The second group repeats the same numbering against BigConfig_4100, with its states in
        ' RealTimeByte1 bytes 6 and 7.
        SetOutputs(1, Label00, BigConfig_4100.ConfigList(4).ModValue, PictureBox16, RealTimeByte1(6), 0)
        SetOutputs(2, Label15, BigConfig_4100.ConfigList(8).ModValue, PictureBox17, RealTimeByte1(6), 1)
        SetOutputs(3, Label16, BigConfig_4100.ConfigList(12).ModValue, PictureBox18, RealTimeByte1(6), 2)
        SetOutputs(4, Label17, BigConfig_4100.ConfigList(16).ModValue, PictureBox19, RealTimeByte1(6), 3)
        SetOutputs(5, Label18, BigConfig_4100.ConfigList(20).ModValue, PictureBox20, RealTimeByte1(6), 4)
        SetOutputs(6, Label19, BigConfig_4100.ConfigList(24).ModValue, PictureBox21, RealTimeByte1(6), 5)
        SetOutputs(7, Label20, BigConfig_4100.ConfigList(28).ModValue, PictureBox22, RealTimeByte1(6), 6)
        SetOutputs(8, Label21, BigConfig_4100.ConfigList(32).ModValue, PictureBox23, RealTimeByte1(6), 7)

        SetOutputs(9, Label22, BigConfig_4100.ConfigList(36).ModValue, PictureBox24, RealTimeByte1(7), 0)
        SetOutputs(10, Label23, BigConfig_4100.ConfigList(40).ModValue, PictureBox25, RealTimeByte1(7), 1)
        SetOutputs(11, Label24, BigConfig_4100.ConfigList(44).ModValue, PictureBox26, RealTimeByte1(7), 2)
        SetOutputs(12, Label25, BigConfig_4100.ConfigList(48).ModValue, PictureBox27, RealTimeByte1(7), 3)
        SetOutputs(13, Label26, BigConfig_4100.ConfigList(52).ModValue, PictureBox28, RealTimeByte1(7), 4)
        SetOutputs(14, Label27, BigConfig_4100.ConfigList(56).ModValue, PictureBox29, RealTimeByte1(7), 5)
        SetOutputs(15, Label28, BigConfig_4100.ConfigList(60).ModValue, PictureBox30, RealTimeByte1(7), 6)
        SetOutputs(16, Label29, BigConfig_4100.ConfigList(64).ModValue, PictureBox31, RealTimeByte1(7), 7)

    End Sub

    ''' <summary>
    ''' The caption becomes the two-digit number, a space and the language-dependent name from its
    ''' fourth character on; for index 3 it starts "03 ". The looked-up name needs at least three
    ''' characters, or Substring throws.
    ''' </summary>
    Private Sub SetOutputs(ByVal index As Integer, ByRef lbl As Label, ByVal ModValue As UInt16,
                             ByRef pic As PictureBox, ByVal bit As Byte, ByVal bit1 As UInt16)

        ' The controller name picks the name tables: the Output_10 set for this one value, the
        ' Output_20 set for every other.
        If ContrConfigName = "easYgen-600" Then
            lbl.Text = Format(index, "00") & " " & GetLanString(ModValue, Output_10_C, Output_10_TW, Output_10_E).Substring(3)
        Else
            lbl.Text = Format(index, "00") & " " & GetLanString(ModValue, Output_20_C, Output_20_TW, Output_20_E).Substring(3)
        End If
        ' bit carries the whole status byte and bit1 the position 0 to 7 inside it; SetOutputPic
        ' receives both to set this output's picture.
        SetOutputPic(bit, CByte(bit1), pic)
    End Sub

    ''' <summary>
    ''' Copies label texts in the same order InitOutputs writes them back, so when labels are added
    ''' or moved their slot must match in both methods.
    ''' </summary>
    Private Sub GetLoadName()
        tempStr1(0) = Label8.Text
        tempStr1(1) = Label7.Text
        tempStr1(2) = Label6.Text
        tempStr1(3) = Label5.Text
        tempStr1(4) = Label4.Text
        tempStr1(5) = Label3.Text
        tempStr1(6) = Label2.Text
        tempStr1(7) = Label1.Text
        tempStr1(8) = Label31.Text
        tempStr1(9) = Label9.Text
        tempStr1(10) = Label12.Text
        tempStr1(11) = Label14.Text
        tempStr1(12) = Label13.Text
        tempStr1(13) = Label11.Text
        tempStr1(14) = Label10.Text
        tempStr1(15) = Label30.Text

        tempStr2(0) = Label00.Text
        tempStr2(1) = Label15.Text
        tempStr2(2) = Label16.Text
        tempStr2(3) = Label17.Text
        tempStr2(4) = Label18.Text
        tempStr2(5) = Label19.Text
        tempStr2(6) = Label20.Text
        tempStr2(7) = Label21.Text
        tempStr2(8) = Label22.Text
        tempStr2(9) = Label23.Text
        tempStr2(10) = Label24.Text
        tempStr2(11) = Label25.Text
        tempStr2(12) = Label26.Text
        tempStr2(13) = Label27.Text
        tempStr2(14) = Label28.Text
        tempStr2(15) = Label29.Text
    End Sub

    ''' <summary>
    ''' Returns the screen to its disconnected look: panels disabled and captions back to the texts
    ''' saved by GetLoadName.
    ''' </summary>
    Private Sub InitOutputs()
        Panel2.Enabled = False
        Panel4.Enabled = False
        Label8.Text = tempStr1(0)
        Label7.Text = tempStr1(1)
        Label6.Text = tempStr1(2)
        Label5.Text = tempStr1(3)
        Label4.Text = tempStr1(4)
        Label3.Text = tempStr1(5)
        Label2.Text = tempStr1(6)
        Label1.Text = tempStr1(7)
        Label31.Text = tempStr1(8)
        Label9.Text = tempStr1(9)
        Label12.Text = tempStr1(10)
        Label14.Text = tempStr1(11)
        Label13.Text = tempStr1(12)
        Label11.Text = tempStr1(13)
        Label10.Text = tempStr1(14)
        Label30.Text = tempStr1(15)

        Panel3.Enabled = False
        Panel5.Enabled = False
        Label00.Text = tempStr2(0)
        Label15.Text = tempStr2(1)
        Label16.Text = tempStr2(2)
        Label17.Text = tempStr2(3)
        Label18.Text = tempStr2(4)
        Label19.Text = tempStr2(5)
        Label20.Text = tempStr2(6)
        Label21.Text = tempStr2(7)
        Label22.Text = tempStr2(8)
        Label23.Text = tempStr2(9)
        Label24.Text = tempStr2(10)
        Label25.Text = tempStr2(11)
        Label26.Text = tempStr2(12)
        Label27.Text = tempStr2(13)
        Label28.Text = tempStr2(14)
        Label29.Text = tempStr2(15)

        ' Pictures on both boards are set back to Green_Ulight.
        For Each board As Panel In {Panel2, Panel4, Panel3, Panel5}
            For Each ctr As Object In board.Controls
                ' The exact-type comparison skips subclasses of PictureBox or Button, and any
                ' other controls on the panels are left alone. Buttons hidden here are not made
                ' visible again by any code in this form.
                If ctr.GetType Is GetType(PictureBox) Then
                    CType(ctr, PictureBox).Image = My.Resources.Green_Ulight
                ElseIf ctr.GetType Is GetType(Button) Then
                    CType(ctr, Button).Visible = False
                End If
            Next
        Next
    End Sub

End Class
