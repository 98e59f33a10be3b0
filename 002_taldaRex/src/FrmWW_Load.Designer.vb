<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_Load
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWW_Load))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.EditConfig_4 = New Global.UserControl.EditConfig_
        Me.EditConfig_3 = New Global.UserControl.EditConfig_
        Me.Panel1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox6
        '
        Me.GroupBox6.AccessibleDescription = Nothing
        Me.GroupBox6.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.BackgroundImage = Nothing
        Me.GroupBox6.Controls.Add(Me.Panel2)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.AccessibleDescription = Nothing
        Me.Panel2.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackgroundImage = Nothing
        Me.Panel2.Controls.Add(Me.EditConfig_4)
        Me.Panel2.Controls.Add(Me.EditConfig_3)
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Name = "Panel2"
        '
        'EditConfig_4
        '
        Me.EditConfig_4.AccessibleDescription = Nothing
        Me.EditConfig_4.AccessibleName = Nothing
        resources.ApplyResources(Me.EditConfig_4, "EditConfig_4")
        Me.EditConfig_4.BackgroundImage = Nothing
        Me.EditConfig_4.CName = "满载电流"
        Me.EditConfig_4.CNTScale = 1
        Me.EditConfig_4.CNumIncrement = 1
        Me.EditConfig_4.CNumMax = 6000
        Me.EditConfig_4.CNumMin = 5
        Me.EditConfig_4.CNumPoint = 0
        Me.EditConfig_4.CNumRightMove = 10
        Me.EditConfig_4.CRange = "(5-6000) A"
        Me.EditConfig_4.CRangeRightMove = 10
        Me.EditConfig_4.CTrackMax = 6000
        Me.EditConfig_4.CTrackMin = 5
        Me.EditConfig_4.CUnit = "A"
        Me.EditConfig_4.CValue = 30
        Me.EditConfig_4.CView = "CView"
        Me.EditConfig_4.CViewStyle = Global.UserControl.EditConfig_.CVType.CView
        Me.EditConfig_4.Name = "EditConfig_4"
        '
        'EditConfig_3
        '
        Me.EditConfig_3.AccessibleDescription = Nothing
        Me.EditConfig_3.AccessibleName = Nothing
        resources.ApplyResources(Me.EditConfig_3, "EditConfig_3")
        Me.EditConfig_3.BackgroundImage = Nothing
        Me.EditConfig_3.CName = "电流互感器变比"
        Me.EditConfig_3.CNTScale = 1
        Me.EditConfig_3.CNumIncrement = 1
        Me.EditConfig_3.CNumMax = 6000
        Me.EditConfig_3.CNumMin = 5
        Me.EditConfig_3.CNumPoint = 0
        Me.EditConfig_3.CNumRightMove = 10
        Me.EditConfig_3.CRange = "(5-6000) /5"
        Me.EditConfig_3.CRangeRightMove = 10
        Me.EditConfig_3.CTrackMax = 6000
        Me.EditConfig_3.CTrackMin = 5
        Me.EditConfig_3.CUnit = "/5"
        Me.EditConfig_3.CValue = 30
        Me.EditConfig_3.CView = "CView"
        Me.EditConfig_3.CViewStyle = Global.UserControl.EditConfig_.CVType.CView
        Me.EditConfig_3.Name = "EditConfig_3"
        '
        'FrmWW_Load
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Panel1)
        Me.Icon = Nothing
        Me.Name = "FrmWW_Load"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents EditConfig_4 As Global.UserControl.EditConfig_
    Friend WithEvents EditConfig_3 As Global.UserControl.EditConfig_
End Class
