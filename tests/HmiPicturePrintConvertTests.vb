Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection

''' <summary>
''' 400/1400 and 600/1600: the HMI layout file, the start-up picture, the print of the configuration
''' and the conversion of an old HGM6100 file, through the pages and dialogs the program shows.
''' File dialogs get NextFile and OK (the pointer moved to PointAt first); the picture editor gets
''' Open… and then OK; message boxes and the print preview are closed.
''' </summary>
Public Class HmiPicturePrintConvertTests
    Implements IDisposable, IMessageFilter

    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private WithEvents Dialogs As New Timer With {.Interval = 100}
    Private NextFile As String
    Private PointAt As Point?
    Private FilesChosen As Integer
    Private EditorOpened As Boolean
    ''' <summary>Mono's file dialog is not among the open forms: its messages tell it.</summary>
    Private FileDialog As Form

    Public Sub New()
        Directory.CreateDirectory(Dir)
        ' Where the last folder Mono keeps in ~/.mono is gone, its file dialog opens the desktop
        ' folder, and stops at a message box where that is missing too.
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Dir)
        CommonPrj.Common.ComCmd = New CommonPrj.Common.Cmd
        Application.AddMessageFilter(Me)
        Dialogs.Enabled = True
    End Sub

    Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        Dim c As Control = Control.FromHandle(m.HWnd)
        If c IsNot Nothing AndAlso c.FindForm() IsNot Nothing AndAlso c.FindForm().GetType().Name = "DialogForm" Then FileDialog = c.FindForm()
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Dialogs.Enabled = False
        Application.RemoveMessageFilter(Me)
        If CommonPrj.Common.fr IsNot Nothing Then CommonPrj.Common.fr.Close()
        CommonPrj.Common.fr = Nothing
        Directory.Delete(Dir, True)
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Nothing)
    End Sub

    ''' <summary>One dialog a tick: a file dialog may close onto the editor that opened it.</summary>
    Private Sub Dialogs_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Dialogs.Tick
        Dim forms As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        If FileDialog IsNot Nothing AndAlso FileDialog.Visible Then forms.Add(FileDialog)
        ' The newest first: an older dialog waits on it.
        forms.Reverse()
        For Each f As Form In forms
            If f Is FileDialog Then
                FileDialog = Nothing
                AllControls(f).OfType(Of ComboBox).First(Function(b) b.DropDownStyle = ComboBoxStyle.DropDown).Text = NextFile
                If PointAt.HasValue Then Cursor.Position = PointAt.Value
                FilesChosen += 1
                CType(f.AcceptButton, Button).PerformClick()
                Return
            ElseIf TypeOf f Is CommonPrj.Frm_DownLoadPic Then
                ' Open… runs its own file dialog, so it is pressed after this tick; OK once the file
                ' is in, or at once where Open… is disabled.
                Dim open As Button = Member(Of Button)(f, "Button1")
                If Not EditorOpened AndAlso open.Enabled Then
                    EditorOpened = True
                    f.BeginInvoke(New MethodInvoker(AddressOf open.PerformClick))
                ElseIf FilesChosen > 0 OrElse Not open.Enabled Then
                    CType(f.AcceptButton, Button).PerformClick()
                End If
                Return
            ElseIf f.GetType().FullName.Contains("MessageBox") OrElse TypeOf f Is PrintPreviewDialog Then
                f.Close()
                Return
            End If
        Next
    End Sub

    Private Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(AllControls(k)))
    End Function

    ''' <summary>A control or part the class keeps to itself (a WithEvents field's property).</summary>
    Private Shared Function Member(Of T)(ByVal o As Object, ByVal name As String) As T
        Return CType(o.GetType().GetProperty(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o), T)
    End Function

    ''' <summary>Each page's type and its rows, by cell, as the editor shows them.</summary>
    Private Shared Function Layout(ByVal view As FlowLayoutPanel) As String
        Return String.Join("|", view.Controls.Cast(Of easYgenX400.DefinePage_X400).Select(
            Function(p)
                Dim grid As TableLayoutPanel = Member(Of TableLayoutPanel)(p, "TableLayoutPanel1")
                Return p.PageType.ToString() & ":" & String.Join(",", grid.Controls.OfType(Of easYgenX400.DefineRow_X400).Select(Function(r) grid.GetCellPosition(r).ToString() & r.DisplayText))
            End Function))
    End Function

    <Fact>
    Public Sub Saved_upg_opens_to_the_same_layout()
        Dim c As New easYgenX400.easYgenX400("easYgen-1400")
        Dim page As New easYgenX400.Frm_UserPage_X400 With {.StartPosition = FormStartPosition.Manual}
        CommonPrj.Common.fr = page
        page.Show()
        Member(Of ComboBox)(page, "ComboBox1").SelectedIndex = 1
        Dim view As FlowLayoutPanel = Member(Of FlowLayoutPanel)(page, "FlowLayoutPanel2")
        ' The first row of the first page is taken out, the view saved, and Default brings it back.
        Member(Of TableLayoutPanel)(view.Controls(0), "TableLayoutPanel1").Controls.RemoveAt(0)
        Dim saved As String = Layout(view)
        NextFile = Path.Combine(Dir, "a.upg")
        Member(Of Button)(page, "Button2").PerformClick()
        Member(Of Button)(page, "Button3").PerformClick()
        Assert.NotEqual(saved, Layout(view))

        ' The file dialog closes with the pointer over the first page, in the middle of the screen:
        ' the page then gets a mouse-enter, which Mono hands on after Open has rebuilt the view.
        Dim first As Control = view.Controls(0)
        Dim middle As New Point(Screen.PrimaryScreen.Bounds.Width \ 2, Screen.PrimaryScreen.Bounds.Height \ 2)
        Dim over As Point = first.PointToScreen(New Point(first.Width \ 2, first.Height \ 2))
        page.Location = New Point(page.Left + middle.X - over.X, page.Top + middle.Y - over.Y)
        Cursor.Position = middle
        PointAt = middle
        Dim errors As New List(Of Exception)
        Dim record As Threading.ThreadExceptionEventHandler = Sub(s, ev) errors.Add(ev.Exception)
        AddHandler Application.ThreadException, record
        Try
            Member(Of Button)(page, "Button1").PerformClick()
            For i As Integer = 1 To 10
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Next
        Finally
            RemoveHandler Application.ThreadException, record
        End Try
        Assert.Empty(errors)
        Assert.Equal(saved, Layout(view))
    End Sub

    <Fact>
    Public Sub Print_page_with_an_empty_printable_area_draws_the_lines_and_ends()
        Dim c As New easYgenX400.easYgenX400("easYgen-1400")
        CommonPrj.Common.fr = New Form
        ' Builds the lines and shows the preview, which is closed (it prints nothing without a printer).
        c.PrintConfig()

        Dim doc As PrintDocument = Member(Of PrintDocument)(c, "PrintDoc")
        Dim raise As MethodInfo = GetType(PrintDocument).GetMethod("OnPrintPage", BindingFlags.NonPublic Or BindingFlags.Instance)
        GetType(PrintDocument).GetMethod("OnBeginPrint", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(doc, {New PrintEventArgs})
        ' A letter page in hundredths of an inch with one-inch margins; Mono leaves the printable area empty.
        Dim settings As New PageSettings
        Assert.Equal(0.0F, settings.PrintableArea.Height)
        Dim pages As Integer = 0, more As Boolean = True, inked As Boolean = False
        Do While more AndAlso pages < 100
            Using bmp As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                Dim e As New PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), settings)
                raise.Invoke(doc, {e})
                more = e.HasMorePages
                pages += 1
                ' The lines start below the title (drawn at 7 to about 40).
                If pages = 1 Then inked = Enumerable.Range(60, 200).Any(Function(y) Enumerable.Range(0, 850).Any(Function(x) bmp.GetPixel(x, y).GetBrightness() < 0.5))
            End Using
        Loop
        Assert.False(more)
        Assert.True(inked)
        Assert.InRange(pages, 2, 30)
    End Sub

    <Fact>
    Public Sub Picture_loaded_in_the_editor_reaches_the_stand_in_on_the_next_600_write()
        Using link As New StandInLink
            link.Server.Controller.Holding(1073) = ControllerStandIn.Controller.Password
            link.Password = CStr(ControllerStandIn.Controller.Password)
            Dim c As New taldaRex.taldaRex("easYgen-1600")
            ' 600/1600 come without a picture: the editor takes the file's own size, 16 by 2.
            CommonPrj.Common.PicData = Nothing
            CommonPrj.Common.frm_EditPic = New CommonPrj.Frm_DownLoadPic
            NextFile = Path.Combine(Dir, "logo.png")
            Using bmp As New Bitmap(16, 2)
                For x As Integer = 0 To 15
                    bmp.SetPixel(x, 0, If(x < 8, Color.Black, Color.White))
                    bmp.SetPixel(x, 1, If(x < 8, Color.White, Color.Black))
                Next
                bmp.Save(NextFile, Imaging.ImageFormat.Png)
            End Using
            Dim page As New taldaRex.Frm_UserPage_HGM6100N
            CommonPrj.Common.fr = page
            page.Show()
            link.Server.Controller.Flash.Clear()
            Member(Of Button)(page, "Button4").PerformClick()

            CommonPrj.Common.ComCmd.WConfig = True
            link.RunUntilDone(c, Function() CommonPrj.Common.ComCmd.WConfig)
            Assert.Equal(New Byte() {&HFF, 0, 0, &HFF}, Enumerable.Range(0, 4).Select(Function(k) link.Server.Controller.Flash(k)).ToArray())
            CommonPrj.Common.frm_EditPic.Dispose()
            CommonPrj.Common.PicData = Nothing
        End Using
    End Sub

    <Fact>
    Public Sub Converted_file_holds_the_old_files_values_with_a_page_open()
        ' One five-character field per entry from character 11: entry 21 (generator poles) is 6.
        Dim text As String = "HGM6100U00" & New String(" "c, 21 * 5) & "    6" & New String(" "c, 1000)
        Dim old As String = Path.Combine(Dir, "cfg.hgm")
        File.WriteAllText(old, text)
        ' The configuration in memory has its generator page open, at 4 poles.
        Dim c As New taldaRex.taldaRex("easYgen-1600")
        Dim page As New taldaRex.FrmWW_Generator
        CommonPrj.Common.fr = page
        page.Show()
        Assert.Equal(4L, Member(Of UserControl.EditConfig_)(page, "EditConfig_1").CValue)
        Assert.True(c.ConvertConfigFile(old, text))
        page.Close()

        c = New taldaRex.taldaRex("easYgen-1600")
        page = New taldaRex.FrmWW_Generator
        CommonPrj.Common.fr = page
        page.Show()
        Assert.True(c.LoadFile(Path.Combine(Dir, "cfg_1.wsct")))
        Assert.Equal(6L, Member(Of UserControl.EditConfig_)(page, "EditConfig_1").CValue)
    End Sub
End Class
