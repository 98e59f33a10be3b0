Imports System.Windows.Forms

Public Class DialogTests
    ''' <summary>
    ''' The easYgen-400 configuration write asks InPW for the controller password (register 1073):
    ''' a wrong entry writes nothing, the right one lets the write restore a register that changed
    ''' on the controller since the read.
    ''' </summary>
    <Fact>
    Public Sub InPW_guards_the_configuration_write()
        Using link As New StandInLink
            Dim c As New easYgenX400.easYgenX400("easYgen-1400")
            CommonPrj.Common.fr = New Form
            Dim ctrl As ControllerStandIn.Controller = link.Server.Controller
            ctrl.Holding(1073) = 2468
            CommonPrj.Common.ComCmd.RConfig = True
            link.RunUntilDone(c, Function() CommonPrj.Common.ComCmd.RConfig)
            Dim before As UShort = ctrl.Holding(1002)
            ctrl.Holding(1002) = 99

            link.Password = "1234"
            CommonPrj.Common.ComCmd.WConfig = True
            link.RunUntilDone(c, Function() CommonPrj.Common.ComCmd.WConfig)
            Assert.Equal(99US, ctrl.Holding(1002))

            link.Password = "2468"
            CommonPrj.Common.ComCmd.WConfig = True
            link.RunUntilDone(c, Function() CommonPrj.Common.ComCmd.WConfig)
            Assert.Equal(before, ctrl.Holding(1002))
            CommonPrj.Common.fr.Close()
            CommonPrj.Common.fr = Nothing
        End Using
    End Sub
End Class
