<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form9
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.spr = New System.IO.Ports.SerialPort(Me.components)
        Me.Button5 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.结构层厚 = New System.Windows.Forms.TextBox
        Me.挂线高度 = New System.Windows.Forms.TextBox
        Me.改桩距离 = New System.Windows.Forms.TextBox
        Me.挖填高度 = New System.Windows.Forms.TextBox
        Me.路肩标高 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.理论宽度 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.设计标高 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.偏距 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.里程 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Enabled = False
        Me.MenuItem1.Text = "变化断面提示"
        '
        'MenuItem2
        '
        Me.MenuItem2.Enabled = False
        Me.MenuItem2.Text = "取消本级平台"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Button4.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular)
        Me.Button4.Location = New System.Drawing.Point(144, 248)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(49, 20)
        Me.Button4.TabIndex = 17
        Me.Button4.Text = "返 回"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Button3.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular)
        Me.Button3.Location = New System.Drawing.Point(96, 248)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(49, 20)
        Me.Button3.TabIndex = 16
        Me.Button3.Text = "清 除"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Button2.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular)
        Me.Button2.Location = New System.Drawing.Point(48, 248)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(49, 20)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "保 存"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Button1.Enabled = False
        Me.Button1.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular)
        Me.Button1.Location = New System.Drawing.Point(0, 248)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(49, 20)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "测 量"
        '
        'spr
        '
        Me.spr.DtrEnable = True
        Me.spr.ReadBufferSize = 200
        Me.spr.ReadTimeout = 10000
        Me.spr.RtsEnable = True
        Me.spr.WriteBufferSize = 50
        Me.spr.WriteTimeout = 10000
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Button5.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular)
        Me.Button5.Location = New System.Drawing.Point(192, 248)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(48, 20)
        Me.Button5.TabIndex = 18
        Me.Button5.Text = "查 询"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(0, 157)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(240, 84)
        Me.TextBox1.TabIndex = 376
        '
        '结构层厚
        '
        Me.结构层厚.BackColor = System.Drawing.Color.BurlyWood
        Me.结构层厚.ForeColor = System.Drawing.Color.Black
        Me.结构层厚.Location = New System.Drawing.Point(0, 130)
        Me.结构层厚.Name = "结构层厚"
        Me.结构层厚.Size = New System.Drawing.Size(63, 21)
        Me.结构层厚.TabIndex = 375
        '
        '挂线高度
        '
        Me.挂线高度.BackColor = System.Drawing.Color.BurlyWood
        Me.挂线高度.ForeColor = System.Drawing.Color.Black
        Me.挂线高度.Location = New System.Drawing.Point(69, 130)
        Me.挂线高度.Name = "挂线高度"
        Me.挂线高度.Size = New System.Drawing.Size(71, 21)
        Me.挂线高度.TabIndex = 374
        '
        '改桩距离
        '
        Me.改桩距离.BackColor = System.Drawing.Color.BurlyWood
        Me.改桩距离.ForeColor = System.Drawing.Color.Black
        Me.改桩距离.Location = New System.Drawing.Point(142, 130)
        Me.改桩距离.Name = "改桩距离"
        Me.改桩距离.Size = New System.Drawing.Size(90, 21)
        Me.改桩距离.TabIndex = 373
        '
        '挖填高度
        '
        Me.挖填高度.BackColor = System.Drawing.Color.BurlyWood
        Me.挖填高度.ForeColor = System.Drawing.Color.Black
        Me.挖填高度.Location = New System.Drawing.Point(167, 91)
        Me.挖填高度.Name = "挖填高度"
        Me.挖填高度.Size = New System.Drawing.Size(65, 21)
        Me.挖填高度.TabIndex = 372
        '
        '路肩标高
        '
        Me.路肩标高.BackColor = System.Drawing.Color.BurlyWood
        Me.路肩标高.ForeColor = System.Drawing.Color.Black
        Me.路肩标高.Location = New System.Drawing.Point(84, 91)
        Me.路肩标高.Name = "路肩标高"
        Me.路肩标高.Size = New System.Drawing.Size(76, 21)
        Me.路肩标高.TabIndex = 371
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Cyan
        Me.Label2.Location = New System.Drawing.Point(157, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.Text = "改桩距离"
        '
        '理论宽度
        '
        Me.理论宽度.BackColor = System.Drawing.Color.BurlyWood
        Me.理论宽度.ForeColor = System.Drawing.Color.Black
        Me.理论宽度.Location = New System.Drawing.Point(0, 91)
        Me.理论宽度.Name = "理论宽度"
        Me.理论宽度.Size = New System.Drawing.Size(76, 21)
        Me.理论宽度.TabIndex = 368
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Cyan
        Me.Label11.Location = New System.Drawing.Point(3, 114)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 16)
        Me.Label11.Tag = ""
        Me.Label11.Text = "结构层厚"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Cyan
        Me.Label3.Location = New System.Drawing.Point(152, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 16)
        Me.Label3.Text = "挖填总高度"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '设计标高
        '
        Me.设计标高.BackColor = System.Drawing.Color.BurlyWood
        Me.设计标高.ForeColor = System.Drawing.Color.Black
        Me.设计标高.Location = New System.Drawing.Point(167, 16)
        Me.设计标高.Name = "设计标高"
        Me.设计标高.Size = New System.Drawing.Size(64, 21)
        Me.设计标高.TabIndex = 366
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Cyan
        Me.Label7.Location = New System.Drawing.Point(76, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 16)
        Me.Label7.Text = "挂线高度"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.BurlyWood
        Me.TextBox10.ForeColor = System.Drawing.Color.Black
        Me.TextBox10.Location = New System.Drawing.Point(84, 54)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(76, 21)
        Me.TextBox10.TabIndex = 370
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.BurlyWood
        Me.TextBox11.ForeColor = System.Drawing.Color.Black
        Me.TextBox11.Location = New System.Drawing.Point(167, 54)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(64, 21)
        Me.TextBox11.TabIndex = 369
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.BurlyWood
        Me.TextBox9.ForeColor = System.Drawing.Color.Black
        Me.TextBox9.Location = New System.Drawing.Point(0, 54)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(76, 21)
        Me.TextBox9.TabIndex = 365
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.BurlyWood
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(0, 16)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(76, 21)
        Me.TextBox6.TabIndex = 364
        '
        '偏距
        '
        Me.偏距.BackColor = System.Drawing.Color.BurlyWood
        Me.偏距.ForeColor = System.Drawing.Color.Black
        Me.偏距.Location = New System.Drawing.Point(84, 16)
        Me.偏距.Name = "偏距"
        Me.偏距.Size = New System.Drawing.Size(76, 21)
        Me.偏距.TabIndex = 367
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Cyan
        Me.Label10.Location = New System.Drawing.Point(93, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 16)
        Me.Label10.Text = "路肩标高"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Cyan
        Me.Label9.Location = New System.Drawing.Point(3, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 16)
        Me.Label9.Text = "理论宽度"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Cyan
        Me.Label4.Location = New System.Drawing.Point(171, -1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 16)
        Me.Label4.Text = "设计标高"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Cyan
        Me.Label1.Location = New System.Drawing.Point(84, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.Text = "路中线偏距"
        '
        '里程
        '
        Me.里程.ForeColor = System.Drawing.Color.Cyan
        Me.里程.Location = New System.Drawing.Point(16, -1)
        Me.里程.Name = "里程"
        Me.里程.Size = New System.Drawing.Size(35, 16)
        Me.里程.Text = "里程"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Cyan
        Me.Label5.Location = New System.Drawing.Point(179, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 16)
        Me.Label5.Text = "实测Z"
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Cyan
        Me.Label6.Location = New System.Drawing.Point(97, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 16)
        Me.Label6.Text = "实测Y"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Cyan
        Me.Label8.Location = New System.Drawing.Point(12, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 16)
        Me.Label8.Text = "实测X"
        '
        'Form9
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.结构层厚)
        Me.Controls.Add(Me.挂线高度)
        Me.Controls.Add(Me.改桩距离)
        Me.Controls.Add(Me.挖填高度)
        Me.Controls.Add(Me.路肩标高)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.理论宽度)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.设计标高)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.偏距)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.里程)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Menu = Me.mainMenu1
        Me.Name = "Form9"
        Me.Text = "路基测量"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents spr As System.IO.Ports.SerialPort
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents 结构层厚 As System.Windows.Forms.TextBox
    Friend WithEvents 挂线高度 As System.Windows.Forms.TextBox
    Friend WithEvents 改桩距离 As System.Windows.Forms.TextBox
    Friend WithEvents 挖填高度 As System.Windows.Forms.TextBox
    Friend WithEvents 路肩标高 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents 理论宽度 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents 设计标高 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents 偏距 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 里程 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
