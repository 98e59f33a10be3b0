''' <summary>
''' A block of consecutive configuration registers. Each part fills the hooks with its own link
''' (ReadRegisters, WriteRegister), its message text and the registers it never writes.
''' </summary>
Public MustInherit Class BigConfigBase
    ''' <summary>
    ''' Address of the block's first register; entry i sits at Addr + i.
    ''' </summary>
    Public Property Addr() As UInt32
    Public Property Name() As String
    Public Property IfRWValue() As Boolean
    ''' <summary>
    ''' Each Config holds three values: InitValue is the default, IndataValue is the value shown and
    ''' edited, and ModValue is what was last read from the controller.
    ''' </summary>
    Public Property ConfigList() As List(Of Config)

    ''' <summary>FC03 read of count registers from addr; Nothing when it failed.</summary>
    Protected MustOverride Function ReadRegisters(ByVal addr As UInt32, ByVal count As Integer) As UInt16()
    ''' <summary>FC06 write of one register.</summary>
    Protected MustOverride Function WriteRegister(ByVal addr As UInt16, ByVal value As UInt16) As Boolean
    Protected MustOverride ReadOnly Property WriteFailedText As String
    Protected Overridable Function SkipWrite(ByVal index As Integer) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' InitValue needs at least ConfigNum entries. For example, Addr 1000 and ConfigNum 84 give
    ''' addresses 1000 to 1083.
    ''' </summary>
    Public Sub New(ByVal InitValue() As UInt16, ByVal BigConfigAddr As UInt32, ByVal ConfigNum As Int16, ByVal _Name As String)
        ConfigList = New List(Of Config)
        Addr = BigConfigAddr
        Name = _Name
        Dim tempConfig As Config
        For i As Integer = 0 To ConfigNum - 1
            tempConfig = New Config
            tempConfig.InitValue = InitValue(i)
            tempConfig.IndataValue = InitValue(i)

            tempConfig.ModValue = InitValue(i)
            tempConfig.Address = Addr + i
            ConfigList.Add(tempConfig)
        Next
    End Sub

    Public Function ReadConfig() As Boolean
        If ConfigList Is Nothing Then Return False
        ' The whole block is fetched in one read, and both values are overwritten, so any unsaved
        ' edits in IndataValue are lost.
        Dim InData() As UInt16 = ReadRegisters(Addr, ConfigList.Count)
        If InData IsNot Nothing Then

            For i As Integer = 0 To ConfigList.Count - 1
                ConfigList(i).IndataValue = InData(i)
                ConfigList(i).ModValue = InData(i)
            Next
            Return True
        Else
            Return False
        End If
    End Function

    Public Function ReadModValue() As Boolean
        If ConfigList Is Nothing Then Return False
        ' Only ModValue is refreshed, so the edits survive and WriteConfig then writes just the
        ' registers that differ from the controller.
        Dim InData() As UInt16 = ReadRegisters(Addr, ConfigList.Count)
        If InData IsNot Nothing Then

            For i As Integer = 0 To ConfigList.Count - 1
                ConfigList(i).ModValue = InData(i)
            Next

            Return True
        Else
            Return False
        End If
    End Function


    Public Function WriteConfig(ByVal BarValue As Byte, ByVal AvgBar As Byte) As Boolean

        Dim tmpBar As Double
        ' Progress per entry. With AvgBar 90 over 84 entries it is about 1.07, so BarValue 10 ends
        ' near 99.
        tmpBar = (AvgBar / (ConfigList.Count))
        For i As Int16 = 0 To ConfigList.Count - 1

            If ConfigList(i).IndataValue <> ConfigList(i).ModValue Then
                ' A changed register is written with IndataValue, the edited value; ModValue holds
                ' what was last read from the controller.
                If SkipWrite(i) Then Continue For
                ' Once CancelFlag is set, the remaining changes are left unwritten, while
                ' registers written earlier keep their new values.
                If Not Common.CancelFlag Then
                    If Not WriteRegister(ConfigList(i).Address, ConfigList(i).IndataValue) Then
                        Dim tempMsgBoxRet = MsgBox(WriteFailedText, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation)
                        If tempMsgBoxRet = MsgBoxResult.Retry Then
                            ' Next adds one back, so the same register is tried again.
                            i -= 1
                        Else
                            Return False
                        End If


                    End If
                Else
                    Return False
                End If
            End If
            Common.ProgressBar.Value = BarValue + Math.Round(i * tmpBar)
        Next
        Return True

    End Function

    ''' <summary>
    ''' ModValue is untouched, so the next WriteConfig writes each default that differs from the
    ''' controller.
    ''' </summary>
    Public Sub InitValue()
        For Each tempConfig In ConfigList
            tempConfig.IndataValue = tempConfig.InitValue
        Next
    End Sub

End Class
