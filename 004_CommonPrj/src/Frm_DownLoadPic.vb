''' <summary>
''' The start-up picture editor: shows Common.PicData, the picture the configuration writes to the
''' controller, in black and white (one row per first index, each byte eight pixels across with the
''' leftmost in the high bit, a set bit dark; where a row would hold more bytes than there are rows,
''' as the 700's 16 × 240, one band of eight rows per first index, one byte per column with the top
''' row in bit 0, as the controllers' glyphs). Open loads a picture file into it, scaled to the
''' size of the display, or at the file's own size where the model has no picture yet; OK keeps
''' it, Cancel keeps the previous picture.
''' </summary>
Public Class Frm_DownLoadPic
    Inherits System.Windows.Forms.Form

    Private PictureBox1 As New PictureBox
    Private WithEvents Button1 As New Button
    Private WithEvents Button2 As New Button
    Private Work(,) As Byte

    Public Sub New()
        Dim Button3 As New Button
        Text = "Start-up picture / 开机画面"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(500, 330)
        PictureBox1.SetBounds(10, 10, 480, 272)
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        PictureBox1.BorderStyle = BorderStyle.FixedSingle
        Button1.Text = "Open..."
        Button1.SetBounds(10, 294, 90, 26)
        Button2.Text = "OK"
        Button2.DialogResult = DialogResult.OK
        Button2.SetBounds(334, 294, 75, 26)
        Button3.Text = "Cancel"
        Button3.DialogResult = DialogResult.Cancel
        Button3.SetBounds(415, 294, 75, 26)
        Controls.AddRange(New Control() {PictureBox1, Button1, Button2, Button3})
        AcceptButton = Button2
        CancelButton = Button3
    End Sub

    Private Sub Frm_DownLoadPic_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Without a picture of the model (PicData not set) Open gives the size.
        Work = Nothing
        If Common.PicData Is Nothing Then Return
        Work = CType(Common.PicData.Clone(), Byte(,))
        ShowPicture()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Using dlg As New OpenFileDialog
            dlg.Filter = "Pictures|*.bmp;*.jpg;*.jpeg;*.png;*.gif|All files|*.*"
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            LoadPicture(dlg.FileName)
        End Using
        ShowPicture()
    End Sub

    ''' <summary>Scales the file to the display and keeps each pixel darker than middle grey as a set bit.</summary>
    Private Sub LoadPicture(ByVal fileName As String)
        Using src As New Bitmap(fileName)
            If Work Is Nothing Then ReDim Work(src.Height - 1, (src.Width + 7) \ 8 - 1)
            Dim h As Integer = Work.GetLength(0), w As Integer = Work.GetLength(1) * 8
            If Bands Then h = Work.GetLength(0) * 8 : w = Work.GetLength(1)
            Using bmp As New Bitmap(src, w, h)
                For y As Integer = 0 To h - 1
                    For x As Integer = 0 To w - 1
                        Dim i As Integer = If(Bands, y \ 8, y), j As Integer = If(Bands, x, x \ 8)
                        Dim bit As Byte = CByte(If(Bands, 1 << (y Mod 8), &H80 >> (x Mod 8)))
                        If bmp.GetPixel(x, y).GetBrightness() < 0.5 Then
                            Work(i, j) = Work(i, j) Or bit
                        Else
                            Work(i, j) = Work(i, j) And Not bit
                        End If
                    Next
                Next
            End Using
        End Using
    End Sub

    Private Function Bands() As Boolean
        Return Work.GetLength(1) > Work.GetLength(0)
    End Function

    Private Sub ShowPicture()
        Dim h As Integer = Work.GetLength(0), w As Integer = Work.GetLength(1) * 8
        If Bands Then h = Work.GetLength(0) * 8 : w = Work.GetLength(1)
        Dim bmp As New Bitmap(w, h)
        For y As Integer = 0 To h - 1
            For x As Integer = 0 To w - 1
                Dim dark As Boolean = If(Bands, (Work(y \ 8, x) And (1 << (y Mod 8))) <> 0, (Work(y, x \ 8) And (&H80 >> (x Mod 8))) <> 0)
                bmp.SetPixel(x, y, If(dark, Color.Black, Color.White))
            Next
        Next
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = bmp
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        ' Into the model's own array (800/700 write theirs), or the picture itself where there was none.
        If Work Is Nothing Then Return
        If Common.PicData Is Nothing Then Common.PicData = Work Else Array.Copy(Work, Common.PicData, Work.Length)
    End Sub
End Class
