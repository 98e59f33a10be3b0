Imports AlroVia

''' <summary>
''' The main window through its own jobs: the start with and without init.xml, closing, the tree,
''' File → New, the 800 .wsct round trip, and the IP address box.
''' </summary>
Public Class FrmMainTests
    Implements IDisposable

    ''' <summary>
    ''' FrmMain's Load looks for init.xml in the program folder; each test writes or deletes it, and
    ''' Dispose removes it.
    ''' </summary>
    Private ReadOnly InitXml As String = IO.Path.Combine(Application.StartupPath, "init.xml")
    ''' <summary>
    ''' The thread cultures are saved because a test can change them, and Dispose restores them.
    ''' </summary>
    Private ReadOnly Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly UICulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture
    Private Main As FrmMain

    ''' <summary>
    ''' Shows the program's main form (its default instance, as the program starts it); Load reads
    ''' init.xml and fonts.h from the program folder.
    ''' </summary>
    Private Function StartMain(ByVal init As String) As FrmMain
        Dim fonts As String = IO.Path.Combine(Application.StartupPath, "fonts.h")
        ' fonts.h is copied from the test's base folder only when the program folder lacks it.
        If Not IO.File.Exists(fonts) Then IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "fonts.h"), fonts)
        ' The old file is always deleted: Nothing then starts from defaults, while a string
        ' becomes the whole init.xml.
        IO.File.Delete(InitXml)
        If init IsNot Nothing Then IO.File.WriteAllText(InitXml, init)
        Main = Global.AlroVia.My.MyProject.Forms.FrmMain
        Main.Show()
        Return Main
    End Function

    ''' <summary>Answers each message box the program shows while action runs.</summary>
    Private Shared Sub Answer(ByVal result As DialogResult, ByVal action As System.Action)
        ' Every 50 ms while action is blocked in a modal box, each open FrmMsgBox gets result as
        ' its DialogResult, which closes a modal form.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If TypeOf f Is FrmMsgBox Then f.DialogResult = result
                               Next
                           End Sub
        t.Start()
        action()
        t.Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing skips FormClosing, whose OK ends the process.
        If Main IsNot Nothing Then Main.Dispose()
        ' The next main form's IP box would otherwise reconnect a link left open here.
        If TCPClient IsNot Nothing Then TCPClient.DisConnect()
        TCPClient = Nothing
        IO.File.Delete(InitXml)
        Threading.Thread.CurrentThread.CurrentCulture = Culture
        Threading.Thread.CurrentThread.CurrentUICulture = UICulture
    End Sub

    <Fact>
    Public Sub Starts_with_the_defaults_when_init_xml_is_absent()
        StartMain(Nothing)
        Assert.Equal("easYgen-1800", InitValue(0))
        Assert.Equal("USB", Main.ToolStripSplitButton1.Text)
        Assert.Equal("19200", Main.TCB_Baudrate.Text)
        Assert.Equal("PARAMETER", Main.TreeView1.Nodes(0).Name)
    End Sub

    <Fact>
    Public Sub Starts_with_the_model_language_link_and_IP_of_init_xml()
        ' Language 0 makes the tree and the File menu show Chinese text, and BaudrateIndex 2 is
        ' shown as 9600.
        StartMain("<Config><ModName>easYgen-800</ModName><Language>0</Language><Com>TCP/IP</Com><User1>363B3636</User1><User2></User2>" &
                  "<Admin>363B3636</Admin><Update>0</Update><IpAddress>127.0.0.1</IpAddress><BaudrateIndex>2</BaudrateIndex></Config>")
        Assert.Equal("easYgen-800", InitValue(0))
        Assert.Equal("参数配置", Main.TreeView1.Nodes(0).Text)
        Assert.Equal("文件(&F)", Main.FileMenu.Text)
        Assert.Equal("TCP/IP", Main.ToolStripSplitButton1.Text)
        Assert.True(Main.IpAddr1.Visible)
        Assert.Equal("127.0.0.1", Main.IpAddr1.IpAddress)
        Assert.Equal("9600", Main.TCB_Baudrate.Text)
    End Sub

    <Fact>
    Public Sub Closing_saves_init_xml_and_asks_before_it_ends()
        StartMain(Nothing)
        Main.IpAddr1.IpAddress = "127.0.0.3"
        ' Cancel answers the closing question, so the window stays shown, yet init.xml already
        ' holds the new address.
        Answer(DialogResult.Cancel, Sub() Main.Close())
        Assert.True(Main.Visible)
        Assert.Contains("<IpAddress>127.0.0.3</IpAddress>", IO.File.ReadAllText(InitXml))
    End Sub

    <Fact>
    Public Sub A_tree_node_opens_its_page_for_the_analog_input_it_names()
        StartMain(Nothing)
        With Main.TreeView1.Nodes("PARAMETER").Nodes("Configure application").Nodes("Configure inputs/outputs")
            ' Selecting the node alone opens the page in fr as an MDI child of Main, with
            ' AnalogInputNum 3 for Pressure.
            Main.TreeView1.SelectedNode = .Nodes("Configure analog inputs").Nodes("Pressure")
        End With
        Assert.IsType(Of FrmWW_Sensor1_3)(fr)
        Assert.Same(Main, fr.MdiParent)
        Assert.Equal(3, AnalogInputNum)
    End Sub

    <Fact>
    Public Sub New_easYgen700_and_easYlite200_start_their_own_model()
        StartMain(Nothing)
        ' OK answers the boxes that File → New shows; the 700's tree has no Mains node under
        ' Configure measurement.
        Answer(DialogResult.OK, Sub() Main.easYGen700New_Menu.PerformClick())
        Assert.Equal("easYgen-700", InitValue(0))
        Assert.Null(Main.TreeView1.Nodes("PARAMETER").Nodes("Configure measurement").Nodes("Mains"))
        Answer(DialogResult.OK, Sub() Main.EasYlite200New_Tool.PerformClick())
        Assert.Equal("easYlite-200", InitValue(0))
        Assert.IsType(Of easYlite_200.easYlite_200)(CurrentContr)
    End Sub

    <Fact>
    Public Sub An_800_configuration_saved_and_opened_gives_the_same_values()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "FrmMainTests.wsct")
        StartMain(Nothing)
        Main.easYgen800MenuItem.PerformClick()
        ' Registers 1 and 2704 and two sensor strings get marked values before the save to the
        ' temporary .wsct.
        IndataConfig(1) = 231
        IndataConfig(2704) = 7
        Config_string.传感器2字符串 = "Oil"
        Config_string.扩展AIN24模块2可编程传感器24显示字符串 = "A24"
        Main.ToolStripTextBox4.Text = file
        Main.SaveToolStripMenuItem.PerformClick()

        ' The values are cleared and the model switched to 1800, so the checks pass only if
        ' opening the file restores both the values and the model.
        IndataConfig(1) = 0
        IndataConfig(2704) = 0
        Config_string.传感器2字符串 = ""
        Config_string.扩展AIN24模块2可编程传感器24显示字符串 = ""
        Main.easYgen1800MenuItem.PerformClick()
        ' OpenFile is private and is called by reflection; it must return True.
        Dim opened As Object = GetType(FrmMain).GetMethod("OpenFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main, {file})
        IO.File.Delete(file)
        Assert.True(CBool(opened))
        Assert.Equal("easYgen-800", InitValue(0))
        Assert.Equal(231, CInt(IndataConfig(1)))
        Assert.Equal(7, CInt(IndataConfig(2704)))
        Assert.Equal("Oil", Config_string.传感器2字符串)
        Assert.Equal("A24", Config_string.扩展AIN24模块2可编程传感器24显示字符串)
    End Sub

    <Fact>
    Public Sub IpAddr_reads_back_its_address_and_reports_a_change()
        Dim box As New IpAddr
        Dim changes As Integer = 0
        box.IpAddress = "127.0.0.1"
        Assert.Equal("127.0.0.1", box.IpAddress)
        ' The handler is added after the first address is set, so only the txtIp4 change counts:
        ' one event, and the address reads 127.0.0.2.
        AddHandler box.IpAddr_ValueChange, Sub(s, e) changes += 1
        box.txtIp4.Text = "2"
        Assert.Equal(1, changes)
        Assert.Equal("127.0.0.2", box.IpAddress)
    End Sub
End Class
