''' <summary>
''' The controller's front panel (the "Remote control" node). The LCD mirror shows the 88 display
''' bytes that the work cycle reads into LCD_Buffer (WorkMain case 5) as four lines of 22, in the
''' controller's character code: a byte of 250 or more and the byte after it give the position of a
''' character in the font tables read at connect (StrWord, OtherStrWord, LabelStrWord), as
''' Position_Conversion_String_PLC reads them. Each key queues one coil write: ComCmd.RemoteControl
''' holds the coil plus one (WorkMain case 4). The coils follow the family's remote-control order
''' (Fun_05 of the 400 family): start, stop, test, auto, manual, generator and mains breaker.
''' </summary>
Public Class FrmWW_RemoteControl
    Inherits System.Windows.Forms.Form

    Private Shared ReadOnly Key_C() As String = {"开机", "停机", "试机", "自动", "手动", "发电合/分闸", "市电合/分闸"}
    Private Shared ReadOnly Key_TW() As String = {"開機", "停機", "試機", "自動", "手動", "發電合/分閘", "市電合/分閘"}
    Private Shared ReadOnly Key_E() As String = {"Start", "Stop", "Test", "Auto", "Manual", "GCB", "MCB"}

    Friend WithEvents Timer1 As New Timer With {.Interval = 500}
    Friend WithEvents PictureBox1 As New PictureBox With {.Location = New Point(12, 12), .Size = New Size(500, 112)}
    Friend ReadOnly Keys(6) As Button

    Public Sub New()
        ClientSize = New Size(530, 200)
        Controls.Add(PictureBox1)
        For k As Integer = 0 To 6
            Keys(k) = New Button With {.Location = New Point(12 + 72 * k, 140), .Size = New Size(68, 40), .Tag = k}
            AddHandler Keys(k).Click, AddressOf Key_Click
            Controls.Add(Keys(k))
        Next
    End Sub

    Private Sub FrmWW_RemoteControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        For k As Integer = 0 To 6
            Keys(k).Text = CommonPrj.SharedFun.GetLanString(k, Key_C, Key_TW, Key_E)
        Next
        Timer1.Start()
    End Sub

    Private Sub FrmWW_RemoteControl_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Stop()
    End Sub

    Private Sub Key_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ComCmd.RemoteControl = CByte(CType(sender, Button).Tag) + 1
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>Line n (0 to 3) of the controller's display.</summary>
    Public Function LcdLine(ByVal n As Integer) As String
        Dim chars As String = StrWord & OtherStrWord & LabelStrWord
        Dim line As String = ""
        Dim x As Integer = 22 * n
        While x < 22 * n + 22
            Dim b As Integer = LCD_Buffer(x)
            If b >= 250 AndAlso x + 1 < 22 * n + 22 Then
                line &= Mid(chars, (b - 250) * 256 + LCD_Buffer(x + 1) + 1, 1)
                x += 1
            Else
                line &= ChrW(b)
            End If
            x += 1
        End While
        Return line
    End Function

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        e.Graphics.FillRectangle(LcdBackColor, PictureBox1.ClientRectangle)
        Using f As New Font(FontFamily.GenericMonospace, 14)
            For n As Integer = 0 To 3
                e.Graphics.DrawString(LcdLine(n), f, LcdFontColor, 6, 4 + 26 * n)
            Next
        End Using
    End Sub
End Class
