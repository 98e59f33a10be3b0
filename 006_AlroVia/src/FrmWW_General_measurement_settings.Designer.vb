<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_General_measurement_settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWW_General_measurement_settings))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.EditConfig_1 = New UserControl.EditConfig_
        Me.EditConfig_2 = New UserControl.EditConfig_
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
        Me.GroupBox1.Controls.Add(Me.EditConfig_1)
        Me.GroupBox1.Controls.Add(Me.EditConfig_2)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'EditConfig_1
        '
        Me.EditConfig_1.CName = "系统额定频率"
        Me.EditConfig_1.CNTScale = CType(10, Long)
        Me.EditConfig_1.CNumIncrement = 0.1
        Me.EditConfig_1.CNumMax = 85
        Me.EditConfig_1.CNumMin = 10
        Me.EditConfig_1.CNumPoint = 1
        Me.EditConfig_1.CNumRightMove = CType(0, Long)
        Me.EditConfig_1.CRange = "(10.0-85.0) Hz"
        Me.EditConfig_1.CRangeRightMove = CType(0, Long)
        Me.EditConfig_1.CTrackMax = 850
        Me.EditConfig_1.CTrackMin = 100
        Me.EditConfig_1.CUnit = "Hz"
        Me.EditConfig_1.CValue = CType(100, Long)
        Me.EditConfig_1.CView = "CView"
        Me.EditConfig_1.CViewStyle = UserControl.EditConfig_.CVType.CName_CValue_CUnit
        resources.ApplyResources(Me.EditConfig_1, "EditConfig_1")
        Me.EditConfig_1.Name = "EditConfig_1"
        '
        'EditConfig_2
        '
        Me.EditConfig_2.CName = "接地电流互感器变比"
        Me.EditConfig_2.CNTScale = CType(1, Long)
        Me.EditConfig_2.CNumIncrement = 1
        Me.EditConfig_2.CNumMax = 6000
        Me.EditConfig_2.CNumMin = 5
        Me.EditConfig_2.CNumPoint = 0
        Me.EditConfig_2.CNumRightMove = CType(0, Long)
        Me.EditConfig_2.CRange = "(5-6000) /5"
        Me.EditConfig_2.CRangeRightMove = CType(0, Long)
        Me.EditConfig_2.CTrackMax = 6000
        Me.EditConfig_2.CTrackMin = 5
        Me.EditConfig_2.CUnit = "/5"
        Me.EditConfig_2.CValue = CType(30, Long)
        Me.EditConfig_2.CView = "CView"
        Me.EditConfig_2.CViewStyle = UserControl.EditConfig_.CVType.CName_CValue_CUnit
        resources.ApplyResources(Me.EditConfig_2, "EditConfig_2")
        Me.EditConfig_2.Name = "EditConfig_2"
        '
        'FrmWW_General_measurement_settings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmWW_General_measurement_settings"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents EditConfig_2 As UserControl.EditConfig_
    Friend WithEvents EditConfig_1 As UserControl.EditConfig_
End Class
