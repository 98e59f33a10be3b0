''' <summary>
''' One configuration register: InitValue is the default, ModValue what was last read from the
''' controller, IndataValue the value being edited.
''' </summary>
Public Class Config
    Public Property Name() As String
    Public Property Address() As UInt16
    Public Property InitValue() As UInt16
    Public Property ModValue() As UInt16
    Public Property IndataValue() As UInt16
End Class
