''' <summary>
''' Base of the controller classes of the parts (easYgenX400, taldaRex, easYlite_200, TORDAREL) and
''' the one place the parts and the main program share the link and the screen: what is Shared
''' here is seen by every part through Imports CommonPrj.Common.
''' </summary>
Public Class Common

#Region "Link state"
    Public Shared COM As New IO.Ports.SerialPort
    Public Shared ReadOnly USB_HID As New HidDevice
    Public Shared USB_Com As Boolean
    Public Shared ModAddr As Byte
    Public Shared Com_Err As Boolean
    ''' <summary>
    ''' Starts True, so the first poll of the main program identifies the controller.
    ''' </summary>
    Public Shared ComData_Err As Boolean = True
    Public Shared Com_Hold As Boolean
    Public Shared Com_Refresh As Boolean
    Public Shared ComCmd As Cmd
    Public Shared YzCode As Byte
    Public Shared CRCH As Byte
    Public Shared CRCL As Byte
    Public Shared CancelFlag As Boolean
#End Region

#Region "Screen"
    Public Shared fr As Form
    Public Shared Frm_MDI As Form
    Public Shared TopLable As Label
    Public Shared ProgressBar As ToolStripProgressBar
    Public Shared FrmSelectCurve As frm_SelectCurve
    ''' <summary>
    ''' The curve picked in FrmSelectCurve; PointXY holds its 8 points.
    ''' </summary>
    Public Shared selectCurve As New SelectedCurve
    Public Shared frm_EditPic As Frm_DownLoadPic
    Public Shared PicData(,) As Byte
    Public Shared warnFrmShow As Boolean
    Public Shared Language As _Language
    Public Shared AlarmType As _AlarmType
    Public Shared Soft_Version As String
    Public Shared GSMSignal As Integer
    Public Shared RS485Signal As Boolean
    Public Shared CurrentDiffName As String
    Public Shared ContrConfigName As String
    Public ContrMonitorName As String
#End Region

    ''' <summary>
    ''' Command flags. RemoteControl and RData are Byte and WriteJZData is UInt32, so these carry a
    ''' value rather than a yes/no.
    ''' </summary>
    Public Structure Cmd
        Dim RConfig As Boolean
        Dim WConfig As Boolean
        Dim RemoteControl As Byte
        Dim RData As Byte
        Dim RModeConfig As Boolean
        Dim RLCDDisPlay As Boolean
        Dim ClrEventLog As Boolean
        Dim ReadEventLog As Boolean
        Dim ReadJZData As Boolean
        Dim WriteJZData As UInt32
        Dim WriteFlag As Boolean
        Dim WriteChars As Boolean
        Dim WriteLangString As Boolean
        Dim ReadUcode As Boolean
        Dim WritePLC As Boolean
        Dim ReadPLC As Boolean
        Dim ReadPLCDebugData As Boolean
        Dim WritePicture As Boolean
        Dim ReadSDCard_Count As Boolean
        Dim ReadSDCard_Data As Boolean
        Dim ReadMonitorData As Boolean
    End Structure

    Public Class SelectedCurve
        Public PointXY(7) As Point
    End Class

    ''' <summary>
    ''' 0 simplified Chinese, 1 English, 2 traditional Chinese; the parts name each language in
    ''' their own ways, all aliases of these three values.
    ''' </summary>
    Public Enum _Language
        Chinese = 0
        中文 = 0
        简体中文 = 0
        zh_CN = 0
        SimpleChinese = 0
        SimpChinese = 0
        ChineseSimplified = 0
        Chinese_simplified = 0
        Chinese_C = 0
        Language_C = 0
        Info_Chinese_S = 0
        语言Chinese = 0
        CHINESE_ = 0
        CHINA = 0
        CHS = 0
        CHN_JT = 0
        CH = 0
        C = 0
        English = 1
        en_US = 1
        TraditionalChinese = 2
        Traditional = 2
        Taiwan = 2
        TW = 2
        zh_TW = 2
        中文繁体 = 2
        繁體中文 = 2
        繁体 = 2
        ChineseTraditional = 2
        Chinese_traditional = 2
        Chinese_Trad = 2
        Chinese_T = 2
        ChineseT_TW = 2
        TCHINESE = 2
        CHT = 2
        CHN_FT = 2
        Big5Chinese = 2
        Language_TW = 2
        Info_Chinese_T = 2
        语言ChineseFan = 2
    End Enum

    ''' <summary>
    ''' The alarm state shown in the status bar. Safety/_EmPty: none; Warning/Alarm; Shutdown/SD;
    ''' 通讯: the 700/800 family, whose alarms are shown elsewhere.
    ''' </summary>
    Public Enum _AlarmType
        Safety = 0
        _EmPty = 0
        Warning = 1
        Alarm = 1
        Shutdown = 2
        SD = 2
        Shutoff = 3
        ShutoffNoStop = 4
        通讯 = 5
    End Enum

    ''' <summary>
    ''' Result of reading the controller password: 0 the read failed, 1 read and entered, 2 the
    ''' password dialog was cancelled.
    ''' </summary>
    Public Enum ReadPWResult
        [Error] = 0
        Failed = 0
        Fail = 0
        read_fail = 0
        通信失败 = 0
        Suc = 1
        读取成功 = 1
        Cancel = 2
        Canceled = 2
        operate_cancel = 2
        Err = 2
        读取失败 = 2
    End Enum

    Public Enum eComType
        Serial = 1
        USB = 2
        TCPIP = 3
    End Enum

#Region "Controller"
    Public Overridable Sub LoadTree(ByRef TV As TreeView)
    End Sub

    Public Overridable Sub TreeViewEvents(ByVal e As TreeViewEventArgs)
    End Sub

    Public Overridable Function SaveFile(ByVal FileName As String) As Boolean
        Return False
    End Function

    Public Overridable Function LoadFile(ByVal FileName As String) As Boolean
        Return False
    End Function

    Public Overridable Sub Main_Cycle()
    End Sub

    Public Overridable Sub PrintConfig()
    End Sub

    Public Overridable Sub ExportConfig()
    End Sub

    Public Overridable Function ConvertConfigFile(ByVal Filename As String, ByVal tempStr As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Writes a .wsct file in the layout every part uses: Controller, then Info (Version, ConName,
    ''' IFWriteContrPassword as 1 or 0), then Config with one element per block, each holding an
    ''' N0001… child per entry.
    ''' </summary>
    Protected Shared Sub WriteConfigFile(ByVal FileName As String, ByVal writePassword As Boolean, ByVal ParamArray blocks() As BigConfigBase)
        Dim xmlset As New Xml.XmlWriterSettings()
        xmlset.Indent = True
        Using xmlwrite As Xml.XmlWriter = Xml.XmlWriter.Create(FileName, xmlset)
            xmlwrite.WriteStartElement("Controller")
            xmlwrite.WriteStartElement("Info")
            xmlwrite.WriteElementString("Version", Soft_Version)
            xmlwrite.WriteElementString("ConName", ContrConfigName)
            xmlwrite.WriteElementString("IFWriteContrPassword", IIf(writePassword, 1, 0))
            xmlwrite.WriteEndElement()
            xmlwrite.WriteStartElement("Config")
            For Each block As BigConfigBase In blocks
                xmlwrite.WriteStartElement(block.Name)
                For i As Integer = 0 To block.ConfigList.Count - 1
                    xmlwrite.WriteStartElement("N" + Format(i + 1, "0000"))
                    xmlwrite.WriteAttributeString("Value", block.ConfigList(i).IndataValue)
                    xmlwrite.WriteEndElement()
                Next
                xmlwrite.WriteEndElement()
            Next
            xmlwrite.WriteEndElement()
            xmlwrite.WriteEndElement()
        End Using
    End Sub

    ''' <summary>
    ''' Reads block back by position from a file in the layout of WriteConfigFile, and the file's
    ''' IFWriteContrPassword into writePassword. False when the file cannot be read or has no
    ''' element for the block.
    ''' </summary>
    Protected Shared Function ReadConfigFile(ByVal FileName As String, ByRef writePassword As Boolean, ByVal block As BigConfigBase) As Boolean
        Dim xmlDoc As New Xml.XmlDocument()
        Try
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(FileName)
            writePassword = Val(xmlDoc.SelectSingleNode("//IFWriteContrPassword").InnerText) = 1
            Dim xmlnode As Xml.XmlNode = xmlDoc.SelectSingleNode("//" + block.Name)
            If xmlnode Is Nothing Then Return False
            Dim i As Integer = 0
            For Each node As Xml.XmlNode In xmlnode.ChildNodes
                block.ConfigList(i).IndataValue = Val(node.Attributes("Value").Value)
                i += 1
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Adds one byte to the Modbus CRC-16 held in CRCH and CRCL. Callers start both at &amp;HFF
    ''' (&amp;HFFFF). Each bit step shifts the 16-bit pair right; when the dropped bit was 1 it also
    ''' XORs in &amp;HA001, as &amp;HA0 high and &amp;H01 low.
    ''' </summary>
    Public Shared Sub Calc_CRC(ByVal Va As Byte)
        Dim i As Byte
        CRCL = CRCL Xor Va '取"异或"
        For i = 0 To 7
            If (CRCL And 1) = 1 Then
                ShiftR(CRCH, CRCL) '右移1位
                CRCH = CRCH Xor &HA0US
                CRCL = CRCL Xor &H1US
            Else
                ShiftR(CRCH, CRCL) '右移1位
            End If
        Next
    End Sub
    ''' <summary>
    ''' Shifts the VH:VL pair right by one bit as one 16-bit value; bit 0 of VH moves into bit 7 of
    ''' VL.
    ''' </summary>
    Public Shared Sub ShiftR(ByRef VH As Byte, ByRef VL As Byte) '右移1位
        VL = VL \ 2
        If (VH And 1) = 1 Then
            VL = VL Or &H80US
        End If
        VH = VH \ 2
    End Sub
    ''' <summary>
    ''' Reinterprets a register as two's complement: &amp;HFFFF gives -1, and &amp;H7FFF stays
    ''' 32767.
    ''' </summary>
    Public Shared Function Cint16(ByVal Data As UShort) As Short
        If Data >= &H8000US Then
            Return CShort(Data - &H10000)
        Else
            Return Data
        End If
    End Function
End Class
