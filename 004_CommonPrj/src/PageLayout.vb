''' <summary>
''' Builds the controls of the parameter pages whose designers carry no .resx: each control goes
''' under the last one in its container, so a designer only says what a page holds.
''' </summary>
Public Module PageLayout
    Private Function NextTop(ByVal host As Control) As Integer
        Dim y As Integer = If(TypeOf host Is GroupBox, 20, 8)
        For Each c As Control In host.Controls
            y = Math.Max(y, c.Bottom + 4)
        Next
        Return y
    End Function

    ''' <summary>Adds c to host; a group grows to hold it.</summary>
    Private Sub Place(ByVal host As Control, ByVal c As Control)
        host.Controls.Add(c)
        If TypeOf host Is GroupBox Then host.Height = Math.Max(host.Height, c.Bottom + 8)
    End Sub

    ''' <summary>A blue-titled group under the last control of host, growing with what it holds.</summary>
    Public Function NewGroup(ByVal host As Control) As GroupBox
        Dim g As New GroupBox
        g.ForeColor = Color.Blue
        g.SetBounds(8, NextTop(host), 620, 24)
        Place(host, g)
        Return g
    End Function

    ''' <summary>
    ''' An editor for one register: min and max in shown units, scale register steps per shown unit
    ''' (10 shows 25 as 2.5 with one decimal).
    ''' </summary>
    Public Function NewEdit(ByVal host As Control, ByVal unit As String, ByVal min As Double, ByVal max As Double, Optional ByVal scale As Long = 1) As UserControl.EditConfig_
        Dim ed As New UserControl.EditConfig_
        Dim point As Integer = CInt(Math.Round(Math.Log10(scale)))
        ed.ForeColor = Color.Black
        ed.Location = New Point(10, NextTop(host))
        ed.CNTScale = scale
        ed.CNumPoint = point
        ed.CNumIncrement = 1 / scale
        ed.CNumMin = min
        ed.CNumMax = max
        ed.CTrackMin = min * scale
        ed.CTrackMax = max * scale
        ed.CUnit = unit
        ed.CRange = "(" & Format(min, "0." & New String("0"c, point)).TrimEnd("."c) & "-" & Format(max, "0." & New String("0"c, point)).TrimEnd("."c) & ") " & unit
        ed.CViewStyle = UserControl.EditConfig_.CVType.CV_Num
        Place(host, ed)
        Return ed
    End Function

    ''' <summary>A drop-down list with its caption label in front of it.</summary>
    Public Function NewCombo(ByVal host As Control, ByVal caption As Label) As ComboBox
        Dim cb As New ComboBox
        Dim y As Integer = NextTop(host)
        caption.ForeColor = Color.Black
        caption.SetBounds(10, y + 3, 145, 20)
        cb.DropDownStyle = ComboBoxStyle.DropDownList
        cb.SetBounds(160, y, 260, 22)
        Place(host, caption)
        Place(host, cb)
        Return cb
    End Function

    Public Function NewCheck(ByVal host As Control) As CheckBox
        Dim ck As New CheckBox
        ck.ForeColor = Color.Black
        ck.SetBounds(10, NextTop(host), 420, 22)
        Place(host, ck)
        Return ck
    End Function

    ''' <summary>A line of text (a monitor reading or a hint).</summary>
    Public Function NewLabel(ByVal host As Control) As Label
        Dim lb As New Label
        lb.ForeColor = Color.Black
        lb.SetBounds(10, NextTop(host), 590, 20)
        Place(host, lb)
        Return lb
    End Function

    Public Function NewButton(ByVal host As Control) As Button
        Dim bt As New Button
        bt.ForeColor = Color.Black
        bt.SetBounds(10, NextTop(host), 160, 26)
        Place(host, bt)
        Return bt
    End Function
End Module
