''' <summary>
''' The PLC editor page of the HGM95xx models, which the program's SetCurrentControl refuses; it
''' holds the condition and output nodes that FrmMain's Delete key removes.
''' </summary>
Public Class Frm_PLC
    Inherits System.Windows.Forms.Form
End Class

''' <summary>A node of the PLC editor.</summary>
Public MustInherit Class PLC_Node
    Inherits System.Windows.Forms.UserControl

    Public Sub DeleteMyself()
        Parent.Controls.Remove(Me)
    End Sub
End Class

''' <summary>A condition node; CurrentNode is the one selected.</summary>
Public Class PLC_Condition_Node
    Inherits PLC_Node

    Public Shared CurrentNode As PLC_Condition_Node
End Class

''' <summary>An output node; CurrentOUT is the one selected.</summary>
Public Class PLC_OUT_Node
    Inherits PLC_Node

    Public Shared CurrentOUT As PLC_OUT_Node
End Class
