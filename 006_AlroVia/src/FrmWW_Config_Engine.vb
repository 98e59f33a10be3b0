' A settings form that edits four engine values kept in the shared Define.IndataConfig array: a
' type index from ComboBox1 (slot 39) and three editors (slots 41, 40, 1187). Load fills the combo
' list for the language in Define.InitValue(1), copies the stored values onto the controls, then
' sets captions. Closing copies the controls back. Each enabled change reads or writes depending
' on Define.ReadWriteFlag.
Imports CommonPrj.Common_Prj.Common

Public Class FrmWW_Config_Engine
    ''' <summary>
    ''' 读写 标记
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmWW_Config_Engine_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' When ReadWriteFlag is set, the controls are refreshed from the array; otherwise the
        ' current control values are saved into it.
        If Define.ReadWriteFlag Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub
   
    ''' <summary>
    ''' 写入参数
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FrmWW_Config_Engine_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    ''' <summary>
    ''' 读取参数
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FrmWW_Config_Engine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' InitValue(1) of 0 or 2 picks its own type list, and any other value, 1 included, falls
        ' back to EngineType_E.
        If CDbl(Define.InitValue(1)) = 0 Then
            ComboBox1.Items.AddRange(ParaSet.EngineType_C)
        ElseIf CDbl(Define.InitValue(1)) = 2 Then
            ComboBox1.Items.AddRange(ParaSet.EngineType_TW)
        Else
            ComboBox1.Items.AddRange(ParaSet.EngineType_E)
        End If
        SetCombobox_DroplistWidth(ComboBox1)
        ' Items must exist before ReadValue runs, because setting SelectedIndex beyond the item
        ' count throws, and the catch then reports a read error.
        ReadValue()
        Linguister()
    End Sub

    ''' <summary>
    ''' 写入界面
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ReadValue()
        Try
            ' If this line throws, the three editors below keep their previous values.
            ComboBox1.SelectedIndex = Define.IndataConfig(39)
            EditConfig_1.CValue = Define.IndataConfig(41)
            EditConfig_2.CValue = Define.IndataConfig(40)
            EditConfig_3.CValue = Define.IndataConfig(1187)
        Catch ex As Exception
            MsgBox(Me.Text & "   " & Info(ParaSet.info_Text.读取配置数据错误))
        End Try
    End Sub


    Public Sub WriteValue()
        ' SelectedIndex is -1 when nothing is chosen, so the stored type is kept instead of being
        ' overwritten with -1.
        If ComboBox1.SelectedIndex >= 0 Then Define.IndataConfig(39) = ComboBox1.SelectedIndex
        Define.IndataConfig(41) = EditConfig_1.CValue
        Define.IndataConfig(40) = EditConfig_2.CValue
        Define.IndataConfig(1187) = EditConfig_3.CValue
    End Sub

    Private Sub Linguister()
        ' Only 0, 2 and 1 set captions; any other value leaves the designer text.
        If CDbl(Define.InitValue(1)) = 0 Then
            GroupBox1.Text = "发动机类型"
            Label1.Text = "发动机类型"
            EditConfig_1.CName = "发动机额定转速"
            EditConfig_2.CName = "发动机齿数"
            EditConfig_3.CName = "ECU单次调速值"
        ElseIf CDbl(Define.InitValue(1)) = 2 Then
            GroupBox1.Text = "發動機類型"
            Label1.Text = "發動機類型"
            EditConfig_1.CName = "發動機額定轉速"
            EditConfig_2.CName = "發動機齒數"
            EditConfig_3.CName = "ECU單次調速值"
        ElseIf CDbl(Define.InitValue(1)) = 1 Then

            GroupBox1.Text = "Engine type"
            Label1.Text = "Engine type"
            EditConfig_1.CName = "Engine rated speed"
            EditConfig_2.CName = "MPU flywheel teeth"
            EditConfig_3.CName = "ECU Inc. / Dec. steps"

        End If
    End Sub

End Class
