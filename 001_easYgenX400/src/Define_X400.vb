''' <summary>
''' Holds the program's shared state as module-level fields: raw and real-time data buffers, read
''' flags and counters, password values, seven BigConfig parameter blocks, curve definitions and the
''' layout of an event record. The BigConfig fields only get their contents when SetInitvalue builds
''' them, so code that reads them must run after that call. The curve and event types are plain
''' structures that carry data and have no behaviour.
''' </summary>
Module Define_X400
    Public WorkNum As Byte = 1
    Public InData() As UInt16

    Public RealTimeByteData(10) As Byte
    Public RealTimeByte1(7) As Byte
    ''' <summary>
    ''' An upper bound of 97 gives 98 UInt16 elements, indexed 0 through 97. Every fixed array here
    ''' follows this inclusive-bound rule.
    ''' </summary>
    Public RealTimeData(97) As UInt16

    Public ReadValueFlag As Boolean = False
    Public Tmr_Rxd_Flag As Boolean
    Public ReadModdataCount As Integer


    ''' <summary>
    ''' Starts at &amp;HFFFF, which is 65535, the largest UInt16 value.
    ''' </summary>
    Public InputPassword As UInt16 = &HFFFF


    Public JZDataBuf() As Long
    Public JZSJData(21) As UInt16


    ''' <summary>
    ''' SetInitvalue builds each of these seven blocks from its matching InitValue_Config array, a
    ''' start address, an element count and a name. For example, BigConfig_1000 takes the 84 values
    ''' of InitValue_Config_1000.
    ''' </summary>
    Public BigConfig_1000 As BigConfig
    Public BigConfig_1106 As BigConfig
    Public BigConfig_2000 As BigConfig
    Public BigConfig_3000 As BigConfig
    Public BigConfig_4000 As BigConfig
    Public BigConfig_4100 As BigConfig
    Public BigConfig_5000 As BigConfig


    Public DisCurve As Curve
    Public CurveDefine As _CurveDefine
    Public Enum _Curve_Type
        温度 = 0
        油压 = 1
        液位 = 2
        可编程 = 3
    End Enum


    Public Enum _Curve_DefineName
        自定义电阻曲线 = 0
        自定义4_20mA = 1
        自定义0_5V = 2
    End Enum


    Public Structure _CurveDefine
        Dim Curve_Type As _Curve_Type
        Dim Curve_User As Boolean
        Dim Curve_DefineName As _Curve_DefineName
        Dim Curve_Index As Byte
        Dim Curve_Name As String
        Dim Curve_Caption As String
        Dim Sensor_Type_Specific As _Curve_Type
    End Structure


    Public Structure Curve
        Dim Points() As System.Drawing.Point
    End Structure


    Public IFWriteContrPassword As Boolean
    Public TempContrPassword As String = ""
    Public ModPassword As UInt16


    Public Const LedVer As UInt16 = 20


#Region "记录历史事件"
    ''' <summary>
    ''' &amp;H2710 is 10000 in decimal.
    ''' </summary>
    Public Const EventAddr As UInt32 = &H2710
    Public Const EventCount As UInt16 = 398

    ''' <summary>
    ''' Declared without bounds, so it holds no elements until other code sizes it.
    ''' </summary>
    Public EventRecord() As _EventRecord

    Public Structure _EventRecord
        Dim EventType As String
        Dim EventItem As String
        Dim EventDate As String
        Dim EventTime As String
        Dim 市电UAB As String
        Dim 市电UBC As String
        Dim 市电UCA As String
        Dim 市电频率 As String
        Dim 发电UAB As String
        Dim 发电UBC As String
        Dim 发电UCA As String
        Dim 发电频率 As String
        Dim A相电流 As String
        Dim B相电流 As String
        Dim C相电流 As String
        Dim 水温温度值 As String
        Dim 油压值 As String
        Dim 液位值 As String
        Dim 转速 As String
        Dim 电池电压 As String
        Dim 有功功率 As String
    End Structure


#End Region


#Region "5000参数定义"

    ''' <summary>
    ''' &amp;H15 is 21 in decimal.
    ''' </summary>
    Public Const Addr_5000_Ver As UInt16 = &H15

#End Region

End Module
