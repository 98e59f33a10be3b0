''' <summary>The calibration page for the HGM9120, which takes its calibration the same way.</summary>
Public Class Frm_Calibrate_VoltCurrent_9120
    Inherits FrmWW_Calibrate_VoltCurrent
End Class
