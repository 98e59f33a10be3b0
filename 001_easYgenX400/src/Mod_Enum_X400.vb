''' <summary>
''' Lays out, as enumerations, the index order of a controller's configuration, calibration, clock,
''' command, status-bit and measurement tables, and defines the base numbers those tables start
''' from. Every enum uses the default Visual Basic numbering from 0 in steps of 1, so a member's
''' value is its position. Every enum except Fun_05 ends with 总数, whose value is the count of
''' members before it. Adding, removing or reordering a member therefore shifts every later value
''' and the total. The enum sizes line up with the bases at the bottom: Config_1000 has 84 entries
''' and the next base is 1084, and Adjust's 22 entries from 1084 end just before 1106.
''' </summary>
Module Mod_Enum_X400
    ''' <summary>
    ''' Eighty-four entries valued 0 to 83, so 总数 is 84. Counted from 1000, they fill 1000 to 1083
    ''' and stop just before Addr_Adjust_1084.
    ''' </summary>
    Public Enum Config_1000
        市电正常延时
        市电异常延时
        市电欠压阈值
        市电过压阈值
        开关转换延时
        燃油输出时间
        开机延时
        停机延时
        起动次数
        预热时间
        起动时间
        起动间隔时间
        安全运行时间
        开机怠速时间
        高速暖机时间
        高速散热时间
        停机怠速时间
        得电停机时间
        等待停稳时间
        合闸时间
        发动机齿数
        发电机极数
        发电异常延时
        发电过压停机阈值
        发电欠压停机阈值
        欠速停机阈值
        超速停机阈值
        欠频停机阈值
        过频停机阈值
        水温过高停机值
        油压过低停机值
        液位过低警告值
        速度信号丢失延时
        燃油泵关阈值
        输入口1有效类型
        输入口2有效类型
        输入口3有效类型
        输入口4有效类型
        输入口5有效类型
        充电失败电压
        电池电压过高阈值
        电池电压过低阈值
        燃油泵开阈值
        温度传感器开路动作
        油压传感器开路动作
        面板按键禁止
        电流互感器变比
        满载电流
        过流百分比
        过流延时
        维护时间设置
        维护时间到动作
        开关量输出口1设置
        开关量输出口2设置
        开关量输出口3设置
        开关量输出口4设置
        过流类型
        延时倍率
        输入口1设置
        输入口1输入延时
        输入口2设置
        输入口2输入延时
        输入口3设置
        输入口3输入延时
        输入口4设置
        输入口4输入延时
        输入口5设置
        输入口5输入延时
        温度高报警动作
        油压低报警动作
        上电模式选择
        模块地址
        语言选择
        口令
        起动成功条件
        起动成功时发动机转速
        起动成功时发电频率
        起动成功时油压
        起动成功时油压延时
        手动模式ATS动作
        交流制式
        水温类型
        油压类型
        液位类型
        总数
    End Enum
    ''' <summary>
    ''' Each of the four curves has eight X points followed by eight Y points, 64 entries in all.
    ''' From base 1106 the last entry lands on 1169. Each curve's Y block starts 8 after its X
    ''' block, so 油压第1个点X is 16 and 油压第1个点Y is 24.
    ''' </summary>
    Public Enum Config_1106
        水温第1个点X
        水温第2个点X
        水温第3个点X
        水温第4个点X
        水温第5个点X
        水温第6个点X
        水温第7个点X
        水温第8个点X
        水温第1个点Y
        水温第2个点Y
        水温第3个点Y
        水温第4个点Y
        水温第5个点Y
        水温第6个点Y
        水温第7个点Y
        水温第8个点Y
        油压第1个点X
        油压第2个点X
        油压第3个点X
        油压第4个点X
        油压第5个点X
        油压第6个点X
        油压第7个点X
        油压第8个点X
        油压第1个点Y
        油压第2个点Y
        油压第3个点Y
        油压第4个点Y
        油压第5个点Y
        油压第6个点Y
        油压第7个点Y
        油压第8个点Y
        液位第1个点X
        液位第2个点X
        液位第3个点X
        液位第4个点X
        液位第5个点X
        液位第6个点X
        液位第7个点X
        液位第8个点X
        液位第1个点Y
        液位第2个点Y
        液位第3个点Y
        液位第4个点Y
        液位第5个点Y
        液位第6个点Y
        液位第7个点Y
        液位第8个点Y
        可编程第1个点X
        可编程第2个点X
        可编程第3个点X
        可编程第4个点X
        可编程第5个点X
        可编程第6个点X
        可编程第7个点X
        可编程第8个点X
        可编程第1个点Y
        可编程第2个点Y
        可编程第3个点Y
        可编程第4个点Y
        可编程第5个点Y
        可编程第6个点Y
        可编程第7个点Y
        可编程第8个点Y
        总数
    End Enum
    ''' <summary>
    ''' Sixty entries valued 0 to 59, so 总数 is 60. The 保留 entry at 34 still takes a slot, so
    ''' removing it would move SPN报警版本 and everything after it down by one.
    ''' </summary>
    Public Enum Config_2000
        发动机类型
        市电不检测选项
        发电不检测选项
        加热器打开阈值
        加热器关闭阈值
        最长加热时间
        定时开机使能设置
        定时开机帯载设置
        定时开机循环选择
        定时开机日
        定时开机周
        定时开机时
        定时开机分
        定时开机运行时间
        不开机使能设置
        不开机循环选择
        不开机日
        不开机周
        不开机时
        不开机分
        不开机持续时间
        维护类型
        维护到期年
        维护到期月
        维护到期日
        维护密码
        开机界面使能
        开机界面延时
        过功率动作
        过功率阈值
        过功率返回值
        过功率延时值
        油箱容积使能
        油箱容积
        保留
        SPN报警版本
        温度单位
        压力单位
        升速脉冲时间
        降速脉冲时间
        液位低停机报警百分比
        分闸时间
        发电电压互感器使能
        发电电压互感器初级
        发电电压互感器次级
        市电电压互感器使能
        市电电压互感器初级
        市电电压互感器次级
        串口通信波特率
        ''' <summary>
        ''' ECU调速步长 is 49. The ATS entries that follow are 51 and 52, and 警告动作阈值 is the last real
        ''' entry at 59.
        ''' </summary>
        ECU调速步长
        分闸检测使能
        ATS转换失败警告使能
        ATS检测延时
        市电失败立即跳闸
        液位传感器输入类型
        可编程传感器输入类型
        传感器曲线类型
        开路动作警告
        停机动作阈值
        警告动作阈值
        总数
    End Enum
    ''' <summary>
    ''' The sixty OEM titles take 0 to 59 and the sixty end-user titles take 60 to 119. So 终端用户主题n
    ''' is n + 59, 主题选择 is 120 and 总数 is 121.
    ''' </summary>
    Public Enum Config_3000
        OEM工厂主题1
        OEM工厂主题2
        OEM工厂主题3
        OEM工厂主题4
        OEM工厂主题5
        OEM工厂主题6
        OEM工厂主题7
        OEM工厂主题8
        OEM工厂主题9
        OEM工厂主题10
        OEM工厂主题11
        OEM工厂主题12
        OEM工厂主题13
        OEM工厂主题14
        OEM工厂主题15
        OEM工厂主题16
        OEM工厂主题17
        OEM工厂主题18
        OEM工厂主题19
        OEM工厂主题20
        OEM工厂主题21
        OEM工厂主题22
        OEM工厂主题23
        OEM工厂主题24
        OEM工厂主题25
        OEM工厂主题26
        OEM工厂主题27
        OEM工厂主题28
        OEM工厂主题29
        OEM工厂主题30
        OEM工厂主题31
        OEM工厂主题32
        OEM工厂主题33
        OEM工厂主题34
        OEM工厂主题35
        OEM工厂主题36
        OEM工厂主题37
        OEM工厂主题38
        OEM工厂主题39
        OEM工厂主题40
        OEM工厂主题41
        OEM工厂主题42
        OEM工厂主题43
        OEM工厂主题44
        OEM工厂主题45
        OEM工厂主题46
        OEM工厂主题47
        OEM工厂主题48
        OEM工厂主题49
        OEM工厂主题50
        OEM工厂主题51
        OEM工厂主题52
        OEM工厂主题53
        OEM工厂主题54
        OEM工厂主题55
        OEM工厂主题56
        OEM工厂主题57
        OEM工厂主题58
        OEM工厂主题59
        OEM工厂主题60
        终端用户主题1
        终端用户主题2
        终端用户主题3
        终端用户主题4
        终端用户主题5
        终端用户主题6
        终端用户主题7
        终端用户主题8
        终端用户主题9
        终端用户主题10
        终端用户主题11
        终端用户主题12
        终端用户主题13
        终端用户主题14
        终端用户主题15
        终端用户主题16
        终端用户主题17
        终端用户主题18
        终端用户主题19
        终端用户主题20
        终端用户主题21
        终端用户主题22
        终端用户主题23
        终端用户主题24
        终端用户主题25
        终端用户主题26
        终端用户主题27
        终端用户主题28
        终端用户主题29
        终端用户主题30
        终端用户主题31
        终端用户主题32
        终端用户主题33
        终端用户主题34
        终端用户主题35
        终端用户主题36
        终端用户主题37
        终端用户主题38
        终端用户主题39
        终端用户主题40
        终端用户主题41
        终端用户主题42
        终端用户主题43
        终端用户主题44
        终端用户主题45
        终端用户主题46
        终端用户主题47
        终端用户主题48
        终端用户主题49
        终端用户主题50
        终端用户主题51
        终端用户主题52
        终端用户主题53
        终端用户主题54
        终端用户主题55
        终端用户主题56
        终端用户主题57
        终端用户主题58
        终端用户主题59
        终端用户主题60
        主题选择
        总数
    End Enum
    ''' <summary>
    ''' Three module-wide entries (0 to 2) come first, then four entries per LED. So LEDn输出类型 is 3 +
    ''' 4 × (n − 1): LED5输出类型 is 19, LED16灯闪烁状态 ends at 66, and 总数 is 67.
    ''' </summary>
    Public Enum Config_4000
        模块使能
        通信失败报警动作
        静音按键发送使能
        LED1输出类型
        LED1功能选择
        LED1灯颜色
        LED1灯闪烁状态
        LED2输出类型
        LED2功能选择
        LED2灯颜色
        LED2灯闪烁状态
        LED3输出类型
        LED3功能选择
        LED3灯颜色
        LED3灯闪烁状态
        LED4输出类型
        LED4功能选择
        LED4灯颜色
        LED4灯闪烁状态
        LED5输出类型
        LED5功能选择
        LED5灯颜色
        LED5灯闪烁状态
        LED6输出类型
        LED6功能选择
        LED6灯颜色
        LED6灯闪烁状态
        LED7输出类型
        LED7功能选择
        LED7灯颜色
        LED7灯闪烁状态
        LED8输出类型
        LED8功能选择
        LED8灯颜色
        LED8灯闪烁状态
        LED9输出类型
        LED9功能选择
        LED9灯颜色
        LED9灯闪烁状态
        LED10输出类型
        LED10功能选择
        LED10灯颜色
        LED10灯闪烁状态
        LED11输出类型
        LED11功能选择
        LED11灯颜色
        LED11灯闪烁状态
        LED12输出类型
        LED12功能选择
        LED12灯颜色
        LED12灯闪烁状态
        LED13输出类型
        LED13功能选择
        LED13灯颜色
        LED13灯闪烁状态
        LED14输出类型
        LED14功能选择
        LED14灯颜色
        LED14灯闪烁状态
        LED15输出类型
        LED15功能选择
        LED15灯颜色
        LED15灯闪烁状态
        LED16输出类型
        LED16功能选择
        LED16灯颜色
        LED16灯闪烁状态
        总数
    End Enum
    ''' <summary>
    ''' Same members and values as Config_4000, entry for entry, so an index computed for one LED
    ''' fits both. From 4100 this block spans 4100 to 4166, and Config_4000 from 4000 stops at 4066.
    ''' </summary>
    Public Enum Config_4100
        模块使能
        通信失败报警动作
        静音按键发送使能
        LED1输出类型
        LED1功能选择
        LED1灯颜色
        LED1灯闪烁状态
        LED2输出类型
        LED2功能选择
        LED2灯颜色
        LED2灯闪烁状态
        LED3输出类型
        LED3功能选择
        LED3灯颜色
        LED3灯闪烁状态
        LED4输出类型
        LED4功能选择
        LED4灯颜色
        LED4灯闪烁状态
        LED5输出类型
        LED5功能选择
        LED5灯颜色
        LED5灯闪烁状态
        LED6输出类型
        LED6功能选择
        LED6灯颜色
        LED6灯闪烁状态
        LED7输出类型
        LED7功能选择
        LED7灯颜色
        LED7灯闪烁状态
        LED8输出类型
        LED8功能选择
        LED8灯颜色
        LED8灯闪烁状态
        LED9输出类型
        LED9功能选择
        LED9灯颜色
        LED9灯闪烁状态
        LED10输出类型
        LED10功能选择
        LED10灯颜色
        LED10灯闪烁状态
        LED11输出类型
        LED11功能选择
        LED11灯颜色
        LED11灯闪烁状态
        LED12输出类型
        LED12功能选择
        LED12灯颜色
        LED12灯闪烁状态
        LED13输出类型
        LED13功能选择
        LED13灯颜色
        LED13灯闪烁状态
        LED14输出类型
        LED14功能选择
        LED14灯颜色
        LED14灯闪烁状态
        LED15输出类型
        LED15功能选择
        LED15灯颜色
        LED15灯闪烁状态
        LED16输出类型
        LED16功能选择
        LED16灯颜色
        LED16灯闪烁状态
        总数
    End Enum
    ''' <summary>
    ''' Twenty entries valued 0 to 19, with 总数 at 20.
    ''' </summary>
    Public Enum Config_5000
        水温过高警告值
        油压过低警告值
        额定有功功率
        额定视在功率
        负载百分比选择
        维护设置选择
        维护到期天数
        重置时间
        重置天数
        发电电压不平衡动作
        发电电压不平衡设置值
        超速报警动作
        欠速报警动作
        发电过压报警动作
        发电欠压报警动作
        发电过频报警动作
        发电欠频报警动作
        电池过压报警动作
        电池欠压报警动作
        充电失败报警动作
        总数
    End Enum
    ''' <summary>
    ''' The members share their names with the Config_1000 and Config_2000 enums but are plain
    ''' values 0 and 1, and 总数 is 2. Outside this enum they must be qualified as
    ''' BigConfig.Config_1000 to mean the member rather than the type.
    ''' </summary>
    Public Enum BigConfig
        Config_1000
        Config_2000
        总数
    End Enum
    ''' <summary>
    ''' Twenty-two entries valued 0 to 21, so counted from Addr_Adjust_1084 they end at 1105,
    ''' directly before Addr_Config_1106. The six 保留 slots are counted in 总数 and keep 控制器型号 at 15.
    ''' </summary>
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
    ''' <summary>
    ''' Seven fields valued 0 to 6, in the same order as Monitor's clock fields, which run from
    ''' 控制器时间年 at 72 to 控制器时间秒 at 78. The blank line before 总数 takes no position, so 总数 is 7.
    ''' </summary>
    Public Enum AdjustDateTime
        控制器时间年
        控制器时间月
        控制器时间日
        控制器时间星期
        控制器时间时
        控制器时间分
        控制器时间秒

        总数
    End Enum

    ''' <summary>
    ''' Seven commands valued 0 (开机) to 6 (市电). This is the only enum here without a 总数 member.
    ''' </summary>
    Public Enum Fun_05
        开机
        停机
        试机
        自动
        手动
        发电
        市电
    End Enum

    ''' <summary>
    ''' Members are named like the JianKong1 to JianKong11 enums and take values 0 to 10, so
    ''' JianKong.JianKong3 is 2 and 总数 is 11. JianKong12 and JianKong14 are placed in JianKongBytes1
    ''' instead.
    ''' </summary>
    Public Enum JianKong
        JianKong1
        JianKong2
        JianKong3
        JianKong4
        JianKong5
        JianKong6
        JianKong7
        JianKong8
        JianKong9
        JianKong10
        JianKong11
        总数
    End Enum
    ''' <summary>
    ''' This group, like every JianKong group below, has exactly eight members valued 0 to 7 and 总数
    ''' 8, so a member's value can serve as a bit position within one byte. Reserved entries hold
    ''' their positions so that later bits stay put.
    ''' </summary>
    Public Enum JianKong1
        公共报警
        公共警告报警
        公共停机报警
        远程模式
        保留
        保留1
        市电带负载
        发电带负载
        总数
    End Enum
    Public Enum JianKong2
        紧急停机
        超速报警停机
        欠速报警停机
        速度信号丢失停机
        过频报警停机
        欠频报警停机
        过压报警停机
        欠压报警停机
        总数
    End Enum
    Public Enum JianKong3
        发电过流停机
        起动失败
        水温高报警停机
        油压低报警停机
        频率丢失报警
        输入口停机报警
        燃油位低停机报警
        冷却液低停机报警

        总数
    End Enum

    Public Enum JianKong4
        水温高警告报警
        油压低警告报警
        发电过流警告报警
        停机失败警告报警
        油位低警告
        充电失败警告
        电池电压过低警告报警
        电池电压过高警告报警


        总数

    End Enum
    Public Enum JianKong5
        输入口警告报警
        速度信号丢失警告
        冷却液低警告
        温度传感器开路警告
        油压传感器开路警告
        维护时间到警告
        充电器充电失败警告
        过功率警告
        总数

    End Enum
    Public Enum JianKong6
        系统在半自动模式
        系统在自动模式
        系统在手动模式
        系统在停机模式
        温度传感器器开路停机
        油压传感器开路停机
        维护时间到停机报警
        过功率停机报警
        总数
    End Enum
    Public Enum JianKong7
        紧急停机输入
        可编程输入口1
        可编程输入口2
        可编程输入口3
        可编程输入口4
        可编程输入口5
        发电开关失败警告
        市电开关失败警告
        总数
    End Enum
    Public Enum JianKong8
        起动继电器输出
        燃油继电器输出
        可编程输出口1
        可编程输出口2
        可编程输出口3
        可编程输出口4
        保留3
        保留4
        总数
    End Enum
    Public Enum JianKong9
        市电故障
        市电正常
        市电过压
        市电欠压
        市电缺相
        保留1
        可编程传感器1开路警告
        可编程传感器1警告报警
        总数
    End Enum
    Public Enum JianKong10
        发电正常
        发电过压
        发电欠压
        发电过频
        发电欠频
        发电过流警告
        定时不开机时间内
        ECU警告
        总数
    End Enum
    Public Enum JianKong11

        ''' <summary>
        ''' The blank line above takes no position, so ECU停机报警 is 0 and ECU通信失败报警 is 1.
        ''' </summary>
        ECU停机报警
        ECU通信失败报警
        可编程传感器1开路停机
        可编程传感器1停机报警
        扩展灯板1通信失败停机
        扩展灯板2通信失败停机
        保留5
        保留6
        总数
    End Enum
    ''' <summary>
    ''' Keeps the same eight-entry layout as JianKong1 to JianKong11. JianKong12's position among
    ''' the groups comes from JianKongBytes1 rather than from JianKong.
    ''' </summary>
    Public Enum JianKong12
        扩展灯板1通信失败警告
        扩展灯板2通信失败警告
        超速警告
        欠速警告
        过频警告
        欠频警告
        发电过压警告
        发电欠压警告
        总数
    End Enum
    Public Enum JianKong14
        电池过压停机报警
        电池欠压停机报警
        充电失败停机报警
        保留1
        保留2
        保留3
        保留4
        保留5
        总数
    End Enum
    ''' <summary>
    ''' JianKong12 to JianKong14 take 0 to 2 and 保留3 holds 3. The four LedStatus entries take 4 to
    ''' 7, giving 总数 8.
    ''' </summary>
    Public Enum JianKongBytes1
        JianKong12
        JianKong13
        JianKong14
        保留3
        LedStatus1
        LedStatus2
        LedStatus3
        LedStatus4
        总数
    End Enum

    ''' <summary>
    ''' Ninety-eight entries valued 0 to 97, so 总数 is 98. The 市电 and 发电 comment lines only label
    ''' groups and take no value: mains readings are 0 to 6, generator readings are 7 to 13, and
    ''' A相电流 is 14.
    ''' </summary>
    Public Enum Monitor
        '市电
        市电UA
        市电UB
        市电UC
        市电UAB
        市电UBC
        市电UCA
        市电频率
        '发电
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
        ''' <summary>
        ''' The per-phase active powers are 52 to 54, directly after the software version at 50 and
        ''' the hardware version at 51.
        ''' </summary>
        A相有功功率
        B相有功功率
        C相有功功率
        负载输出百分比
        控制器软件版本2
        保留4
        冷却液位
        机油温度
        冷却液压力
        燃油压力
        燃油温度
        进气口温度
        排气口温度
        涡轮压力
        燃油消耗
        保留5
        累计燃油消耗低位
        累计燃油消耗高位

        单片机内部温度
        控制器型号
        控制器时间年
        控制器时间月
        控制器时间日
        控制器时间星期
        控制器时间时
        控制器时间分
        控制器时间秒
        发布年
        发布月
        发布日

        保留6
        保留7
        保留8
        保留9
        ''' <summary>
        ''' The ECU run-time pair puts the low part first (86) and the high part second (87), as the
        ''' fuel-consumption pair does at 68 and 69. The running-hours, start-count and energy pairs
        ''' put the high part first, so any code that combines two parts must follow each pair's own
        ''' order.
        ''' </summary>
        ECU运行时间低位
        ECU运行时间高位

        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        保留16
        保留17
        保留18
        保留19

        总数
    End Enum
    ''' <summary>
    ''' These bases are not Const, so they can be changed at run time. The 4000, 4100 and 5000 bases
    ''' below are fixed at compile time and typed UInteger rather than UShort.
    ''' </summary>
    Public Addr_Config_1000 As UShort = 1000
    Public Addr_Config_1106 As UShort = 1106    '1106-1169
    ''' <summary>
    ''' 1084 is 1000 plus the 84 entries of Config_1000, and 1084 plus Adjust's 22 entries reaches
    ''' 1106.
    ''' </summary>
    Public Addr_Adjust_1084 As UShort = 1084    '1084
    Public Addr_Config_2000 As UShort = 2000
    ''' <summary>
    ''' From 3000 the 121 entries of Config_3000 span 3000 to 3120.
    ''' </summary>
    Public Addr_Config_3000 As UShort = 3000

    ''' <summary>
    ''' From 4000 the 67 entries of Config_4000 span 4000 to 4066, which leaves room below
    ''' Addr_Config_4100.
    ''' </summary>
    Public Const Addr_Config_4000 As UInteger = 4000
    Public Const Addr_Config_4100 As UInteger = 4100
    Public Const Addr_Config_5000 As UInteger = 5000

    ''' <summary>
    ''' The JianKong groups and the Monitor entries both count from 0.
    ''' </summary>
    Public Addr_JianKong As UShort = 0

    Public Addr_Monitor As UShort = 0

    ''' <summary>
    ''' 88 is the next value after Monitor.ECU运行时间高位 (87).
    ''' </summary>
    Public Const Addr_JianKongBytes1 As UShort = 88
    ''' <summary>
    ''' 72 equals Monitor.控制器时间年, the first of the seven clock fields that AdjustDateTime lists in
    ''' the same order.
    ''' </summary>
    Public AddrAdjustDateTime As Integer = 72
End Module
