' Declares fields of a Controller subclass: string arrays grouped by alarm kind, each in three
' variants, plus printing state held once for the whole type.
Imports System.IO

Imports CommonPrj
Imports AxTeeChart

Imports taldaRex
Imports easYgen_200

Partial Public Class easYgenX700
    Inherits Controller

#Region "PlC Alarm"
    Private _ConName As String

    ''' <summary>
    ''' Each alarm kind below has three arrays, suffixed _C, _TW and _E; all stay Nothing until
    ''' assigned.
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

#End Region

#Region "Print"
    ''' <summary>
    ''' Shared, so one dialog, font, reader and page counter serve every instance.
    ''' </summary>
    Private Shared PrintPreviewDialog1 As New System.Windows.Forms.PrintPreviewDialog
    Private Shared printFont As Font
    Private Shared streamToPrint As StreamReader
    Private Shared PageNum As Integer
#End Region

End Class
