Imports AlroVia

Public Class AlroViaModuleTests
    <Fact>
    Public Sub Info_gives_the_message_of_the_current_language()
        ' InitValue(1) chooses the language Info answers in: "2" gives the first text, "1" the
        ' English one.
        Define.InitValue(1) = "2"
        Assert.Equal("讀配置", Common.Info(ParaSet.info_Text.读配置))
        Define.InitValue(1) = "1"
        Assert.Equal("Read configuration", Common.Info(ParaSet.info_Text.读配置))
    End Sub

    <Fact>
    Public Sub Names_built_for_Enum_Parse_resolve_to_their_offsets()
        Define.InitValue(0) = "easYgen-1800"
        Define.InitValue(1) = "1"
        ReDim Define.RealTimeData(265)
        Initial_Value.AlarmName()
        Assert.Equal("Exp DI input 1", Define.GetActionName(160 + 4))
        Initial_Value.Fun_Name_init()
        ' 504 + 179 = 683 must resolve through the names Fun_Name_init builds.
        Assert.Equal("Input12 display character string10", Define.GetName(504 + 179))
    End Sub

    <Fact>
    Public Sub A_site_text_prompt_in_another_language_is_not_stored()
        ReDim Define.IndataConfig(2704)
        ' Register 208 starts at 5, so the assert shows the prompt given in the other language
        ' left 0 there instead.
        Define.IndataConfig(208) = 5
        GSM.WriteValueDes(ParaSet.info_Text_TW(ParaSet.info_Text.输入站点信息), 40)
        Assert.Equal(0US, Define.IndataConfig(208))
    End Sub
End Class
