''' <summary>
''' The images missing from the first commit are blank placeholders; an image that shows a state
''' (an LED on or off, a switch closed or open) is a plain fill of its own colour instead, so that
''' each state looks different. The same state keeps the same colour in every part.
''' </summary>
Public Module Placeholder
    Public Function PlainImage(ByVal fill As Color) As Bitmap
        Dim b As New Bitmap(16, 16)
        Using g As Graphics = Graphics.FromImage(b)
            g.Clear(fill)
        End Using
        Return b
    End Function
End Module
