''' <summary>
''' Base of the controller models easYgenX700 and easYgenX800. A plain Controller stands for a model
''' not yet chosen: it keeps the name it is given, and its label tables are Nothing.
''' </summary>
Public Class Controller
    Public Overridable Property ConName As String

    Public Overridable ReadOnly Property Input_C As String()
    Public Overridable ReadOnly Property Input_TW As String()
    Public Overridable ReadOnly Property Input_E As String()
    Public Overridable ReadOnly Property Output_C As String()
    Public Overridable ReadOnly Property Output_TW As String()
    Public Overridable ReadOnly Property Output_E As String()
    Public Overridable ReadOnly Property ATSState_C As String()
    Public Overridable ReadOnly Property ATSState_TW As String()
    Public Overridable ReadOnly Property ATSState_E As String()
    Public Overridable ReadOnly Property Pressure_C As String()
    Public Overridable ReadOnly Property Pressure_TW As String()
    Public Overridable ReadOnly Property Pressure_E As String()
    Public Overridable ReadOnly Property Temperature_C As String()
    Public Overridable ReadOnly Property Temperature_TW As String()
    Public Overridable ReadOnly Property Temperature_E As String()
    Public Overridable ReadOnly Property PLCAlarmStr_C As String()
    Public Overridable ReadOnly Property PLCAlarmStr_TW As String()
    Public Overridable ReadOnly Property PLCAlarmStr_E As String()

    ''' <summary>
    ''' The 24×24 glyph of one character as 144 hex digits, drawn with the system font. The layout is
    ''' that of the 12×12 glyphs GetZiku sends: bands of eight rows from the top, each band one byte
    ''' per column from the left, with the top row of the band in bit 0.
    ''' </summary>
    Public Shared Function GetZiku24_24(ByVal StrUcode As UShort) As String
        Dim Glyph As New System.Text.StringBuilder
        Using Bmp As New Bitmap(24, 24), G As Graphics = Graphics.FromImage(Bmp), F As New Font(FontFamily.GenericSansSerif, 18, GraphicsUnit.Pixel)
            G.Clear(Color.White)
            G.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
            G.DrawString(ChrW(StrUcode), F, Brushes.Black, 0, 0)
            For Band As Integer = 0 To 2
                For X As Integer = 0 To 23
                    Dim Column As Integer = 0
                    For Y As Integer = 0 To 7
                        If Bmp.GetPixel(X, Band * 8 + Y).GetBrightness() < 0.5 Then Column = Column Or (1 << Y)
                    Next
                    Glyph.Append(Column.ToString("X2"))
                Next
            Next
        End Using
        Return Glyph.ToString()
    End Function
End Class
