' Prints a configuration list read from a temporary text file and maps an enable flag or array
' index to text in the language chosen by Define.InitValue(Define.VALUE.语言): 0 picks the Chinese
' strings, 2 the traditional-form ones and any other value English. The three print handlers share
' the fields PageNum, streamToPrint and printFont and follow the PrintDocument event order.
' pd_BeginPrint resets the page count and opens the file, pd_PrintPage draws up to two columns of
' lines per page and reports whether more pages remain, and pd_EndPrint closes the reader.
Imports System.IO
Imports System.Text
Imports System.Drawing.Printing
Imports System.Windows.Forms

Partial Public Class easYgenX700
    Inherits Controller


    ''' <summary>
    ''' Enable or disable language conversion
    ''' </summary>
    ''' <param name="tmpShort">0 disable 1 enable</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function EnableLanguage(ByVal tmpShort As UShort) As String
        ' Only a value of exactly 1 gives the enabled text; 0 and every other value give the
        ' disabled text.
        If Define.InitValue(Define.VALUE.语言) = 0 Then
            If tmpShort = 1 Then
                Return "使能"
            Else
                Return "不使能"
            End If
        ElseIf Define.InitValue(Define.VALUE.语言) = 2 Then
            If tmpShort = 1 Then
                Return "使能"
            Else
                Return "不使能"
            End If
        Else
            If tmpShort = 1 Then
                Return "Enable"
            Else
                Return "Disable"
            End If
        End If

    End Function

    ''' <summary>
    ''' For interpretation of incoming or outgoing Output function，根据信息类型选择性取值
    ''' </summary>
    ''' <param name="i"></param>
    ''' <param name="CH"></param>
    ''' <param name="En"></param>
    ''' <param name="TW"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function CH_EN_TW(ByVal i As UShort, ByVal CH() As String, ByVal En() As String, ByVal TW() As String) As String
        ' i is used directly as an index into whichever array is chosen, so it must be below that
        ' array's length or an IndexOutOfRangeException is raised; the other two arrays are not
        ' checked.
        If Define.InitValue(Define.VALUE.语言) = 0 Then
            Return CH(i)
        ElseIf Define.InitValue(Define.VALUE.语言) = 2 Then
            Return TW(i)
        Else
            Return En(i)
        End If
    End Function

    ''' <summary>
    ''' .NET 打印 pd_PrintPage
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="ev"></param>
    ''' <remarks></remarks>
    Private Shared Sub pd_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim linesPerPage As Integer = 0
        Dim yPos As Single = 0
        Dim count As Integer = 0
        ' The title, page number and lines are all placed 50 units above and to the left of the
        ' printer's margin box, which gives more room on the page.
        Dim leftMargin As Single = ev.MarginBounds.Left - 50
        Dim topMargin As Single = ev.MarginBounds.Top - 50
        Dim line As String = Nothing
        ' Each page holds two columns of (rows that fit + 7) lines, so the count is always even.
        ' For example, a margin height of 900 and a font height of 18 give 50 + 7 = 57 rows and
        ' 114 lines in total.
        linesPerPage = 2 * (CInt(ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics)) + 7)
        ' PageNum carries over between calls because it is shared, and pd_BeginPrint resets it to
        ' 0; the first page prints as 1.
        PageNum += 1 ' 第几页了
        Dim titleFont As New Font("Arial", 14), pageFont As New Font("Arial", 10)
        If Define.InitValue(Define.VALUE.语言) = 0 Then

            ' 在纸张最上方写一个标题--模板配置清单，并写明打印列。
            ' 在这一行的开始打印标题
            ev.Graphics.DrawString(Define.ConfigControl.ConName + "模块配置清单", titleFont, Brushes.Black, leftMargin, CSng(10), New StringFormat())

            ' 在行尾打印页数
            ev.Graphics.DrawString("第" + PageNum.ToString + "页", pageFont, Brushes.Black, CSng(ev.MarginBounds.Width - 100), CSng(30), New StringFormat())

            ' 打印配置清单的各行
            While count < linesPerPage
                ' The reader stays open across pages, so each page continues from where the
                ' previous one stopped.
                line = streamToPrint.ReadLine()
                ' A Nothing result means the file is used up, and the rest of the page stays
                ' blank.
                If line Is Nothing Then
                    Exit While
                End If
                ' linesPerPage / 2 is a Double division. With 114 lines, counts 0 to 56 go to the
                ' left column at topMargin + count × height.
                If count < linesPerPage / 2 Then
                    yPos = CType((topMargin + (count * printFont.GetHeight(ev.Graphics))), Single)
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat())
                Else
                    ' 第二页打印的位置不同，要求从新的顶行开始打印
                    If PageNum = 2 Then
                        ' Counts 57 to 113 restart at the top row (count − 57), but they are
                        ' shifted 400 units right on page 2 and 300 units on every other page.
                        yPos = CType((topMargin + ((count - (linesPerPage / 2)) * printFont.GetHeight(ev.Graphics))), Single)
                        ev.Graphics.DrawString(line, printFont, Brushes.Black, (leftMargin + 400), yPos, New StringFormat)
                    Else
                        yPos = CType((topMargin + ((count - (linesPerPage / 2)) * printFont.GetHeight(ev.Graphics))), Single)
                        ev.Graphics.DrawString(line, printFont, Brushes.Black, (leftMargin + 300), yPos, New StringFormat)
                    End If
                End If
                ' The line limit is checked only after a successful read, so no line is read and
                ' then dropped.
                count += 1
            End While

        ElseIf Define.InitValue(Define.VALUE.语言) = 2 Then

            ' 在纸张最上方写一个标题--模板配置清单，并写明打印列。
            ' 在这一行的开始打印标题
            ev.Graphics.DrawString(Define.ConfigControl.ConName + "模塊配置清單", titleFont, Brushes.Black, leftMargin, CSng(10), New StringFormat())

            ' 在行尾打印页数
            ev.Graphics.DrawString("第" + PageNum.ToString + "頁", pageFont, Brushes.Black, CSng(ev.MarginBounds.Width - 100), CSng(30), New StringFormat())

            ' 打印配置清单的各行
            While count < linesPerPage
                line = streamToPrint.ReadLine()
                If line Is Nothing Then
                    Exit While
                End If
                If count < linesPerPage / 2 Then
                    yPos = CType((topMargin + (count * printFont.GetHeight(ev.Graphics))), Single)
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat())
                Else
                    ' 第二页打印的位置不同，要求从新的顶行开始打印
                    If PageNum = 2 Then
                        yPos = CType((topMargin + ((count - (linesPerPage / 2)) * printFont.GetHeight(ev.Graphics))), Single)
                        ev.Graphics.DrawString(line, printFont, Brushes.Black, (leftMargin + 400), yPos, New StringFormat)
                    Else
                        yPos = CType((topMargin + ((count - (linesPerPage / 2)) * printFont.GetHeight(ev.Graphics))), Single)
                        ev.Graphics.DrawString(line, printFont, Brushes.Black, (leftMargin + 300), yPos, New StringFormat)
                    End If
                End If
                count += 1
            End While
        Else

            ' English titles get no list suffix, only the word Configuration.
            ev.Graphics.DrawString(Define.ConfigControl.ConName + " Configuration", titleFont, Brushes.Black, leftMargin, CSng(10), New StringFormat())

            ' 在行尾打印页数
            ev.Graphics.DrawString("Page " + PageNum.ToString, pageFont, Brushes.Black, CSng(ev.MarginBounds.Width - 100), CSng(30), New StringFormat())

            ' 打印配置清单的各行
            While count < linesPerPage
                line = streamToPrint.ReadLine()
                If line Is Nothing Then
                    Exit While
                End If
                If count < linesPerPage / 2 Then
                    yPos = CType((topMargin + (count * printFont.GetHeight(ev.Graphics))), Single)
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat())
                Else
                    ' 第二页打印的位置不同，要求从新的顶行开始打印
                    If PageNum = 2 Then
                        yPos = CType((topMargin + ((count - (linesPerPage / 2)) * printFont.GetHeight(ev.Graphics))), Single)
                        ev.Graphics.DrawString(line, printFont, Brushes.Black, (leftMargin + 400), yPos, New StringFormat)
                    Else
                        yPos = CType((topMargin + ((count - (linesPerPage / 2)) * printFont.GetHeight(ev.Graphics))), Single)
                        ev.Graphics.DrawString(line, printFont, Brushes.Black, (leftMargin + 300), yPos, New StringFormat)
                    End If
                End If
                count += 1
            End While

        End If
        ' The fonts are created on every page, so they are disposed of here each time; printFont
        ' is shared and stays open.
        titleFont.Dispose()
        pageFont.Dispose()

        ' 一定要加上此行，判段是否有更多页
        If Not streamToPrint.EndOfStream Then
            ' This check is made after the loop. If the last line exactly fills a page,
            ' EndOfStream is already true, so no blank extra page is requested.
            ev.HasMorePages = True
        Else
            ev.HasMorePages = False
        End If
    End Sub

    ''' <summary>
    ''' pd_BeginPrint
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="ev"></param>
    ''' <remarks></remarks>
    Private Shared Sub pd_BeginPrint(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintEventArgs)
        ' This handler runs once before the first page. Resetting here makes each new print or
        ' preview start at page 1.
        PageNum = 0
        If Define.InitValue(Define.VALUE.语言) = 0 Then
            ' The encoding must match the language setting used to decode the temporary file:
            ' GB2312 for setting 0 and Big5 for setting 2.
            streamToPrint = New StreamReader(Application.StartupPath + "\PrintConfigHGM7XXXTemp.hgm", System.Text.Encoding.GetEncoding("GB2312"))
        ElseIf Define.InitValue(Define.VALUE.语言) = 2 Then
            streamToPrint = New StreamReader(Application.StartupPath + "\PrintConfigHGM7XXXTemp.hgm", System.Text.Encoding.GetEncoding("big5"))
        Else
            ' Without an encoding argument, StreamReader decodes as UTF-8 unless a byte-order mark
            ' says otherwise.
            streamToPrint = New StreamReader(Application.StartupPath + "\PrintConfigHGM7XXXTemp.hgm")
        End If
    End Sub

    ''' <summary>
    ''' pd_EndPrint
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="ev"></param>
    ''' <remarks></remarks>
    Private Shared Sub pd_EndPrint(ByVal sender As Object, _
                             ByVal ev As System.Drawing.Printing.PrintEventArgs)
        ' The reader opened in pd_BeginPrint is released once the job ends, whether it finished or
        ' was cancelled.
        streamToPrint.Close()
        ' A preview also raises this event, but it does not show the completion message; the
        ' message appears only for a real printer job that was not cancelled.
        If (ev.PrintAction = PrintAction.PrintToPrinter) _
        AndAlso (ev.Cancel = False) Then
            MsgBox(Info(ParaSet.info_Text.打印完毕), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
        End If
    End Sub

End Class
