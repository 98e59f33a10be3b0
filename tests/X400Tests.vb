Imports System.IO
Imports System.Windows.Forms

''' <summary>easYgen-400/1400 (001 easYgenX400) through its controller class, its pages and the controller stand-in over the USB loopback.</summary>
Public Class X400Tests
    Implements IDisposable

    Private ReadOnly Server As ControllerStandIn.StandInServer = UsbStandIn.Server
    Private WithEvents Dialogs As New Timer With {.Interval = 100}
    Private ReadOnly Bar As New ToolStripProgressBar

    Public Sub New()
        CommonPrj.Common.USB_Com = True
        CommonPrj.Common.Com_Err = False
        CommonPrj.Common.ComCmd = New CommonPrj.Common.Cmd
        CommonPrj.Common.ProgressBar = Bar
        ' The controller password the write asks for (Config_1000 entry 73).
        Server.Controller.Holding(1073) = ControllerStandIn.Controller.Password
        Dialogs.Enabled = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dialogs.Enabled = False
        CommonPrj.Common.ComCmd = New CommonPrj.Common.Cmd
        If CommonPrj.Common.fr IsNot Nothing Then CommonPrj.Common.fr.Close()
        CommonPrj.Common.fr = Nothing
        Bar.Dispose()
    End Sub

    ''' <summary>The password dialog gets the stand-in's password; message boxes are closed.</summary>
    Private Sub Dialogs_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Dialogs.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If TypeOf f Is CommonPrj.InPW Then
                f.Controls("TextBox1").Text = CStr(ControllerStandIn.Controller.Password)
                CType(f.AcceptButton, Button).PerformClick()
            ElseIf f.Modal Then
                f.Close()
            End If
        Next
    End Sub

    Private Shared Sub RunUntilDone(ByVal c As CommonPrj.Common, ByVal pending As Func(Of Boolean))
        For i As Integer = 1 To 20
            If Not pending() Then Return
            c.Main_Cycle()
        Next
        Assert.False(pending())
    End Sub

    ''' <summary>Opens the page as the program does and gives its editors in the order it adds them.</summary>
    Private Shared Function OpenPage(ByVal page As Form) As List(Of UserControl.EditConfig_)
        CommonPrj.Common.fr = page
        page.Show()
        Return page.Controls.Cast(Of Control).SelectMany(Function(g) g.Controls.OfType(Of UserControl.EditConfig_)).ToList()
    End Function

    <Fact>
    Public Sub Configuration_read_reaches_the_page_and_the_pages_edit_is_written()
        Dim c As New easYgenX400.easYgenX400("easYgen-1400")
        ' Battery overvoltage, Config_1000 entry 40 in tenths of a volt: the battery page's first value.
        Server.Controller.Holding(1040) = 245
        Dim limit As UserControl.EditConfig_ = OpenPage(New easYgenX400.FrmWW_Battery_voltage)(0)
        CommonPrj.Common.ComCmd.RConfig = True
        RunUntilDone(c, Function() CommonPrj.Common.ComCmd.RConfig)
        Assert.Equal(245L, limit.CValue)

        limit.CValue = 250
        CommonPrj.Common.ComCmd.WConfig = True
        RunUntilDone(c, Function() CommonPrj.Common.ComCmd.WConfig)
        Assert.Equal(250US, Server.Controller.Holding(1040))
    End Sub

    <Fact>
    Public Sub Page_with_a_stored_type_past_its_list_still_reads_and_writes_its_other_values()
        Dim c As New easYgenX400.easYgenX400("easYgen-1400")
        ' Oil pressure curve type (Config_1000 entry 82) past the page's list, and the low pressure
        ' shutdown limit (entry 30) after it on the page.
        Server.Controller.Holding(1082) = 200
        Server.Controller.Holding(1030) = 150
        Dim page As New easYgenX400.FrmWW_PressureSensor
        OpenPage(page)
        Dim limit As UserControl.EditConfig_ = CType(page.GetType().GetProperty("EditConfig_1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(page), UserControl.EditConfig_)
        CommonPrj.Common.ComCmd.RConfig = True
        RunUntilDone(c, Function() CommonPrj.Common.ComCmd.RConfig)
        Assert.Equal(150L, limit.CValue)

        limit.CValue = 160
        CommonPrj.Common.ComCmd.WConfig = True
        RunUntilDone(c, Function() CommonPrj.Common.ComCmd.WConfig)
        Assert.Equal(160US, Server.Controller.Holding(1030))
        Assert.Equal(200US, Server.Controller.Holding(1082))
    End Sub

    <Fact>
    Public Sub Saved_file_opens_to_the_same_configuration()
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Dim c As New easYgenX400.easYgenX400("easYgen-400")
        OpenPage(New easYgenX400.FrmWW_Engine_Speed)(0).CValue = 1650
        Assert.True(c.SaveFile(Path.Combine(dir, "a.wsct")))
        CommonPrj.Common.fr.Close()

        ' A new controller starts from the defaults; the file brings the edited value back.
        c = New easYgenX400.easYgenX400("easYgen-400")
        Dim overspeed As UserControl.EditConfig_ = OpenPage(New easYgenX400.FrmWW_Engine_Speed)(0)
        Assert.NotEqual(1650L, overspeed.CValue)
        Assert.True(c.LoadFile(Path.Combine(dir, "a.wsct")))
        Assert.Equal(1650L, overspeed.CValue)
        Assert.True(c.SaveFile(Path.Combine(dir, "b.wsct")))
        Assert.Equal(File.ReadAllText(Path.Combine(dir, "a.wsct")), File.ReadAllText(Path.Combine(dir, "b.wsct")))
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub Event_log_is_cleared_while_the_monitor_is_read()
        ' Main_BigCycle used to send a pending clear nowhere while monitor data was being read.
        Dim c As New easYgenX400.easYgenX400("easYgen-400")
        CommonPrj.Common.fr = New Form
        Server.Controller.Holding(10000) = 3
        CommonPrj.Common.ComCmd.ReadMonitorData = True
        CommonPrj.Common.ComCmd.ClrEventLog = True
        RunUntilDone(c, Function() CommonPrj.Common.ComCmd.ClrEventLog)
        Assert.Equal(0US, Server.Controller.Holding(10000))
    End Sub
End Class
