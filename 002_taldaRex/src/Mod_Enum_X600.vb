''' <summary>
''' Register addresses of the configuration blocks (one register per entry) and of the calibration
''' coefficients, as on the easYgen-400 (Mod_Enum_X400).
''' </summary>
Module Mod_Enum_X600
    ''' <summary>Config_1000 has 84 entries, 1000 to 1083, ending where Addr_Adjust_1084 starts.</summary>
    Public Addr_Config_1000 As UShort = 1000
    ''' <summary>The 22 calibration coefficients, 1084 to 1105 (JZSJData).</summary>
    Public Addr_Adjust_1084 As UShort = 1084
    Public Addr_Config_1106 As UShort = 1106
    Public Addr_Config_2000 As UShort = 2000
    Public Addr_Config_3000 As UShort = 3000

    ''' <summary>
    ''' Positions in RealTimeData, the monitor registers read from 0 (implicit numbering: each
    ''' entry's value is its position, as in Mod_Enum_X400.Monitor, of which these are the first).
    ''' </summary>
    Public Enum Monitor
        市电UA
        市电UB
        市电UC
        市电UAB
        市电UBC
        市电UCA
        市电频率
        发电UA
        发电UB
        发电UC
        发电UAB
        发电UBC
        发电UCA
        发电频率
        A相电流
        B相电流
        C相电流
        水温温度值
        水温电阻值
        油压值
        油压电阻值
        液位值
        液位电阻值
        转速
        电池电压
        D正电压
        有功功率
        无功功率
        视在功率
        功率因数
        维护倒计时小时
        维护倒计时分
        可编程传感器1数值
        可编程传感器1电阻值
        发电机状态
        发电机状态延时
        自动运行状态
        自动运行状态延时
        ATS运行状态
        ATS运行状态延时
        市电状态
        市电状态延时
        油机运行累计小时高位
        油机运行累计小时低位
        油机运行累计分钟
        油机运行累计秒种
        累计开机次数高位
        累计开机次数低位
        累计电能高位
        累计电能低位
        软件版本
        控制器硬件版本
        A相有功功率
        B相有功功率
        C相有功功率
        负载输出百分比
    End Enum
    ''' <summary>The calibration coefficients from Addr_Adjust_1084, in register order.</summary>
    Public Enum Adjust
        UA1系数
        UB1系数
        UC1系数
        UA2系数
        UB2系数
        UC2系数
        IA系数
        IB系数
        IC系数
        水温电阻型系数
        油压电阻型系数
        液位电阻型系数
        电池电压系数
        D正电压系数
        可编程电阻型系数
        控制器型号
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        总数
    End Enum
    ''' <summary>RealTimeData position of the controller clock (year, month, day, weekday, hour, minute, second).</summary>
    Public AddrAdjustDateTime As Integer = 72
End Module
