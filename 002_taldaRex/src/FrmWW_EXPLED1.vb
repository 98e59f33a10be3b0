''' <summary>The first extension LED board (BigConfig_4000); FrmWW_EXPLED2 shows the second.</summary>
Public Class FrmWW_EXPLED1
    ''' <summary>
    ''' Every read and write goes through this property, so a subclass that overrides it points the
    ''' whole form, including the board number in Linguister, at another block.
    ''' </summary>
    Protected Overridable ReadOnly Property Block As BigConfig
        Get
            Return BigConfig_4000
        End Get
    End Property

    Private Sub Frm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' On re-enable ReadValueFlag picks the direction: reload from the tables or store into them.
        If Me.Enabled Then
            If ReadValueFlag Then ReadValue() Else WriteValue()
        End If
    End Sub

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ComboBox1 and the four per-LED lists must be filled before ReadValue, because a stored
        ' index beyond a list's item count makes the SelectedIndex assignment throw.
        AddComboItem(ComboBox1, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E)
        ' The LedType, LedSet, LedColor and LedFlash arrays are indexed 0 to 15, with one control
        ' of each per LED.
        For n As Integer = 0 To 15
            AddComboItem(LedType(n), OutputAv_C, OutputAv_TW, OutputAv_E)
            ' The LED function codes are those of the discrete outputs.
            If ContrConfigName = "easYgen-1600" Then
                AddComboItem(LedSet(n), Output_20_C, Output_20_TW, Output_20_E)
            Else
                AddComboItem(LedSet(n), Output_10_C, Output_10_TW, Output_10_E)
            End If
            AddComboItem(LedColor(n), LedColor_C, LedColor_TW, LedColor_E)
            AddComboItem(LedFlash(n), LedFlash_C, LedFlash_TW, LedFlash_E)
        Next
        Linguister()
        ReadValue()
    End Sub

    ''' <summary>Entries 0 to 2 are the board's settings; LED n (from 0) takes the four at 3 + 4n.</summary>
    Private Sub ReadValue()
        Try
            ' A checkbox shows ticked only for a stored 1; any other value shows unticked and is
            ' written back as 0.
            CheckBox1.Checked = Block.ConfigList(0).IndataValue = 1
            ComboBox1.SelectedIndex = Block.ConfigList(1).IndataValue
            CheckBox2.Checked = Block.ConfigList(2).IndataValue = 1
            For n As Integer = 0 To 15
                ' For the last LED, n = 15, the four entries are 63 to 66, so the block must hold
                ' at least 67 entries or the loop throws partway and leaves the rest unread.
                LedType(n).SelectedIndex = Block.ConfigList(3 + 4 * n).IndataValue
                LedSet(n).SelectedIndex = Block.ConfigList(4 + 4 * n).IndataValue
                LedColor(n).SelectedIndex = Block.ConfigList(5 + 4 * n).IndataValue
                LedFlash(n).SelectedIndex = Block.ConfigList(6 + 4 * n).IndataValue
            Next
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            Block.ConfigList(0).IndataValue = IIf(CheckBox1.Checked, 1, 0)
            ' A -1 SelectedIndex makes CUShort throw, which ends the write at that entry with the
            ' message; entries already written keep their new values.
            Block.ConfigList(1).IndataValue = CUShort(ComboBox1.SelectedIndex)
            Block.ConfigList(2).IndataValue = IIf(CheckBox2.Checked, 1, 0)
            For n As Integer = 0 To 15
                Block.ConfigList(3 + 4 * n).IndataValue = CUShort(LedType(n).SelectedIndex)
                Block.ConfigList(4 + 4 * n).IndataValue = CUShort(LedSet(n).SelectedIndex)
                Block.ConfigList(5 + 4 * n).IndataValue = CUShort(LedColor(n).SelectedIndex)
                Block.ConfigList(6 + 4 * n).IndataValue = CUShort(LedFlash(n).SelectedIndex)
            Next
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Public Sub Linguister()
        ' Is compares references, so only the BigConfig_4000 instance gives 1 and any other block
        ' gives 2.
        Dim board As Integer = If(Block Is BigConfig_4000, 1, 2)
        GroupBox1.Text = GetLanString("扩展灯输出" & board & "设置", "擴展燈輸出" & board & "設置", "Configure ext. " & board & " discrete LEDs")
        CheckBox1.Text = GetLanString("模块使能", "模塊使能", "Ext. LED enable")
        Label1.Text = GetLanString("通信失败报警动作", "通信失敗報警動作", "Communication failure action")
        CheckBox2.Text = GetLanString("静音按键发送使能", "靜音按鍵發送使能", "Mute button TX enable")
        GroupBox2.Text = "LED"
        For n As Integer = 0 To 15
            ' Labels count from 1, so LedLabel(0) reads LED1 and LedLabel(15) reads LED16.
            LedLabel(n).Text = "LED" & (n + 1)
        Next
    End Sub
End Class
