''' <summary>
''' Declares the X600 program's shared globals as Public module fields: raw real-time byte and word
''' buffers, flags, password values, event-record storage with its base address and count, the six
''' BigConfig slots that SetInitvalue in Initvalue_X600 fills, and the record and curve types. Every
''' member is process-wide, so all readers and writers share one copy.
''' </summary>
Module Define_X600
    Public WorkNum As Byte = 1
    ''' <summary>
    ''' Declared bounds are last indices, so this holds 11 bytes, RealTimeByte1 holds 8,
    ''' RealTimeData 98 words and JZSJData 22 words.
    ''' </summary>
    Public RealTimeByteData(10) As Byte
    Public RealTimeByte1(7) As Byte
    Public RealTimeData(97) As UInt16
    ''' <summary>
    ''' Declared without a size, so it holds nothing until assigned; EventRecord and JZDataBuf work
    ''' the same way.
    ''' </summary>
    Public InData() As UInt16
    Public Tmr_Rxd_Flag As Boolean
    '读数值标志
    Public ReadValueFlag As Boolean = False
    '是否写过严密密码
    Public IFWriteContrPassword As Boolean

    Public ModPassword As UInt16

    '事件记录
    Public Const EventAddr As UInt32 = 10000
    Public Const EventCount As UInt16 = 398
    Public EventRecord() As _EventRecord
    '键盘上输入的密码
    Public InputPassword As UInt16 = &HFFFF
    Public TempContrPassword As String = ""
    Public ReadModdataCount As Integer
    Public Const LedVer As UInt16 = 30

    Public BigConfig_1000 As BigConfig
    Public BigConfig_1106 As BigConfig
    Public BigConfig_2000 As BigConfig
    Public BigConfig_3000 As BigConfig
    Public BigConfig_4000 As BigConfig
    Public BigConfig_4100 As BigConfig

    '实时数据
    Public JZSJData(21) As UInt16
    Public JZDataBuf() As Int64
    ''' <summary>
    ''' All fields are Strings, so readings are held as text, not numbers.
    ''' </summary>
    Public Structure _EventRecord
        Public EventType As String
        Public EventItem As String
        Public EventDate As String
        Public EventTime As String

        Public 市电UAB As String
        Public 市电UBC As String
        Public 市电UCA As String

        Public 市电频率 As String

        Public 发电UAB As String
        Public 发电UBC As String
        Public 发电UCA As String

        Public 发电频率 As String

        Public A相电流 As String
        Public B相电流 As String
        Public C相电流 As String

        Public 水温温度值 As String
        Public 油压值 As String
        Public 液位值 As String
        Public 转速 As String
        Public 电池电压 As String

        Public 有功功率 As String


    End Structure
    '定义曲线坐标值-热敏电阻曲线、4-20mA、0-5V
    Public Structure Curve
        Public Points() As System.Drawing.Point
    End Structure
    '定义曲线类别，自定义或预设，类别：温度、油压、液位
    Public Structure _CurveDefine
        Public Curve_Type As _Curve_Type
        Public Curve_User As Boolean
        Public Curve_DefineName As _Curve_DefineName
        Public Curve_Index As Byte
        Public Curve_Name As String
        Public Curve_Caption As String
    End Structure
    Enum _Curve_Type As Integer
        温度
        油压
        液位
    End Enum
    Enum _Curve_DefineName As Integer
        自定义电阻曲线
        自定义4_20mA
        自定义0_5V
    End Enum
    Public DisCurve As Curve
    Public CurveDefine As _CurveDefine

End Module
