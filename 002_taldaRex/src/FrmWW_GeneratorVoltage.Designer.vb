<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_GeneratorVoltage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWW_GeneratorVoltage))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.EditConfig_4 = New UserControl.EditConfig_
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.EditConfig_3 = New UserControl.EditConfig_
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel3)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.EditConfig_4)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.ForeColor = System.Drawing.Color.Black
        Me.Panel3.Name = "Panel3"
        '
        'EditConfig_4
        '
        Me.EditConfig_4.CName = "发电欠压停机阈值"
        Me.EditConfig_4.CNTScale = 1
        Me.EditConfig_4.CNumIncrement = 1
        Me.EditConfig_4.CNumMax = 60000
        Me.EditConfig_4.CNumMin = 30
        Me.EditConfig_4.CNumPoint = 0
        Me.EditConfig_4.CNumRightMove = CType(13, Long)
        Me.EditConfig_4.CRange = "(30-60000) V"
        Me.EditConfig_4.CRangeRightMove = 0
        Me.EditConfig_4.CTrackMax = 60000
        Me.EditConfig_4.CTrackMin = 30
        Me.EditConfig_4.CUnit = "V"
        Me.EditConfig_4.CValue = 30
        Me.EditConfig_4.CView = "CView"
        Me.EditConfig_4.CViewStyle = UserControl.EditConfig_.CVType.Numeric_
        resources.ApplyResources(Me.EditConfig_4, "EditConfig_4")
        Me.EditConfig_4.Name = "EditConfig_4"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Panel2)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.EditConfig_3)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Name = "Panel2"
        '
        'EditConfig_3
        '
        Me.EditConfig_3.CName = "发电过压停机阈值"
        Me.EditConfig_3.CNTScale = 1
        Me.EditConfig_3.CNumIncrement = 1
        Me.EditConfig_3.CNumMax = 60000
        Me.EditConfig_3.CNumMin = 30
        Me.EditConfig_3.CNumPoint = 0
        Me.EditConfig_3.CNumRightMove = CType(13, Long)
        Me.EditConfig_3.CRange = "(30-60000) V"
        Me.EditConfig_3.CRangeRightMove = 0
        Me.EditConfig_3.CTrackMax = 60000
        Me.EditConfig_3.CTrackMin = 30
        Me.EditConfig_3.CUnit = "V"
        Me.EditConfig_3.CValue = 30
        Me.EditConfig_3.CView = "CView"
        Me.EditConfig_3.CViewStyle = UserControl.EditConfig_.CVType.Numeric_
        resources.ApplyResources(Me.EditConfig_3, "EditConfig_3")
        Me.EditConfig_3.Name = "EditConfig_3"
        '
        'FrmWW_GeneratorVoltage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmWW_GeneratorVoltage"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents EditConfig_3 As UserControl.EditConfig_
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents EditConfig_4 As UserControl.EditConfig_
End Class
