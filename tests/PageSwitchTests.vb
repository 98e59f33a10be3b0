Imports AlroVia

''' <summary>
''' Leaving a page: File → New from the easYgen-1800 tree to a model of another part, and a page
''' whose timer must stop when it closes.
''' </summary>
Public Class PageSwitchTests
    Implements IDisposable

    Private Main As FrmMain

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing skips FormClosing, whose OK ends the process.
        If Main IsNot Nothing Then Main.Dispose()
        If CommonPrj.Common.fr IsNot Nothing Then CommonPrj.Common.fr.Close()
        CommonPrj.Common.fr = Nothing
    End Sub

    ''' <summary>Starts the program at easYgen-1800, its top node selected, and chooses File → New easYgen-1400 with OK.</summary>
    Private Sub StartAndNew1400()
        Dim fonts As String = IO.Path.Combine(Application.StartupPath, "fonts.h")
        If Not IO.File.Exists(fonts) Then IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "fonts.h"), fonts)
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "init.xml"))
        Main = Global.AlroVia.My.MyProject.Forms.FrmMain
        Main.Show()
        ' No controller here: the link cycle would otherwise reach the stand-in another test class left on USB.
        Main.TmrMain.Enabled = False
        Assert.Equal("PARAMETER", Main.TreeView1.SelectedNode.Name)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If TypeOf f Is FrmMsgBox Then f.DialogResult = DialogResult.OK
                               Next
                           End Sub
        t.Start()
        Main.easYGen1400New_Menu.PerformClick()
        t.Dispose()
    End Sub

    <Fact>
    Public Sub New_easYgen1400_from_the_top_node_gives_the_1400_tree()
        StartAndNew1400()
        Assert.Equal("easYgen-1400", InitValue(0))
        Assert.Equal({"PARAMETER", "STATUS MENU"}, Main.TreeView1.Nodes.Cast(Of TreeNode).Select(Function(n) n.Name).ToArray())
        Assert.NotNull(Main.TreeView1.Nodes("PARAMETER").Nodes("Configure measurement").Nodes("Mains"))
        Assert.IsType(Of easYgenX400.FrmWW_Generator)(CommonPrj.Common.fr)
        Assert.True(CommonPrj.Common.fr.Visible)
    End Sub

    <Fact>
    Public Sub A_closed_calibration_page_no_longer_ticks()
        StartAndNew1400()
        ' Ctrl+J, Ctrl+Z adds the calibration node and opens its page.
        Dim keyPress As Reflection.MethodInfo = GetType(FrmMain).GetMethod("FrmMain_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        keyPress.Invoke(Main, {Main, New KeyPressEventArgs(ChrW(10))})
        keyPress.Invoke(Main, {Main, New KeyPressEventArgs(ChrW(26))})
        Dim page As Form = CommonPrj.Common.fr
        Assert.IsType(Of easYgenX400.FrmWW_Calibrate_VoltCurrent)(page)
        Main.TreeView1.SelectedNode = Main.TreeView1.Nodes("STATUS MENU")
        Assert.True(page.IsDisposed)
        Dim ticks As Integer = 0
        Dim timer1 As Timer = CType(page.GetType().GetProperty("Timer1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(page), Timer)
        AddHandler timer1.Tick, Sub() ticks += 1
        ' The page's timer runs at 500 ms.
        Dim t0 As Date = Now
        While (Now - t0).TotalMilliseconds < 1200
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.Equal(0, ticks)
    End Sub
End Class
