<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DefinePage_X400
    Inherits System.Windows.Forms.UserControl

    'UserControl ÖØÐÂÒýÓÃ Dispose£¬ÒÔÇå³ý×é¼þÁÐ±í¡£
    ''' <summary> 
	''' ÇåÀíËùÓÐÕýÔÚÊ¹ÓÃ µÄ×ÊÔ´¡£
	''' </summary>
	''' <param name="disposing">Èç¹ûÓ¦ÊÍ·Å¹ÜÀí×ÊÔ´£¬Îª true£»·ñÔò .false.</param>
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

    ' Windows ´°ÌåÉè¼äÆ÷ËùÐè
    Private components As System.ComponentModel.IContainer

    ' ×¢Òâ£º ÒÔÏÂ¹ý³ÌÊÇ Windows ´°ÌåÉè¼äÆ÷ËùÐèµÄ
    ' Ê¹Óá°Windows ´°ÌåÉè¼äÆ÷¡±ÐÞ¸Ä´Ë¹ý³Ì¡£
    ' ²»Òª Ê¹ÓÃ´úÂë±à¼­Æ÷ÐÞ¸Ä¡£
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DefinePage_X400))
		Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.PnlAlarm = New System.Windows.Forms.Panel()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.LblID = New System.Windows.Forms.Label()
		Me.PictureBox4 = New System.Windows.Forms.PictureBox()
		Me.PictureBox2 = New System.Windows.Forms.PictureBox()
		Me.PicLeftNew = New System.Windows.Forms.PictureBox()
		Me.PicRightNew = New System.Windows.Forms.PictureBox()
		Me.PnlUserpage = New System.Windows.Forms.Panel()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.PicNewPage = New System.Windows.Forms.PictureBox()
		Me.PictureBox3 = New System.Windows.Forms.PictureBox()
		Me.Panel1.SuspendLayout()
		Me.PnlAlarm.SuspendLayout()
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PicLeftNew, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PicRightNew, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PnlUserpage.SuspendLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PicNewPage, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'TableLayoutPanel1
		'
		Me.TableLayoutPanel1.AllowDrop = True
		Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Lime
		resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
		Me.TableLayoutPanel1.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
		Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
		'
		'Panel1
		'
		Me.Panel1.AllowDrop = True
		Me.Panel1.BackColor = System.Drawing.Color.Lime
		Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel1.Controls.Add(Me.PicNewPage)
		Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
		resources.ApplyResources(Me.Panel1, "Panel1")
		Me.Panel1.Name = "Panel1"
		'
		'PnlAlarm
		'
		Me.PnlAlarm.BackColor = System.Drawing.Color.Lime
		Me.PnlAlarm.Controls.Add(Me.PictureBox4)
		Me.PnlAlarm.Controls.Add(Me.Label2)
		Me.PnlAlarm.Controls.Add(Me.Label1)
		resources.ApplyResources(Me.PnlAlarm, "PnlAlarm")
		Me.PnlAlarm.Name = "PnlAlarm"
		'
		'Label2
		'
		Me.Label2.AllowDrop = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		resources.ApplyResources(Me.Label2, "Label2")
		Me.Label2.Name = "Label2"
		'
		'Label1
		'
		Me.Label1.AllowDrop = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		resources.ApplyResources(Me.Label1, "Label1")
		Me.Label1.Name = "Label1"
		'
		'LblID
		'
		resources.ApplyResources(Me.LblID, "LblID")
		Me.LblID.Name = "LblID"
		'
		'PictureBox4
		'
		resources.ApplyResources(Me.PictureBox4, "PictureBox4")
		Me.PictureBox4.Image = My.Resources.Resources.关闭灰
		Me.PictureBox4.Name = "PictureBox4"
		Me.PictureBox4.TabStop = False
		'
		'PictureBox2
		'
		Me.PictureBox2.Image = My.Resources.Resources.move
		resources.ApplyResources(Me.PictureBox2, "PictureBox2")
		Me.PictureBox2.Name = "PictureBox2"
		Me.PictureBox2.TabStop = False
		'
		'PicLeftNew
		'
		Me.PicLeftNew.Image = My.Resources.Resources.LeftNew
		resources.ApplyResources(Me.PicLeftNew, "PicLeftNew")
		Me.PicLeftNew.Name = "PicLeftNew"
		Me.PicLeftNew.TabStop = False
		'
		'PicRightNew
		'
		Me.PicRightNew.Image = My.Resources.Resources.RightNew
		resources.ApplyResources(Me.PicRightNew, "PicRightNew")
		Me.PicRightNew.Name = "PicRightNew"
		Me.PicRightNew.TabStop = False
		'
		'PnlUserpage
		'
		Me.PnlUserpage.BackColor = System.Drawing.Color.Lime
		Me.PnlUserpage.BackgroundImage = My.Resources.Resources.Obtanix_Stacked_2c
		resources.ApplyResources(Me.PnlUserpage, "PnlUserpage")
		Me.PnlUserpage.Controls.Add(Me.PictureBox1)
		Me.PnlUserpage.Name = "PnlUserpage"
		'
		'PictureBox1
		'
		resources.ApplyResources(Me.PictureBox1, "PictureBox1")
		Me.PictureBox1.Image = My.Resources.Resources.关闭灰
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.TabStop = False
		'
		'PicNewPage
		'
		Me.PicNewPage.BackColor = System.Drawing.Color.Lime
		Me.PicNewPage.Image = My.Resources.Resources.加页1
		resources.ApplyResources(Me.PicNewPage, "PicNewPage")
		Me.PicNewPage.Name = "PicNewPage"
		Me.PicNewPage.TabStop = False
		'
		'PictureBox3
		'
		Me.PictureBox3.Image = My.Resources.Resources.关闭灰
		resources.ApplyResources(Me.PictureBox3, "PictureBox3")
		Me.PictureBox3.Name = "PictureBox3"
		Me.PictureBox3.TabStop = False
		'
		'DefinePage_HGM6100N
		'
		Me.AllowDrop = True
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackColor = System.Drawing.Color.Transparent
		Me.Controls.Add(Me.PnlAlarm)
		Me.Controls.Add(Me.PictureBox2)
		Me.Controls.Add(Me.LblID)
		Me.Controls.Add(Me.PicLeftNew)
		Me.Controls.Add(Me.PicRightNew)
		Me.Controls.Add(Me.PnlUserpage)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.PictureBox3)
		resources.ApplyResources(Me, "$this")
		Me.Name = "DefinePage_HGM6100N"
		Me.Panel1.ResumeLayout(False)
		Me.PnlAlarm.ResumeLayout(False)
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PicLeftNew, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PicRightNew, System.ComponentModel.ISupportInitialize).EndInit()
		Me.PnlUserpage.ResumeLayout(False)
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PicNewPage, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

	Friend WithEvents PictureBox2 As PictureBox
	Friend WithEvents PictureBox3 As PictureBox
	Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
	Friend WithEvents PicNewPage As PictureBox
	Friend WithEvents Panel1 As Panel
    Friend WithEvents PnlAlarm As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents PnlUserpage As Panel
    Friend WithEvents PicRightNew As System.Windows.Forms.PictureBox
	Friend WithEvents PicLeftNew As System.Windows.Forms.PictureBox
    Friend WithEvents LblID As System.Windows.Forms.Label
End Class
