' Edits the engine start/stop settings kept in the shared Define.IndataConfig array by copying
' slots into editors, track bars and check boxes, then copying them back. ReadValue fills the
' controls on load, and again whenever the form's Enabled state changes while Define.ReadWriteFlag
' is set. WriteValue stores them back when the form closes, or when Enabled changes while the flag
' is clear. Three check boxes pick the start-success conditions: selectCheck decodes slot 73 into
' them, and each box change runs startIndex to encode them into sucessIndex, which WriteValue puts
' in slot 73. Each track bar is kept in step with a NumericUpDown and a caption label, and
' Linguister sets the captions from Define.InitValue(1).
Imports System.IO.Ports


Public Class FrmWW_Configure_start_stop
    ''' <summary>
    ''' 主体方面判断监测设置
    ''' </summary>

    ''' <summary>
    ''' 发动机控制初始化工作
    ''' </summary>
    ''' <remarks></remarks>
#Region "发动机控制的初始化工作"
    '««««分割线««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««
    '说明：此分割线的内容已完成！请未染指者不要修改。
    '÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ 
    '««««分割线««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««
    Dim sucessIndex As Integer
    ''' <summary>
    ''' 更新窗体数值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_Engine_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' 当窗体的enable改变时候，forms做这些处理
        If Define.ReadWriteFlag Then
            ' Define.ReadWriteFlag picks the direction: set means the array is reloaded into the
            ' controls, clear means the controls are saved into it.
            ReadValue()
        Else
            WriteValue()
        End If

    End Sub
    ''' <summary>
    ''' 发动机控制写入RAM
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_Engine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' At least one start condition must stay checked. Checking CheckBox6 here raises its
        ' CheckedChanged, which runs startIndex and sets sucessIndex to 0 before WriteValue stores
        ' it in slot 73.
        If Me.CheckBox6.Checked = False And Me.CheckBox10.Checked = False And Me.CheckBox9.Checked = False Then
            Me.CheckBox6.Checked = True
        End If
        WriteValue()
    End Sub
    ''' <summary>
    ''' 加载的时候初始化窗体
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_Engine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ReadValue only enables the track bars and value labels, so the load handler also syncs
        ' the NumericUpDowns and side labels to their check boxes.
        ReadValue()
        Label7.Enabled = CheckBox6.Checked
        Label74.Enabled = CheckBox6.Checked
        TrackBar24.Enabled = CheckBox6.Checked
        Label9.Enabled = CheckBox6.Checked
        NumericUpDown5.Enabled = CheckBox6.Checked

        Label8.Enabled = CheckBox9.Checked
        Label75.Enabled = CheckBox9.Checked
        TrackBar25.Enabled = CheckBox9.Checked
        Label10.Enabled = CheckBox9.Checked
        NumericUpDown6.Enabled = CheckBox9.Checked

        Label13.Enabled = CheckBox10.Checked
        Label76.Enabled = CheckBox10.Checked
        TrackBar26.Enabled = CheckBox10.Checked
        Label12.Enabled = CheckBox10.Checked
        NumericUpDown7.Enabled = CheckBox10.Checked
        ' Captions are set last, after the values are loaded.
        Linguister()
    End Sub
    ''' <summary>
    ''' 频率开关控制
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        ' Each condition's controls are usable only while its box is checked, and startIndex
        ' re-encodes the new combination.
        NumericUpDown5.Enabled = CheckBox6.Checked
        Label7.Enabled = CheckBox6.Checked
        Label74.Enabled = CheckBox6.Checked
        TrackBar24.Enabled = CheckBox6.Checked
        Label9.Enabled = CheckBox6.Checked
        startIndex()
    End Sub
    ''' <summary>
    ''' 转速开关控制
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        NumericUpDown6.Enabled = CheckBox9.Checked
        Label8.Enabled = CheckBox9.Checked
        Label75.Enabled = CheckBox9.Checked
        TrackBar25.Enabled = CheckBox9.Checked
        Label10.Enabled = CheckBox9.Checked
        startIndex()
    End Sub
    ''' <summary>
    ''' 油压开关控制
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        NumericUpDown7.Enabled = CheckBox10.Checked
        Label13.Enabled = CheckBox10.Checked
        Label76.Enabled = CheckBox10.Checked
        TrackBar26.Enabled = CheckBox10.Checked
        Label12.Enabled = CheckBox10.Checked
        startIndex()
    End Sub
    ''' <summary>
    ''' 更具各自的开关条件判断起动成功的逻辑关系
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ReadValue()
        ' Any failure in this block, such as a slot value outside a track bar's Minimum..Maximum,
        ' shows one message and skips the remaining assignments.
        Try
            EditConfig_4.CValue = Define.IndataConfig(72)
            ' Setting a track bar raises its ValueChanged handler, which copies the value into the
            ' paired NumericUpDown and relabels it.
            TrackBar24.Value = Define.IndataConfig(74)
            TrackBar25.Value = Define.IndataConfig(75)
            TrackBar26.Value = Define.IndataConfig(76)
            ' selectCheck runs after the track bars are set. Its check box changes fire
            ' CheckedChanged, so the combination from slot 73 also ends up in sucessIndex.
            selectCheck()
            ' The label is rebuilt here because ValueChanged does not fire when the slot value
            ' equals the current track bar value. With slot 2 = 505 and 33 %: 505*33 = 16665,
            ' integer-divided by 100 gives 166, divided by 10 gives 16.6 Hz.
            Label9.Text = CStr(TrackBar24.Value) & " % (" & Format((Define.IndataConfig(2) * TrackBar24.Value \ 100) / 10, "0.0") & " Hz)"
            ' Percentage of the slot 41 value, truncated by integer division: 1500 at 90 % gives
            ' 1500*90\100 = 1350 r/min.
            Label10.Text = CStr(TrackBar25.Value) & " % (" & CStr((Define.IndataConfig(41) * TrackBar25.Value \ 100)) & " r/min)"
            Label12.Text = CStr(TrackBar26.Value) & " kPa"


            ' These lines repeat the enabling that the CheckedChanged handlers already do, so it
            ' holds even when selectCheck changes no box state.
            TrackBar24.Enabled = CheckBox6.Checked
            Label9.Enabled = CheckBox6.Checked
            TrackBar25.Enabled = CheckBox9.Checked
            Label10.Enabled = CheckBox9.Checked
            TrackBar26.Enabled = CheckBox10.Checked
            Label12.Enabled = CheckBox10.Checked



            EditConfig_5.CValue = Define.IndataConfig(26)
            EditConfig_6.CValue = Define.IndataConfig(29)
            EditConfig_7.CValue = Define.IndataConfig(28)
            EditConfig_8.CValue = Define.IndataConfig(30)
            EditConfig_9.CValue = Define.IndataConfig(31)
            EditConfig_10.CValue = Define.IndataConfig(32)
            EditConfig_11.CValue = Define.IndataConfig(33)

            EditConfig_12.CValue = Define.IndataConfig(27)
            EditConfig_13.CValue = Define.IndataConfig(34)
            EditConfig_14.CValue = Define.IndataConfig(35)
            EditConfig_15.CValue = Define.IndataConfig(36)
            EditConfig_16.CValue = Define.IndataConfig(38)

            ' Only a stored 1 checks the box, and any other value clears it. The box's handler
            ' then enables or disables Panel5 to match.
            CheckBox1.Checked = IIf(Define.IndataConfig(2467) = 1, True, False)
            EditConfig_1.CValue = Define.IndataConfig(2468)
            EditConfig_2.CValue = Define.IndataConfig(2469)
            EditConfig_3.CValue = Define.IndataConfig(2470)


        Catch ex As Exception
            MsgBox(Me.Text & "   " & Common.Info(ParaSet.info_Text.读取配置数据错误))
        End Try
    End Sub
    ''' <summary>
    ''' 发动机控制写入RAM
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub WriteValue()
        ' WriteValue has no error handling and is Public, so other code can also flush the form
        ' into the array. It writes the same slots ReadValue reads, plus slot 73.
        Define.IndataConfig(72) = EditConfig_4.CValue
        Define.IndataConfig(74) = TrackBar24.Value
        Define.IndataConfig(75) = TrackBar25.Value
        Define.IndataConfig(76) = TrackBar26.Value
        ' Slot 73 takes the encoded condition set from startIndex rather than being read from the
        ' boxes here.
        Define.IndataConfig(73) = sucessIndex

        Define.IndataConfig(26) = EditConfig_5.CValue
        Define.IndataConfig(29) = EditConfig_6.CValue
        Define.IndataConfig(28) = EditConfig_7.CValue
        Define.IndataConfig(30) = EditConfig_8.CValue
        Define.IndataConfig(31) = EditConfig_9.CValue
        Define.IndataConfig(32) = EditConfig_10.CValue
        Define.IndataConfig(33) = EditConfig_11.CValue
        Define.IndataConfig(27) = EditConfig_12.CValue
        Define.IndataConfig(34) = EditConfig_13.CValue
        Define.IndataConfig(35) = EditConfig_14.CValue
        Define.IndataConfig(36) = EditConfig_15.CValue
        Define.IndataConfig(38) = EditConfig_16.CValue

        ' The check box is stored as 1 or 0, the same encoding ReadValue reads back.
        Define.IndataConfig(2467) = IIf(CheckBox1.Checked, 1, 0)
        Define.IndataConfig(2468) = EditConfig_1.CValue
        Define.IndataConfig(2469) = EditConfig_2.CValue
        Define.IndataConfig(2470) = EditConfig_3.CValue

    End Sub
    ''' <summary>
    ''' 显示选中的值-频率
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TrackBar24_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar24.ValueChanged, TrackBar24.Scroll
        ' Setting NumericUpDown5 fires its ValueChanged, which writes the same value back to
        ' TrackBar24. No event repeats when a value is unchanged, so the two controls do not loop.
        NumericUpDown5.Value = TrackBar24.Value
        Label9.Text = CStr(TrackBar24.Value) & " % (" & Format((Define.IndataConfig(2) * TrackBar24.Value \ 100) / 10, "#####.0") & " Hz)"
    End Sub
    ''' <summary>
    '''  显示选中的值-转速
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TrackBar25_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar25.ValueChanged, TrackBar25.Scroll
        ' Same mirroring as the frequency bar, with the r/min figure from slot 41 as in ReadValue.
        NumericUpDown6.Value = TrackBar25.Value
        Label10.Text = CStr(TrackBar25.Value) & " % (" & CStr((Define.IndataConfig(41) * TrackBar25.Value \ 100)) & " r/min)"
    End Sub
    ''' <summary>
    ''' 显示选中的值-油压
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TrackBar26_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar26.ValueChanged, TrackBar26.Scroll
        ' Pressure is shown directly in kPa with no scaling.
        NumericUpDown7.Value = TrackBar26.Value
        Label12.Text = CStr(TrackBar26.Value) & " kPa"
    End Sub
    ''' <summary>
    ''' 默认触发开关设置
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub selectCheck()
        ' All boxes are cleared first so each Case only has to check its own boxes. A value
        ' outside 0..6 leaves all three unchecked, and startIndex then keeps the previous
        ' sucessIndex.
        CheckBox9.Checked = False
        CheckBox10.Checked = False
        CheckBox6.Checked = False
        ' Codes: 0 frequency, 1 speed, 2 frequency+speed, 3 pressure, 4 pressure+frequency, 5
        ' pressure+speed, 6 all three.
        Select Case Val(Define.IndataConfig(73))
            Case 0
                CheckBox6.Checked = True
            Case 1
                CheckBox9.Checked = True
            Case 2
                CheckBox9.Checked = True
                CheckBox6.Checked = True
            Case 3
                CheckBox10.Checked = True
            Case 4
                CheckBox10.Checked = True
                CheckBox6.Checked = True
            Case 5
                CheckBox10.Checked = True
                CheckBox9.Checked = True
            Case 6
                CheckBox10.Checked = True
                CheckBox9.Checked = True
                CheckBox6.Checked = True
        End Select
    End Sub
    ''' <summary>
    ''' Inverse of selectCheck: each of the seven non-empty combinations of CheckBox6/9/10 matches
    ''' exactly one If. For example, CheckBox6 and CheckBox10 checked with CheckBox9 clear gives 4.
    ''' With no box checked, no branch matches and sucessIndex keeps its old value.
    ''' </summary>
    Private Sub startIndex()
        '频率
        If CheckBox6.Checked = True And CheckBox10.Checked = False And CheckBox9.Checked = False Then
            sucessIndex = 0
        End If
        '转速
        If CheckBox9.Checked = True And CheckBox10.Checked = False And CheckBox6.Checked = False Then
            sucessIndex = 1
        End If
        '油压
        If CheckBox10.Checked = True And CheckBox6.Checked = False And CheckBox9.Checked = False Then
            sucessIndex = 3
        End If
        '频率、转速
        If CheckBox10.Checked = False And CheckBox6.Checked = True And CheckBox9.Checked = True Then
            sucessIndex = 2
        End If
        '频率、油压
        If CheckBox10.Checked = True And CheckBox6.Checked = True And CheckBox9.Checked = False Then
            sucessIndex = 4
        End If
        '转速、油压
        If CheckBox10.Checked = True And CheckBox6.Checked = False And CheckBox9.Checked = True Then
            sucessIndex = 5
        End If
        '频率、转速、油压
        If CheckBox9.Checked = True And CheckBox10.Checked = True And CheckBox6.Checked = True Then
            sucessIndex = 6
        End If
    End Sub

    Private Sub GroupBox11_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox11.MouseLeave
        ' Leaving the condition group with every box cleared re-checks frequency, so the saved
        ' code never depends on an empty selection.
        If Me.CheckBox6.Checked = False And Me.CheckBox10.Checked = False And Me.CheckBox9.Checked = False Then
            Me.CheckBox6.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' One handler serves all three NumericUpDowns and uses the sender's Name to pick which track
    ''' bar to update. The Decimal value is converted to the track bar's Integer implicitly.
    ''' </summary>
    Private Sub MultiNumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown7.ValueChanged, NumericUpDown6.ValueChanged, NumericUpDown5.ValueChanged
        'Note about this function: If you associate same function to lots of controls, then you can detect the control to using sender
        Dim MultiNumericUpDown As NumericUpDown = DirectCast(sender, NumericUpDown)
        Dim ctlName As String = MultiNumericUpDown.Name
        Select Case ctlName
            Case "NumericUpDown5"
                TrackBar24.Value = NumericUpDown5.Value
            Case "NumericUpDown6"
                TrackBar25.Value = NumericUpDown6.Value
            Case "NumericUpDown7"
                TrackBar26.Value = NumericUpDown7.Value
        End Select
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Panel5 is usable only while CheckBox1 is checked.
        Panel5.Enabled = CheckBox1.Checked
    End Sub

    Private Sub Linguister()
        ' Define.InitValue(1) selects the caption language: 0 and 2 give the two Chinese sets, and
        ' 1 gives English. Any other value leaves the designer captions unchanged.
        If Define.InitValue(1) = 0 Then
            GroupBox2.Text = "开/停机设置"
            EditConfig_4.CName = "起动次数"
            GroupBox1.Text = "开机定时器"
            EditConfig_5.CName = "开机延时"
            EditConfig_6.CName = "起动时间"
            EditConfig_7.CName = "预热时间"
            EditConfig_8.CName = "起动间隔时间"
            EditConfig_9.CName = "安全运行时间"
            EditConfig_10.CName = "开机怠速时间"
            EditConfig_11.CName = "高速暖机时间"
            GroupBox3.Text = "停机定时器"
            EditConfig_12.CName = "停机延时"
            EditConfig_13.CName = "高速散热时间"
            EditConfig_14.CName = "停机怠速时间"
            EditConfig_15.CName = "得电停机时间"
            EditConfig_16.CName = "停稳后时间"
            CheckBox1.Text = "燃气发动机定时器"
            EditConfig_1.CName = "燃气加浓时间"
            EditConfig_2.CName = "燃气打开时间"
            EditConfig_3.CName = "点火关闭时间"
            GroupBox11.Text = "起动成功条件"
            CheckBox6.Text = "频率"
            CheckBox9.Text = "转速"
            CheckBox10.Text = "油压"
        ElseIf Define.InitValue(1) = 2 Then
            GroupBox2.Text = "開/停機設置"
            EditConfig_4.CName = "起動次數"
            GroupBox1.Text = "開機定時器"
            EditConfig_5.CName = "開機延時"
            EditConfig_6.CName = "起動時間"
            EditConfig_7.CName = "預熱時間"
            EditConfig_8.CName = "起動間隔時間"
            EditConfig_9.CName = "安全運行時間"
            EditConfig_10.CName = "開機怠速時間"
            EditConfig_11.CName = "高速暖機時間"
            GroupBox3.Text = "停機定時器"
            EditConfig_12.CName = "停機延時"
            EditConfig_13.CName = "高速散熱時間"
            EditConfig_14.CName = "停機怠速時間"
            EditConfig_15.CName = "得電停機時間"
            EditConfig_16.CName = "停穩後時間"
            CheckBox1.Text = "燃氣發動機定時器"
            EditConfig_1.CName = "燃氣加濃時間"
            EditConfig_2.CName = "燃氣打開時間"
            EditConfig_3.CName = "點火關閉時間"
            GroupBox11.Text = "起動成功條件"
            CheckBox6.Text = "頻率"
            CheckBox9.Text = "轉速"
            CheckBox10.Text = "油壓"
        ElseIf Define.InitValue(1) = 1 Then
            GroupBox2.Text = "Configure start/stop"
            EditConfig_4.CName = "Start attempts"
            GroupBox1.Text = "Start timers"
            EditConfig_5.CName = "Start delay"
            EditConfig_6.CName = "Starter time"
            EditConfig_7.CName = "Preglow time"
            EditConfig_8.CName = "Start pause time"
            EditConfig_9.CName = "Engine monitoring delay time"
            EditConfig_10.CName = "Start idle time"
            EditConfig_11.CName = "Warming up time"
            GroupBox3.Text = "Stop timers"
            EditConfig_12.CName = "Stop delay"
            EditConfig_13.CName = "Cool down time"
            EditConfig_14.CName = "Stop idle time"
            EditConfig_15.CName = "Stop solenoid hold"
            EditConfig_16.CName = "Stop time of engine"
            CheckBox1.Text = "Gas engine timers"
            EditConfig_1.CName = "Choke on time"
            EditConfig_2.CName = "Gas on delay"
            EditConfig_3.CName = "Ignition off delay"
            GroupBox11.Text = "Firing speed"
            CheckBox6.Text = "Firing speed Hz"
            CheckBox9.Text = "Firing speed RPM"
            CheckBox10.Text = "Oil pressure"
        End If

    End Sub


    Private Sub FrmWW_Engine_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        ' Whenever the pointer enters the form, focus moves to Panel2.
        Panel2.Focus()
    End Sub

    '««««分割线««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««
    '说明：此分割线的内容已完成！请未染指者不要修改。
    '÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ ÷ 
    '««««分割线««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««

#End Region
End Class
