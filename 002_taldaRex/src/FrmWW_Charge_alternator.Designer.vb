<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_Charge_alternator
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWW_Charge_alternator))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.EditConfig_5 = New UserControl.EditConfig_
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Name = "Panel2"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.EditConfig_5)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'EditConfig_5
        '
        Me.EditConfig_5.CName = "充电失败电压差"
        Me.EditConfig_5.CNTScale = 10
        Me.EditConfig_5.CNumIncrement = 0.1
        Me.EditConfig_5.CNumMax = 30
        Me.EditConfig_5.CNumMin = 0
        Me.EditConfig_5.CNumPoint = 1
        Me.EditConfig_5.CNumRightMove = 33
        Me.EditConfig_5.CRange = "(0.0-30.0) V"
        Me.EditConfig_5.CRangeRightMove = -5
        Me.EditConfig_5.CTrackMax = 300
        Me.EditConfig_5.CTrackMin = 0
        Me.EditConfig_5.CUnit = "V"
        Me.EditConfig_5.CValue = 30
        Me.EditConfig_5.CView = "CView"
        Me.EditConfig_5.CViewStyle = UserControl.EditConfig_.CVType.CView
        resources.ApplyResources(Me.EditConfig_5, "EditConfig_5")
        Me.EditConfig_5.Name = "EditConfig_5"
        '
        'FrmWW_Charge_alternator
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Panel2)
        Me.Name = "FrmWW_Charge_alternator"
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents EditConfig_5 As UserControl.EditConfig_
End Class
