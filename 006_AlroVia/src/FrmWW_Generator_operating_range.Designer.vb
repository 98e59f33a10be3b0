<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_Generator_operating_range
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWW_Generator_operating_range))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.EditConfig_2 = New UserControl.EditConfig_
        Me.EditConfig_1 = New UserControl.EditConfig_
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.EditConfig_2)
        Me.GroupBox1.Controls.Add(Me.EditConfig_1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'EditConfig_2
        '
        Me.EditConfig_2.CName = "带载频率"
        Me.EditConfig_2.CNTScale = 1
        Me.EditConfig_2.CNumIncrement = 1
        Me.EditConfig_2.CNumMax = 200
        Me.EditConfig_2.CNumMin = 0
        Me.EditConfig_2.CNumPoint = 0
        Me.EditConfig_2.CNumRightMove = 0
        Me.EditConfig_2.CRange = "(0-200) %"
        Me.EditConfig_2.CRangeRightMove = 0
        Me.EditConfig_2.CTrackMax = 200
        Me.EditConfig_2.CTrackMin = 0
        Me.EditConfig_2.CUnit = "%"
        Me.EditConfig_2.CValue = CType(30, Long)
        Me.EditConfig_2.CView = "CView"
        Me.EditConfig_2.CViewStyle = UserControl.EditConfig_.CVType.TrackBar
        resources.ApplyResources(Me.EditConfig_2, "EditConfig_2")
        Me.EditConfig_2.Name = "EditConfig_2"
        '
        'EditConfig_1
        '
        Me.EditConfig_1.CName = "带载电压"
        Me.EditConfig_1.CNTScale = 1
        Me.EditConfig_1.CNumIncrement = 1
        Me.EditConfig_1.CNumMax = 200
        Me.EditConfig_1.CNumMin = 0
        Me.EditConfig_1.CNumPoint = 0
        Me.EditConfig_1.CNumRightMove = 0
        Me.EditConfig_1.CRange = "(0-200) %"
        Me.EditConfig_1.CRangeRightMove = 0
        Me.EditConfig_1.CTrackMax = 200
        Me.EditConfig_1.CTrackMin = 0
        Me.EditConfig_1.CUnit = "%"
        Me.EditConfig_1.CValue = CType(30, Long)
        Me.EditConfig_1.CView = "CView"
        Me.EditConfig_1.CViewStyle = UserControl.EditConfig_.CVType.TrackBar
        resources.ApplyResources(Me.EditConfig_1, "EditConfig_1")
        Me.EditConfig_1.Name = "EditConfig_1"
        '
        'FrmWW_Generator_operating_range
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmWW_Generator_operating_range"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents EditConfig_1 As UserControl.EditConfig_
    Friend WithEvents EditConfig_2 As UserControl.EditConfig_
End Class
