''' <summary>
''' Live page of the two expansion LED boards: the AIN24 page over the registers the work cycle
''' reads while this page is open and the controller's model and firmware allow it (WorkMain case
''' 2): 6500 to 6566 into ModConfig 2471 to 2537 and 6700 to 6766 into 2538 to 2604.
''' </summary>
Public Class FrmWW_EXPLED_Monitor
    Inherits FrmWW_AIN24_Monitor

    Public Sub New()
        Blocks = {{6500, 2471, 67}, {6700, 2538, 67}}
    End Sub
End Class
