<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Mains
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Mains))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.EditConfig_8 = New UserControl.EditConfig_()
        Me.EditConfig_7 = New UserControl.EditConfig_()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.EditConfig_4 = New UserControl.EditConfig_()
        Me.EditConfig_3 = New UserControl.EditConfig_()
        Me.EditConfig_2 = New UserControl.EditConfig_()
        Me.EditConfig_1 = New UserControl.EditConfig_()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.EditConfig_8)
        Me.Panel3.Controls.Add(Me.EditConfig_7)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'EditConfig_8
        '
        Me.EditConfig_8.CName = "次级电压"
        Me.EditConfig_8.CNTScale = 1
        Me.EditConfig_8.CNumIncrement = 1
        Me.EditConfig_8.CNumMax = 30000.0R
        Me.EditConfig_8.CNumMin = 30.0R
        Me.EditConfig_8.CNumPoint = 0
        Me.EditConfig_8.CNumRightMove = CType(10, Short)
        Me.EditConfig_8.CRange = "(30-1000) V"
        Me.EditConfig_8.CRangeRightMove = CType(10, Short)
        Me.EditConfig_8.CTrackMax = 30000.0R
        Me.EditConfig_8.CTrackMin = 30.0R
        Me.EditConfig_8.CUnit = "V"
        Me.EditConfig_8.CValue = CType(30, Short)
        Me.EditConfig_8.CView = "CView"
        Me.EditConfig_8.CViewStyle = UserControl.EditConfig_.CVType.CView
        resources.ApplyResources(Me.EditConfig_8, "EditConfig_8")
        Me.EditConfig_8.Name = "EditConfig_8"
        '
        'EditConfig_7
        '
        Me.EditConfig_7.CName = "初级电压"
        Me.EditConfig_7.CNTScale = 1
        Me.EditConfig_7.CNumIncrement = 1
        Me.EditConfig_7.CNumMax = 30000.0R
        Me.EditConfig_7.CNumMin = 30.0R
        Me.EditConfig_7.CNumPoint = 0
        Me.EditConfig_7.CNumRightMove = CType(10, Short)
        Me.EditConfig_7.CRange = "(30-30000) V"
        Me.EditConfig_7.CRangeRightMove = CType(10, Short)
        Me.EditConfig_7.CTrackMax = 30000.0R
        Me.EditConfig_7.CTrackMin = 30.0R
        Me.EditConfig_7.CUnit = "V"
        Me.EditConfig_7.CValue = CType(30, Short)
        Me.EditConfig_7.CView = "CView"
        Me.EditConfig_7.CViewStyle = UserControl.EditConfig_.CVType.CView
        resources.ApplyResources(Me.EditConfig_7, "EditConfig_7")
        Me.EditConfig_7.Name = "EditConfig_7"
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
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
        Me.Panel2.Controls.Add(Me.EditConfig_4)
        Me.Panel2.Controls.Add(Me.EditConfig_3)
        Me.Panel2.Controls.Add(Me.EditConfig_2)
        Me.Panel2.Controls.Add(Me.EditConfig_1)
        Me.Panel2.Controls.Add(Me.ComboBox1)
        Me.Panel2.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Name = "Panel2"
        '
        'EditConfig_4
        '
        Me.EditConfig_4.CName = "市电过压阈值"
        Me.EditConfig_4.CNTScale = 1
        Me.EditConfig_4.CNumIncrement = 1
        Me.EditConfig_4.CNumMax = 60000.0R
        Me.EditConfig_4.CNumMin = 30.0R
        Me.EditConfig_4.CNumPoint = 0
        Me.EditConfig_4.CNumRightMove = CType(10, Short)
        Me.EditConfig_4.CRange = "(30-60000) V"
        Me.EditConfig_4.CRangeRightMove = CType(10, Short)
        Me.EditConfig_4.CTrackMax = 60000.0R
        Me.EditConfig_4.CTrackMin = 30.0R
        Me.EditConfig_4.CUnit = "V"
        Me.EditConfig_4.CValue = CType(30, Short)
        Me.EditConfig_4.CView = "CView"
        Me.EditConfig_4.CViewStyle = UserControl.EditConfig_.CVType.CView
        resources.ApplyResources(Me.EditConfig_4, "EditConfig_4")
        Me.EditConfig_4.Name = "EditConfig_4"
        '
        'EditConfig_3
        '
        Me.EditConfig_3.CName = "市电欠压阈值"
        Me.EditConfig_3.CNTScale = 1
        Me.EditConfig_3.CNumIncrement = 1
        Me.EditConfig_3.CNumMax = 60000.0R
        Me.EditConfig_3.CNumMin = 30.0R
        Me.EditConfig_3.CNumPoint = 0
        Me.EditConfig_3.CNumRightMove = CType(10, Short)
        Me.EditConfig_3.CRange = "(30-60000) V"
        Me.EditConfig_3.CRangeRightMove = CType(10, Short)
        Me.EditConfig_3.CTrackMax = 60000.0R
        Me.EditConfig_3.CTrackMin = 30.0R
        Me.EditConfig_3.CUnit = "V"
        Me.EditConfig_3.CValue = CType(30, Short)
        Me.EditConfig_3.CView = "CView"
        Me.EditConfig_3.CViewStyle = UserControl.EditConfig_.CVType.CView
        resources.ApplyResources(Me.EditConfig_3, "EditConfig_3")
        Me.EditConfig_3.Name = "EditConfig_3"
        '
        'EditConfig_2
        '
        Me.EditConfig_2.CName = "市电异常延时"
        Me.EditConfig_2.CNTScale = 1
        Me.EditConfig_2.CNumIncrement = 1
        Me.EditConfig_2.CNumMax = 3600.0R
        Me.EditConfig_2.CNumMin = 0.0R
        Me.EditConfig_2.CNumPoint = 0
        Me.EditConfig_2.CNumRightMove = CType(10, Short)
        Me.EditConfig_2.CRange = "(0-3600) s"
        Me.EditConfig_2.CRangeRightMove = CType(10, Short)
        Me.EditConfig_2.CTrackMax = 3600.0R
        Me.EditConfig_2.CTrackMin = 0.0R
        Me.EditConfig_2.CUnit = "s"
        Me.EditConfig_2.CValue = CType(1, Short)
        Me.EditConfig_2.CView = "CView"
        Me.EditConfig_2.CViewStyle = UserControl.EditConfig_.CVType.CView1
        resources.ApplyResources(Me.EditConfig_2, "EditConfig_2")
        Me.EditConfig_2.Name = "EditConfig_2"
        '
        'EditConfig_1
        '
        Me.EditConfig_1.CName = "市电正常延时"
        Me.EditConfig_1.CNTScale = 1
        Me.EditConfig_1.CNumIncrement = 1
        Me.EditConfig_1.CNumMax = 3600.0R
        Me.EditConfig_1.CNumMin = 0.0R
        Me.EditConfig_1.CNumPoint = 0
        Me.EditConfig_1.CNumRightMove = CType(10, Short)
        Me.EditConfig_1.CRange = "(0-3600) s"
        Me.EditConfig_1.CRangeRightMove = CType(10, Short)
        Me.EditConfig_1.CTrackMax = 3600.0R
        Me.EditConfig_1.CTrackMin = 0.0R
        Me.EditConfig_1.CUnit = "s"
        Me.EditConfig_1.CValue = CType(1, Short)
        Me.EditConfig_1.CView = "CView"
        Me.EditConfig_1.CViewStyle = UserControl.EditConfig_.CVType.CView1
        resources.ApplyResources(Me.EditConfig_1, "EditConfig_1")
        Me.EditConfig_1.Name = "EditConfig_1"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'Frm_Mains
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Frm_Mains"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EditConfig_4 As UserControl.EditConfig_
    Friend WithEvents EditConfig_3 As UserControl.EditConfig_
    Friend WithEvents EditConfig_2 As UserControl.EditConfig_
    Friend WithEvents EditConfig_1 As UserControl.EditConfig_
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents EditConfig_8 As UserControl.EditConfig_
    Friend WithEvents EditConfig_7 As UserControl.EditConfig_
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
