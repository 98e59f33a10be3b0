''' <summary>
''' Form for editing two generator operating-range settings, kept in Define.IndataConfig slots 80
''' and 82, through two EditConfig controls. On load it sets the captions for the chosen language
''' and then reads both values. Re-enabling the form reads or writes depending on
''' Define.ReadWriteFlag, and closing it writes back. Each value-change handler shows the percentage
''' alongside a derived voltage or frequency.
''' </summary>
Public Class FrmWW_Generator_operating_range

#Region "   声明 "

#End Region

#Region "   函数事件 "

    Private Sub FrmWW_Generator_operating_range_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Disabling the form does nothing; slots and controls are synced only when it becomes
        ' enabled again.
        If Not Me.Enabled Then Exit Sub
        If Define.ReadWriteFlag = True Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub

    Private Sub FrmWW_Generator_operating_range_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        WriteValue()
    End Sub

    Private Sub FrmWW_Generator_operating_range_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Linguister()
        Call ReadValue()
    End Sub

    ''' <summary> 读取 设备参数 </summary> 
    Private Sub ReadValue()
        Try
            Me.EditConfig_1.CValue = Define.IndataConfig(80)
            Me.EditConfig_2.CValue = Define.IndataConfig(82)
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary> 保存 设备参数 </summary>
    Private Sub WriteValue()
        Try
            Define.IndataConfig(80) = Me.EditConfig_1.CValue
            Define.IndataConfig(82) = Me.EditConfig_2.CValue
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary> 语言转换</summary>
    Private Sub Linguister()
        '语言转换
        If Define.InitValue(1) = 0 Then
            ' InitValue(1) picks the caption language: 0 is simplified Chinese, 2 traditional
            ' Chinese and 1 English; any other value keeps the designer captions.
            Me.GroupBox1.Text = "发电"
            Me.EditConfig_1.CName = "带载电压"
            Me.EditConfig_2.CName = "带载频率"
        ElseIf Define.InitValue(1) = 2 Then
            Me.GroupBox1.Text = "發電"
            Me.EditConfig_1.CName = "帶載電壓"
            Me.EditConfig_2.CName = "帶載頻率"
        ElseIf Define.InitValue(1) = 1 Then
            Me.GroupBox1.Text = "Generator operating range"
            Me.EditConfig_1.CName = "Loading voltage"
            Me.EditConfig_2.CName = "Loading frequency"
        End If
    End Sub

#Region "   显示数值转换 "

    Private Sub EditConfig_1_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_1.CValueChange
        ' \ binds looser than *, so slot 79 is the 100 % base: 90 % with 230 gives 20700 \ 100 =
        ' 207 V.
        Me.EditConfig_1.CView = Me.EditConfig_1.CValue & " % (" & Me.EditConfig_1.CValue * Define.IndataConfig(79) \ 100 & " V)"
    End Sub

    Private Sub EditConfig_2_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_2.CValueChange
        ' Slot 2 is read in tenths of a hertz: 95 % with 500 gives 475, then 47.5 Hz.
        Me.EditConfig_2.CView = Me.EditConfig_2.CValue & " % (" & Format((Me.EditConfig_2.CValue * Define.IndataConfig(2) \ 100) / 10, "0.0") & " Hz)"
    End Sub

#End Region

#End Region

End Class
