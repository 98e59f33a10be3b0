Imports AlroVia

''' <summary>
''' Help → Online update against the update-server stand-in on the program's default address, and
''' the help files Help → Contents shows from the program folder.
''' </summary>
Public Class HelpAndUpdateTests
    Implements IDisposable

    Private ReadOnly Language As CommonPrj.Common._Language = CommonPrj.Common.Language

    Public Sub Dispose() Implements IDisposable.Dispose
        CommonPrj.Common.Language = Language
    End Sub

    ''' <summary>
    ''' Runs the program's Help → Online update (the menu item on the main form) and returns what the
    ''' update dialog says, closing it.
    ''' </summary>
    Private Shared Function OnlineUpdate() As String
        Dim said As String = ""
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim f As Frm_UpDate = Application.OpenForms.OfType(Of Frm_UpDate).FirstOrDefault()
                               If f IsNot Nothing AndAlso f.Label1.Text <> "" Then
                                   said = f.Label1.Text
                                   f.Close()
                               End If
                           End Sub
        t.Start()
        Global.AlroVia.My.MyProject.Forms.FrmMain.在线更新ToolStripMenuItem.PerformClick()
        t.Dispose()
        Return said
    End Function

    <Fact>
    Public Sub Online_update_tells_a_newer_version_from_the_newest_and_an_unreachable_server()
        CommonPrj.Common.Language = CommonPrj.Common._Language.English
        Dim mine As Version = GetType(Frm_UpDate).Assembly.GetName().Version
        Dim newer As New Version(mine.Major + 1, 0, 0, 0)
        Dim server As New UpdateStandIn.UpdateServer(newer.ToString(), 8080)
        server.Start()
        Assert.Equal("A newer version is available: " & newer.ToString(), OnlineUpdate())
        server.Stop()

        server = New UpdateStandIn.UpdateServer(mine.ToString(), 8080)
        server.Start()
        Assert.Equal("This version is the newest.", OnlineUpdate())
        server.Stop()

        Assert.Equal("No update server is reachable.", OnlineUpdate())
        Global.AlroVia.My.MyProject.Forms.FrmMain.Dispose()
    End Sub

    <Fact>
    Public Sub Help_files_are_in_the_program_folder()
        For Each name As String In {"Help_CN.chm", "Help_US.chm"}
            Dim chm As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name)
            Assert.True(IO.File.Exists(chm), name)
            ' An ITSF file: the header of a compiled HTML help file.
            Assert.Equal("ITSF", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(chm), 0, 4))
        Next
    End Sub
End Class
