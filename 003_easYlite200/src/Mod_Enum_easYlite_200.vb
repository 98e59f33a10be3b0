''' <summary>
''' Lists the configuration and monitor items in order, with base register addresses &amp;H3E8
''' (1000) and &amp;H7D0 (2000). Each enum's last member equals its item count, 5 and 6.
''' </summary>
Module Mod_Enum_easYlite_200
    Public Enum Config_Module
        模块
        通信波特率
        停止位
        CAN通信波特率
        继电器输出口设置
        总数
    End Enum
    Public Const Addr_Config_Module As UInt32 = &H3E8

    Public Enum Monitor
        软件版本
        硬件版本
        发布年
        发布月
        发布日
        控制器软件版本2
        总数

    End Enum
    Public Const Addr_Monitor As UInt32 = &H7D0

End Module
