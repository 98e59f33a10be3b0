Imports System.Windows.Forms

' The tests show forms and dialogs, which must not run on several threads at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
' Pending finalizers run while the test thread waits, before and after each test: under Mono, WinForms
' lays out and measures text when it finalizes controls, and libgdiplus is not thread-safe.
<Assembly: RunFinalizers>

Public NotInheritable Class RunFinalizersAttribute
    Inherits Xunit.Sdk.BeforeAfterTestAttribute

    Public Overrides Sub Before(ByVal methodUnderTest As Reflection.MethodInfo)
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    Public Overrides Sub After(ByVal methodUnderTest As Reflection.MethodInfo)
        Before(methodUnderTest)
    End Sub
End Class

''' <summary>
''' The shared controller stand-in (UsbStandIn) on the USB link, for the tests that run a part's
''' cycle. While a link is in use, message boxes are closed as they show, and the password dialog
''' gets Password typed into it and OK pressed, then Cancel if it is still open.
''' </summary>
Friend Class StandInLink
    Implements IDisposable

    Friend ReadOnly Server As ControllerStandIn.StandInServer = UsbStandIn.Server
    Friend Password As String = ""
    Private WithEvents Answer As New Timer With {.Interval = 100}
    Private ReadOnly Bar As New ToolStripProgressBar

    Public Sub New()
        CommonPrj.Common.USB_Com = True
        CommonPrj.Common.Com_Err = False
        CommonPrj.Common.ModAddr = 1
        CommonPrj.Common.ProgressBar = Bar
        Answer.Enabled = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Answer.Enabled = False
        Bar.Dispose()
    End Sub

    Private Sub Answer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().FullName.Contains("MessageBox") Then f.Close()
            If TypeOf f Is CommonPrj.InPW Then
                f.Controls("TextBox1").Text = Password
                CType(f.AcceptButton, Button).PerformClick()
                If f.DialogResult = DialogResult.None Then CType(f.CancelButton, Button).PerformClick()
            End If
        Next
    End Sub

    ''' <summary>Runs the controller's cycle until the command flag drops.</summary>
    Friend Sub RunUntilDone(ByVal c As CommonPrj.Common, ByVal pending As Func(Of Boolean))
        For i As Integer = 1 To 20
            If Not pending() Then Return
            c.Main_Cycle()
        Next
        Assert.False(pending())
    End Sub
End Class

''' <summary>easYlite-200 and WWDMODEM-3G through their controller classes and the stand-in.</summary>
Public Class SmallPartsTests
    <Fact>
    Public Sub EasYlite_reads_and_writes_its_configuration()
        Using link As New StandInLink
            Dim c As New easYlite_200.easYlite_200("easYlite-200")
            link.Server.Controller.Holding(1001) = 5
            CommonPrj.Common.ComCmd.RConfig = True
            link.RunUntilDone(c, Function() CommonPrj.Common.ComCmd.RConfig)
            Dim block As CommonPrj.BigConfigBase = easYlite_200.Define_easYlite_200.BigConfig_Module
            Assert.Equal(5US, block.ConfigList(1).IndataValue)

            block.ConfigList(4).IndataValue = 3
            CommonPrj.Common.ComCmd.WConfig = True
            link.RunUntilDone(c, Function() CommonPrj.Common.ComCmd.WConfig)
            Assert.Equal(3US, link.Server.Controller.Holding(1004))
        End Using
    End Sub

    <Fact>
    Public Sub Sms_number_written_on_the_page_reaches_the_modem_and_reads_back()
        Using link As New StandInLink
            Dim c As New TORDAREL.TORDAREL("WWDMODEM-3G")
            Dim page As New TORDAREL.FrmWW_SMS
            CommonPrj.Common.fr = page
            page.Show()
            Dim phone2 As TextBox = CType(page.Controls.Find("TextBox12", True)(0), TextBox)
            phone2.Text = "13800138000"
            CommonPrj.Common.ComCmd.WConfig = True
            link.RunUntilDone(c, Function() CommonPrj.Common.ComCmd.WConfig)
            ' Phone 2's number starts at entry 13, two characters a word, the first in the low byte.
            Assert.Equal(CUShort(AscW("3"c) << 8 Or AscW("1"c)), link.Server.Controller.Holding(1013))

            phone2.Text = ""
            CommonPrj.Common.ComCmd.RConfig = True
            link.RunUntilDone(c, Function() CommonPrj.Common.ComCmd.RConfig)
            Assert.Equal("13800138000", phone2.Text)
            page.Close()
            CommonPrj.Common.fr = Nothing
        End Using
    End Sub
End Class
