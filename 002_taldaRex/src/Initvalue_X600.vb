''' <summary>
''' Fills six UInt16 tables with default register values and then wraps each in a BigConfig, giving
''' the globals BigConfig_1000 through BigConfig_4100 from Define_X600 their first contents.
''' SetInitvalue has to run before any of those six globals is read, because they are declared
''' without initial values and this is where they are assigned. Each table is filled slot by slot
''' with literals, except the two 4000-range tables, whose repeating body is zeroed in a loop. Only
''' after every table is complete are the BigConfig objects built, each given its array, a base
''' address, an element count equal to the array length, and a name.
''' </summary>
Module Initvalue_X600
    ''' <summary>
    ''' The declared bound is the last index, so this array has 84 elements (0–83). The others have
    ''' 48, 55, 121, 67 and 67. Those are exactly the counts passed to the BigConfig constructors,
    ''' so changing a bound means changing the matching count.
    ''' </summary>
    Public InitValue_Config_1000(83) As UInt16
    Public InitValue_Config_1106(47) As UInt16
    Public InitValue_Config_2000(54) As UInt16
    Public InitValue_Config_3000(120) As UInt16
    Public InitValue_Config_4000(66) As UInt16
    Public InitValue_Config_4100(66) As UInt16

    ''' <summary>
    ''' Assigns every slot of every table, including zeros, so calling it again restores all
    ''' defaults. It then replaces the six BigConfig globals with new instances rather than updating
    ''' the existing ones.
    ''' </summary>
    Public Sub SetInitvalue()
        ' Several trailing labels repeat on consecutive indices (14–16, 46–47, 52–55, 59–60,
        ' 67–69, 81–82), so a slot is identified by its index, not by its label.
        InitValue_Config_1000(0) = 10 '基本配置 额定频率
        InitValue_Config_1000(1) = 5 '基本配置 断路器数量及类型
        InitValue_Config_1000(2) = 184   '基本配置 发电额定电压-线电压
        InitValue_Config_1000(3) = 276  '基本配置 发电额定电流
        InitValue_Config_1000(4) = 10   '基本配置 发电机相序方向
        InitValue_Config_1000(5) = 1    '基本配置 频率字节1
        InitValue_Config_1000(6) = 1   '基本配置 频率字节2
        InitValue_Config_1000(7) = 1   '基本配置 频率字节3
        InitValue_Config_1000(8) = 3   '基本配置 市电相序方向
        InitValue_Config_1000(9) = 0   '基本配置 密码等级一连锁
        InitValue_Config_1000(10) = 8   '基本配置 密码等级二连锁
        InitValue_Config_1000(11) = 10   '基本配置 转速设置
        InitValue_Config_1000(12) = 10   '基本配置 预设CAN 波特率
        InitValue_Config_1000(13) = 0   '基本配置 CAN 波特率
        InitValue_Config_1000(14) = 10   '基本配置 校验字节
        InitValue_Config_1000(15) = 10   '基本配置 校验字节
        InitValue_Config_1000(16) = 0   '基本配置 校验字节
        InitValue_Config_1000(17) = 20   '基本配置 CAN本机地址
        InitValue_Config_1000(18) = 0   '基本配置 CAN对端地址/控制器地址
        InitValue_Config_1000(19) = 50  '基本配置 供油阀设置
        ' Trailing labels group the table by index: 0–19 basic, 20–39 analog, 40–47 governor
        ' valve, 48–49 multi-unit, 50–55 no-load, 56–70 throttle, 71–82 generator protection, and
        ' 83 phase-lock switching.
        InitValue_Config_1000(20) = 1180   '模拟量设置 最大油门
        InitValue_Config_1000(21) = 4   '模拟量设置 怠速油门
        InitValue_Config_1000(22) = 100   '模拟量设置 速度自动调整斜率
        InitValue_Config_1000(23) = 264   '模拟量设置 P值-最小功率
        InitValue_Config_1000(24) = 196   '模拟量设置 P值-最大功率
        InitValue_Config_1000(25) = 1200   '模拟量设置 电压自动调整斜率
        InitValue_Config_1000(26) = 1710 '模拟量设置 功率因数调整斜率
        InitValue_Config_1000(27) = 450  '模拟量设置-校准电压关闭
        InitValue_Config_1000(28) = 570  '模拟量设置-校准电压打开
        InitValue_Config_1000(29) = 98  '模拟量设置-校准节气门关闭
        InitValue_Config_1000(30) = 103   '模拟量设置-校准节气门打开
        InitValue_Config_1000(31) = 10   '模拟量设置-实际节气门打开
        InitValue_Config_1000(32) = 50   '模拟量设置-模拟量输入1
        InitValue_Config_1000(33) = 80   '模拟量设置-模拟量输入2
        InitValue_Config_1000(34) = 0  '模拟量设置-模拟量输入3
        InitValue_Config_1000(35) = 0   '模拟量设置-模拟量输入4
        InitValue_Config_1000(36) = 0   '模拟量设置-模拟量输入5
        InitValue_Config_1000(37) = 0   '模拟量设置-模拟量输入6
        InitValue_Config_1000(38) = 0  '模拟量设置-供油冷却水温模拟量
        InitValue_Config_1000(39) = 60   '模拟量设置-发电机接通延时
        InitValue_Config_1000(40) = 330   '调速阀 启动油量
        InitValue_Config_1000(41) = 80   '调速阀 暖机油量
        InitValue_Config_1000(42) = 25   '调速阀 供油推动力
        InitValue_Config_1000(43) = 1   '调速阀 开关量数字输入
        InitValue_Config_1000(44) = 1   '调速阀 发电机接通延时
        InitValue_Config_1000(45) = 0  '调速阀 停机延时
        InitValue_Config_1000(46) = 500  '调速阀 调速阀并联顺序调整
        InitValue_Config_1000(47) = 500  '调速阀 调速阀并联顺序调整
        InitValue_Config_1000(48) = 120  '多机设置 时间1
        InitValue_Config_1000(49) = 30  '多机设置 时间2
        InitValue_Config_1000(50) = 250 '自动空载单机保护 欠压
        InitValue_Config_1000(51) = 0  '自动空载单机保护 过压
        InitValue_Config_1000(52) = 2 '外部空载延时 
        InitValue_Config_1000(53) = 3   '外部空载延时 
        InitValue_Config_1000(54) = 5   '外部空载延时 
        InitValue_Config_1000(55) = 6  '外部空载延时 
        InitValue_Config_1000(56) = 0   '油门控制 传感器输出
        InitValue_Config_1000(57) = 36   '油门控制 自动怠速控制
        InitValue_Config_1000(58) = 1   '油门控制 空载下的油门
        InitValue_Config_1000(59) = 20  '油门控制 怠速时间
        InitValue_Config_1000(60) = 2   '油门控制 怠速时间
        InitValue_Config_1000(61) = 20  '油门控制 停机延时
        InitValue_Config_1000(62) = 10   '油门控制 停机延时
        InitValue_Config_1000(63) = 20  '油门控制 电池电压下的油门
        InitValue_Config_1000(64) = 11   '油门控制 电池电压下的油门
        InitValue_Config_1000(65) = 20   '油门控制 怠速时间
        InitValue_Config_1000(66) = 12   '油门控制 怠速时间
        InitValue_Config_1000(67) = 20  '油门控制 水温（温度-1）时间
        InitValue_Config_1000(68) = 0   '油门控制 水温（温度-1）时间
        InitValue_Config_1000(69) = 0  '油门控制 水温（温度-1）时间
        InitValue_Config_1000(70) = 0  '油门控制 油门模式
        InitValue_Config_1000(71) = 1   '发电机保护 发电机过压 设置点
        InitValue_Config_1000(72) = 0 '发电机保护 发电机过压 延时时间
        InitValue_Config_1000(73) = 500  '发电机保护 发电机欠压 设置点
        InitValue_Config_1000(74) = 2   '发电机保护 发电机过频 设置点
        InitValue_Config_1000(75) = 360  '发电机保护 发电机过频 延时时间
        InitValue_Config_1000(76) = 140  '发电机保护 发电机欠频 设置点
        InitValue_Config_1000(77) = 200  '发电机保护 发电机欠频 延时时间
        InitValue_Config_1000(78) = 0  '发电机保护 发电机逆功率 设置点
        InitValue_Config_1000(79) = 0   '发电机保护 发电机逆功率 延时时间
        InitValue_Config_1000(80) = 0   '发电机保护 发电机逆功率 延时时间
        InitValue_Config_1000(81) = 8   '发电机保护 发电并网空载模式
        InitValue_Config_1000(82) = 8   '发电机保护 发电并网空载模式
        ' Index 83 is the last slot, giving the 84 values that BigConfig_1000 is told to expect.
        InitValue_Config_1000(83) = 3   '锁相环切换 锁相环切换

        ' The 48 values fall into six runs of eight: 0–7, 8–15, 16–23, 24–31, 32–39 and 40–47. The
        ' second run descends from 140 to 20. Every other run starts at its smallest value and
        ' never decreases, e.g. 0, 210, 280 … 3000 in the first.
        InitValue_Config_1106(0) = 0
        InitValue_Config_1106(1) = 210
        InitValue_Config_1106(2) = 280
        InitValue_Config_1106(3) = 390
        InitValue_Config_1106(4) = 560
        InitValue_Config_1106(5) = 1160
        InitValue_Config_1106(6) = 2580
        InitValue_Config_1106(7) = 3000
        ' The second run of eight begins here, and it is the only run that counts downward.
        InitValue_Config_1106(8) = 140
        InitValue_Config_1106(9) = 110
        InitValue_Config_1106(10) = 100
        InitValue_Config_1106(11) = 90
        InitValue_Config_1106(12) = 80
        InitValue_Config_1106(13) = 60
        InitValue_Config_1106(14) = 40
        InitValue_Config_1106(15) = 20
        InitValue_Config_1106(16) = 150
        InitValue_Config_1106(17) = 300
        InitValue_Config_1106(18) = 500
        InitValue_Config_1106(19) = 860
        InitValue_Config_1106(20) = 1000
        InitValue_Config_1106(21) = 1320
        InitValue_Config_1106(22) = 1680
        InitValue_Config_1106(23) = 2000
        InitValue_Config_1106(24) = 0
        InitValue_Config_1106(25) = 100
        InitValue_Config_1106(26) = 200
        InitValue_Config_1106(27) = 400
        InitValue_Config_1106(28) = 500
        InitValue_Config_1106(29) = 700
        InitValue_Config_1106(30) = 1000
        InitValue_Config_1106(31) = 1000
        InitValue_Config_1106(32) = 0
        InitValue_Config_1106(33) = 200
        InitValue_Config_1106(34) = 400
        InitValue_Config_1106(35) = 800
        InitValue_Config_1106(36) = 1000
        InitValue_Config_1106(37) = 1200
        InitValue_Config_1106(38) = 1600
        InitValue_Config_1106(39) = 2000
        InitValue_Config_1106(40) = 0
        InitValue_Config_1106(41) = 10
        InitValue_Config_1106(42) = 20
        InitValue_Config_1106(43) = 40
        InitValue_Config_1106(44) = 50
        InitValue_Config_1106(45) = 60
        InitValue_Config_1106(46) = 80
        InitValue_Config_1106(47) = 100

        ' Indices 0–54 all receive a literal, most of them 0. The table ends at 54 to match the
        ' count of 55 passed to BigConfig_2000, so a new slot needs both a larger bound and a
        ' larger count.
        InitValue_Config_2000(0) = 0  '与钣金蓝一致
        InitValue_Config_2000(1) = 0
        InitValue_Config_2000(2) = 0
        InitValue_Config_2000(3) = 50
        InitValue_Config_2000(4) = 55
        InitValue_Config_2000(5) = 60
        InitValue_Config_2000(6) = 0
        InitValue_Config_2000(7) = 0
        InitValue_Config_2000(8) = 0
        InitValue_Config_2000(9) = 1
        InitValue_Config_2000(10) = 0
        InitValue_Config_2000(11) = 0
        InitValue_Config_2000(12) = 0
        InitValue_Config_2000(13) = 30
        InitValue_Config_2000(14) = 0
        InitValue_Config_2000(15) = 0
        InitValue_Config_2000(16) = 1
        InitValue_Config_2000(17) = 0
        InitValue_Config_2000(18) = 0
        InitValue_Config_2000(19) = 0
        InitValue_Config_2000(20) = 30
        InitValue_Config_2000(21) = 0
        InitValue_Config_2000(22) = 16
        InitValue_Config_2000(23) = 3
        InitValue_Config_2000(24) = 18
        InitValue_Config_2000(25) = 0
        InitValue_Config_2000(26) = 1
        InitValue_Config_2000(27) = 3
        InitValue_Config_2000(28) = 0
        InitValue_Config_2000(29) = 304
        InitValue_Config_2000(30) = 290
        InitValue_Config_2000(31) = 5
        InitValue_Config_2000(32) = 0
        InitValue_Config_2000(33) = 1000
        InitValue_Config_2000(34) = 0
        InitValue_Config_2000(35) = 0
        InitValue_Config_2000(36) = 0
        InitValue_Config_2000(37) = 0
        InitValue_Config_2000(38) = 2
        InitValue_Config_2000(39) = 2
        InitValue_Config_2000(41) = 30
        InitValue_Config_2000(40) = 5
        InitValue_Config_2000(42) = 0
        InitValue_Config_2000(43) = 100
        InitValue_Config_2000(44) = 100
        InitValue_Config_2000(45) = 0
        InitValue_Config_2000(46) = 100
        InitValue_Config_2000(47) = 100
        InitValue_Config_2000(48) = 3
        InitValue_Config_2000(49) = 5
        InitValue_Config_2000(50) = 0
        InitValue_Config_2000(51) = 0
        InitValue_Config_2000(52) = 50
        InitValue_Config_2000(53) = 1
        InitValue_Config_2000(53) = 1
        InitValue_Config_2000(54) = 0


        ' These 121 words are stored as given rather than derived, and the trailing labels tag
        ' groups of entries. Editing one literal therefore changes only that word in the table
        ' handed to BigConfig_3000.
        InitValue_Config_3000(0) = 13369 '中文繁体CH2      与钣金蓝一致
        InitValue_Config_3000(1) = 5402
        InitValue_Config_3000(2) = 19549
        InitValue_Config_3000(3) = 37498
        InitValue_Config_3000(4) = 256
        InitValue_Config_3000(5) = 9984
        InitValue_Config_3000(6) = 8448
        InitValue_Config_3000(7) = 13824
        InitValue_Config_3000(8) = 14848
        InitValue_Config_3000(9) = 256
        InitValue_Config_3000(10) = 2048
        InitValue_Config_3000(11) = 512
        InitValue_Config_3000(12) = 5888
        InitValue_Config_3000(13) = 6912
        InitValue_Config_3000(14) = 256
        InitValue_Config_3000(15) = 16384
        InitValue_Config_3000(16) = 19968
        InitValue_Config_3000(17) = 23393  '德文：CH7
        InitValue_Config_3000(18) = 26467
        InitValue_Config_3000(19) = 256
        InitValue_Config_3000(20) = 30720 '捷克： CHF
        InitValue_Config_3000(21) = 37269
        InitValue_Config_3000(22) = 32768 '匈牙利
        InitValue_Config_3000(23) = 34816
        InitValue_Config_3000(24) = 256
        InitValue_Config_3000(25) = 31744 '荷兰
        InitValue_Config_3000(26) = 32000
        InitValue_Config_3000(27) = 29952
        InitValue_Config_3000(28) = 52736
        InitValue_Config_3000(29) = 256
        InitValue_Config_3000(30) = 38912  '葡萄牙P
        InitValue_Config_3000(31) = 39680
        InitValue_Config_3000(32) = 28160  '西班牙
        InitValue_Config_3000(33) = 29696
        InitValue_Config_3000(34) = 256
        InitValue_Config_3000(35) = 40448  '斯洛伐
        InitValue_Config_3000(36) = 41472
        InitValue_Config_3000(37) = 42496
        InitValue_Config_3000(38) = 43520
        InitValue_Config_3000(39) = 256
        InitValue_Config_3000(40) = 44544   '俄罗斯A
        InitValue_Config_3000(41) = 45568
        InitValue_Config_3000(42) = 46592  '土耳其
        InitValue_Config_3000(43) = 47616
        InitValue_Config_3000(44) = 256
        InitValue_Config_3000(45) = 48640  '斯洛文尼亚
        InitValue_Config_3000(46) = 49664 '保加利亚
        InitValue_Config_3000(47) = 0
        InitValue_Config_3000(48) = 0 '用户1
        InitValue_Config_3000(49) = 256
        InitValue_Config_3000(50) = 65280 '用户2
        InitValue_Config_3000(51) = 0 '用户3
        InitValue_Config_3000(52) = 0 '用户4
        InitValue_Config_3000(53) = 0
        InitValue_Config_3000(54) = 0  '用户5
        InitValue_Config_3000(55) = 65024
        InitValue_Config_3000(56) = 0
        InitValue_Config_3000(57) = 0
        InitValue_Config_3000(58) = 0
        InitValue_Config_3000(59) = 0  '用户4
        ' A second block starts 60 indices after the first and runs to 120. The matching labels at
        ' 30/90, 32/92, 35/95 and 40/100 show the same layout at that offset.
        InitValue_Config_3000(60) = 13369 '中文繁体CH1
        InitValue_Config_3000(61) = 5402
        InitValue_Config_3000(62) = 19549
        InitValue_Config_3000(63) = 37498
        InitValue_Config_3000(64) = 256
        InitValue_Config_3000(65) = 9984
        InitValue_Config_3000(66) = 8448
        InitValue_Config_3000(67) = 13824
        InitValue_Config_3000(68) = 14848
        InitValue_Config_3000(69) = 256
        InitValue_Config_3000(70) = 2048
        InitValue_Config_3000(71) = 512
        InitValue_Config_3000(72) = 5888
        InitValue_Config_3000(73) = 6912
        InitValue_Config_3000(74) = 256
        InitValue_Config_3000(75) = 16384
        InitValue_Config_3000(76) = 19968
        InitValue_Config_3000(77) = 23393
        InitValue_Config_3000(78) = 26467
        InitValue_Config_3000(79) = 256
        InitValue_Config_3000(80) = 30720
        InitValue_Config_3000(81) = 37269
        InitValue_Config_3000(82) = 32768
        InitValue_Config_3000(83) = 34816
        InitValue_Config_3000(84) = 256
        InitValue_Config_3000(85) = 31744
        InitValue_Config_3000(86) = 0
        InitValue_Config_3000(87) = 29952
        InitValue_Config_3000(88) = 52736
        InitValue_Config_3000(89) = 256
        InitValue_Config_3000(90) = 38912  '葡萄牙P
        InitValue_Config_3000(91) = 39680
        InitValue_Config_3000(92) = 28160   '西班牙
        InitValue_Config_3000(93) = 29696
        InitValue_Config_3000(94) = 256
        InitValue_Config_3000(95) = 40448  '斯洛伐
        InitValue_Config_3000(96) = 41472
        InitValue_Config_3000(97) = 42496
        InitValue_Config_3000(98) = 43520
        InitValue_Config_3000(99) = 256
        InitValue_Config_3000(100) = 44544  '俄罗斯A
        InitValue_Config_3000(101) = 45568
        InitValue_Config_3000(102) = 46592  '土耳其4
        InitValue_Config_3000(103) = 47616
        InitValue_Config_3000(104) = 256
        InitValue_Config_3000(105) = 48640
        InitValue_Config_3000(106) = 49664  '用户3
        InitValue_Config_3000(107) = 0
        InitValue_Config_3000(108) = 0
        InitValue_Config_3000(109) = 256
        InitValue_Config_3000(110) = 65280
        InitValue_Config_3000(111) = 0
        InitValue_Config_3000(112) = 0
        InitValue_Config_3000(113) = 0
        InitValue_Config_3000(114) = 0
        InitValue_Config_3000(115) = 65024
        InitValue_Config_3000(116) = 0
        InitValue_Config_3000(117) = 0
        InitValue_Config_3000(118) = 0
        InitValue_Config_3000(119) = 0
        ' Index 120 is the last of the 121 slots counted for BigConfig_3000.
        InitValue_Config_3000(120) = 0  '用户3

        ' The three header slots 0–2 are set one by one, with slot 2 the only nonzero value. The
        ' loop below fills the remaining 64 slots.
        InitValue_Config_4000(0) = 0    '与钣金蓝一致
        InitValue_Config_4000(1) = 0
        InitValue_Config_4000(2) = 1 '多功能继电器1
        ' Sixteen passes of four writes each: pass i sets indices 3+4i through 6+4i. So i = 0
        ' writes 3–6, and i = 15 writes 63–66, the last index of the 67-element array. Together
        ' with slots 0–2 this covers every index once; raising the loop bound past 15 would index
        ' beyond the array and throw.
        For i As Integer = 0 To 15
            ' Writing 0 explicitly matters on a repeat call, since the Public array may hold other
            ' values by then.
            InitValue_Config_4000(3 + 4 * i) = 0
            InitValue_Config_4000(4 + 4 * i) = 0
            InitValue_Config_4000(5 + 4 * i) = 0
            InitValue_Config_4000(6 + 4 * i) = 0

        Next


        ' Same header and loop as the 4000 table, but in its own array. The two BigConfig objects
        ' are therefore built from separate arrays, and a write to one array does not touch the
        ' other.
        InitValue_Config_4100(0) = 0    '与钣金蓝一致
        InitValue_Config_4100(1) = 0
        InitValue_Config_4100(2) = 1 '多功能继电器1
        For i As Integer = 0 To 15
            InitValue_Config_4100(3 + 4 * i) = 0
            InitValue_Config_4100(4 + 4 * i) = 0
            InitValue_Config_4100(5 + 4 * i) = 0
            InitValue_Config_4100(6 + 4 * i) = 0

        Next

        ' Construction waits until every array is filled, so each BigConfig is built from finished
        ' defaults. The arguments are the value array, base address, element count and name; the
        ' count equals the array length, 84 here for indices 0–83.
        BigConfig_1000 = New BigConfig(InitValue_Config_1000, Mod_Enum_X600.Addr_Config_1000, 84, "Config_1000")
        BigConfig_1106 = New BigConfig(InitValue_Config_1106, Mod_Enum_X600.Addr_Config_1106, 48, "Config_1106")
        BigConfig_2000 = New BigConfig(InitValue_Config_2000, Mod_Enum_X600.Addr_Config_2000, 55, "Config_2000")
        ' The count of 121 matches the 0–120 range filled above, the largest of the six tables.
        BigConfig_3000 = New BigConfig(InitValue_Config_3000, Mod_Enum_X600.Addr_Config_3000, 121, "Config_3000")
        ' For the two 4000-range tables the address is a UInteger literal (UI suffix) instead of a
        ' Mod_Enum_X600 constant. It equals the number in the table and name: 4000 here and 4100
        ' below.
        BigConfig_4000 = New BigConfig(InitValue_Config_4000, 4000UI, 67, "Config_4000")
        BigConfig_4100 = New BigConfig(InitValue_Config_4100, 4100UI, 67, "Config_4100")

    End Sub

End Module
