Imports CommonPrj.Common

''' <summary>
''' Turns the controller configuration held in the shared BigConfig lists into a text report in
''' simplified Chinese, traditional Chinese or English. InitPrintStr writes a display name onto each
''' config entry the report uses, picking the text by the global Language. SetPrintStr then reads
''' each entry's Name and IndataValue to build PrintStrList. Each value is printed raw with a unit,
''' scaled by ten, or turned into text through option arrays such as the ones declared at the top,
''' and ContrConfigName switches some sections and tables. Entry names follow the last InitPrintStr
''' call, while section headers and option texts are chosen again on every SetPrintStr call.
''' </summary>
Module Mod_PrintInit

    ''' <summary>
    ''' This is filled by SetPrintStr and read afterwards for printing. Its contents belong to the
    ''' most recent call.
    ''' </summary>
    Public PrintStrList As New List(Of String)
    ''' <summary>
    ''' This is indexed by 0/1 enable values: 0 prints the first entry, 1 the second. Any other
    ''' value throws.
    ''' </summary>
    Public Enable_C() As String = New String() {"不使能", "使能"}
    ''' <summary>
    ''' Both Chinese tables hold the same two texts, but they are separate arrays, so editing one
    ''' leaves the other unchanged. One stored 0/1 value indexes whichever of the three tables the
    ''' language selects, so all three must stay two entries long and in the same order.
    ''' </summary>
    Public Enable_TW() As String = New String() {"不使能", "使能"}
    ''' <summary>
    ''' A stored 1 prints "Enable" and a stored 0 prints "Disable" in English. SetPrintStr decodes
    ''' most on/off settings with this trio, including the PT selections, the module enables of both
    ''' LED lists, the breaker checks, the tank capacity switch and the scheduled run and inhibit
    ''' switches.
    ''' </summary>
    Public Enable_E() As String = New String() {"Disable", "Enable"}
    ''' <summary>
    ''' The unit symbols are the same in every language, so one array is passed for all three
    ''' language slots. 0 is °C and 1 is °F.
    ''' </summary>
    Public tempUnit() As String = New String() {"°C", "°F"}
    ''' <summary>
    ''' 0 is kPa, 1 is psi and 2 is bar, in every language.
    ''' </summary>
    Public pressUnit() As String = New String() {"kPa", "psi", "bar"}
    ''' <summary>
    ''' These are indexed by the crank disconnect value (BigConfig_1000 index 74), from 0 to 6. All
    ''' three arrays must keep seven entries in the same order.
    ''' </summary>
    Public StartSuc_C() As String = New String() {"转速", "频率", "转速+频率", "转速+油压", "频率+油压", "转速+频率+油压", "油压"}
    ''' <summary>
    ''' This is the traditional-character version of the crank disconnect texts. Only position
    ''' matters: a stored 5 picks the sixth entry in every table, which in English is the
    ''' combination of all three conditions.
    ''' </summary>
    Public StartSuc_TW() As String = New String() {"轉速", "頻率", "轉速+頻率", "轉速+油壓", "頻率+油壓", "轉速+頻率+油壓", "油壓"}
    ''' <summary>
    ''' A stored crank disconnect value of 3 prints "Firing speed RPM+Oil pressure" in English.
    ''' SetPrintStr prints the speed, frequency, oil pressure and oil pressure delay lines after it
    ''' whatever this value is, so those lines do not depend on the criteria it selects.
    ''' </summary>
    Public StartSuc_E() As String = New String() {"Firing speed RPM", "Firing speed Hz", "Firing speed RPM+Firing speed Hz", "Firing speed RPM+Oil pressure", "Firing speed Hz+Oil pressure", "Firing speed RPM+Firing speed Hz+Oil pressure", "Oil pressure"}

    ''' <summary>
    ''' This sets the display names of the config entries for the current Language. It must run
    ''' before SetPrintStr, which prints .Name, and again after Language changes, because the names
    ''' are kept on the entries. Indices not listed here keep whatever Name they already had.
    ''' </summary>
    Public Sub InitPrintStr()
        ' This is the counter for the four LED naming loops. It counts 1 to 16, and each slot base
        ' is computed from t - 1, so LED 1 starts at index 3.
        Dim t As Integer

        ' Only zh_CN and zh_TW get Chinese names. Every other value of Language falls through to
        ' the English branch at the end.
        If (Language = _Language.zh_CN) Then

            ' The index is the only link between a name set here and the value printed next to it,
            ' because SetPrintStr reads Name and IndataValue from the same entry. Moving a setting
            ' to another index needs the same change in all three language branches and in
            ' SetPrintStr.
            BigConfig_1000.ConfigList(0).Name = "市电正常延时"
            BigConfig_1000.ConfigList(1).Name = "市电异常延时"
            BigConfig_1000.ConfigList(2).Name = "市电欠压阈值"
            BigConfig_1000.ConfigList(3).Name = "市电过压阈值"
            BigConfig_1000.ConfigList(4).Name = "开关转换延时"
            BigConfig_1000.ConfigList(5).Name = "燃油输出时间"
            BigConfig_1000.ConfigList(6).Name = "开机延时"
            BigConfig_1000.ConfigList(7).Name = "停机延时"
            BigConfig_1000.ConfigList(8).Name = "起动次数"
            BigConfig_1000.ConfigList(9).Name = "预热时间"
            BigConfig_1000.ConfigList(10).Name = "起动时间"
            BigConfig_1000.ConfigList(11).Name = "起动间隔时间"
            BigConfig_1000.ConfigList(12).Name = "安全运行时间"
            BigConfig_1000.ConfigList(13).Name = "开机怠速时间"
            BigConfig_1000.ConfigList(14).Name = "高速暖机时间"
            BigConfig_1000.ConfigList(15).Name = "高速散热时间"
            BigConfig_1000.ConfigList(16).Name = "停机怠速时间"
            BigConfig_1000.ConfigList(17).Name = "得电停机时间"
            BigConfig_1000.ConfigList(18).Name = "等待停稳时间"
            BigConfig_1000.ConfigList(19).Name = "合闸时间"
            BigConfig_1000.ConfigList(20).Name = "发动机齿数"
            BigConfig_1000.ConfigList(21).Name = "发电机极数"
            BigConfig_1000.ConfigList(22).Name = "发电异常延时"
            BigConfig_1000.ConfigList(23).Name = "发电过压停机阈值"
            BigConfig_1000.ConfigList(24).Name = "发电欠压停机阈值"
            BigConfig_1000.ConfigList(25).Name = "欠速停机阈值"
            BigConfig_1000.ConfigList(26).Name = "超速停机阈值"
            ' Indices 27 and 28 are the frequency limits, which SetPrintStr divides by ten and
            ' prints in Hz. The speed limits at 25 and 26 are printed as stored with an r/min
            ' suffix, so the two neighbouring pairs are scaled differently.
            BigConfig_1000.ConfigList(27).Name = "欠频停机阈值"
            BigConfig_1000.ConfigList(28).Name = "过频停机阈值"
            BigConfig_1000.ConfigList(29).Name = "水温过高停机值"
            BigConfig_1000.ConfigList(30).Name = "油压过低停机值"
            BigConfig_1000.ConfigList(31).Name = "液位过低警告值"
            BigConfig_1000.ConfigList(32).Name = "速度信号丢失延时"
            BigConfig_1000.ConfigList(33).Name = "燃油泵关阈值"
            ' The five inputs use three interleaved ranges: input n has its active type at 33 + n,
            ' its function at 58 + 2(n - 1) and its delay at 59 + 2(n - 1). For input 3 these are
            ' 36, 62 and 63, the three lines SetPrintStr prints together for that input.
            BigConfig_1000.ConfigList(34).Name = "输入口1有效类型"
            BigConfig_1000.ConfigList(35).Name = "输入口2有效类型"
            BigConfig_1000.ConfigList(36).Name = "输入口3有效类型"
            BigConfig_1000.ConfigList(37).Name = "输入口4有效类型"
            BigConfig_1000.ConfigList(38).Name = "输入口5有效类型"
            ' Indices 39, 40 and 41 are voltages that SetPrintStr prints in tenths of a volt with
            ' a V suffix. Each is followed by its action from BigConfig_5000: 19 for 39, 17 for 40
            ' and 18 for 41.
            BigConfig_1000.ConfigList(39).Name = "充电失败电压"
            BigConfig_1000.ConfigList(40).Name = "电池电压过高阈值"
            BigConfig_1000.ConfigList(41).Name = "电池电压过低阈值"
            BigConfig_1000.ConfigList(42).Name = "燃油泵开阈值"
            ' Indices 43 and 44 are the open-circuit actions of the temperature and pressure
            ' sensors. Both are decoded with the Sensor_Action tables and printed in their own
            ' sensor sections.
            BigConfig_1000.ConfigList(43).Name = "温度传感器开路动作"
            BigConfig_1000.ConfigList(44).Name = "油压传感器开路动作"
            BigConfig_1000.ConfigList(45).Name = "面板按键禁止"
            ' Index 46 is printed as the CT primary over a fixed 5, and index 47 as amperes. Both
            ' appear in the load measurement section.
            BigConfig_1000.ConfigList(46).Name = "电流互感器变比"
            BigConfig_1000.ConfigList(47).Name = "满载电流"
            BigConfig_1000.ConfigList(48).Name = "过流百分比"
            BigConfig_1000.ConfigList(49).Name = "过流延时"
            BigConfig_1000.ConfigList(50).Name = "维护时间设置"
            BigConfig_1000.ConfigList(51).Name = "维护时间到动作"
            ' Discrete output n is stored at index 51 + n, so output 1 is 52 and output 4 is 55.
            ' This matches the order in which SetPrintStr prints them.
            BigConfig_1000.ConfigList(52).Name = "开关量输出口1设置"
            BigConfig_1000.ConfigList(53).Name = "开关量输出口2设置"
            BigConfig_1000.ConfigList(54).Name = "开关量输出口3设置"
            BigConfig_1000.ConfigList(55).Name = "开关量输出口4设置"
            ' Index 56 chooses how the overcurrent delay is expressed. SetPrintStr prints 49 in
            ' seconds when it is 0 and the multiplier at 57 otherwise, so a report never shows
            ' both names.
            BigConfig_1000.ConfigList(56).Name = "过流类型"
            BigConfig_1000.ConfigList(57).Name = "延时倍率"
            BigConfig_1000.ConfigList(58).Name = "输入口1设置"
            BigConfig_1000.ConfigList(59).Name = "输入口1输入延时"
            BigConfig_1000.ConfigList(60).Name = "输入口2设置"
            BigConfig_1000.ConfigList(61).Name = "输入口2输入延时"
            BigConfig_1000.ConfigList(62).Name = "输入口3设置"
            BigConfig_1000.ConfigList(63).Name = "输入口3输入延时"
            BigConfig_1000.ConfigList(64).Name = "输入口4设置"
            BigConfig_1000.ConfigList(65).Name = "输入口4输入延时"
            BigConfig_1000.ConfigList(66).Name = "输入口5设置"
            BigConfig_1000.ConfigList(67).Name = "输入口5输入延时"
            BigConfig_1000.ConfigList(68).Name = "温度高报警动作"
            BigConfig_1000.ConfigList(69).Name = "油压低报警动作"
            ' Index 70 is decoded with the SDModule tables and index 72 with the Language_ tables.
            ' Both are printed in the last sections of the report.
            BigConfig_1000.ConfigList(70).Name = "上电模式选择"
            BigConfig_1000.ConfigList(71).Name = "模块地址"
            BigConfig_1000.ConfigList(72).Name = "语言选择"
            BigConfig_1000.ConfigList(73).Name = "口令"
            ' Indices 74 to 78 form the crank disconnect group. 74 selects the criteria from the
            ' StartSuc tables, 75 is a raw speed in r/min, 76 a frequency in tenths of a hertz, 77
            ' a raw pressure in kPa and 78 a delay in tenths of a second.
            BigConfig_1000.ConfigList(74).Name = "起动成功条件"
            BigConfig_1000.ConfigList(75).Name = "起动成功时发动机转速"
            BigConfig_1000.ConfigList(76).Name = "起动成功时发电频率"
            BigConfig_1000.ConfigList(77).Name = "起动成功时油压"
            BigConfig_1000.ConfigList(78).Name = "起动成功时油压延时"
            BigConfig_1000.ConfigList(79).Name = "手动模式ATS动作"
            BigConfig_1000.ConfigList(80).Name = "交流制式"
            ' Indices 81, 82 and 83 are the sensor types for temperature, pressure and level. Each
            ' is decoded with its own table in SetPrintStr: Temperature_, Pressure_ and Level_.
            BigConfig_1000.ConfigList(81).Name = "水温类型"
            BigConfig_1000.ConfigList(82).Name = "油压类型"
            BigConfig_1000.ConfigList(83).Name = "液位类型"

            ' BigConfig_2000 is a separate list numbered from 0, so index 0 here is not the entry
            ' at index 0 of BigConfig_1000.
            BigConfig_2000.ConfigList(0).Name = "发动机类型"
            BigConfig_2000.ConfigList(1).Name = "市电不检测选项"
            BigConfig_2000.ConfigList(2).Name = "发电不检测选项"
            BigConfig_2000.ConfigList(3).Name = "加热器打开阈值"
            BigConfig_2000.ConfigList(4).Name = "加热器关闭阈值"
            BigConfig_2000.ConfigList(5).Name = "最长加热时间"
            ' The scheduled run and the start inhibit use parallel blocks. Enable 6 pairs with 14.
            ' Cycle, day, weekday, hour, minute and duration at 8 to 13 pair with 15 to 20, an
            ' offset of 7. Index 7, the load setting, has no counterpart in the inhibit block.
            BigConfig_2000.ConfigList(6).Name = "定时开机使能设置"
            BigConfig_2000.ConfigList(7).Name = "定时开机帯载设置"
            BigConfig_2000.ConfigList(8).Name = "定时开机循环选择"
            BigConfig_2000.ConfigList(9).Name = "定时开机日"
            BigConfig_2000.ConfigList(10).Name = "定时开机周"
            BigConfig_2000.ConfigList(11).Name = "定时开机时"
            BigConfig_2000.ConfigList(12).Name = "定时开机分"
            BigConfig_2000.ConfigList(13).Name = "定时开机运行时间"
            BigConfig_2000.ConfigList(14).Name = "不开机使能设置"
            BigConfig_2000.ConfigList(15).Name = "不开机循环选择"
            BigConfig_2000.ConfigList(16).Name = "不开机日"
            BigConfig_2000.ConfigList(17).Name = "不开机周"
            BigConfig_2000.ConfigList(18).Name = "不开机时"
            BigConfig_2000.ConfigList(19).Name = "不开机分"
            BigConfig_2000.ConfigList(20).Name = "不开机持续时间"
            BigConfig_2000.ConfigList(21).Name = "维护类型"
            ' Indices 22, 23 and 24 are printed together as one year/month/day line under the name
            ' of 22. The names given to 23 and 24 do not appear on that line.
            BigConfig_2000.ConfigList(22).Name = "维护到期"
            BigConfig_2000.ConfigList(23).Name = "维护到期月"
            BigConfig_2000.ConfigList(24).Name = "维护到期日"
            BigConfig_2000.ConfigList(25).Name = "维护密码"
            BigConfig_2000.ConfigList(26).Name = "开机界面使能"
            BigConfig_2000.ConfigList(27).Name = "开机界面延时"
            BigConfig_2000.ConfigList(28).Name = "过功率动作"
            BigConfig_2000.ConfigList(29).Name = "过功率阈值"
            BigConfig_2000.ConfigList(30).Name = "过功率返回值"
            BigConfig_2000.ConfigList(31).Name = "过功率延时值"
            BigConfig_2000.ConfigList(32).Name = "油箱容积使能"
            BigConfig_2000.ConfigList(33).Name = "油箱容积"
            BigConfig_2000.ConfigList(35).Name = "SPN报警版本"
            ' Indices 36 and 37 select the displayed units. They are decoded with tempUnit and
            ' pressUnit, which are the same array in every language.
            BigConfig_2000.ConfigList(36).Name = "温度单位"
            BigConfig_2000.ConfigList(37).Name = "压力单位"
            BigConfig_2000.ConfigList(38).Name = "升速脉冲时间"
            BigConfig_2000.ConfigList(39).Name = "降速脉冲时间"
            BigConfig_2000.ConfigList(40).Name = "液位低停机报警百分比"
            BigConfig_2000.ConfigList(41).Name = "分闸时间"
            ' Indices 42 to 44 are the generator PT settings and are always printed. The mains PT
            ' settings at 45 to 47 are printed only when ContrConfigName is easYgen-1400.
            BigConfig_2000.ConfigList(42).Name = "发电电压互感器使能"
            BigConfig_2000.ConfigList(43).Name = "发电电压互感器初级"
            BigConfig_2000.ConfigList(44).Name = "发电电压互感器次级"
            BigConfig_2000.ConfigList(45).Name = "市电电压互感器使能"
            BigConfig_2000.ConfigList(46).Name = "市电电压互感器初级"
            BigConfig_2000.ConfigList(47).Name = "市电电压互感器次级"
            BigConfig_2000.ConfigList(48).Name = "串口通信波特率"
            ' Index 49 is printed as a raw number with an r/min suffix in the engine options
            ' section.
            BigConfig_2000.ConfigList(49).Name = "ECU调速步长"
            BigConfig_2000.ConfigList(50).Name = "分闸检测使能"
            BigConfig_2000.ConfigList(51).Name = "ATS转换失败警告使能"
            BigConfig_2000.ConfigList(52).Name = "ATS检测延时"
            BigConfig_2000.ConfigList(53).Name = "市电失败立即跳闸"
            ' Index 54 belongs to analog input 1. Indices 55, 56 and 57 belong to analog input 2,
            ' with 59 as its printed threshold. Index 56 is decoded with the Temperature_ tables,
            ' the same ones used for the temperature sensor type.
            BigConfig_2000.ConfigList(54).Name = "液位传感器输入类型"
            BigConfig_2000.ConfigList(55).Name = "可编程传感器输入类型"
            BigConfig_2000.ConfigList(56).Name = "传感器曲线类型"
            BigConfig_2000.ConfigList(57).Name = "开路动作警告"
            BigConfig_2000.ConfigList(58).Name = "停机动作阈值"
            BigConfig_2000.ConfigList(59).Name = "警告动作阈值"

            ' Only entry 120 of BigConfig_3000 is named here. It is the one entry SetPrintStr
            ' prints from that list.
            BigConfig_3000.ConfigList(120).Name = "主题选择"

            ' BigConfig_4000 holds the first external LED module: three module-wide settings at 0
            ' to 2, then 16 LEDs of four settings each.
            BigConfig_4000.ConfigList(0).Name = "模块使能"
            BigConfig_4000.ConfigList(1).Name = "通信失败报警动作"
            BigConfig_4000.ConfigList(2).Name = "静音按键发送使能"

            ' Each LED uses four consecutive slots starting at index 3. LED t takes 3+(t-1)*4
            ' through 6+(t-1)*4, so LED 2 uses 7 to 10 and LED 16 uses 63 to 66. ConfigList must
            ' therefore hold at least 67 entries. The loop in SetPrintStr counts t from 0, with
            ' 3+4t, and reaches the same slots. The two layouts must change together.
            For t = 1 To 16
                ' The & operator turns t into its decimal text. The Chinese names therefore read
                ' LED1 to LED16, with no space before the suffix.
                BigConfig_4000.ConfigList(3 + (t - 1) * 4).Name = "LED" & t & "输出类型"
                BigConfig_4000.ConfigList(4 + (t - 1) * 4).Name = "LED" & t & "功能选择"
                BigConfig_4000.ConfigList(5 + (t - 1) * 4).Name = "LED" & t & "灯颜色"
                BigConfig_4000.ConfigList(6 + (t - 1) * 4).Name = "LED" & t & "灯闪烁状态"
            Next

            ' The second LED module uses the same 0 to 66 layout as BigConfig_4000, and
            ' SetPrintStr reads it with the same offsets.
            BigConfig_4100.ConfigList(0).Name = "模块使能"
            BigConfig_4100.ConfigList(1).Name = "通信失败报警动作"
            BigConfig_4100.ConfigList(2).Name = "静音按键发送使能"

            ' This is the same loop as for BigConfig_4000, so both lists get identical names. Only
            ' the section header printed before each list tells them apart.
            For t = 1 To 16
                BigConfig_4100.ConfigList(3 + (t - 1) * 4).Name = "LED" & t & "输出类型"
                BigConfig_4100.ConfigList(4 + (t - 1) * 4).Name = "LED" & t & "功能选择"
                BigConfig_4100.ConfigList(5 + (t - 1) * 4).Name = "LED" & t & "灯颜色"
                BigConfig_4100.ConfigList(6 + (t - 1) * 4).Name = "LED" & t & "灯闪烁状态"
            Next

            ' BigConfig_5000 indices 0 to 6 are the high temperature warning (°C), the low oil
            ' pressure warning (kPa), rated kW, rated kVA, the load percentage choice, the
            ' maintenance mode choice, and the day count used when that choice is 1.
            BigConfig_5000.ConfigList(0).Name = "温度高警告阈值"
            BigConfig_5000.ConfigList(1).Name = "油压低报警阈值"
            BigConfig_5000.ConfigList(2).Name = "额定有功功率"
            BigConfig_5000.ConfigList(3).Name = "额定视在功率"
            BigConfig_5000.ConfigList(4).Name = "负载百分比选择"
            BigConfig_5000.ConfigList(5).Name = "维护设置选择"
            BigConfig_5000.ConfigList(6).Name = "维护到期天数"
            ' Indices 9 and 11 to 19 all get the same generic name. SetPrintStr prints each one
            ' directly after the threshold it belongs to, so the line above gives the context.
            BigConfig_5000.ConfigList(9).Name = "报警动作"
            ' Among indices 9 to 19, only 10 is a threshold. It is printed as a raw percentage in
            ' the generator voltage section.
            BigConfig_5000.ConfigList(10).Name = "阈值"
            ' In SetPrintStr each action follows its threshold from BigConfig_1000: 11 after
            ' overspeed (26), 12 after underspeed (25), 13 after generator overvoltage (23), 14
            ' after undervoltage (24), 15 after overfrequency (28), 16 after underfrequency (27),
            ' 17 after battery high (40), 18 after battery low (41), and 19 after charge failure
            ' (39). All of them are decoded with the Sensor_Action tables.
            BigConfig_5000.ConfigList(11).Name = "报警动作"
            BigConfig_5000.ConfigList(12).Name = "报警动作"
            BigConfig_5000.ConfigList(13).Name = "报警动作"
            BigConfig_5000.ConfigList(14).Name = "报警动作"
            BigConfig_5000.ConfigList(15).Name = "报警动作"
            BigConfig_5000.ConfigList(16).Name = "报警动作"
            BigConfig_5000.ConfigList(17).Name = "报警动作"
            BigConfig_5000.ConfigList(18).Name = "报警动作"
            BigConfig_5000.ConfigList(19).Name = "报警动作"

        ElseIf (Language = _Language.zh_TW) Then
            ' This branch mirrors the zh_CN branch index for index. If an index is named in one
            ' branch but not in another, switching to that language leaves the previous language's
            ' text on the entry.
            BigConfig_1000.ConfigList(0).Name = "市電正常延時"
            BigConfig_1000.ConfigList(1).Name = "市電异常延時"
            BigConfig_1000.ConfigList(2).Name = "市電欠壓閾值"
            BigConfig_1000.ConfigList(3).Name = "市電過壓閾值"
            BigConfig_1000.ConfigList(4).Name = "開關轉換延時"
            BigConfig_1000.ConfigList(5).Name = "燃油輸出時間"
            BigConfig_1000.ConfigList(6).Name = "開機延時"
            BigConfig_1000.ConfigList(7).Name = "停機延時"
            BigConfig_1000.ConfigList(8).Name = "起動次數"
            BigConfig_1000.ConfigList(9).Name = "預熱時間"
            BigConfig_1000.ConfigList(10).Name = "起動時間"
            BigConfig_1000.ConfigList(11).Name = "起動間隔時間"
            BigConfig_1000.ConfigList(12).Name = "安全運行時間"
            BigConfig_1000.ConfigList(13).Name = "開機怠速時間"
            BigConfig_1000.ConfigList(14).Name = "高速暖機時間"
            BigConfig_1000.ConfigList(15).Name = "高速散熱時間"
            BigConfig_1000.ConfigList(16).Name = "停機怠速時間"
            BigConfig_1000.ConfigList(17).Name = "得電停機時間"
            BigConfig_1000.ConfigList(18).Name = "等待停穩時間"
            BigConfig_1000.ConfigList(19).Name = "合閘時間"
            BigConfig_1000.ConfigList(20).Name = "發動機齒數"
            BigConfig_1000.ConfigList(21).Name = "發電機極數"
            BigConfig_1000.ConfigList(22).Name = "發電异常延時"
            BigConfig_1000.ConfigList(23).Name = "發電過壓停機閾值"
            BigConfig_1000.ConfigList(24).Name = "發電欠壓停機閾值"
            BigConfig_1000.ConfigList(25).Name = "欠速停機閾值"
            BigConfig_1000.ConfigList(26).Name = "超速停機閾值"
            BigConfig_1000.ConfigList(27).Name = "欠頻停機閾值"
            BigConfig_1000.ConfigList(28).Name = "過頻停機閾值"
            BigConfig_1000.ConfigList(29).Name = "水溫過高停機值"
            BigConfig_1000.ConfigList(30).Name = "油壓過低停機值"
            BigConfig_1000.ConfigList(31).Name = "液位過低警告值"
            BigConfig_1000.ConfigList(32).Name = "速度信號丟失延時"
            BigConfig_1000.ConfigList(33).Name = "燃油泵關閾值"
            BigConfig_1000.ConfigList(34).Name = "輸入口1有效類型"
            BigConfig_1000.ConfigList(35).Name = "輸入口2有效類型"
            BigConfig_1000.ConfigList(36).Name = "輸入口3有效類型"
            BigConfig_1000.ConfigList(37).Name = "輸入口4有效類型"
            BigConfig_1000.ConfigList(38).Name = "輸入口5有效類型"
            BigConfig_1000.ConfigList(39).Name = "充電失敗電壓"
            BigConfig_1000.ConfigList(40).Name = "電池電壓過高閾值"
            BigConfig_1000.ConfigList(41).Name = "電池電壓過低閾值"
            BigConfig_1000.ConfigList(42).Name = "燃油泵開閾值"
            BigConfig_1000.ConfigList(43).Name = "溫度傳感器開路動作"
            BigConfig_1000.ConfigList(44).Name = "油壓傳感器開路動作"
            BigConfig_1000.ConfigList(45).Name = "面板按鍵禁止"
            BigConfig_1000.ConfigList(46).Name = "電流互感器變比"
            BigConfig_1000.ConfigList(47).Name = "滿載電流"
            BigConfig_1000.ConfigList(48).Name = "過流百分比"
            BigConfig_1000.ConfigList(49).Name = "過流延時"
            BigConfig_1000.ConfigList(50).Name = "維護時間設置"
            BigConfig_1000.ConfigList(51).Name = "維護時間到動作"
            BigConfig_1000.ConfigList(52).Name = "開關量輸出口1設置"
            BigConfig_1000.ConfigList(53).Name = "開關量輸出口2設置"
            BigConfig_1000.ConfigList(54).Name = "開關量輸出口3設置"
            BigConfig_1000.ConfigList(55).Name = "開關量輸出口4設置"
            BigConfig_1000.ConfigList(56).Name = "過流類型"
            BigConfig_1000.ConfigList(57).Name = "延時倍率"
            BigConfig_1000.ConfigList(58).Name = "輸入口1設置"
            BigConfig_1000.ConfigList(59).Name = "輸入口1輸入延時"
            BigConfig_1000.ConfigList(60).Name = "輸入口2設置"
            BigConfig_1000.ConfigList(61).Name = "輸入口2輸入延時"
            BigConfig_1000.ConfigList(62).Name = "輸入口3設置"
            BigConfig_1000.ConfigList(63).Name = "輸入口3輸入延時"
            BigConfig_1000.ConfigList(64).Name = "輸入口4設置"
            BigConfig_1000.ConfigList(65).Name = "輸入口4輸入延時"
            BigConfig_1000.ConfigList(66).Name = "輸入口5設置"
            BigConfig_1000.ConfigList(67).Name = "輸入口5輸入延時"
            BigConfig_1000.ConfigList(68).Name = "溫度高報警動作"
            BigConfig_1000.ConfigList(69).Name = "油壓低報警動作"
            BigConfig_1000.ConfigList(70).Name = "上電模式選擇"
            BigConfig_1000.ConfigList(71).Name = "模塊地址"
            BigConfig_1000.ConfigList(72).Name = "語言選擇"
            BigConfig_1000.ConfigList(73).Name = "口令"
            BigConfig_1000.ConfigList(74).Name = "起動成功條件"
            BigConfig_1000.ConfigList(75).Name = "起動成功時發動機轉速"
            BigConfig_1000.ConfigList(76).Name = "起動成功時發電頻率"
            BigConfig_1000.ConfigList(77).Name = "起動成功時油壓"
            BigConfig_1000.ConfigList(78).Name = "起動成功時油壓延時"
            BigConfig_1000.ConfigList(79).Name = "手動模式ATS動作"
            BigConfig_1000.ConfigList(80).Name = "交流制式"
            BigConfig_1000.ConfigList(81).Name = "水溫類型"
            BigConfig_1000.ConfigList(82).Name = "油壓類型"
            BigConfig_1000.ConfigList(83).Name = "液位類型"

            ' The same set of BigConfig_2000 indices is named as in the simplified branch.
            BigConfig_2000.ConfigList(0).Name = "發動機類型"
            BigConfig_2000.ConfigList(1).Name = "市電不檢測選項"
            BigConfig_2000.ConfigList(2).Name = "發電不檢測選項"
            BigConfig_2000.ConfigList(3).Name = "加熱器打開閾值"
            BigConfig_2000.ConfigList(4).Name = "加熱器關閉閾值"
            BigConfig_2000.ConfigList(5).Name = "最長加熱時間"
            BigConfig_2000.ConfigList(6).Name = "定時開機使能設置"
            BigConfig_2000.ConfigList(7).Name = "定時開機帯載設置"
            BigConfig_2000.ConfigList(8).Name = "定時開機循環選擇"
            BigConfig_2000.ConfigList(9).Name = "定時開機日"
            BigConfig_2000.ConfigList(10).Name = "定時開機周"
            BigConfig_2000.ConfigList(11).Name = "定時開機時"
            BigConfig_2000.ConfigList(12).Name = "定時開機分"
            BigConfig_2000.ConfigList(13).Name = "定時開機運行時間"
            BigConfig_2000.ConfigList(14).Name = "不開機使能設置"
            BigConfig_2000.ConfigList(15).Name = "不開機循環選擇"
            BigConfig_2000.ConfigList(16).Name = "不開機日"
            BigConfig_2000.ConfigList(17).Name = "不開機周"
            BigConfig_2000.ConfigList(18).Name = "不開機時"
            BigConfig_2000.ConfigList(19).Name = "不開機分"
            BigConfig_2000.ConfigList(20).Name = "不開機持續時間"
            BigConfig_2000.ConfigList(21).Name = "維護類型"
            BigConfig_2000.ConfigList(22).Name = "維護到期"
            BigConfig_2000.ConfigList(23).Name = "維護到期月"
            BigConfig_2000.ConfigList(24).Name = "維護到期日"
            BigConfig_2000.ConfigList(25).Name = "維護密碼"
            BigConfig_2000.ConfigList(26).Name = "開機界面使能"
            BigConfig_2000.ConfigList(27).Name = "開機界面延時"
            BigConfig_2000.ConfigList(28).Name = "過功率動作"
            BigConfig_2000.ConfigList(29).Name = "過功率閾值"
            BigConfig_2000.ConfigList(30).Name = "過功率返回值"
            BigConfig_2000.ConfigList(31).Name = "過功率延時值"
            BigConfig_2000.ConfigList(32).Name = "油箱容積使能"
            BigConfig_2000.ConfigList(33).Name = "油箱容積"
            BigConfig_2000.ConfigList(35).Name = "SPN報警版本"
            BigConfig_2000.ConfigList(36).Name = "溫度單位"
            BigConfig_2000.ConfigList(37).Name = "壓力單位"
            BigConfig_2000.ConfigList(38).Name = "升速脉衝時間"
            BigConfig_2000.ConfigList(39).Name = "降速脉衝時間"
            BigConfig_2000.ConfigList(40).Name = "液位低停機報警百分比"
            BigConfig_2000.ConfigList(41).Name = "分閘時間"
            BigConfig_2000.ConfigList(42).Name = "發電電壓互感器使能"
            BigConfig_2000.ConfigList(43).Name = "發電電壓互感器初級"
            BigConfig_2000.ConfigList(44).Name = "發電電壓互感器次級"
            BigConfig_2000.ConfigList(45).Name = "市電電壓互感器使能"
            BigConfig_2000.ConfigList(46).Name = "市電電壓互感器初級"
            BigConfig_2000.ConfigList(47).Name = "市電電壓互感器次級"
            BigConfig_2000.ConfigList(48).Name = "串口通信波特率"
            BigConfig_2000.ConfigList(49).Name = "ECU調速步長"
            BigConfig_2000.ConfigList(50).Name = "分閘檢測使能"
            BigConfig_2000.ConfigList(51).Name = "ATS轉換失敗警告使能"
            BigConfig_2000.ConfigList(52).Name = "ATS檢測延時"
            BigConfig_2000.ConfigList(53).Name = "市電失敗立即跳閘"
            BigConfig_2000.ConfigList(54).Name = "液位傳感器輸入類型"
            BigConfig_2000.ConfigList(55).Name = "可編程傳感器輸入類型"
            BigConfig_2000.ConfigList(56).Name = "傳感器曲綫類型"
            BigConfig_2000.ConfigList(57).Name = "開路動作警告"
            BigConfig_2000.ConfigList(58).Name = "停機動作閾值"
            BigConfig_2000.ConfigList(59).Name = "警告動作閾值"

            BigConfig_3000.ConfigList(120).Name = "主題選擇"

            BigConfig_4000.ConfigList(0).Name = "模塊使能"
            BigConfig_4000.ConfigList(1).Name = "通信失敗報警動作"
            BigConfig_4000.ConfigList(2).Name = "靜音按鍵發送使能"

            For t = 1 To 16
                BigConfig_4000.ConfigList(3 + (t - 1) * 4).Name = "LED" & t & "輸出類型"
                BigConfig_4000.ConfigList(4 + (t - 1) * 4).Name = "LED" & t & "功能選擇"
                BigConfig_4000.ConfigList(5 + (t - 1) * 4).Name = "LED" & t & "燈顔色"
                BigConfig_4000.ConfigList(6 + (t - 1) * 4).Name = "LED" & t & "燈閃爍狀態"
            Next

            BigConfig_4100.ConfigList(0).Name = "模塊使能"
            BigConfig_4100.ConfigList(1).Name = "通信失敗報警動作"
            BigConfig_4100.ConfigList(2).Name = "靜音按鍵發送使能"

            For t = 1 To 16
                BigConfig_4100.ConfigList(3 + (t - 1) * 4).Name = "LED" & t & "輸出類型"
                BigConfig_4100.ConfigList(4 + (t - 1) * 4).Name = "LED" & t & "功能選擇"
                BigConfig_4100.ConfigList(5 + (t - 1) * 4).Name = "LED" & t & "燈顔色"
                BigConfig_4100.ConfigList(6 + (t - 1) * 4).Name = "LED" & t & "燈閃爍狀態"
            Next

            ' BigConfig_5000 gets the same indices as in the other branches, 0 to 6 and 9 to 19.
            BigConfig_5000.ConfigList(0).Name = "溫度高警告閾值"
            BigConfig_5000.ConfigList(1).Name = "油壓低報警閾值"
            BigConfig_5000.ConfigList(2).Name = "額定有功功率"
            BigConfig_5000.ConfigList(3).Name = "額定視在功率"
            BigConfig_5000.ConfigList(4).Name = "負載百分比選擇"
            BigConfig_5000.ConfigList(5).Name = "維護設置選擇"
            BigConfig_5000.ConfigList(6).Name = "維護到期天數"
            BigConfig_5000.ConfigList(9).Name = "報警動作"
            BigConfig_5000.ConfigList(10).Name = "閾值"
            BigConfig_5000.ConfigList(11).Name = "報警動作"
            BigConfig_5000.ConfigList(12).Name = "報警動作"
            BigConfig_5000.ConfigList(13).Name = "報警動作"
            BigConfig_5000.ConfigList(14).Name = "報警動作"
            BigConfig_5000.ConfigList(15).Name = "報警動作"
            BigConfig_5000.ConfigList(16).Name = "報警動作"
            BigConfig_5000.ConfigList(17).Name = "報警動作"
            BigConfig_5000.ConfigList(18).Name = "報警動作"
            BigConfig_5000.ConfigList(19).Name = "報警動作"

        Else

            ' Several English names repeat, such as "Type", "Wire break alarm" and "Action". In
            ' the printout only the section header tells them apart.
            BigConfig_1000.ConfigList(0).Name = "Mains settling time"
            BigConfig_1000.ConfigList(1).Name = "Mains fail delay time"
            BigConfig_1000.ConfigList(2).Name = "Undervoltage limit"
            BigConfig_1000.ConfigList(3).Name = "Overvoltage limit"
            BigConfig_1000.ConfigList(4).Name = "Transfer delay"
            BigConfig_1000.ConfigList(5).Name = "Fuel output time"
            BigConfig_1000.ConfigList(6).Name = "Start delay"
            BigConfig_1000.ConfigList(7).Name = "Stop timers"
            BigConfig_1000.ConfigList(8).Name = "Start attempts"
            BigConfig_1000.ConfigList(9).Name = "Preglow time"
            BigConfig_1000.ConfigList(10).Name = "Start timers"
            BigConfig_1000.ConfigList(11).Name = "Start pause time"
            BigConfig_1000.ConfigList(12).Name = "Engine monitoring delay time"
            BigConfig_1000.ConfigList(13).Name = "Start idle time"
            BigConfig_1000.ConfigList(14).Name = "Warming up time"
            BigConfig_1000.ConfigList(15).Name = "Cool down time"
            BigConfig_1000.ConfigList(16).Name = "Stop idle time"
            BigConfig_1000.ConfigList(17).Name = "Stop solenoid hold"
            BigConfig_1000.ConfigList(18).Name = "Stop time of engine"
            BigConfig_1000.ConfigList(19).Name = "Closing time"
            BigConfig_1000.ConfigList(20).Name = "Flywheel teeth"
            BigConfig_1000.ConfigList(21).Name = "Generator poles"
            BigConfig_1000.ConfigList(22).Name = "Abnormal delay"
            BigConfig_1000.ConfigList(23).Name = "Overvoltage limit shutdown"
            BigConfig_1000.ConfigList(24).Name = "Undervoltage limit shutdown"
            BigConfig_1000.ConfigList(25).Name = "Underspeed limit shutdown"
            BigConfig_1000.ConfigList(26).Name = "Overspeed limit shutdown"
            BigConfig_1000.ConfigList(27).Name = "Underfrequency limit shutdown"
            BigConfig_1000.ConfigList(28).Name = "Overfrequency limit shutdown"
            BigConfig_1000.ConfigList(29).Name = "High limit shutdown"
            BigConfig_1000.ConfigList(30).Name = "Low limit shutdown"
            BigConfig_1000.ConfigList(31).Name = "Low limit warning"
            BigConfig_1000.ConfigList(32).Name = "Loss of speed signal"
            BigConfig_1000.ConfigList(33).Name = "Fuel pump off limit"
            BigConfig_1000.ConfigList(34).Name = "Input 1 operation"
            BigConfig_1000.ConfigList(35).Name = "Input 2 operation"
            BigConfig_1000.ConfigList(36).Name = "Input 3 operation"
            BigConfig_1000.ConfigList(37).Name = "Input 4 operation"
            BigConfig_1000.ConfigList(38).Name = "Input 5 operation"
            BigConfig_1000.ConfigList(39).Name = "Charge alternator fail"
            BigConfig_1000.ConfigList(40).Name = "Battery overvoltage limit"
            BigConfig_1000.ConfigList(41).Name = "Battery undervoltage limit"
            BigConfig_1000.ConfigList(42).Name = "Fuel pump on limit"
            BigConfig_1000.ConfigList(43).Name = "Wire break alarm"
            BigConfig_1000.ConfigList(44).Name = "Wire break alarm"
            BigConfig_1000.ConfigList(45).Name = "Panel lock"
            ' The one-word English names at 48 to 51 get their meaning from where they print. 48
            ' and 49 appear under the generator current alarm header, and 50 and 51 under the
            ' maintenance header.
            BigConfig_1000.ConfigList(46).Name = "Load CT primary rated current"
            BigConfig_1000.ConfigList(47).Name = "Full load rating"
            BigConfig_1000.ConfigList(48).Name = "Limit"
            BigConfig_1000.ConfigList(49).Name = "Delay"
            BigConfig_1000.ConfigList(50).Name = "Interval"
            BigConfig_1000.ConfigList(51).Name = "Action"
            BigConfig_1000.ConfigList(52).Name = "Output 1 set"
            BigConfig_1000.ConfigList(53).Name = "Output 2 set"
            BigConfig_1000.ConfigList(54).Name = "Output 3 set"
            BigConfig_1000.ConfigList(55).Name = "Output 4 set"
            BigConfig_1000.ConfigList(56).Name = "Type"
            BigConfig_1000.ConfigList(57).Name = "Multiply"
            BigConfig_1000.ConfigList(58).Name = "Input 1 set"
            BigConfig_1000.ConfigList(59).Name = "Input 1 delay"
            BigConfig_1000.ConfigList(60).Name = "Input 2 set"
            BigConfig_1000.ConfigList(61).Name = "Input 2 delay"
            BigConfig_1000.ConfigList(62).Name = "Input 3 set"
            BigConfig_1000.ConfigList(63).Name = "Input 3 delay"
            BigConfig_1000.ConfigList(64).Name = "Input 4 set"
            BigConfig_1000.ConfigList(65).Name = "Input 4 delay"
            BigConfig_1000.ConfigList(66).Name = "Input 5 set"
            BigConfig_1000.ConfigList(67).Name = "Input 5 delay"
            BigConfig_1000.ConfigList(68).Name = "High limit action"
            BigConfig_1000.ConfigList(69).Name = "Low limit action"
            BigConfig_1000.ConfigList(70).Name = "Power on mode"
            BigConfig_1000.ConfigList(71).Name = "Module address"
            BigConfig_1000.ConfigList(72).Name = "Language"
            BigConfig_1000.ConfigList(73).Name = "Password"
            ' In the report, the English names Engine speed, Frequency and Oil pressure (75 to 77)
            ' follow the Crank disconnect line. Only that position ties them to starting.
            BigConfig_1000.ConfigList(74).Name = "Crank disconnect"
            BigConfig_1000.ConfigList(75).Name = "Engine speed"
            BigConfig_1000.ConfigList(76).Name = "Frequency"
            BigConfig_1000.ConfigList(77).Name = "Oil pressure"
            BigConfig_1000.ConfigList(78).Name = "Disconnect OP time"
            BigConfig_1000.ConfigList(79).Name = "Manual mode ATS"
            BigConfig_1000.ConfigList(80).Name = "Voltage measuring"
            BigConfig_1000.ConfigList(81).Name = "Type"
            BigConfig_1000.ConfigList(82).Name = "Type"
            BigConfig_1000.ConfigList(83).Name = "Type"

            BigConfig_2000.ConfigList(0).Name = "Engine type"
            BigConfig_2000.ConfigList(1).Name = "Mains options"
            BigConfig_2000.ConfigList(2).Name = "Generator options"
            BigConfig_2000.ConfigList(3).Name = "Engine heater on"
            BigConfig_2000.ConfigList(4).Name = "Engine heater off"
            BigConfig_2000.ConfigList(5).Name = "Engine heater delay"
            BigConfig_2000.ConfigList(6).Name = "Scheduled run"
            BigConfig_2000.ConfigList(7).Name = "Run mode"
            BigConfig_2000.ConfigList(8).Name = "Schedule period"
            ' In English, the scheduled run (8 to 12) and the start inhibit (15 to 19) get
            ' identical names, and both groups print under the same TEST run header. The enable
            ' line printed before each group, Scheduled run or Auto start inhibit, is what
            ' separates them.
            BigConfig_2000.ConfigList(9).Name = "Time(day)"
            BigConfig_2000.ConfigList(10).Name = "Time(weekly)"
            BigConfig_2000.ConfigList(11).Name = "Time(hour)"
            BigConfig_2000.ConfigList(12).Name = "Time(minute)"
            BigConfig_2000.ConfigList(13).Name = "Scheduled run duration"
            BigConfig_2000.ConfigList(14).Name = "Auto start inhibit"
            BigConfig_2000.ConfigList(15).Name = "Schedule period"
            BigConfig_2000.ConfigList(16).Name = "Time(day)"
            BigConfig_2000.ConfigList(17).Name = "Time(weekly)"
            BigConfig_2000.ConfigList(18).Name = "Time(hour)"
            BigConfig_2000.ConfigList(19).Name = "Time(minute)"
            BigConfig_2000.ConfigList(20).Name = "Auto start inhibit duration"
            BigConfig_2000.ConfigList(21).Name = "Maintenance type"
            ' The English name of 22 is just Time. SetPrintStr prints it before the assembled
            ' date, so the line reads Time = 20 followed by year, month and day.
            BigConfig_2000.ConfigList(22).Name = "Time"
            BigConfig_2000.ConfigList(23).Name = "Month"
            BigConfig_2000.ConfigList(24).Name = "Day"
            BigConfig_2000.ConfigList(25).Name = "Password"
            BigConfig_2000.ConfigList(26).Name = "Start interface enable"
            BigConfig_2000.ConfigList(27).Name = "Start interface delay"
            BigConfig_2000.ConfigList(28).Name = "Overload Action"
            BigConfig_2000.ConfigList(29).Name = "Overload Limit"
            BigConfig_2000.ConfigList(30).Name = "Overload Return"
            BigConfig_2000.ConfigList(31).Name = "Overload Delay"
            BigConfig_2000.ConfigList(32).Name = "Fuel tank capacity enable"
            BigConfig_2000.ConfigList(33).Name = "Fuel tank capacity"
            BigConfig_2000.ConfigList(35).Name = "SPN报警版本"
            ' These are short English names for the unit selectors. The Displayed units header
            ' printed before them supplies the context.
            BigConfig_2000.ConfigList(36).Name = "Temperature"
            BigConfig_2000.ConfigList(37).Name = "Pressure"
            BigConfig_2000.ConfigList(38).Name = "Speed raise pulse"
            BigConfig_2000.ConfigList(39).Name = "Speed drop pulse"
            BigConfig_2000.ConfigList(40).Name = "Low limit shutdown"
            BigConfig_2000.ConfigList(41).Name = "Opening time"
            BigConfig_2000.ConfigList(42).Name = "Gen. PT"
            BigConfig_2000.ConfigList(43).Name = "Gen. PT primary rated volt."
            BigConfig_2000.ConfigList(44).Name = "Gen. PT secondary rated volt."
            ' In English, the generator enable reads Gen. PT while the mains enable reads only PT
            ' fitted. The mains one prints under the Mains measurement header, which appears only
            ' for easYgen-1400.
            BigConfig_2000.ConfigList(45).Name = "PT fitted"
            BigConfig_2000.ConfigList(46).Name = "Mains PT primary rated voltage"
            BigConfig_2000.ConfigList(47).Name = "Mains PT secondary rated voltage"
            BigConfig_2000.ConfigList(48).Name = "Baud rate"
            BigConfig_2000.ConfigList(49).Name = "ECU Inc. / Dec. steps"
            BigConfig_2000.ConfigList(50).Name = "Enable breaker feedback monitoring"
            BigConfig_2000.ConfigList(51).Name = "Check fail warning"
            BigConfig_2000.ConfigList(52).Name = "Check time"
            BigConfig_2000.ConfigList(53).Name = "Immediately open MCB"
            ' Indices 54 and 55 share the English name Input type. 54 prints under Analog input 1
            ' and 55 under Analog input 2.
            BigConfig_2000.ConfigList(54).Name = "Input type"
            BigConfig_2000.ConfigList(55).Name = "Input type"
            BigConfig_2000.ConfigList(56).Name = "Curve type"
            BigConfig_2000.ConfigList(57).Name = "Wire break alarm"
            BigConfig_2000.ConfigList(58).Name = "Limit shutdown"
            BigConfig_2000.ConfigList(59).Name = "Limit warning"

            BigConfig_3000.ConfigList(120).Name = "Select theme"

            BigConfig_4000.ConfigList(0).Name = "Ext. LED enable"
            BigConfig_4000.ConfigList(1).Name = "Communication failure action"
            BigConfig_4000.ConfigList(2).Name = "Mute button TX enable"

            For t = 1 To 16
                ' English LED names put a space after the number, so LED 1's function line reads
                ' "LED1 set".
                BigConfig_4000.ConfigList(3 + (t - 1) * 4).Name = "LED" & t & " output type"
                BigConfig_4000.ConfigList(4 + (t - 1) * 4).Name = "LED" & t & " set"
                BigConfig_4000.ConfigList(5 + (t - 1) * 4).Name = "LED" & t & " color"
                BigConfig_4000.ConfigList(6 + (t - 1) * 4).Name = "LED" & t & " status"
            Next

            BigConfig_4100.ConfigList(0).Name = "Ext. LED enable"
            BigConfig_4100.ConfigList(1).Name = "Communication failure action"
            BigConfig_4100.ConfigList(2).Name = "Mute button TX enable"

            For t = 1 To 16
                BigConfig_4100.ConfigList(3 + (t - 1) * 4).Name = "LED" & t & " output type"
                BigConfig_4100.ConfigList(4 + (t - 1) * 4).Name = "LED" & t & " set"
                BigConfig_4100.ConfigList(5 + (t - 1) * 4).Name = "LED" & t & " color"
                BigConfig_4100.ConfigList(6 + (t - 1) * 4).Name = "LED" & t & " status"
            Next

            ' In English, BigConfig_5000 index 1 has the same name as BigConfig_1000 index 31, Low
            ' limit warning. They print in different sections, pressure and analog input 1, with
            ' kPa and % suffixes.
            BigConfig_5000.ConfigList(0).Name = "High limit warning"
            BigConfig_5000.ConfigList(1).Name = "Low limit warning"
            BigConfig_5000.ConfigList(2).Name = "Rated power (kW)"
            BigConfig_5000.ConfigList(3).Name = "Rated power (kVA)"
            BigConfig_5000.ConfigList(4).Name = "Load percentage"
            BigConfig_5000.ConfigList(5).Name = "Maintenance interval"
            ' Index 6 is named just Days in English. It is printed, with a d suffix, only when the
            ' maintenance selection at index 5 is 1.
            BigConfig_5000.ConfigList(6).Name = "Days"
            ' The English names here are just as generic, so the line printed before each one is
            ' what identifies it.
            BigConfig_5000.ConfigList(9).Name = "Action"
            ' Unlike the other languages, the English name of index 10 states what it limits.
            BigConfig_5000.ConfigList(10).Name = "Voltage imbalance Limit"
            BigConfig_5000.ConfigList(11).Name = "Action"
            BigConfig_5000.ConfigList(12).Name = "Action"
            BigConfig_5000.ConfigList(13).Name = "Action"
            BigConfig_5000.ConfigList(14).Name = "Action"
            BigConfig_5000.ConfigList(15).Name = "Action"
            BigConfig_5000.ConfigList(16).Name = "Action"
            BigConfig_5000.ConfigList(17).Name = "Action"
            BigConfig_5000.ConfigList(18).Name = "Action"
            BigConfig_5000.ConfigList(19).Name = "Action"
        End If

    End Sub

    ''' <summary>
    ''' This rebuilds PrintStrList in the current language. The order of the Add calls is the
    ''' printed order. Headers are bracketed lines, and items are indented "name = value unit"
    ''' lines. Any index outside its option table throws, and the list is then left partly filled.
    ''' </summary>
    Public Sub SetPrintStr()
        ' This is the loop counter for the two LED lists. It runs 0 to 15 here.
        Dim t As Integer
        Dim t1 As String

        ' The list is cleared first so that repeated calls replace the output instead of appending
        ' a second copy.
        PrintStrList.Clear()
        ' The two-space indent is the only thing that separates item lines from section header
        ' lines.
        t1 = "  "

        ' Headers go through GetLanString with three literal texts, one per language, and are
        ' added without the indent. They are picked on each call and are not stored on any entry.
        PrintStrList.Add(GetLanString("[测量配置 - 发电]", "[測量配置 - 發電]", "[Configure measurement - Generator]"))
        ' Each item line joins the indent, the Name set by InitPrintStr, " = " and the value. Here
        ' the value is an option code decoded with the GensOption tables.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(2).Name & " = " & GetLanString(BigConfig_2000.ConfigList(2).IndataValue, GensOption_C, GensOption_TW, GensOption_E))   '发电不检测选项
        ' The pole count has no unit and no scaling, so & prints the value as stored.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(21).Name & " = " & BigConfig_1000.ConfigList(21).IndataValue)   '发电机极数
        ' This value is stored in tenths and printed with one decimal: a raw 25 prints as "2.5s".
        ' The other Format(.../10, "0.0") lines follow the same rule.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(22).Name & " = " & Format(BigConfig_1000.ConfigList(22).IndataValue / 10, "0.0") & "s")   '发电异常延时
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(42).Name & " = " & GetLanString(BigConfig_2000.ConfigList(42).IndataValue, Enable_C, Enable_TW, Enable_E))  'Generator PT 
        ' The PT primary and secondary follow as raw voltages with a V suffix. They are printed
        ' whether the PT enable above is on or off.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(43).Name & " = " & BigConfig_2000.ConfigList(43).IndataValue & "V")  'Generator PT primary rated voltage (L-N)
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(44).Name & " = " & BigConfig_2000.ConfigList(44).IndataValue & "V")  'Generator PT secondary rated voltage (L-N)

        ' The load section prints the CT ratio and full load current from BigConfig_1000, then the
        ' load choice, kW and kVA from BigConfig_5000 in the order 4, 2, 3 rather than index
        ' order.
        PrintStrList.Add(GetLanString("[测量配置 - 负载]", "[測量配置 - 負載]", "[Configure measurement - Load]"))
        ' The CT ratio is printed as primary over a fixed 5 A secondary: 500 prints as "500/5".
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(46).Name & " = " & BigConfig_1000.ConfigList(46).IndataValue & "/5")  '负载电流互感器变比
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(47).Name & " = " & BigConfig_1000.ConfigList(47).IndataValue & "A")  '满载电流

        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(4).Name & " = " & GetLanString(BigConfig_5000.ConfigList(4).IndataValue, LoadSelect_C, LoadSelect_TW, LoadSelect_E))  '负载百分比选择
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(2).Name & " = " & BigConfig_5000.ConfigList(2).IndataValue & "kW")  '额定有功功率
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(3).Name & " = " & BigConfig_5000.ConfigList(3).IndataValue & "kVA")  '额定视在功率

        ' The controller name must match "easYgen-1400" exactly. Any other name leaves out the
        ' mains measurement section.
        If ContrConfigName = "easYgen-1400" Then
            ' This header and its three lines are added only for easYgen-1400. For other
            ' controllers the report goes straight from the load section to the general
            ' measurement settings.
            PrintStrList.Add(GetLanString("[测量配置 - 市电]", "[測量配置 - 市電]", "[Configure measurement - Mains]"))
            PrintStrList.Add(t1 & BigConfig_2000.ConfigList(45).Name & " = " & GetLanString(BigConfig_2000.ConfigList(45).IndataValue, Enable_C, Enable_TW, Enable_E))   'Mains PT select
            PrintStrList.Add(t1 & BigConfig_2000.ConfigList(46).Name & " = " & BigConfig_2000.ConfigList(46).IndataValue & "V")  'Mains PT primary rated voltage (L-N)
            PrintStrList.Add(t1 & BigConfig_2000.ConfigList(47).Name & " = " & BigConfig_2000.ConfigList(47).IndataValue & "V")  'Mains PT secondary rated voltage (L-N)
        End If

        PrintStrList.Add(GetLanString("[测量配置 - 选项]", "[測量配置 - 選項]", "[Configure measurement - General measurement settings]"))
        ' The voltage measuring method at index 80 is decoded with the MainsType tables and is
        ' printed for every controller.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(80).Name & " = " & GetLanString(BigConfig_1000.ConfigList(80).IndataValue, MainsType_C, MainsType_TW, MainsType_E))   '交流制式


        PrintStrList.Add(GetLanString("[应用配置 - 开关量输入口设置]", "[應用配置 - 開關量輸入口設置]", "[Configure application - Configure discrete inputs]"))
        ' The same stored input code is decoded with Input_20 tables on easYgen-1400 and Input_10
        ' tables otherwise. The meaning printed depends on the controller as well as the value.
        If ContrConfigName = "easYgen-1400" Then
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(58).Name & " = " & GetLanString(BigConfig_1000.ConfigList(58).IndataValue, Input_20_C, Input_20_TW, Input_20_E))  '输入口1设置
        Else
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(58).Name & " = " & GetLanString(BigConfig_1000.ConfigList(58).IndataValue, Input_10_C, Input_10_TW, Input_10_E))  '输入口1设置
        End If
        ' The active type of each input is decoded with the InputAv tables, the same for every
        ' controller.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(34).Name & " = " & GetLanString(BigConfig_1000.ConfigList(34).IndataValue, InputAv_C, InputAv_TW, InputAv_E))   '输入口1有效类型
        ' Input delays are stored in tenths of a second. In Visual Basic, / is never integer
        ' division (that is \), so a raw 5 prints as 0.5s instead of being cut to 0. Format uses
        ' the current culture, so the decimal mark follows the system settings.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(59).Name & " = " & Format(BigConfig_1000.ConfigList(59).IndataValue / 10, "0.0") & "s")   '输入口1输入延时

        ' Inputs 2 to 5 repeat the three-line pattern of input 1. The function and delay indices
        ' move by two and the active type index by one.
        If ContrConfigName = "easYgen-1400" Then
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(60).Name & " = " & GetLanString(BigConfig_1000.ConfigList(60).IndataValue, Input_20_C, Input_20_TW, Input_20_E))  '输入口2设置
        Else
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(60).Name & " = " & GetLanString(BigConfig_1000.ConfigList(60).IndataValue, Input_10_C, Input_10_TW, Input_10_E))  '输入口2设置
        End If
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(35).Name & " = " & GetLanString(BigConfig_1000.ConfigList(35).IndataValue, InputAv_C, InputAv_TW, InputAv_E))   '输入口2有效类型
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(61).Name & " = " & Format(BigConfig_1000.ConfigList(61).IndataValue / 10, "0.0") & "s")   '输入口2输入延时

        If ContrConfigName = "easYgen-1400" Then
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(62).Name & " = " & GetLanString(BigConfig_1000.ConfigList(62).IndataValue, Input_20_C, Input_20_TW, Input_20_E))  '输入口3设置
        Else
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(62).Name & " = " & GetLanString(BigConfig_1000.ConfigList(62).IndataValue, Input_10_C, Input_10_TW, Input_10_E))  '输入口3设置
        End If
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(36).Name & " = " & GetLanString(BigConfig_1000.ConfigList(36).IndataValue, InputAv_C, InputAv_TW, InputAv_E))   '输入口3有效类型
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(63).Name & " = " & Format(BigConfig_1000.ConfigList(63).IndataValue / 10, "0.0") & "s")   '输入口3输入延时

        If ContrConfigName = "easYgen-1400" Then
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(64).Name & " = " & GetLanString(BigConfig_1000.ConfigList(64).IndataValue, Input_20_C, Input_20_TW, Input_20_E))  '输入口4设置
        Else
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(64).Name & " = " & GetLanString(BigConfig_1000.ConfigList(64).IndataValue, Input_10_C, Input_10_TW, Input_10_E))  '输入口4设置
        End If
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(37).Name & " = " & GetLanString(BigConfig_1000.ConfigList(37).IndataValue, InputAv_C, InputAv_TW, InputAv_E))   '输入口4有效类型
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(65).Name & " = " & Format(BigConfig_1000.ConfigList(65).IndataValue / 10, "0.0") & "s")   '输入口4输入延时

        If ContrConfigName = "easYgen-1400" Then
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(66).Name & " = " & GetLanString(BigConfig_1000.ConfigList(66).IndataValue, Input_20_C, Input_20_TW, Input_20_E))  '输入口5设置
        Else
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(66).Name & " = " & GetLanString(BigConfig_1000.ConfigList(66).IndataValue, Input_10_C, Input_10_TW, Input_10_E))  '输入口5设置
        End If
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(38).Name & " = " & GetLanString(BigConfig_1000.ConfigList(38).IndataValue, InputAv_C, InputAv_TW, InputAv_E))   '输入口5有效类型
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(67).Name & " = " & Format(BigConfig_1000.ConfigList(67).IndataValue / 10, "0.0") & "s")   '输入口5输入延时

        PrintStrList.Add(GetLanString("[应用配置 - 开关量输出口设置]", "[應用配置 - 開關量輸出口設置]", "[Configure application - Configure discrete outputs]"))
        ' The outputs follow the same rule as the inputs: Output_20 tables for easYgen-1400,
        ' Output_10 tables for every other controller.
        If ContrConfigName = "easYgen-1400" Then
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(52).Name & " = " & GetLanString(BigConfig_1000.ConfigList(52).IndataValue, Output_20_C, Output_20_TW, Output_20_E))  '输出口1设置
        Else
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(52).Name & " = " & GetLanString(BigConfig_1000.ConfigList(52).IndataValue, Output_10_C, Output_10_TW, Output_10_E))  '输出口1设置
        End If
        If ContrConfigName = "easYgen-1400" Then
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(53).Name & " = " & GetLanString(BigConfig_1000.ConfigList(53).IndataValue, Output_20_C, Output_20_TW, Output_20_E))  '输出口2设置
        Else
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(53).Name & " = " & GetLanString(BigConfig_1000.ConfigList(53).IndataValue, Output_10_C, Output_10_TW, Output_10_E))  '输出口2设置
        End If
        If ContrConfigName = "easYgen-1400" Then
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(54).Name & " = " & GetLanString(BigConfig_1000.ConfigList(54).IndataValue, Output_20_C, Output_20_TW, Output_20_E))  '输出口3设置
        Else
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(54).Name & " = " & GetLanString(BigConfig_1000.ConfigList(54).IndataValue, Output_10_C, Output_10_TW, Output_10_E))  '输出口3设置
        End If
        If ContrConfigName = "easYgen-1400" Then
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(55).Name & " = " & GetLanString(BigConfig_1000.ConfigList(55).IndataValue, Output_20_C, Output_20_TW, Output_20_E))  '输出口4设置
        Else
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(55).Name & " = " & GetLanString(BigConfig_1000.ConfigList(55).IndataValue, Output_10_C, Output_10_TW, Output_10_E))  '输出口4设置
        End If

        PrintStrList.Add(GetLanString("[应用配置 - 温度传感器]", "[應用配置 - 溫度傳感器]", "[Configure application - Temperature]"))
        ' The temperature sensor type at 81 is decoded with the Temperature tables. The
        ' open-circuit action (43), the alarm action (68) and then the limits follow it.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(81).Name & " = " & GetLanString(BigConfig_1000.ConfigList(81).IndataValue, Temperature_C, Temperature_TW, Temperature_E))
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(43).Name & " = " & GetLanString(BigConfig_1000.ConfigList(43).IndataValue, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E))   '温度传感器开路动作
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(68).Name & " = " & GetLanString(BigConfig_1000.ConfigList(68).IndataValue, HighTempSD_Action_C, HighTempSD_Action_TW, HighTempSD_Action_E))   '温度高报警动作
        ' The °C suffix is fixed and does not follow the temperature unit printed in the units
        ' section. The kPa suffixes in the pressure section are fixed the same way.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(29).Name & " = " & BigConfig_1000.ConfigList(29).IndataValue & "°C")   '温度高停机
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(0).Name & " = " & BigConfig_5000.ConfigList(0).IndataValue & "°C")   '温度高警告
        ' The heater on and off thresholds come from BigConfig_2000. The heating time limit at
        ' index 5 is printed in whole seconds with no scaling.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(3).Name & " = " & BigConfig_2000.ConfigList(3).IndataValue & "°C")   '预热温度
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(4).Name & " = " & BigConfig_2000.ConfigList(4).IndataValue & "°C")   '预热关闭温度
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(5).Name & " = " & BigConfig_2000.ConfigList(5).IndataValue & "s")   '最长预热时间

        PrintStrList.Add(GetLanString("[应用配置 - 油压传感器]", "[應用配置 - 油壓傳感器]", "[Configure application - Pressure]"))
        ' The pressure sensor type at 82 is decoded with the Pressure tables, followed by its
        ' open-circuit action at 44.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(82).Name & " = " & GetLanString(BigConfig_1000.ConfigList(82).IndataValue, Pressure_C, Pressure_TW, Pressure_E))
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(44).Name & " = " & GetLanString(BigConfig_1000.ConfigList(44).IndataValue, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E))   '油压传感器开路
        ' The oil pressure alarm action shares the option tables of the high temperature action.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(69).Name & " = " & GetLanString(BigConfig_1000.ConfigList(69).IndataValue, HighTempSD_Action_C, HighTempSD_Action_TW, HighTempSD_Action_E))   '油压低报警动作
        ' The shutdown value (30) and the warning value from BigConfig_5000 (1) are raw kPa, and
        ' the shutdown value comes first.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(30).Name & " = " & BigConfig_1000.ConfigList(30).IndataValue & "kPa")   '油压低报警警告
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(1).Name & " = " & BigConfig_5000.ConfigList(1).IndataValue & "kPa")   '油压

        PrintStrList.Add(GetLanString("[应用配置 - 模拟输入口1]", "[應用配置 - 模擬輸入口1]", "[Configure application - Analog input 1]"))
        ' Analog input 1 begins with the input type from BigConfig_2000 (54) and the sensor type
        ' from BigConfig_1000 (83), each decoded with its own table.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(54).Name & " = " & GetLanString(BigConfig_2000.ConfigList(54).IndataValue, LevelInputType_C, LevelInputType_TW, LevelInputType_E))   '液位传感器输入类型
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(83).Name & " = " & GetLanString(BigConfig_1000.ConfigList(83).IndataValue, Level_C, Level_TW, Level_E))   '液位传感器
        ' The four level thresholds are raw percentages: warning (31), shutdown (BigConfig_2000
        ' index 40), pump on (42) and pump off (33).
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(31).Name & " = " & BigConfig_1000.ConfigList(31).IndataValue & "%")   '液位低报警
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(40).Name & " = " & BigConfig_2000.ConfigList(40).IndataValue & "%")   '液位低停机报警
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(42).Name & " = " & BigConfig_1000.ConfigList(42).IndataValue & "%")   '燃油泵开阈值
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(33).Name & " = " & BigConfig_1000.ConfigList(33).IndataValue & "%")   '燃油泵关阈值

        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(32).Name & " = " & GetLanString(BigConfig_2000.ConfigList(32).IndataValue, Enable_C, Enable_TW, Enable_E))   '油箱容积检测选择
        ' The tank capacity is printed in litres as stored, whether or not the enable just above
        ' is set.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(33).Name & " = " & BigConfig_2000.ConfigList(33).IndataValue & "L")   '油箱容积

        PrintStrList.Add(GetLanString("[应用配置 - 模拟输入口2]", "[應用配置 - 模擬輸入口2]", "[Configure application - Analog input 2]"))
        ' Analog input 2 reads BigConfig_2000 only: input type (55, SensorInputType tables), curve
        ' (56), open-circuit action (57) and threshold (59).
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(55).Name & " = " & GetLanString(BigConfig_2000.ConfigList(55).IndataValue, SensorInputType_C, SensorInputType_TW, SensorInputType_E))
        ' The curve type is decoded with the Temperature_ tables.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(56).Name & " = " & GetLanString(BigConfig_2000.ConfigList(56).IndataValue, Temperature_C, Temperature_TW, Temperature_E))
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(57).Name & " = " & GetLanString(BigConfig_2000.ConfigList(57).IndataValue, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E))
        ' The threshold is printed as stored, with no unit and no scaling.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(59).Name & " = " & BigConfig_2000.ConfigList(59).IndataValue)

        PrintStrList.Add(GetLanString("[应用配置 - 显示选项]", "[應用配置 - 顯示選項]", "[Configure application - Displayed units]"))
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(36).Name & " = " & GetLanString(BigConfig_2000.ConfigList(36).IndataValue, tempUnit, tempUnit, tempUnit))   '温度
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(37).Name & " = " & GetLanString(BigConfig_2000.ConfigList(37).IndataValue, pressUnit, pressUnit, pressUnit))   '压力


        PrintStrList.Add(GetLanString("[应用配置 - 扩展灯输出1设置]", "[應用配置 - 擴展燈輸出1設置]", "[Configure application - Configure ext. 1 discrete LEDs]"))
        ' The module enable and both settings after it are printed whatever their values. No later
        ' line in the report depends on index 0.
        PrintStrList.Add(t1 & BigConfig_4000.ConfigList(0).Name & " = " & GetLanString(BigConfig_4000.ConfigList(0).IndataValue, Enable_C, Enable_TW, Enable_E))  '模块使能
        ' The communication failure action reuses the sensor action tables.
        PrintStrList.Add(t1 & BigConfig_4000.ConfigList(1).Name & " = " & GetLanString(BigConfig_4000.ConfigList(1).IndataValue, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E))  '通信失败告警
        PrintStrList.Add(t1 & BigConfig_4000.ConfigList(2).Name & " = " & GetLanString(BigConfig_4000.ConfigList(2).IndataValue, Enable_C, Enable_TW, Enable_E))  '静音按键发送使能

        ' t runs from 0 here and from 1 in InitPrintStr. The 3+4t form reaches the same slots 3 to
        ' 66, so each printed value lines up with the name set there.
        For t = 0 To 15
            ' Each LED prints four lines in slot order: output type (OutputAv tables), function,
            ' colour (LedColor) and flash state (LedFlash). For t = 2 the slots are 11, 12, 13 and
            ' 14.
            PrintStrList.Add(t1 & BigConfig_4000.ConfigList(3 + (4 * t)).Name & " = " & GetLanString(BigConfig_4000.ConfigList(3 + (4 * t)).IndataValue, OutputAv_C, OutputAv_TW, OutputAv_E))
            If ContrConfigName = "easYgen-1400" Then
                ' The LED function code is decoded with the same controller-specific output table
                ' as the discrete outputs. The same code can therefore print a different function
                ' on easYgen-1400.
                PrintStrList.Add(t1 & BigConfig_4000.ConfigList(4 + (4 * t)).Name & " = " & GetLanString(BigConfig_4000.ConfigList(4 + (4 * t)).IndataValue, Output_20_C, Output_20_TW, Output_20_E))
            Else
                PrintStrList.Add(t1 & BigConfig_4000.ConfigList(4 + (4 * t)).Name & " = " & GetLanString(BigConfig_4000.ConfigList(4 + (4 * t)).IndataValue, Output_10_C, Output_10_TW, Output_10_E))
            End If
            PrintStrList.Add(t1 & BigConfig_4000.ConfigList(5 + (4 * t)).Name & " = " & GetLanString(BigConfig_4000.ConfigList(5 + (4 * t)).IndataValue, LedColor_C, LedColor_TW, LedColor_E))
            PrintStrList.Add(t1 & BigConfig_4000.ConfigList(6 + (4 * t)).Name & " = " & GetLanString(BigConfig_4000.ConfigList(6 + (4 * t)).IndataValue, LedFlash_C, LedFlash_TW, LedFlash_E))
        Next

        ' The second LED list is printed with the same code as the first, so both blocks have the
        ' same line count: 3 module lines plus 64 LED lines.
        PrintStrList.Add(GetLanString("[应用配置 - 扩展灯输出2设置]", "[應用配置 - 擴展燈輸出2設置]", "[Configure application - Configure ext. 2 discrete LEDs]"))
        PrintStrList.Add(t1 & BigConfig_4100.ConfigList(0).Name & " = " & GetLanString(BigConfig_4100.ConfigList(0).IndataValue, Enable_C, Enable_TW, Enable_E))  '模块使能
        PrintStrList.Add(t1 & BigConfig_4100.ConfigList(1).Name & " = " & GetLanString(BigConfig_4100.ConfigList(1).IndataValue, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E))  '通信失败告警
        PrintStrList.Add(t1 & BigConfig_4100.ConfigList(2).Name & " = " & GetLanString(BigConfig_4100.ConfigList(2).IndataValue, Enable_C, Enable_TW, Enable_E))  '静音按键发送使能

        For t = 0 To 15
            PrintStrList.Add(t1 & BigConfig_4100.ConfigList(3 + (4 * t)).Name & " = " & GetLanString(BigConfig_4100.ConfigList(3 + (4 * t)).IndataValue, OutputAv_C, OutputAv_TW, OutputAv_E))
            If ContrConfigName = "easYgen-1400" Then
                PrintStrList.Add(t1 & BigConfig_4100.ConfigList(4 + (4 * t)).Name & " = " & GetLanString(BigConfig_4100.ConfigList(4 + (4 * t)).IndataValue, Output_20_C, Output_20_TW, Output_20_E))
            Else
                PrintStrList.Add(t1 & BigConfig_4100.ConfigList(4 + (4 * t)).Name & " = " & GetLanString(BigConfig_4100.ConfigList(4 + (4 * t)).IndataValue, Output_10_C, Output_10_TW, Output_10_E))
            End If
            PrintStrList.Add(t1 & BigConfig_4100.ConfigList(5 + (4 * t)).Name & " = " & GetLanString(BigConfig_4100.ConfigList(5 + (4 * t)).IndataValue, LedColor_C, LedColor_TW, LedColor_E))
            PrintStrList.Add(t1 & BigConfig_4100.ConfigList(6 + (4 * t)).Name & " = " & GetLanString(BigConfig_4100.ConfigList(6 + (4 * t)).IndataValue, LedFlash_C, LedFlash_TW, LedFlash_E))
        Next

        PrintStrList.Add(GetLanString("[应用配置 - 发动机选项]", "[應用配置 - 發動機選項]", "[Configure application - Engine options]"))
        ' The engine type at BigConfig_2000 index 0 is decoded with the EngineType tables.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(0).Name & " = " & GetLanString(BigConfig_2000.ConfigList(0).IndataValue, EngineType_C, EngineType_TW, EngineType_E))   '发动机类型
        ' The tooth count is also stored in tenths and printed without a unit: a raw 1180 prints
        ' as "118.0".
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(20).Name & " = " & Format(BigConfig_1000.ConfigList(20).IndataValue / 10, "0.0"))  '发动机齿数
        ' The ECU step is a raw number with an r/min suffix.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(49).Name & " = " & BigConfig_2000.ConfigList(49).IndataValue & "r/min")  'ECU调速步长

        PrintStrList.Add(GetLanString("[应用配置 - 开停机设置]", "[應用配置 - 開停機設置]", "[Configure application - Configure start/stop]"))
        ' The start attempt count is printed raw with no unit. The timers that follow are whole
        ' seconds, printed in the order 6, 5, 9, 10, 11, 12, 13, 14, then 7, 15, 16, 17, 18 rather
        ' than in index order.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(8).Name & " = " & BigConfig_1000.ConfigList(8).IndataValue)  '起动次数
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(6).Name & " = " & BigConfig_1000.ConfigList(6).IndataValue & "s")  '开机延时
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(5).Name & " = " & BigConfig_1000.ConfigList(5).IndataValue & "s")  '燃油输出时间
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(9).Name & " = " & BigConfig_1000.ConfigList(9).IndataValue & "s")  '预热时间
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(10).Name & " = " & BigConfig_1000.ConfigList(10).IndataValue & "s")  '起动时间
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(11).Name & " = " & BigConfig_1000.ConfigList(11).IndataValue & "s")  '起动间隔
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(12).Name & " = " & BigConfig_1000.ConfigList(12).IndataValue & "s")  '安全运行时间
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(13).Name & " = " & BigConfig_1000.ConfigList(13).IndataValue & "s")  '开机怠速时间
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(14).Name & " = " & BigConfig_1000.ConfigList(14).IndataValue & "s")  '高速暖机时间
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(7).Name & " = " & BigConfig_1000.ConfigList(7).IndataValue & "s")  '停机延时
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(15).Name & " = " & BigConfig_1000.ConfigList(15).IndataValue & "s")  '高速散热时间
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(16).Name & " = " & BigConfig_1000.ConfigList(16).IndataValue & "s")  '停机怠速时间
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(17).Name & " = " & BigConfig_1000.ConfigList(17).IndataValue & "s")  '得电停机时间
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(18).Name & " = " & BigConfig_1000.ConfigList(18).IndataValue & "s")  '等待停稳时间
        ' The speed raise and drop pulses come from BigConfig_2000. They are stored in tenths of a
        ' second, unlike the whole-second timers above them.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(38).Name & " = " & Format(BigConfig_2000.ConfigList(38).IndataValue / 10, "0.0") & "s")  '升速脉冲
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(39).Name & " = " & Format(BigConfig_2000.ConfigList(39).IndataValue / 10, "0.0") & "s")  '降速脉冲

        ' The crank disconnect choice at 74 is decoded with the StartSuc tables declared in this
        ' module.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(74).Name & " = " & GetLanString(BigConfig_1000.ConfigList(74).IndataValue, StartSuc_C, StartSuc_TW, StartSuc_E))  '起动成功条件
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(75).Name & " = " & BigConfig_1000.ConfigList(75).IndataValue & "r/min")  '起动成功转速
        ' The frequency is stored in tenths of a hertz: a raw 500 prints as "50.0Hz".
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(76).Name & " = " & Format(BigConfig_1000.ConfigList(76).IndataValue / 10, "0.0") & "Hz")  '起动成功频率
        ' The oil pressure condition is a raw kPa value, and its delay at 78 is in tenths of a
        ' second.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(77).Name & " = " & BigConfig_1000.ConfigList(77).IndataValue & "kPa")  '起动成功油压
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(78).Name & " = " & Format(BigConfig_1000.ConfigList(78).IndataValue / 10, "0.0") & "s")  '起动成功油压延时

        PrintStrList.Add(GetLanString("[应用配置 - 测试运行设置]", "[應用配置 - 測試運行設置]", "[Configure application - Configure TEST run]"))
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(6).Name & " = " & GetLanString(BigConfig_2000.ConfigList(6).IndataValue, Enable_C, Enable_TW, Enable_E))   '定时开机使能设置
        ' The load setting at index 7 uses the DaiZai tables and has no counterpart in the start
        ' inhibit lines below.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(7).Name & " = " & GetLanString(BigConfig_2000.ConfigList(7).IndataValue, DaiZai_C, DaiZai_TW, DaiZai_E))   '定时开机带载设置
        ' The cycle choice is printed through the Cycle tables. The branch below then reads the
        ' same raw value again to pick the day or weekday line.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(8).Name & " = " & GetLanString(BigConfig_2000.ConfigList(8).IndataValue, Cycle_C, Cycle_TW, Cycle_E))   '定时开机循环选择
        ' The cycle value decides which field is printed. 1 prints the weekday (index 10), 0
        ' prints the day of month (index 9), and any other value prints neither. Hour, minute and
        ' duration follow in every case.
        If BigConfig_2000.ConfigList(8).IndataValue = 1 Then
            PrintStrList.Add(t1 & BigConfig_2000.ConfigList(10).Name & " = " & GetLanString(BigConfig_2000.ConfigList(10).IndataValue, Week_C, Week_TW, Week_E))   '定时开机周
        ElseIf BigConfig_2000.ConfigList(8).IndataValue = 0 Then
            ' The stored day of month is 1-based, but the Day_ tables are indexed from 0, so 1 is
            ' subtracted: a stored 1 reads Day_X(0). A stored 0 would give index -1 and throw.
            PrintStrList.Add(t1 & BigConfig_2000.ConfigList(9).Name & " = " & GetLanString(BigConfig_2000.ConfigList(9).IndataValue - 1, Day_C, Day_TW, Day_E))   '定时开机日
        End If
        ' The hour and minute are printed as raw numbers, without padding or a unit.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(11).Name & " = " & BigConfig_2000.ConfigList(11).IndataValue)   '定时开机时
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(12).Name & " = " & BigConfig_2000.ConfigList(12).IndataValue)   '定时开机分
        ' The run duration is printed in minutes as stored.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(13).Name & " = " & BigConfig_2000.ConfigList(13).IndataValue & "min")   '定时开机运行时间

        ' The start inhibit lines follow the scheduled run lines under the same header, with no
        ' header of their own.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(14).Name & " = " & GetLanString(BigConfig_2000.ConfigList(14).IndataValue, Enable_C, Enable_TW, Enable_E))   '不开机使能设置
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(15).Name & " = " & GetLanString(BigConfig_2000.ConfigList(15).IndataValue, Cycle_C, Cycle_TW, Cycle_E))   '不开机循环选择
        ' This uses the same cycle rule as the scheduled run: 1 is weekly, 0 is monthly, and any
        ' other value prints no day or weekday line.
        If BigConfig_2000.ConfigList(15).IndataValue = 1 Then
            PrintStrList.Add(t1 & BigConfig_2000.ConfigList(17).Name & " = " & GetLanString(BigConfig_2000.ConfigList(17).IndataValue, Week_C, Week_TW, Week_E))   '不开机周
        ElseIf BigConfig_2000.ConfigList(15).IndataValue = 0 Then
            ' The day is shifted from 1-based to 0-based exactly as for the scheduled run above.
            PrintStrList.Add(t1 & BigConfig_2000.ConfigList(16).Name & " = " & GetLanString(BigConfig_2000.ConfigList(16).IndataValue - 1, Day_C, Day_TW, Day_E))   '不开机日
        End If
        ' The inhibit hour and minute are printed raw, like those of the scheduled run.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(18).Name & " = " & BigConfig_2000.ConfigList(18).IndataValue)   '不开机时
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(19).Name & " = " & BigConfig_2000.ConfigList(19).IndataValue)   '不开机分
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(20).Name & " = " & BigConfig_2000.ConfigList(20).IndataValue & "min")   '不开机持续时间

        PrintStrList.Add(GetLanString("[应用配置 - 开关设置]", "[應用配置 - 開關設置]", "[Configure application - Configure breakers]"))
        ' The manual-mode ATS action at 79 is decoded with the ATS_Action tables and printed for
        ' every controller.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(79).Name & " = " & GetLanString(BigConfig_1000.ConfigList(79).IndataValue, ATS_Action_C, ATS_Action_TW, ATS_Action_E))   '手动模式ATS动作
        ' The transfer delay is printed only for easYgen-1400.
        If ContrConfigName = "easYgen-1400" Then
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(4).Name & " = " & Format(BigConfig_1000.ConfigList(4).IndataValue / 10, "0.0") & "s")   '开关转换延时
        End If
        ' The closing time (19) and the opening time (BigConfig_2000 index 41) are in tenths of a
        ' second and printed for every controller.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(19).Name & " = " & Format(BigConfig_1000.ConfigList(19).IndataValue / 10, "0.0") & "s")   '合闸时间
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(41).Name & " = " & Format(BigConfig_2000.ConfigList(41).IndataValue / 10, "0.0") & "s")   '分闸时间
        ' The immediate MCB open option is printed only for easYgen-1400.
        If (ContrConfigName = "easYgen-1400") Then
            PrintStrList.Add(t1 & BigConfig_2000.ConfigList(53).Name & " = " & GetLanString(BigConfig_2000.ConfigList(53).IndataValue, Enable_C, Enable_TW, Enable_E))
        End If

        ' The mains monitoring sections appear only for easYgen-1400. For other controllers,
        ' indices 0 to 3 of BigConfig_1000 and index 1 of BigConfig_2000 are not printed.
        If ContrConfigName = "easYgen-1400" Then
            PrintStrList.Add(GetLanString("[监控配置 - 市电基本设置]", "[監控配置 - 市電基本設置]", "[Configure monitoring - General mains settings]"))
            ' The mains options at BigConfig_2000 index 1 use the MainsOption tables. These differ
            ' from the GensOption tables used for index 2 at the top of the report.
            PrintStrList.Add(t1 & BigConfig_2000.ConfigList(1).Name & " = " & GetLanString(BigConfig_2000.ConfigList(1).IndataValue, MainsOption_C, MainsOption_TW, MainsOption_E))   '市电不检测选项
            ' The fail delay (1) is printed before the settling time (0), both as raw seconds.
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(1).Name & " = " & BigConfig_1000.ConfigList(1).IndataValue & "s")   '市电异常延时
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(0).Name & " = " & BigConfig_1000.ConfigList(0).IndataValue & "s")   '市电正常延时

            PrintStrList.Add(GetLanString("[监控配置 - 市电 - 电压]", "[監控配置 - 市電 - 電壓]", "[Configure monitoring - Mains - Voltage]"))
            ' The mains limits are raw volts, with overvoltage (3) printed before undervoltage
            ' (2).
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(3).Name & " = " & BigConfig_1000.ConfigList(3).IndataValue & "V")  '市电过压阈值
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(2).Name & " = " & BigConfig_1000.ConfigList(2).IndataValue & "V")  '市电欠压阈值
        End If

        PrintStrList.Add(GetLanString("[监控配置 - 发电 - 电压]", "[監控配置 - 發電 - 電壓]", "[Configure monitoring - Generator - Voltage]"))
        ' Each generator voltage limit is raw volts and is followed by its action from
        ' BigConfig_5000: 23 with 13, and 24 with 14.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(23).Name & " = " & BigConfig_1000.ConfigList(23).IndataValue & "V")  '发电过压停机阈值
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(13).Name & " = " & GetLanString(BigConfig_5000.ConfigList(13).IndataValue, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E))    '发电过压
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(24).Name & " = " & BigConfig_1000.ConfigList(24).IndataValue & "V")  '发电欠压停机阈值
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(14).Name & " = " & GetLanString(BigConfig_5000.ConfigList(14).IndataValue, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E))    '发电欠压
        ' The imbalance threshold is a raw percentage.
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(10).Name & " = " & BigConfig_5000.ConfigList(10).IndataValue & "%")    '电压不平衡度  
        ' The imbalance action comes after its threshold (index 10), reversing the
        ' threshold-then-action order used elsewhere. Index 9 holds the action.
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(9).Name & " = " & GetLanString(BigConfig_5000.ConfigList(9).IndataValue, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E))    '电压不平衡动作

        PrintStrList.Add(GetLanString("[监控配置 - 发电 - 频率]", "[監控配置 - 發電 - 頻率]", "[Configure monitoring - Generator - Frequency]"))
        ' Frequency limits are in tenths of a hertz, so a raw 550 prints as 55.0Hz. Overfrequency
        ' (28) comes first, and each limit is followed by its action (15, then 16).
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(28).Name & " = " & Format(BigConfig_1000.ConfigList(28).IndataValue / 10, "0.0") & "Hz")  '发电过频停机阈值
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(15).Name & " = " & GetLanString(BigConfig_5000.ConfigList(15).IndataValue, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E))    '过频
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(27).Name & " = " & Format(BigConfig_1000.ConfigList(27).IndataValue / 10, "0.0") & "Hz")  '发电欠频停机阈值
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(16).Name & " = " & GetLanString(BigConfig_5000.ConfigList(16).IndataValue, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E))    '欠频

        PrintStrList.Add(GetLanString("[监控配置 - 发电 - 负载电流设置]", "[監控配置 - 發電 - 負載電流設置]", "[Configure monitoring - Generator - Generator current alarm]"))
        ' The overcurrent limit at 48 is a raw percentage. The delay type at 56 is printed through
        ' the DelayType tables before the branch below tests its raw value.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(48).Name & " = " & BigConfig_1000.ConfigList(48).IndataValue & "%")   '过流百分比
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(56).Name & " = " & GetLanString(BigConfig_1000.ConfigList(56).IndataValue, DelayType_C, DelayType_TW, DelayType_E))     '过流类型
        ' A delay type of 0 prints the fixed delay in seconds. Any other value prints the
        ' multiplier instead, and the delay is not printed.
        If (BigConfig_1000.ConfigList(56).IndataValue = 0) Then
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(49).Name & " = " & BigConfig_1000.ConfigList(49).IndataValue & "s")   '过流延时
        Else
            ' The multiplier is printed without a unit or scaling.
            PrintStrList.Add(t1 & BigConfig_1000.ConfigList(57).Name & " = " & BigConfig_1000.ConfigList(57).IndataValue)   '延时倍率
        End If

        PrintStrList.Add(GetLanString("[监控配置 - 发电 - 功率]", "[監控配置 - 發電 - 功率]", "[Configure monitoring - Generator - Power]"))
        ' The overload action is decoded with the maintenance action tables.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(28).Name & " = " & GetLanString(BigConfig_2000.ConfigList(28).IndataValue, Maintenance_Action_C, Maintenance_Action_TW, Maintenance_Action_E))    '过功率动作
        ' The overload limit and return value are raw kW, and the delay on the next line is raw
        ' seconds.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(29).Name & " = " & BigConfig_2000.ConfigList(29).IndataValue & "kW")  '过功率阈值
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(30).Name & " = " & BigConfig_2000.ConfigList(30).IndataValue & "kW")  '过功率返回值
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(31).Name & " = " & BigConfig_2000.ConfigList(31).IndataValue & "s")  '过功率延时值

        PrintStrList.Add(GetLanString("[监控配置 - 开关]", "[監控配置 - 開關]", "[Configure monitoring - Breakers]"))
        ' Breaker feedback and ATS failure checks are both on/off values. The check time at 52 is
        ' in tenths of a second.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(50).Name & " = " & GetLanString(BigConfig_2000.ConfigList(50).IndataValue, Enable_C, Enable_TW, Enable_E))    '分闸检测使能
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(51).Name & " = " & GetLanString(BigConfig_2000.ConfigList(51).IndataValue, Enable_C, Enable_TW, Enable_E))    'ATS转换失败警告使能
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(52).Name & " = " & Format(BigConfig_2000.ConfigList(52).IndataValue / 10, "0.0") & "s")   '开关检测时间

        PrintStrList.Add(GetLanString("[监控配置 - 发动机 - 转速设置]", "[監控配置 - 發動機 - 轉速設置]", "[Configure monitoring - Engine - Speed]"))
        ' Speed limits are raw r/min, each followed by its action: 11 for overspeed and 12 for
        ' underspeed. The speed signal loss delay at 32 is in tenths of a second.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(26).Name & " = " & BigConfig_1000.ConfigList(26).IndataValue & "r/min")  '超速
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(11).Name & " = " & GetLanString(BigConfig_5000.ConfigList(11).IndataValue, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E))    '过速
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(25).Name & " = " & BigConfig_1000.ConfigList(25).IndataValue & "r/min")  '欠速
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(12).Name & " = " & GetLanString(BigConfig_5000.ConfigList(12).IndataValue, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E))    '欠速
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(32).Name & " = " & Format(BigConfig_1000.ConfigList(32).IndataValue / 10, "0.0") & "s")   '转速信号丢失

        PrintStrList.Add(GetLanString("[监控配置 - 其他设置 - 电池电压设置]", "[監控配置 - 其他設置 - 電池電壓設置]", "[Configure monitoring - Other monitoring - Battery voltage]"))
        ' The battery voltages are stored in tenths of a volt: a raw 245 prints as "24.5V".
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(40).Name & " = " & Format(BigConfig_1000.ConfigList(40).IndataValue / 10, "0.0") & "V")  '电池电压高
        ' Battery high (40) takes action 17 and battery low (41) takes action 18. Both are decoded
        ' with the Sensor_Action tables.
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(17).Name & " = " & GetLanString(BigConfig_5000.ConfigList(17).IndataValue, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E))    '电池电压过高
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(41).Name & " = " & Format(BigConfig_1000.ConfigList(41).IndataValue / 10, "0.0") & "V")  '电池电压低
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(18).Name & " = " & GetLanString(BigConfig_5000.ConfigList(18).IndataValue, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E))    '电池电压过低

        PrintStrList.Add(GetLanString("[监控配置 - 其他设置 - 充电失败设置]", "[監控配置 - 其他設置 - 充電失敗設置]", "[Configure monitoring - Other monitoring - Charge alternator (D+)]"))
        ' The charge alternator failure voltage at 39 is in tenths of a volt, and its action is at
        ' BigConfig_5000 index 19.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(39).Name & " = " & Format(BigConfig_1000.ConfigList(39).IndataValue / 10, "0.0") & "V")     '充电失败电压
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(19).Name & " = " & GetLanString(BigConfig_5000.ConfigList(19).IndataValue, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E))    '充电失败

        PrintStrList.Add(GetLanString("[维护配置]", "[維護配置]", "[Configure maintenance]"))
        ' The maintenance action at 51 uses the Maintenance_Action tables, the same ones used for
        ' the overload action. The interval at 50 is printed in raw hours.
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(51).Name & " = " & GetLanString(BigConfig_1000.ConfigList(51).IndataValue, Maintenance_Action_C, Maintenance_Action_TW, Maintenance_Action_E))     '维护时间到动作
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(50).Name & " = " & BigConfig_1000.ConfigList(50).IndataValue & "h")  '维护时间到倒计时设置
        ' The maintenance selection is printed through Maintenance_Select. It is then tested as a
        ' raw number to choose between the day count and the due date.
        PrintStrList.Add(t1 & BigConfig_5000.ConfigList(5).Name & " = " & GetLanString(BigConfig_5000.ConfigList(5).IndataValue, Maintenance_Select_C, Maintenance_Select_TW, Maintenance_Select_E))     '维护设置选择
        ' Only a selection of 1 prints a day count. Every other selection prints the due date
        ' built from indices 22 to 24.
        If BigConfig_5000.ConfigList(5).IndataValue = 1 Then
            PrintStrList.Add(t1 & BigConfig_5000.ConfigList(6).Name & " = " & BigConfig_5000.ConfigList(6).IndataValue & "d")  '维护到期天数
        Else
            ' The year is stored without its century, so "20" is put in front of the raw value: 25
            ' prints as 2025. Month and day are printed as stored, with no zero padding, for
            ' example "2025/3/7".
            PrintStrList.Add(t1 & BigConfig_2000.ConfigList(22).Name & " = 20" & BigConfig_2000.ConfigList(22).IndataValue & "/" & BigConfig_2000.ConfigList(23).IndataValue & "/" & BigConfig_2000.ConfigList(24).IndataValue)  '维护到期时间
        End If
        ' The last sections hold one to three lines each: language (72, Language tables), power-on
        ' mode (70, SDModule tables), and the start screen enable, delay and theme.
        PrintStrList.Add(GetLanString("[语言时间配置]", "[語言時間配置]", "[Configure language / clock]"))
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(72).Name & " = " & GetLanString(BigConfig_1000.ConfigList(72).IndataValue, Language_C, Language_TW, Language_E))  '语言
        PrintStrList.Add(GetLanString("[系统管理配置]", "[系統管理配置]", "[Configure system management]"))
        PrintStrList.Add(t1 & BigConfig_1000.ConfigList(70).Name & " = " & GetLanString(BigConfig_1000.ConfigList(70).IndataValue, SDModule_C, SDModule_TW, SDModule_E))  '上电模式
        PrintStrList.Add(GetLanString("[用户自定义界面配置]", "[用戶自定義界面配置]", "[Configure HMI]"))
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(26).Name & " = " & GetLanString(BigConfig_2000.ConfigList(26).IndataValue, Enable_C, Enable_TW, Enable_E))  '开机界面
        ' The start screen delay is printed in whole seconds as stored.
        PrintStrList.Add(t1 & BigConfig_2000.ConfigList(27).Name & " = " & BigConfig_2000.ConfigList(27).IndataValue & "s")  '开机界面延时
        ' The theme is the only BigConfig_3000 value printed.
        PrintStrList.Add(t1 & BigConfig_3000.ConfigList(120).Name & " = " & GetLanString(BigConfig_3000.ConfigList(120).IndataValue, UserPageSelect_C, UserPageSelect_TW, UserPageSelect_E))  '主题选择

    End Sub



End Module
