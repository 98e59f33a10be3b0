''' <summary>
''' Defines the message codes shown to the user and the same nine messages in three tables:
''' simplified Chinese, traditional Chinese and English. Info picks a table by Language and indexes
''' it with the info_Text value. The enum and all three arrays must therefore keep the same order
''' and count. A new message is appended to the enum and to every table at the same position; a
''' table that is too short throws an index error only when that message is requested.
''' </summary>
Public Module ParaSet_easYlite_200
    '------------------信息描述----------------------------------
    Public Enum info_Text
        密码错误_请重新输入密码
        恢复默认设置成功
        重启成功
        校准成功
        参数设置前必须停机_是否停机
        设置成功
        读取数据失败
        写入数据失败
        读取配置完成
    End Enum
    Public info_Text_C() As String = {"密码和上次不一致，请重新输入密码！", _
                                     "恢复默认设置成功!", _
                                     "重启成功!", _
                                     "校准成功!", _
                                     "参数设置需要修改设备的工作状态，需要停机，是否停机？", _
                                     "设置成功", _
                                     "读取数据失败!", _
                                     "写入数据失败!", _
                                     "读取配置完成!"}
    Public info_Text_TW() As String = {"密碼和上次不一致,請重新輸入密碼！", _
                                      "恢復默認設置成功!", _
                                      "重新啟動成功!", _
                                     "校準成功!", _
                                     "參數設置需要修改設備的工作狀態，需要停機，是否停機？", _
                                     "設置成功", _
                                     "讀取數據失敗!", _
                                     "寫入數據失敗!", _
                                     "讀取配置完成!"}
    Public info_Text_E() As String = {"The password is different from the last time, Please re-enter the password!", _
                                     "Restore the default settings successful!", _
                                     "Reboot successfully!", _
                                     "Calibrate successfully!", _
                                     "Parameter setting needs to modify the state of the device, need to stop, stop?", _
                                     "set up successfully", _
                                     "Failed to read data!", _
                                     "Failed to write data!", _
                                     "Configuration read completed!"}

End Module
