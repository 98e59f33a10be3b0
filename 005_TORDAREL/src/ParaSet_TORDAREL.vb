Module ParaSet_TORDAREL
    ''' <summary>The three text arrays are indexed by info_Text, in the same order.</summary>
    Public Enum info_Text
        输入站点信息
        读取数据失败
        写入数据失败
        读取配置完成
        设置成功
    End Enum
    Public info_Text_C() As String = {"请输入站点信息", "读取数据失败!", "写入数据失败!", "读取配置完成!", "设置成功"}
    Public info_Text_TW() As String = {"請輸入站點信息", "讀取數據失敗!", "寫入數據失敗!", "讀取配置完成!", "設置成功"}
    Public info_Text_E() As String = {"Please enter the site information", "Failed to read data!", "Failed to write data!", "Configuration read completed!", "set up successfully"}

    ''' <summary>The languages of the SMS alarms; the page offers the Chinese list for traditional Chinese too.</summary>
    Public Notice_Language_C() As String = {"中文", "英文"}
    Public Notice_Language_E() As String = {"Chinese", "English"}
End Module
