' Holds the program-wide state that the forms and communication code share through this module:
' controller objects, configuration and real-time register arrays, the serial port, display
' buffers and character tables, language and password settings, and the register and flash
' addresses used to reach the device. Most arrays are declared without a size and stay Nothing
' until other code allocates them, so any reader must run after that allocation. The fixed-size
' arrays are sized here with inclusive upper bounds.
Imports CommonPrj
Imports taldaRex

Module Define

    ''' <summary>
    ''' CurrentContr has no initializer and stays Nothing until assigned elsewhere, whereas
    ''' CurrentMonitorContr gets its own Common instance when the module is first touched.
    ''' </summary>
    Public CurrentContr As CommonPrj.Common
    Public CurrentMonitorContr As CommonPrj.Common = New CommonPrj.Common     '全局变量
    ''' <summary>
    ''' These five arrays have no size here and are Nothing until allocated; the GSM routines read
    ''' IndataConfig(144), and the clearing branch of WriteValueDes writes indices 208 to 227, so it
    ''' needs at least 228 elements before they run.
    ''' </summary>
    Public InitConfig() As UShort
    Public IndataConfig() As UShort
    Public ModConfig() As UShort
    Public RealTimeData() As UInt16
    Public BitData() As UInt16
    ''' <summary>
    ''' Bound 103 gives 104 elements, indices 0 to 103.
    ''' </summary>
    Public RealTimeSync(103) As UInt16
    Public ReadSyncFlag As Boolean = False

    Public Curve_Type As Byte
    Public Curve_Caption As String
    Public Curve_CommBox As ComboBox
    Public Curve_Sensor_Combobox As ComboBox
    Public Conig_Sensor_index As Byte
    Public ReadWriteFlag As Boolean
    Public InData() As UInt16
    Public ModAddr As Byte
    Public Tmr_Rxd_Flag As Boolean
    Public Com_Hold As Boolean
    Public Com_Err As Boolean
    ''' <summary>
    ''' One SerialPort object, created when the module loads and reached by every caller through
    ''' Define.COM; it is not opened here.
    ''' </summary>
    Public COM As New IO.Ports.SerialPort                    '定义串口
    Public ComData_Err As Boolean = True

    ''' <summary>
    ''' 88 bytes, indices 0 to 87.
    ''' </summary>
    Public LCD_Buffer(87) As Byte
    ''' <summary>
    ''' Each table is rows of fixed-width bytes with inclusive bounds: Hzk is 1024 rows of 24 bytes,
    ''' Ezk 246 rows of 12, Tzk 512 rows of 24 and Qzk 512 rows of 12; a row index past the first
    ''' bound throws.
    ''' </summary>
    Public Hzk(1023, 23) As Byte
    Public Ezk(245, 11) As Byte
    Public Tzk(511, 23) As Byte
    Public Qzk(511, 11) As Byte
    Public OtherStrWord As String
    Public OtherStrAsc As String
    Public LabelStrWord As String
    Public MenuString As String
    Public OtherStrWordUcode As String
    Public OtherStrAscUcode As String
    Public LabelStrWordUcode As String
    Public StrWordUcode As String
    ''' <summary>
    ''' PicData_X800 holds 272 x 60 = 16320 bytes and PicData_X700 holds 16 x 240 = 3840 bytes, with
    ''' the dimensions in opposite proportions.
    ''' </summary>
    Public PicData_X800(271, 59) As Byte
    Public PicData_X700(15, 239) As Byte
    Public StrWord As String
    Public WorkNum As Byte
    Public DelayDisplayTime As Byte
    Public ReadWriteOneOnly As Boolean = False
    ''' <summary>
    ''' Declared WithEvents so that the Handles clause of fr_MouseEnter can attach to it; the Form
    ''' instance is created with the module.
    ''' </summary>
    Public WithEvents fr As New Form

    Sub fr_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr.MouseEnter

    End Sub

    ''' <summary>
    ''' Both start at -1, which lies outside any zero-based index, so an unset value can be told
    ''' apart from ID 0.
    ''' </summary>
    Public SDCard_StartID As Integer = -1
    Public SDCard_EndID As Integer = -1
    Public ZK_Num_HZ As Integer
    Public ZK_Num_OHZ As Integer
    Public ZK_Num_OASC As Integer
    Public ZK_Num_Label As Integer

    Public EventLog(,) As String
    Public GetName() As String
    Public GetActionName() As String
    Public GetValue() As String

    Public ComCmd As CommonPrj.Common.Cmd

    ''' <summary>
    ''' Two brushes created once at module load and shared for the whole run of the program.
    ''' </summary>
    Public LcdBackColor As New System.Drawing.SolidBrush(Color.GreenYellow)
    Public LcdFontColor As New System.Drawing.SolidBrush(Color.Black)

    Public JZSJData() As UInt16
    Public JZDataBuf() As UInt16
    '---------------------------  comm initial  ---------------------------

    Public InitStr() As String = {"模块", "语言", "端口", "技术员1", "技术员2", "工程师", "Update"}
    ''' <summary>
    ''' Seven slots, 0 to 6, matching InitStr position for position, so InitValue(VALUE.语言), index
    ''' 1, pairs with the InitStr entry "语言".
    ''' </summary>
    Public InitValue(6) As String

    ''' <summary>
    ''' A 2 x 2 array, indices 0 and 1 in each dimension.
    ''' </summary>
    Public OperatePW(1, 1) As String

    Public OperatePower As Byte
    Public CloseForm As String
    Public USB_Com As Boolean
    Public KeyName As String

    Public RemoteContorlFlag As Byte = 1
    Public CancelFlag As Byte = 1
    Public ContorlType As UInt16
    Public SpeedFlag As Boolean = True
    Public ActionType As String()


    ''' <summary>
    ''' Values run from 0 to 4; 总数 equals 5, the count of the other members, so it serves as an
    ''' exclusive loop bound or an array size.
    ''' </summary>
    Public Enum Action As Byte
        报警停机 = 0
        跳闸停机 = 1
        不停机 = 2
        警告 = 3
        指示 = 4
        总数 = 5
    End Enum

    Public ComStyle As Byte
    ''' <summary>
    ''' ComType starts at 1, so a Byte still at its default 0, such as ComStyle before it is set,
    ''' matches none of its members.
    ''' </summary>
    Public Enum ComType
        Com = 1
        USB = 2
        TCP_IP = 3
    End Enum
    Public ControlTypeFlag As Boolean = False
    Public SensorIndex As Byte
    Public InputIndex As Byte

    Public ByteNum As String = "" '保存命令发送或接收的字节数，16进制
    Public Wi As Short = 0
    Public Si As Short = 0
    Public Oi As Short = 0
    Public Qi As Short = 0

    ''' <summary>
    ''' Codes 0 to 2; 简体中文 = 0 is also what an unassigned field of this type holds.
    ''' </summary>
    Public Enum Language
        简体中文 = 0
        英文 = 1
        繁体中文 = 2
    End Enum
    Public ReturnFlag As Boolean

    Public LanguageNameStr As String
    Public LanguagePath As String
    Public WriteChinese As Boolean
    Public WriteOther As Boolean
    Public WriteZiKuFlag As Boolean = True
    '基础
    Public Const HGM7200_PY1 As Integer = 26  '开机显示4字节的情况
    ''' <summary>
    ''' Ascending offsets, each larger than the one before; the last one, HGM7200_PY32 = 2705,
    ''' equals PY_SUM.
    ''' </summary>
    Public Const HGM7200_PY2 As Integer = 39
    Public Const HGM7200_PY3 As Integer = 77
    Public Const HGM7200_PY4 As Integer = 116
    Public Const HGM7200_PY5 As Integer = 135
    Public Const HGM7200_PY6 As Integer = 142
    Public Const HGM7200_PY7 As Integer = 152
    Public Const HGM7200_PY8 As Integer = 259
    Public Const HGM7200_PY9 As Integer = 277
    Public Const HGM7200_PY10 As Integer = 504
    Public Const HGM7200_PY11 As Integer = 684
    Public Const HGM7200_PY12 As Integer = 870
    Public Const HGM7200_PY13 As Integer = 880
    Public Const HGM7200_PY14 As Integer = 890
    Public Const HGM7200_PY15 As Integer = 900
    Public Const HGM7200_PY16 As Integer = 919
    Public Const HGM7200_PY17 As Integer = 934
    Public Const HGM7200_PY18 As Integer = 958
    Public Const HGM7200_PY19 As Integer = 1062 '开机显示70字节的情况
    Public Const HGM7200_PY20 As Integer = 1068
    Public Const HGM7200_PY21 As Integer = 1158
    Public Const HGM7200_PY22 As Integer = 1191
    Public Const HGM7200_PY23 As Integer = 1255
    Public Const HGM7200_PY24 As Integer = 1315
    Public Const HGM7200_PY25 As Integer = 1557
    Public Const HGM7200_PY26 As Integer = 1591
    Public Const HGM7200_PY27 As Integer = 2029
    Public Const HGM7200_PY28 As Integer = 2467
    Public Const HGM7200_PY29 As Integer = 2471
    Public Const HGM7200_PY30 As Integer = 2538
    Public Const HGM7200_PY31 As Integer = 2605
    Public Const HGM7200_PY32 As Integer = 2705
    ''' <summary>
    ''' PY_SUM repeats the last offset, 2705, the same count given as the most character-code
    ''' registers at ChineseUcode_Addr + 4; appending an offset without raising PY_SUM leaves the
    ''' two out of step.
    ''' </summary>
    Public Const PY_SUM As Integer = 2705

    ''' <summary>
    ''' Holds 77 strings: 5 sensors, 12 inputs, 3 maintenance alarms, 16 expansion inputs, 10
    ''' programmable sensors for each of two AIN24 modules in the same order as FlexibleSensor_Num,
    ''' 20 functions and the GSM site text; every field starts as Nothing.
    ''' </summary>
    Public Structure _Config_string
        Dim 传感器1字符串 As String
        Dim 传感器2字符串 As String
        Dim 传感器3字符串 As String
        Dim 传感器4字符串 As String
        Dim 传感器5字符串 As String
        Dim 开关量输入口1显示字符串 As String
        Dim 开关量输入口2显示字符串 As String
        Dim 开关量输入口3显示字符串 As String
        Dim 开关量输入口4显示字符串 As String
        Dim 开关量输入口5显示字符串 As String
        Dim 开关量输入口6显示字符串 As String
        Dim 开关量输入口7显示字符串 As String
        Dim 开关量输入口8显示字符串 As String
        Dim 开关量输入口9显示字符串 As String
        Dim 开关量输入口10显示字符串 As String
        Dim 开关量输入口11显示字符串 As String
        Dim 开关量输入口12显示字符串 As String
        Dim 维护1报警显示字符串 As String
        Dim 维护2报警显示字符串 As String
        Dim 维护3报警显示字符串 As String
        Dim 扩展输入口1显示字符串 As String
        Dim 扩展输入口2显示字符串 As String
        Dim 扩展输入口3显示字符串 As String
        Dim 扩展输入口4显示字符串 As String
        Dim 扩展输入口5显示字符串 As String
        Dim 扩展输入口6显示字符串 As String
        Dim 扩展输入口7显示字符串 As String
        Dim 扩展输入口8显示字符串 As String
        Dim 扩展输入口9显示字符串 As String
        Dim 扩展输入口10显示字符串 As String
        Dim 扩展输入口11显示字符串 As String
        Dim 扩展输入口12显示字符串 As String
        Dim 扩展输入口13显示字符串 As String
        Dim 扩展输入口14显示字符串 As String
        Dim 扩展输入口15显示字符串 As String
        Dim 扩展输入口16显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器15显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器16显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器17显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器18显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器19显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器20显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器21显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器22显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器23显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器24显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器15显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器16显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器17显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器18显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器19显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器20显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器21显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器22显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器23显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器24显示字符串 As String

        Dim 函数1显示字符串 As String
        Dim 函数2显示字符串 As String
        Dim 函数3显示字符串 As String
        Dim 函数4显示字符串 As String
        Dim 函数5显示字符串 As String
        Dim 函数6显示字符串 As String
        Dim 函数7显示字符串 As String
        Dim 函数8显示字符串 As String
        Dim 函数9显示字符串 As String
        Dim 函数10显示字符串 As String
        Dim 函数11显示字符串 As String
        Dim 函数12显示字符串 As String
        Dim 函数13显示字符串 As String
        Dim 函数14显示字符串 As String
        Dim 函数15显示字符串 As String
        Dim 函数16显示字符串 As String
        Dim 函数17显示字符串 As String
        Dim 函数18显示字符串 As String
        Dim 函数19显示字符串 As String
        Dim 函数20显示字符串 As String

        Dim GSM站点信息 As String
    End Structure

    Public ConfigIndex As Byte
    ''' <summary>
    ''' A Structure is a value type, so assigning Config_string to Monitor_string copies its fields
    ''' instead of sharing them.
    ''' </summary>
    Public Config_string As _Config_string
    Public Monitor_string As _Config_string
    Public WStrWordUcodeFlag As Boolean
    Public IfWriteConfig As Boolean
    Public WriteSync As Boolean = False
    Public TCPClient As ModbusTCP

    ''' <summary>
    ''' ConfigControl is created here, while MonitoringControl stays Nothing until assigned.
    ''' </summary>
    Public ConfigControl As New Controller
    Public MonitoringControl As Controller

    Public NowWriteZK As Boolean = False
    Public Click_OnLineUpdate As Boolean = False
    ''' <summary>
    ''' Module 1 sensors 15 to 24 map to 0 to 9 and module 2 sensors to 10 to 19, so a module 2
    ''' value is the module 1 value plus 10: module 2 sensor 17 is 2 + 10 = 12; 总数 = 20 is the
    ''' count.
    ''' </summary>
    Public Enum FlexibleSensor_Num
        扩展AIN24模块1可编程传感器15 = 0
        扩展AIN24模块1可编程传感器16 = 1
        扩展AIN24模块1可编程传感器17 = 2
        扩展AIN24模块1可编程传感器18 = 3
        扩展AIN24模块1可编程传感器19 = 4
        扩展AIN24模块1可编程传感器20 = 5
        扩展AIN24模块1可编程传感器21 = 6
        扩展AIN24模块1可编程传感器22 = 7
        扩展AIN24模块1可编程传感器23 = 8
        扩展AIN24模块1可编程传感器24 = 9

        扩展AIN24模块2可编程传感器15 = 10
        扩展AIN24模块2可编程传感器16 = 11
        扩展AIN24模块2可编程传感器17 = 12
        扩展AIN24模块2可编程传感器18 = 13
        扩展AIN24模块2可编程传感器19 = 14
        扩展AIN24模块2可编程传感器20 = 15
        扩展AIN24模块2可编程传感器21 = 16
        扩展AIN24模块2可编程传感器22 = 17
        扩展AIN24模块2可编程传感器23 = 18
        扩展AIN24模块2可编程传感器24 = 19
        总数 = 20
    End Enum

    Public FlexSensor As Define.FlexibleSensor_Num

    Public ReadAIN24Flag As Boolean = False
    ''' <summary>
    ''' 27 and 31 elements respectively, from bounds 26 and 30.
    ''' </summary>
    Public AIN24_RValue(26) As UInt16
    Public AIN24_RXishu(30) As UInt16

    Public FirstConnect As Boolean '第一次发命令标志
    Public isLoadpicture As Boolean
    Public isSelectPic As Boolean
    Public CurrentMonitorModuleName As String
    Public CurrentMonitorModuleVer As String
    Public ErrorFunNumFlag As Boolean = False
    ''' <summary>
    ''' Ten elements, 0 to 9, one per register in the ten-register block at AIN24_15_19_Addr.
    ''' </summary>
    Public AIN24_15_19(9) As UInt16

    Public OtherModule As Boolean
    Public SoftwareName As String = "AlroVia"
    Public userPagePic As System.Drawing.Bitmap
    Public AnalogInputNum As Integer
    Public isECUSensor As Boolean = False
    Public ReadEXPInputOutputFlag As Boolean
    Public BuildID As String

    '------------------password
    Public IFWriteContrPassword As Boolean
    ''' <summary>
    ''' Both start at 65535, the largest UInt16 value, rather than at 0.
    ''' </summary>
    Public InputPassword As UInt16 = 65535
    Public ModPassword As UInt16
    Public TempContrPassword As String = ""
    Public OilSensorType As UInt16 = 65535

    ''' <summary>Position of the language code in InitValue and InitStr.</summary>
    Public Enum VALUE
        语言 = 1
    End Enum
    Public ReadContrName As Boolean
    Public PLC_Count As Integer
    ''' <summary>The PLC function names, 20 bytes each from 10, 30 apart (String_Conversion_Postion_PLC).</summary>
    Public PLC_Function_Data(609) As Byte
    ''' <summary>The PLC alarm texts of ConfigControl in the current language, set by InitPLCAlarmStr.</summary>
    Public PLCAlarmStr() As String

    '------------------register and flash addresses (easYgen 800/1800/700/1700)
    ''' <summary>266 monitor registers; JianKongAddr + 170 holds the model code, + 171 the version.</summary>
    Public Const JianKongAddr As UShort = 8000
    ''' <summary>Control type (1 register) and the 57 calibration registers.</summary>
    Public Const CompanyJZAddr As UShort = 9000
    ''' <summary>Ten AIN24 module registers for sensors 15 to 19.</summary>
    Public Const AIN24_15_19_Addr As UShort = 9100
    ''' <summary>Four table lengths, then the character codes (at most 2705 registers) from + 4.</summary>
    Public Const ChineseUcode_Addr As UShort = 20000
    ''' <summary>
    ''' The flash regions start 0x10000 (65536) apart, from 0x10000 to 0x70000; they are Integer
    ''' because these values exceed the UShort range used for the register addresses above.
    ''' </summary>
    Public Const Chinese_Addr As Integer = &H10000
    Public Const Other_Addr As Integer = &H20000
    Public Const mainotherString_Addr As Integer = &H30000
    Public Const HGM9500_Chinese_Addr As Integer = &H40000
    Public Const HGM9500_Other_Addr As Integer = &H50000
    Public Const HGM9500_mainotherString_Addr As Integer = &H60000
    Public Const WritePic_Addr As Integer = &H70000
End Module
