' Two small configuration forms each bind one slot of the shared IndataConfig buffer to a single
' control: the engine-type combo box uses slot 39 and the flywheel-teeth edit control uses slot
' 40. On load, each form fills its control from the buffer and sets its captions from the language
' code in InitValue(1). Whenever the form's Enabled state changes, ReadWriteFlag decides whether
' to reload from the buffer or write the control back. Closing always writes back.
Option Explicit On

''=================================================================================================
'' 0. 发动机型号
''================================================================================================
Public Class FrmWW_Engine_type

    ''' <summary>
    ''' This runs on every Enabled change, whether the form is being enabled or disabled, so a
    ''' disable with ReadWriteFlag false also writes the value back.
    ''' </summary>
    Private Sub Frm_Engine_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged
        If ReadWriteFlag Then
            Call ReadValue()
        Else
            Call WriteValue()
        End If
    End Sub

    Private Sub Frm_Engine_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Call WriteValue()
    End Sub

#Region "窗体初始化/默认值/读写配置/语言"

    Private Sub Frm_Engine_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' The list has to be filled before ReadValue sets SelectedIndex, or any stored position
        ' would be out of range. Language code 0 picks simplified Chinese and 2 picks traditional;
        ' any other value falls back to the English list.
        If InitValue(1) = 0 Then    ' 简体
            ComboBox1.Items.AddRange(EngineType_C)
        ElseIf InitValue(1) = 2 Then  ' 繁体
            ComboBox1.Items.AddRange(EngineType_TW)
        Else                        ' 英文
            ComboBox1.Items.AddRange(EngineType_E)
        End If

        SetCombobox_DroplistWidth(Me.ComboBox1)         ' ComboBox1下拉列表宽度自适应

        Call ReadValue()
        Call Linguister()

    End Sub

    Private Sub ReadValue()
        Try
            ' The stored number is used directly as the zero-based list position. A value outside
            ' the list throws, which shows the message and leaves the selection unchanged.
            ComboBox1.SelectedIndex = IndataConfig(39)
        Catch ex As Exception
            MsgBox(Me.Text + "   " + Info(info_Text.读取配置数据错误))
        End Try

    End Sub

    ' 参数配置写入缓冲区
    Public Sub WriteValue()
        ' If nothing is selected, SelectedIndex is -1, and that is the value stored in slot 39.
        IndataConfig(39) = ComboBox1.SelectedIndex
    End Sub

    ' 语言
    Private Sub Linguister()
        ' Unlike the list choice in Load, only codes 0, 1 and 2 are handled here, so any other
        ' code keeps the designer captions.
        If InitValue(1) = 0 Then    '简体
            Me.GroupBox1.Text = "发动机类型"
            Me.Label1.Text = "发动机类型"
        ElseIf InitValue(1) = 2 Then
            Me.GroupBox1.Text = "發動機類型"
            Me.Label1.Text = "發動機類型"
        ElseIf InitValue(1) = 1 Then    '英文
            Me.GroupBox1.Text = "Engine type"
            Me.Label1.Text = "Engine type"
        End If
    End Sub

#End Region

End Class


''=================================================================================================
'' 1. MPU转速齿数
''================================================================================================
Public Class FrmWW_MPU_flywheel_teeth

    Private Sub Frm_Engine_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged
        If ReadWriteFlag Then
            Call ReadValue()
        Else
            Call WriteValue()
        End If
    End Sub

    Private Sub Frm_Engine_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Call WriteValue()

    End Sub

    Private Sub Frm_Engine_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call ReadValue()
        Call Linguister()
    End Sub

#Region "窗体初始化/默认值/读写配置/语言"

    Private Sub ReadValue()
        Try
            ' Slot 40 in the buffer mirrors EditConfig_1.CValue, with conversion done by the
            ' assignment.
            Me.EditConfig_1.CValue = IndataConfig(40)
        Catch ex As Exception
            MsgBox(Me.Text + "   " + Info(info_Text.读取配置数据错误))
        End Try
    End Sub

    ' 参数配置写入缓冲区
    Public Sub WriteValue()
        ' No Try here, unlike ReadValue, so a failing assignment surfaces to the closing or
        ' enabling handler.
        IndataConfig(40) = Me.EditConfig_1.CValue
    End Sub

    ' 语言
    Private Sub Linguister()
        If InitValue(1) = 0 Then    '简体
            Me.GroupBox1.Text = "发动机齿数"
            Me.EditConfig_1.CName = "发动机齿数"
        ElseIf InitValue(1) = 2 Then
            Me.GroupBox1.Text = "發動機齒數"
            Me.EditConfig_1.CName = "發動機齒數"
        ElseIf InitValue(1) = 1 Then    '英文
            Me.GroupBox1.Text = "MPU flywheel teeth"
            Me.EditConfig_1.CName = "MPU flywheel teeth"
        End If
    End Sub

#End Region

End Class
