' Declares storage for one Controller subclass: parallel _C, _TW and _E string arrays for inputs,
' outputs, ATSState, pressure, temperature and PLC alarm text, plus printing state.
Imports System.Drawing.Printing

Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class easYgenX800
    Inherits Controller

#Region " Variables "

    Private _ConName As String

    ''' <summary>
    ''' Arrays are declared without bounds, so each stays Nothing until assigned.
    ''' </summary>
    Private _Input_C() As String
    Private _Input_TW() As String
    Private _Input_E() As String
    Private _Output_C() As String
    Private _Output_TW() As String
    Private _Output_E() As String
    Private _ATSState_C() As String
    Private _ATSState_TW() As String
    Private _ATSState_E() As String

    Private _Pressure_C() As String
    Private _Pressure_TW() As String
    Private _Pressure_E() As String

    Private _Temperature_C() As String
    Private _Temperature_TW() As String
    Private _Temperature_E() As String

    'PLCAlarmStr
    Public _PLCAlarmStr_C() As String
    ''' <summary>
    ''' Unlike the other arrays, the alarm arrays are Public.
    ''' </summary>
    Public _PLCAlarmStr_TW() As String
    Public _PLCAlarmStr_E() As String

#End Region

#Region " Print "

    ''' <summary>
    ''' These are Shared, so all instances use one dialog, font, reader and page counter.
    ''' </summary>
    Private Shared PrintPreviewDialog1 As New System.Windows.Forms.PrintPreviewDialog
    Private Shared printFont As System.Drawing.Font
    Private Shared streamToPrint As System.IO.StreamReader
    Private Shared PageNum As Integer

#End Region


End Class
