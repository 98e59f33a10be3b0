' Modbus TCP client built on a raw Socket. Connect starts an asynchronous connection, and the
' outcome is reported through the OnRetrunInfo event as an InfoNum code. Requests are 12-byte
' frames from CreateReadHeader. The synchronous path is WriteSyncData followed by ReadSyncData,
' which sizes the reply from the saved write_data. The asynchronous path is WriteAsyncData, whose
' OnReceive fills ReadData and sets ReadSuccess for callers to poll. ReadByteLen, StartByte and
' DataByteLen are set per request, so each reply must be read before the next request is sent.
Imports System.IO
Imports System.Net.Sockets
Imports System.Net

Public Class ModbusTCP
    Private tcpAsyCl As Socket
    Private Shared connectDone As New Threading.ManualResetEvent(False)
    ''' <summary>
    ''' This value is Shared, so setting Timeout on one instance changes every instance. Connect
    ''' applies it as the send and receive timeout in milliseconds.
    ''' </summary>
    Private Shared _timeout As UShort = 1000
    Private _connected As Boolean = False
    Private _ip As String
    Private _port As UInt16 = 502
    ''' <summary>
    ''' Holds the last request sent. ReadSyncData reads its function byte (7) and count byte (11),
    ''' so a write must come before any read.
    ''' </summary>
    Private write_data As Byte()        'TCP模式下的写数据头
    Private tcpSyncClBuffer(256) As Byte '同步方式读写时收发数据的缓冲，TCP会为每个客户分配256字节的缓冲
    Private tcpSyncBuffer As Byte() '同步方式读写时收发数据的缓冲，TCP会为每个客户分配256字节的缓冲
    ''' <summary>
    ''' These three fields give the expected reply length, the offset of the payload in the reply,
    ''' and the payload length.
    ''' </summary>
    Private ReadByteLen As UShort = 2
    Private StartByte As Byte = 9
    Private DataByteLen As UShort = 2
    Public Delegate Sub RetrunInfo(ByVal id As UInt16, ByVal funNum As Byte, ByVal ErrorNum As Byte)
    Public Event OnRetrunInfo As RetrunInfo
    Public AsynConnecting As Boolean = False                ' 异步连接
    Public ReadData() As Byte                               ' 读取的数据
    Public ReadSuccess As Boolean = False                   ' ReadSuccess 为true则读取Readdata
    Public Enum InfoNum
        Ok_Connect
        Err_IP
        Err_ConTimeout
        Err_ConErr
        Err_SendFail
        Err_ReadFail
    End Enum
    Sub New(ByVal ip As String, ByVal port As UInt16)
        _ip = ip
        _port = port
    End Sub
    Public ReadOnly Property Connected As Boolean
        Get
            ' Reads the live socket state, not the _connected field.
            Return (tcpAsyCl IsNot Nothing) AndAlso tcpAsyCl.Connected
        End Get
    End Property
    Function Connect() As Boolean
        Try
            Dim tcpip As IPAddress = Nothing
            If Not IPAddress.TryParse(_ip, tcpip) Then
                CallReturnInfo(255, Byte.MaxValue, InfoNum.Err_IP)
                Return False
            End If
            tcpAsyCl = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            ' These timeouts govern only the blocking Send and Receive calls used by the
            ' synchronous path.
            tcpAsyCl.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.SendTimeout, _timeout)
            tcpAsyCl.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReceiveTimeout, _timeout)
            Dim remoteEP As IPEndPoint = New IPEndPoint(tcpip, _port)
            AsynConnecting = True
            ' Connect returns before the connection completes. ConnectCallback reports the outcome
            ' later on a thread-pool thread, so event handlers run off the caller's thread.
            tcpAsyCl.BeginConnect(remoteEP, New AsyncCallback(AddressOf ConnectCallback), tcpAsyCl) ' 异步连接

        Catch ex As System.Exception
            _connected = False
            Return False
        End Try
    End Function

    Private Sub ConnectCallback(ByVal ar As IAsyncResult)
        AsynConnecting = False
        Dim client As Socket = ar.AsyncState
        ' The outcome is judged by client.Connected before EndConnect is called. On failure,
        ' EndConnect is still called to finish the operation, and any exception it raises is
        ' discarded.
        If (client.Connected) Then
            CallReturnInfo(255, Byte.MaxValue, InfoNum.Ok_Connect)
            client.EndConnect(ar)
        Else                                                                               '完成连接的异步操作（否则会泄漏、“挂起”资源）
            CallReturnInfo(1, Byte.MaxValue, InfoNum.Err_ConErr)   '如果连接失败，
            Try
                If (client IsNot Nothing) Then
                    client.EndConnect(ar)
                End If
            Catch ex As System.Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' This is Overridable, so a subclass can intercept every report before the event is raised.
    ''' </summary>
    Protected Overridable Sub CallReturnInfo(ByVal id As UInt16, ByVal funNum As Byte, ByVal InfoNum As Byte)
        RaiseEvent OnRetrunInfo(id, funNum, InfoNum)
    End Sub

    ''' <summary>
    ''' Builds the header fields in order: transaction id in bytes 0-1, protocol 0 in bytes 2-3,
    ''' length 6 in bytes 4-5 (unit byte plus PDU), unit 0, function, address, then count. For
    ''' example, id 3, address &amp;H0102, length 10 and function 3 give 00 03 00 00 00 06 00 03 01
    ''' 02 00 0A. For functions 5 and 6, bytes 10-11 carry the value to write.
    ''' </summary>
    Private Function CreateReadHeader(ByVal id As UInt16, ByVal startAddress As UInt32, ByVal length As UInt16, ByVal FunNum As Byte) As Byte()
        Dim data(11) As Byte
        data(0) = CByte(id >> 8)                                                            '内存/命令索引，映射数据空间中，连续的命令可以使用不同的索引
        data(1) = CByte(id And &HFF)
        data(2) = 0                                                                         '固定0
        data(3) = 0
        data(4) = 0                                                                         '2个字节：数据字节数，就是之前的字节总数
        data(5) = 6
        data(6) = 0
        data(7) = FunNum                                                                    '数据：03功能号（03=读，16=写)
        data(8) = CByte(startAddress >> 8)                                                  '数据：3-4字节，寄存器开始地址
        data(9) = CByte(startAddress And &HFFUI)
        ' For function 12, byte 10 carries bits 16-23 of the address in place of the count's high
        ' byte, so only the low byte of length is sent.
        If FunNum = 12 Then
            data(10) = CByte(startAddress >> 16)
        Else
            data(10) = CByte(length >> 8)                                                       '数据：5-6字节，寄存器数量
        End If
        data(11) = CByte(length And &HFF)
        Return data
    End Function
    ''' <summary>
    ''' Only sends; ReadSyncData must then collect the reply. The function number is also used as
    ''' the transaction id.
    ''' </summary>
    Function WriteSyncData(ByVal startAddress As UInt16, ByVal length As UInt16, ByVal FunNum As Byte) As Boolean
        If (tcpAsyCl IsNot Nothing) AndAlso tcpAsyCl.Connected Then
            write_data = CreateReadHeader(FunNum, startAddress, length, FunNum) 'Create message headers
            Try
                tcpAsyCl.Send(write_data, write_data.Length, SocketFlags.None)
                Return True
            Catch ex As System.Exception
                CallReturnInfo(FunNum, FunNum, InfoNum.Err_SendFail)
                Return False
            End Try
        Else
            _connected = False
            CallReturnInfo(2, FunNum, InfoNum.Err_ConErr)
            Return False

        End If
    End Function
    Function ReadSyncData(ByRef inData() As Byte) As Boolean
        Select Case (write_data(7))
            Case 3' funNum                                                                '数据：03功能号（03=读，16=写）
                ' A response has 7 header bytes, the function and a byte count, then the data. For
                ' example, 10 registers give 29 bytes with data at 9 to 28.
                ReadByteLen = CUShort(write_data(11) * 2 + 9)
                StartByte = 9
                DataByteLen = CUShort(write_data(11) * 2)
            ' A function 5 or 6 reply echoes the 12-byte request, with the value at bytes 10-11.
            Case 6
                ReadByteLen = 12
                StartByte = 10
                DataByteLen = 2
            Case 5
                ReadByteLen = 12
                StartByte = 10
                DataByteLen = 2
            Case Else
                ReadByteLen = CUShort(write_data(11) * 2 + 9)
                StartByte = 9
                DataByteLen = CUShort(write_data(11) * 2)
        End Select
        If (tcpAsyCl IsNot Nothing) AndAlso tcpAsyCl.Connected Then
            Try
                ' The buffer is sized to exactly one reply, so the loop below ends once the whole
                ' reply has arrived.
                ReDim tcpSyncClBuffer(ReadByteLen - 1)
                ' A reply may arrive in several segments, so reading goes on until it is whole.
                Dim got As Integer = 0
                Do
                    Dim n As Integer = tcpAsyCl.Receive(tcpSyncClBuffer, got, tcpSyncClBuffer.Length - got, SocketFlags.None) '从摸个数据源读取数据
                    ' Receive returning 0 means the peer closed the connection. Throwing sends
                    ' control to the Catch, which reports Err_ReadFail.
                    If n = 0 Then Throw New SocketException(CInt(SocketError.ConnectionReset))
                    got += n
                Loop While got < tcpSyncClBuffer.Length
                ReDim inData(DataByteLen - 1)
                Array.Copy(tcpSyncClBuffer, StartByte, inData, 0, inData.Length)
                Return True
            Catch ex As System.Exception
                CallReturnInfo(write_data(7), write_data(7), InfoNum.Err_ReadFail)
                Return False
            End Try
        Else
            _connected = False
            ' Id 33 marks a read attempted without a connection, just as id 2 does for a write.
            CallReturnInfo(33, write_data(7), InfoNum.Err_ConErr)
            Return False

        End If
    End Function

    Public Sub WriteAsyncData(ByVal startAddress As UInt16, ByVal length As UInt16, ByVal FunNum As Byte)
        ' Cleared first so that a poller does not pick up the previous reply while this request is
        ' in flight.
        ReadSuccess = False
        If (tcpAsyCl IsNot Nothing) AndAlso tcpAsyCl.Connected Then
            write_data = CreateReadHeader(FunNum, startAddress, length, FunNum) 'Create message headers
            Try
                tcpAsyCl.BeginSend(write_data, 0, write_data.Length, SocketFlags.None, New AsyncCallback(AddressOf OnSend), Nothing)
                Select Case (write_data(7))
                    Case 3' funNum                                                                '数据：03功能号（03=读，16=写）
                        ReadByteLen = CUShort(write_data(11) * 2 + 9)
                        StartByte = 9
                        DataByteLen = CUShort(write_data(11) * 2)
                    Case 6
                        ReadByteLen = 12
                        StartByte = 10
                        DataByteLen = 2
                    Case 5
                        ReadByteLen = 12
                        StartByte = 10
                        DataByteLen = 2
                    Case 12
                        ' Function 12 expects 30 registers per unit of count. For example, a count
                        ' of 2 gives 2*30*2 + 9 = 129 bytes, of which 120 are data from offset 9.
                        ReadByteLen = CByte(write_data(11) * 30 * 2 + 9)
                        StartByte = 9
                        DataByteLen = CByte(write_data(11) * 30 * 2)
                    Case Else
                        ReadByteLen = CUShort(write_data(11) * 2 + 9)
                        StartByte = 9
                        DataByteLen = CUShort(write_data(11) * 2)
                End Select
                ReDim tcpSyncClBuffer(ReadByteLen - 1)
                ' A single receive is posted. OnReceive copies out whatever it delivered into this
                ' buffer.
                tcpAsyCl.BeginReceive(tcpSyncClBuffer, 0, tcpSyncClBuffer.Length, SocketFlags.None, New AsyncCallback(AddressOf OnReceive), tcpAsyCl)
            Catch ex As System.Exception
                ' If the socket has dropped, a new connection is started; the failed request is
                ' not resent.
                If (Not tcpAsyCl.Connected) Then
                    Connect()
                End If
            End Try
        End If
    End Sub
    Private Sub OnSend(ByVal result As IAsyncResult)
        ' Only IsCompleted is checked; an incomplete send is reported as Err_SendFail.
        Dim bSuccess As Boolean = result.IsCompleted
        If Not bSuccess Then
            CallReturnInfo(255, Byte.MaxValue, InfoNum.Err_SendFail)
        End If
    End Sub
    Private Sub OnReceive(ByVal result As IAsyncResult)
        ' A receive that fails or ends with no bytes (the controller closed the link) drops the
        ' socket, so Connected turns False and OpenCom makes a new client.
        Dim count As Integer = 0
        Try
            count = CType(result.AsyncState, Socket).EndReceive(result)
        Catch ex As System.Exception
        End Try
        If Not result.IsCompleted OrElse count = 0 Then
            ReadSuccess = False
            CallReturnInfo(255, Byte.MaxValue, InfoNum.Err_ReadFail)
            DisConnect()
        Else
            ReDim ReadData(DataByteLen - 1)
            Array.Copy(tcpSyncClBuffer, StartByte, ReadData, 0, ReadData.Length)
            ' This is set only after ReadData is filled, so a poller that sees True finds the
            ' payload already in place.
            ReadSuccess = True
        End If
    End Sub
    Public Sub DisConnect()
        Dispose()
    End Sub
    ''' <summary>
    ''' Shutdown is tried only on a connected socket, and its errors are ignored. Close always runs,
    ''' and clearing the reference makes Connected False for later calls.
    ''' </summary>
    Protected Overloads Sub Dispose()
        If (tcpAsyCl IsNot Nothing) Then
            If tcpAsyCl.Connected Then
                Try
                    tcpAsyCl.Shutdown(SocketShutdown.Both)
                Catch ex As System.Exception

                End Try
            End If
            tcpAsyCl.Close()
            tcpAsyCl = Nothing
        End If
    End Sub
    ''' <summary>
    ''' A new value takes effect at the next Connect, because the timeouts are applied only when a
    ''' socket is created.
    ''' </summary>
    Public Property Timeout As UShort
        Get
            Return _timeout
        End Get
        Set(ByVal value As UShort)
            _timeout = value
        End Set
    End Property
End Class
