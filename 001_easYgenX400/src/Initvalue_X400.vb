Module Initvalue_X400
    ''' <summary>
    ''' Each upper bound is one less than the count later passed to BigConfig: 83 gives the 84
    ''' values of block 1000. A size changed here must be changed in that count too.
    ''' </summary>
    Public InitValue_Config_1000(83) As UInt16
    Public InitValue_Config_1106(63) As UInt16
    Public InitValue_Config_2000(59) As UInt16      '报警参数（参考Constant.ini定义区域）
    Public InitValue_Config_3000(120) As UInt16
    Public InitValue_Config_4000(66) As UInt16
    Public InitValue_Config_4100(66) As UInt16
    Public InitValue_Config_5000(19) As UInt16

    ''' <summary>
    ''' Fills every default table first and only then builds the BigConfig objects from them. The
    ''' BigConfig_ fields stay Nothing until this runs. Each call replaces them with new objects. An
    ''' element never assigned keeps the UInt16 default of 0. A constant above 65535 will not
    ''' compile into a UInt16 slot.
    ''' </summary>
    Sub SetInitvalue()
        '系统配置
        InitValue_Config_1000(0) = 10       '工作年数
        InitValue_Config_1000(1) = 5        '手动加油
        InitValue_Config_1000(2) = 184      '过速停机率
        InitValue_Config_1000(3) = 276      'P（一般不用修改）
        InitValue_Config_1000(4) = 10       'I（一般不用修改）
        InitValue_Config_1000(5) = 1        'D（一般不用修改）
        InitValue_Config_1000(6) = 1        'M_I（一般不用修改）
        InitValue_Config_1000(7) = 1        'mD（一般不用修改）
        InitValue_Config_1000(8) = 3        '速度环极性（0 - 自动返回, 1 - 正命令值, 2 - 负命令值, 3 - 模拟量输入3）
        InitValue_Config_1000(9) = 0        '机组起动次数
        InitValue_Config_1000(10) = 8       '一般启机着车转速上升率
        InitValue_Config_1000(11) = 10      '二次启机着车转速上升率
        InitValue_Config_1000(12) = 10      '第三次启机着车转速上升率
        InitValue_Config_1000(13) = 0       '冬季启机着车转速上升率
        InitValue_Config_1000(14) = 10      '低温天气启机转速上升率
        InitValue_Config_1000(15) = 10      '机组停机转速下降率
        InitValue_Config_1000(16) = 0       '快速停机转速下降率
        InitValue_Config_1000(17) = 20      '风扇提前启动时间（单位：分钟）
        InitValue_Config_1000(18) = 0       '待机加热控制
        InitValue_Config_1000(19) = 50      '加热、预润滑时间(0~250分钟)
        InitValue_Config_1000(20) = 1180    '通讯波特率、校验方式  115200  0
        InitValue_Config_1000(21) = 4       'Modbus地址
        InitValue_Config_1000(22) = 100     '初始化连接后延时时间(预留)
        InitValue_Config_1000(23) = 264     '----------
        InitValue_Config_1000(24) = 196     '机组额定电压（406 - 690）
        InitValue_Config_1000(25) = 1200    '机组额定频率（120=60Hz，或100=50Hz）
        InitValue_Config_1000(26) = 1710    '额定电压5  LBY  0~900
        InitValue_Config_1000(27) = 450     '额定频率5   LBY  50~120
        InitValue_Config_1000(28) = 570     '220V额定电压相数   0-0；1-2；2-3
        InitValue_Config_1000(29) = 98      '7.软件版本
        InitValue_Config_1000(30) = 103     '4 :4缸     6 :6缸
        InitValue_Config_1000(31) = 10      '电压转换率（2%~100%）
        InitValue_Config_1000(32) = 50      '过速百分比（50%~150%）
        InitValue_Config_1000(33) = 80      '功率因数设定（0~100）
        InitValue_Config_1000(34) = 0       '自动辅机到自动选择（0-> 程序,1-> Q20本地编程,2-> Q30远程编程,3->逻辑量输入选择，4->使用综合屏逻辑量调节），大于等于1，可在综合屏上控制运行
        InitValue_Config_1000(35) = 0       '并车方式（0-单级关正常 PROHIBIT，1-负荷没降为0，并车就起动PERMISSIVE，3-组三方式）
        InitValue_Config_1000(36) = 0       '上位机调速方式
        InitValue_Config_1000(37) = 0      '1号发电机
        InitValue_Config_1000(38) = 0      '1号市电
        InitValue_Config_1000(39) = 60      '手动暖机功能取消
        InitValue_Config_1000(40) = 330     '电流变比
        InitValue_Config_1000(41) = 80      '电流变比
        InitValue_Config_1000(42) = 25      '信号远传（电阻/ma）
        InitValue_Config_1000(43) = 1       '负荷分配曲线
        InitValue_Config_1000(44) = 1       '系统用途  1负载型，0并网型
        InitValue_Config_1000(45) = 0       '数值不持久
        InitValue_Config_1000(46) = 500     '急停复位原则时间
        InitValue_Config_1000(47) = 500     '过速测试模式百分比
        InitValue_Config_1000(48) = 120     '电站组网备用机组
        InitValue_Config_1000(49) = 30      '电站组网10分钟最大负荷百分比
        InitValue_Config_1000(50) = 250     'Q11GT过渡电压滤波系数
        InitValue_Config_1000(51) = 0       '3376和D200是否开市电分闸
        InitValue_Config_1000(52) = 2       '一键启停上电自动功能 GGR61
        InitValue_Config_1000(53) = 3       '3记录历史模式选择 GGR61
        InitValue_Config_1000(54) = 5       '5重故障停机时间  默认为30秒，上限为5-30秒。
        InitValue_Config_1000(55) = 6       '6长寿命螺杆停机的时间 默认为20秒，上限为5-30秒
        InitValue_Config_1000(56) = 0       '7 长寿命螺杆泵定时启停功能

        InitValue_Config_1000(57) = 36      '发电机组过载百分比
        InitValue_Config_1000(58) = 1       '发电机组电压比

        InitValue_Config_1000(59) = 20      '发电机组延时（APPOH@BYS）
        InitValue_Config_1000(60) = 2       '35%-60%如果有燃油、油漆、水、烟雾传感器
        InitValue_Config_1000(61) = 20       '40%-65%，过速百分比 =33%~110%（条件变更）
        InitValue_Config_1000(62) = 10      '功率因素（-1.2~0.2-2.0~1.2）
        InitValue_Config_1000(63)= 20
        InitValue_Config_1000(64)= 11      'ModBus 波特率
        InitValue_Config_1000(65)=  20     'ModBus 数据位
        InitValue_Config_1000(66)=  12       'ModBus 停止位
        InitValue_Config_1000(67)= 20       'ModBus 校验位
        InitValue_Config_1000(68)= 0       'ModBus 设置
        InitValue_Config_1000(69)= 0
        InitValue_Config_1000(70)= 0
        InitValue_Config_1000(71)= 1
        InitValue_Config_1000(72)= 0    'Time of the One-key Locking(1178)
        InitValue_Config_1000(73)= 500   '  Return Mode Idle Time(1179)
        InitValue_Config_1000(74)= 2    'Idle Mode Two Time(1180)
        InitValue_Config_1000(75)= 360    '  Digits After The (1181)
        InitValue_Config_1000(76)= 140      'Convert Ratio For Oil Pressure Sensor(1182)
        InitValue_Config_1000(77)= 200    '    Alarm At Rated Revs Delay(1184)
        InitValue_Config_1000(78)= 0      'Minimum Measurable Resistance(1185)
        InitValue_Config_1000(79)= 0      'DLONUM(1186)
        InitValue_Config_1000(80)=   0
        InitValue_Config_1000(81)= 8
        InitValue_Config_1000(82)= 8
        ' Index 83 is the last slot. A new parameter needs a larger upper bound, a line here and a
        ' count above 84 in the BigConfig call, all together.
        InitValue_Config_1000(83)= 3
        '------------------------
        InitValue_Config_1106(0) = 0        '0-> 传感器起用,1->自动,2->需要设置设定点
        ' Indices 1 to 15 hold the same run of values (210, 280, 390 down to 20) as indices 49 to
        ' 63 further down. They are separate slots, so changing one run leaves the other as it is.
        InitValue_Config_1106(1) = 210      'P
        InitValue_Config_1106(2) = 280      'I
        InitValue_Config_1106(3) = 390      'D
        InitValue_Config_1106(4) = 560      'M_I
        InitValue_Config_1106(5) = 1160      'Mb
        InitValue_Config_1106(6) = 2580      'Mf
        InitValue_Config_1106(7) = 3000      'mD
        InitValue_Config_1106(8) = 140      'Bt
        InitValue_Config_1106(9) = 110     'Pt
        InitValue_Config_1106(10) = 100      'It
        InitValue_Config_1106(11) = 90      'Dt
        InitValue_Config_1106(12) = 80      'M_It
        InitValue_Config_1106(13) = 60     'MD
        InitValue_Config_1106(14) = 40      'mDt
        InitValue_Config_1106(15) = 20      'Pf
        InitValue_Config_1106(16) = 150      '过电流跳闸时间自动加载延时
        InitValue_Config_1106(17) = 300    '过电流跳闸时间自动减载速率
        InitValue_Config_1106(18) = 500      '市电过电流跳闸时间自动加载延时
        InitValue_Config_1106(19) = 860      '市电过电流跳闸时间自动减载速率
        InitValue_Config_1106(20) = 1000     '市电过电流跳闸时间自动空载延时
        InitValue_Config_1106(21) = 1320      '市电过电流跳闸时间重载延时
        InitValue_Config_1106(22) = 1680    '市电过电流跳闸时间满载延时
        InitValue_Config_1106(23) = 2000      '市电 IMT_DT
        InitValue_Config_1106(24) = 0      '侦测功率设定重载负载延时
        InitValue_Config_1106(25) = 100      '侦测功率设定逆功率延时
        InitValue_Config_1106(26) = 200      '恢复1号发电机
        InitValue_Config_1106(27) = 400     '恢复2号发电机
        InitValue_Config_1106(28) = 500     '恢复 CB-Aux
        InitValue_Config_1106(29) = 700     '01H 命令可-A
        InitValue_Config_1106(30) = 1000      '电流分配具
        InitValue_Config_1106(31) = 1000     'CAN
        InitValue_Config_1106(32) = 0    '8机组起动次数 , PROGRAM mMMA（左起动程序）*Q20命令电流传感器-A
        InitValue_Config_1106(33) = 200      '起动次数标定8+5.0
        InitValue_Config_1106(34) = 400      '7个键标定8+2.5
        InitValue_Config_1106(35) = 800     'ESMn(0x0006)
        InitValue_Config_1106(36) = 1000      'Earth Fault Minimum Delay Time(0x0008)
        InitValue_Config_1106(37) = 1200     'Gen Earth Fault Integrating Time Dial(0x0009)
        InitValue_Config_1106(38) = 1600      'Gen Earth Fault Alarm Time Delay(0x000A)
        InitValue_Config_1106(39) = 2000      'Gen Earth Fault Minimum Delay Time(0x000B) 
        InitValue_Config_1106(40) = 0     'Mains Undervoltage Integrating Time Dial(0x000C)
        InitValue_Config_1106(41) = 10     'Mains Undervoltage Alarm Time Delay(0x000D)
        InitValue_Config_1106(42) = 20     'Mains Alarm_ Minimum Delay Time(0x000E)
        InitValue_Config_1106(43) = 40      'Mains Overvoltage Alarm Time Delay(0x000F)
        InitValue_Config_1106(44) = 50     'Mains Overvoltage Alarm_ Minimum Delay Time(0x0010)
        InitValue_Config_1106(45) = 60     'Speed Mismatch Trip Delay(0x0011) 
        InitValue_Config_1106(46) = 80     'Under Speed Shutdown Delay(0x0012)
        InitValue_Config_1106(47) = 100     'Under Speed Minimum Delay Time(0x0013) 
        InitValue_Config_1106(48) = 0     'Preheat Feedback Delay(0x0014)
        ' This run repeats the values of indices 1 to 15 in the same order.
        InitValue_Config_1106(49) = 210     'Start Waiting Delay(0x0015)
        InitValue_Config_1106(50) = 280     'Delay Between Starts(0x0016)
        InitValue_Config_1106(51) = 390     'One Crank Delay(0x0017)
        InitValue_Config_1106(52) = 560     'G Open Delay Time(0x0018)
        InitValue_Config_1106(53) = 1160   ' M Open Delay Time(0x0019)
        InitValue_Config_1106(54) = 2580   ' Transfer Delay Time(0x001a)
        InitValue_Config_1106(55) = 3000   ' Start Gen Delay(0x001b)
        InitValue_Config_1106(56) = 140   ' Stable Time Before Alarm At Rated Revs(0x001c)
        InitValue_Config_1106(57) = 110    '  Idle Mode One Time(0x001d)
        InitValue_Config_1106(58) = 100    '  Idle Mode Three Time(0x001e)
        InitValue_Config_1106(59) = 90    '  Warming Time 1(0x001f)
        InitValue_Config_1106(60) = 80   '   Warming Time 2(0x0020)
        InitValue_Config_1106(61) = 60   '   Stable Time1 After Warming(0x0021)
        InitValue_Config_1106(62) = 40   '   Stable Time2 After Warming(0x0022)
        ' Index 63 is the last slot, matching the count of 64.
        InitValue_Config_1106(63) = 20   '  Alarm At Rated Revs Delay(0x0023)

        '-----------------------
        InitValue_Config_2000(0) = 0        '0~2 数字量输入1 - 0-常开,1-常闭,2 常开,不侦测
        InitValue_Config_2000(1) = 0        '0~2 数字量输入2 - 0-常开,1-常闭,2 常开,不侦测
        InitValue_Config_2000(2) = 0        '0~2 数字量输入3 - 0-常开,1-常闭,2 常开,不侦测
        InitValue_Config_2000(3) = 50       '0~200 模拟量输入1 报警上限
        InitValue_Config_2000(4) = 55       '0~200 模拟量输入1 报警上上限
        InitValue_Config_2000(5) = 60       '0~200 模拟量输入1 停机限
        InitValue_Config_2000(6) = 0        '0~2 模拟量输入1 - 0:只报警, 1:报警+停机(自动复位),2:报警+停机(手动复位)
        InitValue_Config_2000(7) = 0        '0~200 模拟量输入2 报警限
        InitValue_Config_2000(8) = 0        '0~200 模拟量输入2 报警上上限
        InitValue_Config_2000(9) = 1        '0~200 模拟量输入2 停机限
        InitValue_Config_2000(10) = 0       '0~2 模拟量输入2 - 0:只报警, 1:报警+停机(自动复位),2:报警+停机(手动复位)
        InitValue_Config_2000(11) = 0       '0~200 模拟量输入3 报警下限
        InitValue_Config_2000(12) = 0       '0~200 模拟量输入3 报警下下限
        InitValue_Config_2000(13) = 30      '0~200 模拟量输入3 停机限
        InitValue_Config_2000(14) = 0       '0~2 模拟量输入3 - 0:只报警, 1:报警+停机(自动复位),2:报警+停机(手动复位)
        InitValue_Config_2000(15) = 0       '0~200 模拟量输入4 报警限
        InitValue_Config_2000(16) = 1       '0~200 模拟量输入4 报警上上限
        InitValue_Config_2000(17) = 0       '0~200 模拟量输入4 停机限
        InitValue_Config_2000(18) = 0       '0~2 模拟量输入4 - 0:只报警, 1:报警+停机(自动复位),2:报警+停机(手动复位)
        InitValue_Config_2000(19) = 0       '0~200 模拟量输入5 报警限
        InitValue_Config_2000(20) = 30      '0~200 模拟量输入5 报警上上限
        InitValue_Config_2000(21) = 0       '0~200 模拟量输入5 停机限
        InitValue_Config_2000(22) = 16      '0~2 模拟量输入5 - 0:只报警, 1:报警+停机(自动复位),2:报警+停机(手动复位)
        InitValue_Config_2000(23) = 3       '10~90 模拟量输入6 报警限
        InitValue_Config_2000(24) = 18      '0~200 模拟量输入6 报警上上限
        InitValue_Config_2000(25) = 0       '0~200 模拟量输入6 停机限
        InitValue_Config_2000(26) = 1       '0~2 模拟量输入6 - 0:只报警, 1:报警+停机(自动复位),2:报警+停机(手动复位)
        InitValue_Config_2000(27) = 3       '0~200 模拟量输入7 报警限
        InitValue_Config_2000(28) = 0       '0~200 模拟量输入7 报警上上限
        InitValue_Config_2000(29) = 304     '0~200 模拟量输入7 停机限
        InitValue_Config_2000(30) = 290     '0~2 模拟量输入7 - 0:只报警, 1:报警+停机(自动复位),2:报警+停机(手动复位)
        InitValue_Config_2000(31) = 5       '10~90 模拟量输入8 报警限
        InitValue_Config_2000(32) = 0       '0~200 模拟量输入8 报警上上限
        InitValue_Config_2000(33) = 1000    '0~200 模拟量输入8 停机限
        InitValue_Config_2000(34) = 0       '0~2 模拟量输入8 - 0:只报警, 1:报警+停机(自动复位),2:报警+停机(手动复位)
        ' Indices 35 to 37 pair with digital inputs 1 to 3 at indices 0 to 2, in the same order.
        InitValue_Config_2000(35) = 0       '0~1 数字量输入1停机方式 - 0:暖机结束后停机，1:立刻停机
        InitValue_Config_2000(36) = 0       '0~1 数字量输入2停机方式 - 0:暖机结束后停机，1:立刻停机
        InitValue_Config_2000(37) = 0       '0~1 数字量输入3停机方式 - 0:暖机结束后停机，1:立刻停机
        InitValue_Config_2000(38) = 2       'G34高电平有效，或者低电平有效
        InitValue_Config_2000(39) = 2
        ' Index 41 is written before index 40. Each line sets its own slot, so the order of these
        ' two lines has no effect.
        InitValue_Config_2000(41) = 30      'PowerFkmp ND 停机
        InitValue_Config_2000(40) = 5       ' PowerFkmp: PowerFkmp -0.6
        InitValue_Config_2000(42) = 0       'Type For Power Unbalance Trip
        InitValue_Config_2000(43) = 100   'Power Unbalance Delay (0~90%)
        InitValue_Config_2000(44) = 100       'Common Alarm Delay(0~900(s))
        InitValue_Config_2000(45) = 0      'Comm_Err_Delay(0~600(s))
        InitValue_Config_2000(46) = 100      ' Operation After Stop Error Delay(0~900(s))
        InitValue_Config_2000(47) = 100      '发电机过频率延时 - 0.0-25.0Hz
        InitValue_Config_2000(48) = 3   ' Bark_ Width(1029)
        InitValue_Config_2000(49) = 5      ' Treats A Crank Fail Time(1030)
        InitValue_Config_2000(50) = 0      'Overhaul Alarm Time(1031)
        InitValue_Config_2000(51) = 0      'User_Define(1032) 

        InitValue_Config_2000(52) = 50    '  (1033)Low Fuel Alarm Time(1033)
        InitValue_Config_2000(53) = 1    '  (1034)Low Fuel Alarm Threshold(1034)
        InitValue_Config_2000(54) = 0    '  (1035)On Of The Oil Alarm(1035)
        InitValue_Config_2000(55) = 0    '  (1036)The Water Alarm(1036)
        InitValue_Config_2000(56) = 0    '  (1037)The Smoke Alarm(1037)
        InitValue_Config_2000(57) = 0    '  (1038)Management Time(1038)
        InitValue_Config_2000(58) = 100    '  (1039)Value Of Fuel Prealarm(1039)
        ' Index 59 is the last slot, matching the count of 60.
        InitValue_Config_2000(59) = 80    '  (1040)Value Of Fuel Alarm(1040)
        '--------------------------
        InitValue_Config_3000(0) = 13369    'OUTA1: 辅助输入 常开 高
        InitValue_Config_3000(1) = 5402     'OUTA2: 互投功能 自投 高
        InitValue_Config_3000(2) = 19549    'OUTB1: 启动/充电 启动/充电 高
        InitValue_Config_3000(3) = 37498    'OUTC1: 上一级市电断路器 02号断路器 低
        InitValue_Config_3000(4) = 256    'OUTC2: 上一级发电断路器 01号断路器 低
        InitValue_Config_3000(5) = 9984     'OUTC3: 燃油电磁阀 燃油电磁阀 高
        InitValue_Config_3000(6) = 8448     'OUTC4: 关断电磁阀 运行反馈 低
        InitValue_Config_3000(7) = 13824     '2路输出5停止 无 未定义
        InitValue_Config_3000(8) =     14848     '2路输出6运行 无 未定义
        InitValue_Config_3000(9) =     256     '9
        InitValue_Config_3000(10) =     2048     '10 市电空载加速 无 未定义
        InitValue_Config_3000(11) =     512     ' 11 市电重载加速 无 未定义
        InitValue_Config_3000(12) =     5888     '12 发电空载加速 无 未定义
        InitValue_Config_3000(13) = 6912    '13发电重载加速 无 未定义
        InitValue_Config_3000(14) = 256    '14 2路输出7故障 无 未定义
        InitValue_Config_3000(15) = 16384    '15紧急停机 紧急停机 低
        InitValue_Config_3000(16)= 19968   ' 16 1级报警 报警 高
        InitValue_Config_3000(17)=  23393     '17 2级报警 报警 高
        InitValue_Config_3000(18)= 26467     '18 3 级报警 报警 高
        InitValue_Config_3000(19)= 256     '19 1路输入4公共报警 报警 高
        InitValue_Config_3000(20)= 30720     '20 2路输入低柴油 高
        InitValue_Config_3000(21)= 37269     '21预润滑 预润滑 高
        InitValue_Config_3000(22)= 32768     ' 22备用电源转换 啥都没有 低
        InitValue_Config_3000(23)= 34816     ' 2路输出8故障 无 未定义
        InitValue_Config_3000(24)= 256     '24
        InitValue_Config_3000(25)= 31744     ' 25自动方式 自动方式 高
        InitValue_Config_3000(26)= 32000     '26手动方式 手动方式 低
        InitValue_Config_3000(27)= 29952     '27维护方式 维护方式 高
        InitValue_Config_3000(28)= 52736     '方式选择处于关 待机运行 低
        InitValue_Config_3000(29)= 256     '29 1路输入9车距 无 未定义
        InitValue_Config_3000(30)= 38912     '30断路器闭合 断路器闭合 高
        InitValue_Config_3000(31)= 39680     '合闸允许输出 合闸允许 高
        InitValue_Config_3000(32)= 28160     '合闸脉冲 合闸脉冲 高
        InitValue_Config_3000(33)= 29696     '分闸输出 分闸脉冲 高
        InitValue_Config_3000(34)= 256     '34 程序断路器1辅助 无 未定义
        InitValue_Config_3000(35)= 40448     '警告公共 警告 高
        InitValue_Config_3000(36)=41472     '36 市网故障 市电故障 高
        InitValue_Config_3000(37)= 42496     ' 37 蓄电池电压低 蓄电池电压低 高
        InitValue_Config_3000(38)= 43520     'Glass Tank 喷泉水箱玻璃罩温度告警 高
        InitValue_Config_3000(39)= 256     '39 1路输入补水 无 未定义
        InitValue_Config_3000(40)= 44544     '40 1路输入射气 无 未定义
        InitValue_Config_3000(41)= 45568     '41 1路输入溢气 无 未定义
        InitValue_Config_3000(42)= 46592     '42 1路输入坏极限 无 未定义
        InitValue_Config_3000(43)= 47616     '43 1路输入清水含氯量低   高
        InitValue_Config_3000(44)= 256     '44 断路器1辅助 无 未定义
        InitValue_Config_3000(45)= 48640     '45 断路器开口 无 未定义
        InitValue_Config_3000(46)= 49664     '46 市网故障 无 未定义
        InitValue_Config_3000(47)= 0     '常开告警 无 未定义
        InitValue_Config_3000(48)= 0     '常闭告警 无 未定义
        InitValue_Config_3000(49)= 256     '49 1路输入深水池液位/盐水泵回流系统电源 无 未定义
        InitValue_Config_3000(50)= 65280    '50 消防控制 无 未定义
        InitValue_Config_3000(51)= 0     '51 系统校验 系统校验 低
        InitValue_Config_3000(52)= 0     ' 52电厂低温告警 无 未定义
        InitValue_Config_3000(53)= 0    '53 电厂保温告警 无 未定义
        InitValue_Config_3000(54)= 0     '54 锅炉房温度过高 无 未定义
        InitValue_Config_3000(55)= 65024     '55 市电证实 无 未定义
        InitValue_Config_3000(56)= 0   ' 56  3路输出表输出 1路输入表输出 未定义
        InitValue_Config_3000(57)= 0     '57 3路输出空输出 2路输入表输出 未定义
        InitValue_Config_3000(58)= 0     '58 远程控制 无 未定义
        InitValue_Config_3000(59)= 0     '59 4路输出表输出 2路输入表输出 未定义
        ' This is the start of the second copy. Index 60 + n takes the default of index n.
        InitValue_Config_3000(60)= 13369     '60
        InitValue_Config_3000(61)= 5402     '61
        InitValue_Config_3000(62)= 19549     '62
        InitValue_Config_3000(63)= 37498 
        InitValue_Config_3000(64)= 256
        InitValue_Config_3000(65)= 9984 
        InitValue_Config_3000(66)= 8448
        InitValue_Config_3000(67)= 13824
        InitValue_Config_3000(68)= 14848
        InitValue_Config_3000(69)= 256
        InitValue_Config_3000(70)= 2048
        InitValue_Config_3000(71)= 512
        InitValue_Config_3000(72)= 5888
        InitValue_Config_3000(73)= 6912
        InitValue_Config_3000(74)= 256
        InitValue_Config_3000(75)= 16384
        InitValue_Config_3000(76)= 19968
        InitValue_Config_3000(77)= 23393
        InitValue_Config_3000(78)= 26467
        InitValue_Config_3000(79)= 256
        InitValue_Config_3000(80)= 30720
        InitValue_Config_3000(81)= 37269
        InitValue_Config_3000(82)= 32768
        InitValue_Config_3000(83)= 34816
        InitValue_Config_3000(84)= 256
        InitValue_Config_3000(85)= 31744
        InitValue_Config_3000(86)= 0      'N/A
        InitValue_Config_3000(87)= 29952
        InitValue_Config_3000(88)= 52736
        InitValue_Config_3000(89)= 256
        InitValue_Config_3000(90)= 38912
        InitValue_Config_3000(91)= 39680
        InitValue_Config_3000(92)= 28160
        InitValue_Config_3000(93)= 29696
        InitValue_Config_3000(94)= 256
        InitValue_Config_3000(95)= 40448
        InitValue_Config_3000(96)= 41472
        InitValue_Config_3000(97)= 42496
        InitValue_Config_3000(98)= 43520
        InitValue_Config_3000(99)= 256
        InitValue_Config_3000(100)= 44544
        InitValue_Config_3000(101)= 45568
        InitValue_Config_3000(102)= 46592
        InitValue_Config_3000(103)= 47616
        InitValue_Config_3000(104)= 256
        InitValue_Config_3000(105)= 48640
        InitValue_Config_3000(106)= 49664
        InitValue_Config_3000(107)= 0
        InitValue_Config_3000(108)= 0
        InitValue_Config_3000(109)= 256
        InitValue_Config_3000(110)= 65280
        InitValue_Config_3000(111)= 0
        InitValue_Config_3000(112)= 0
        InitValue_Config_3000(113)= 0
        InitValue_Config_3000(114)= 0
        InitValue_Config_3000(115)= 65024
        InitValue_Config_3000(116)= 0
        InitValue_Config_3000(117)= 0
        InitValue_Config_3000(118)= 0
        InitValue_Config_3000(119)= 0
        ' Index 120 is the last slot, matching the count of 121. It has no partner in the first
        ' half.
        InitValue_Config_3000(120)= 0             '120
        '---------------------------------
        InitValue_Config_4000(0) = 0        '0~2 快捷键: 手动加油 按键保护检查使能 0=是,停机自动保护, 1=是,停机手动保护, 2=不是
        InitValue_Config_4000(1) = 0        '参数保护检查使能 - 0=是,停机自动保护, 1=是,停机手动保护, 2=不是
        ' Indices 0 to 2 come before the repeated groups that start at index 3.
        InitValue_Config_4000(2) = 1        '模拟量输入传感器模式
        '按键功能使能
        For i As Integer = 0 To 15
            ' This loop runs sixteen groups of four slots. When i is 0 it writes 3 to 6. When i is
            ' 15 it writes 63 to 66, the array's last index. A loop bound above 15 would index
            ' past 66 and throw IndexOutOfRangeException.
            InitValue_Config_4000(3 + i * 4) = 0
            InitValue_Config_4000(4 + i * 4) = 0
            InitValue_Config_4000(5 + i * 4) = 0
            InitValue_Config_4000(6 + i * 4) = 0
        Next
        ' Block 4100 gets the same defaults as block 4000, line for line, so a default changed in
        ' one block is not changed in the other.
        InitValue_Config_4100(0) = 0        '0~2 快捷键: 手动加油 按键保护检查使能 0=是,停机自动保护, 1=是,停机手动保护, 2=不是
        InitValue_Config_4100(1) = 0        '参数保护检查使能 - 0=是,停机自动保护, 1=是,停机手动保护, 2=不是
        InitValue_Config_4100(2) = 1        '模拟量输入传感器模式
        '按键功能使能
        For i As Integer = 0 To 15
            ' This loop uses the same layout as the one above: 3 + i * 4 to 6 + i * 4, for i from
            ' 0 to 15, covers indices 3 to 66.
            InitValue_Config_4100(3 + i * 4) = 0
            InitValue_Config_4100(4 + i * 4) = 0
            InitValue_Config_4100(5 + i * 4) = 0
            InitValue_Config_4100(6 + i * 4) = 0
        Next
        '-----------------------------------------
        '发电机原始出厂信息
        InitValue_Config_5000(0) = 95       '5000~5019 发电机原始出厂信息
        InitValue_Config_5000(1) = 124      '5000~5019 发电机原始出厂信息
        InitValue_Config_5000(2) = 276      '5000~5019 发电机原始出厂信息
        InitValue_Config_5000(3) = 346      '5000~5019 发电机原始出厂信息
        InitValue_Config_5000(4) = 0        '5000~5019 发电机原始出厂信息
        InitValue_Config_5000(5) = 0        '5000~5019 发电机原始出厂信息
        InitValue_Config_5000(6) = 365      '5000~5019 发电机原始出厂信息
        '5000~5019 发电机原始出厂信息
        InitValue_Config_5000(9) = 0        '5000~5019 发电机原始出厂信息
        InitValue_Config_5000(10) = 10
        InitValue_Config_5000(11) = 2
        InitValue_Config_5000(12) = 2
        InitValue_Config_5000(13) = 2
        InitValue_Config_5000(14) = 2
        InitValue_Config_5000(15) = 2
        InitValue_Config_5000(16) = 2
        InitValue_Config_5000(17) = 2
        InitValue_Config_5000(18) = 1
        ' Index 19 is the last slot, matching the count of 20.
        InitValue_Config_5000(19) = 1


        ' The count must equal the array's upper bound plus one: 83 + 1 = 84, 63 + 1 = 64, 59 + 1
        ' = 60 and 120 + 1 = 121. The name string repeats the field's suffix.
        BigConfig_1000 = New BigConfig(InitValue_Config_1000, Addr_Config_1000, 84, "Config_1000")
        BigConfig_1106 = New BigConfig(InitValue_Config_1106, Addr_Config_1106, 64, "Config_1106")
        BigConfig_2000 = New BigConfig(InitValue_Config_2000, Addr_Config_2000, 60, "Config_2000")
        BigConfig_3000 = New BigConfig(InitValue_Config_3000, Addr_Config_3000, 121, "Config_3000")
        ' These three take their start address as a UInteger literal (UI suffix) equal to the
        ' number in the block name. Their counts are 66 + 1 = 67 and 19 + 1 = 20.
        BigConfig_4000 = New BigConfig(InitValue_Config_4000, 4000UI, 67, "Config_4000")
        BigConfig_4100 = New BigConfig(InitValue_Config_4100, 4100UI, 67, "Config_4100")
        BigConfig_5000 = New BigConfig(InitValue_Config_5000, 5000UI, 20, "Config_5000")
    End Sub


End Module
