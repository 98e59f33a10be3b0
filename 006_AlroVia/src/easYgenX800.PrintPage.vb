' Prints a configuration list from a temporary text file, with the language chosen by
' InitValue(1): 0 gives Chinese text read as GB2312, 2 gives Chinese text read as Big5, and any
' other value gives English. pd_BeginPrint resets the shared PageNum and opens the shared
' streamToPrint reader. pd_PrintPage then runs once per page, drawing a title, a page number and
' two columns of lines read from that reader. It keeps asking for pages until the stream ends.
' pd_EndPrint closes the reader, so the three handlers must run in that order around one print
' job.
Imports System.Text
Imports HelperClass
Imports System.Drawing.Printing

Imports CommonPrj.Common
Imports System.IO

Partial Public Class easYgenX800
    Inherits Controller
    ''' <summary>
    ''' Only 1 counts as enabled; 0 and every other value give the disabled word. Language values 0
    ''' and 2 return the same text.
    ''' </summary>
    Public Shared Function EnableLanguage(ByVal tmpShort As UInt16) As String
        If InitValue(1) = 0 Then
            If tmpShort = 1 Then Return "使能"
            Return "不使能"
        ElseIf InitValue(1) = 2 Then
            If tmpShort = 1 Then Return "使能"
            Return "不使能"
        Else
            If tmpShort = 1 Then Return "Enable"
            Return "Disable"
        End If
    End Function
    ''' <summary>
    ''' Picks element i from the array for the current language, so each array needs at least i+1
    ''' entries or the lookup throws.
    ''' </summary>
    Public Shared Function CH_EN_TW(ByVal i As UInt16, ByVal CH() As String, ByVal En() As String, ByVal TW() As String) As String
        If InitValue(1) = 0 Then
            Return CH(i)
        ElseIf InitValue(1) = 2 Then
            Return TW(i)
        Else : Return En(i)
        End If
    End Function
    '===========================printing事件处理函数=================================
    Private Shared Sub pd_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        ' Text starts 50 units left of and above the printer's margin bounds.
        Dim leftMargin As Single = ev.MarginBounds.Left - 50
        Dim yPos As Single
        Dim topMargin As Single = ev.MarginBounds.Top - 50
        Dim line As String = Nothing
        Dim i As Integer = 0 'Calculate the number of lines per page.
        Dim linesPerPage As Integer = 0
        ' Lines per page cover two columns. For example, a margin height of 900 with a font height
        ' of 15 gives 60, plus 7 is 67, and doubled is 134 lines, or 67 per column.
        linesPerPage = 2 * (CInt(CSng(ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics))) + 7)
        ' Incremented before the header is drawn, so after pd_BeginPrint's reset the first page
        ' shows 1.
        PageNum += 1
        ' Fonts are created for each page and disposed once the page is drawn.
        Dim titleFont As New System.Drawing.Font("Arial", 14), pageFont As New System.Drawing.Font("Arial", 10)
        If InitValue(1) = 0 Then
            ev.Graphics.DrawString(ConfigControl.ConName & "模块配置清单", titleFont, System.Drawing.Brushes.Black, leftMargin, CSng(10), New StringFormat)
            ' Title and page number sit at fixed y positions 10 and 30, not relative to the
            ' margins.
            ev.Graphics.DrawString("第" & PageNum & "页", pageFont, System.Drawing.Brushes.Black, ev.MarginBounds.Width - 100, CSng(30), New StringFormat)
            While i < linesPerPage
                line = streamToPrint.ReadLine
                ' Reaching the end of the file stops filling this page early.
                If line Is Nothing Then
                    Exit While
                End If
                ' The first half of the line indices fill the left column. linesPerPage is always
                ' even, so the half is exact.
                If (i < linesPerPage / 2) Then
                    yPos = topMargin + (i * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat)
                Else
                    ' On page 2 the right column is offset 400 from the left margin; on every
                    ' other page it is offset 300.
                    If (PageNum = 2) Then
                        ' Subtracting half the line count restarts the second column at the top
                        ' margin.
                        yPos = topMargin + ((i - linesPerPage / 2) * printFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin + 400, yPos, New StringFormat)
                    Else
                        yPos = topMargin + ((i - linesPerPage / 2) * printFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin + 300, yPos, New StringFormat)

                    End If
                End If
                i += 1
            End While
        ElseIf InitValue(1) = 2 Then
            ' Same layout as the first branch, with Big5-language title and page labels.
            ev.Graphics.DrawString(ConfigControl.ConName & "模塊配置清單", titleFont, System.Drawing.Brushes.Black, leftMargin, CSng(10), New StringFormat)
            ev.Graphics.DrawString("第" & PageNum & "頁", pageFont, System.Drawing.Brushes.Black, ev.MarginBounds.Width - 100, CSng(30), New StringFormat)
            While i < linesPerPage
                line = streamToPrint.ReadLine
                If line Is Nothing Then
                    Exit While
                End If
                If (i < linesPerPage / 2) Then
                    yPos = topMargin + (i * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat)
                Else
                    If (PageNum = 2) Then
                        yPos = topMargin + ((i - linesPerPage / 2) * printFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin + 400, yPos, New StringFormat)
                    Else
                        yPos = topMargin + ((i - linesPerPage / 2) * printFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin + 300, yPos, New StringFormat)

                    End If
                End If
                i += 1
            End While
        Else
            ' Same layout again with English labels.
            ev.Graphics.DrawString(ConfigControl.ConName & " Configuration", titleFont, System.Drawing.Brushes.Black, leftMargin, CSng(10), New StringFormat)
            ev.Graphics.DrawString("Page " & PageNum, pageFont, System.Drawing.Brushes.Black, ev.MarginBounds.Width - 100, CSng(30), New StringFormat)
            While i < linesPerPage
                line = streamToPrint.ReadLine
                If line Is Nothing Then
                    Exit While
                End If
                If (i < linesPerPage / 2) Then
                    yPos = topMargin + (i * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat)
                Else
                    If (PageNum = 2) Then
                        yPos = topMargin + ((i - linesPerPage / 2) * printFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin + 400, yPos, New StringFormat)
                    Else
                        yPos = topMargin + ((i - linesPerPage / 2) * printFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin + 300, yPos, New StringFormat)

                    End If
                End If
                i += 1
            End While
        End If
        titleFont.Dispose()
        pageFont.Dispose()


        ' Setting HasMorePages makes the print framework call this handler again. A page that ends
        ' exactly at the end of the file therefore produces no extra blank page.
        If (Not streamToPrint.EndOfStream) Then
            ev.HasMorePages = True
        Else
            ev.HasMorePages = False
        End If
    End Sub

    Private Shared Sub pd_BeginPrint(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintEventArgs)
        ' The reset lets each new print or preview job number its pages from 1.
        PageNum = 0
        If InitValue(1) = 0 Then
            ' The temporary file in the startup folder is decoded with the encoding that matches
            ' the selected language.
            streamToPrint = New StreamReader(Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm", Encoding.GetEncoding("GB2312"))
        ElseIf InitValue(1) = 2 Then
            streamToPrint = New StreamReader(Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm", Encoding.GetEncoding("big5"))
        Else
            ' Without an explicit encoding, StreamReader detects a byte order mark or falls back
            ' to UTF-8.
            streamToPrint = New StreamReader(Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm")
        End If
    End Sub
    Private Shared Sub pd_EndPrint(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintEventArgs)
        ' Closes the reader opened in pd_BeginPrint so the temporary file is released.
        streamToPrint.Close()
        ' The completion message appears only for output sent to a real printer and not cancelled;
        ' a preview shows nothing.
        If (ev.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter AndAlso Not ev.Cancel) Then
            MsgBox(Info(info_Text.打印完毕), vbInformation, Info(info_Text.提示))
        End If
    End Sub

    '===========================================================================
End Class
