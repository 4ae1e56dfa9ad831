<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

	''' <summary>
    ''' 필수 디자이너 변수입니다.
	''' </summary>
	Private components As System.ComponentModel.IContainer

	''' <summary>
    ''' 사용 중인 모든 리소스를 정리합니다.
    ''' </summary>
    ''' <param name="disposing">관리되는 리소스를 삭제해야 하면 True이고, 그렇지 않으면 False입니다.</param>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem18 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem19 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem20 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Me.tabControl1 = New System.Windows.Forms.TabControl
        Me.tabPage1 = New System.Windows.Forms.TabPage
        Me.lvBasics = New System.Windows.Forms.ListView
        Me.columnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.button1 = New System.Windows.Forms.Button
        Me.cbbSlot = New System.Windows.Forms.ComboBox
        Me.label4 = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.tabPage2 = New System.Windows.Forms.TabPage
        Me.button13 = New System.Windows.Forms.Button
        Me.label20 = New System.Windows.Forms.Label
        Me.label21 = New System.Windows.Forms.Label
        Me.label18 = New System.Windows.Forms.Label
        Me.label10 = New System.Windows.Forms.Label
        Me.tbBurstCount = New System.Windows.Forms.TextBox
        Me.lbBurstCount = New System.Windows.Forms.Label
        Me.cbbCountMode = New System.Windows.Forms.ComboBox
        Me.label16 = New System.Windows.Forms.Label
        Me.tbLowCount = New System.Windows.Forms.TextBox
        Me.tbHighCount = New System.Windows.Forms.TextBox
        Me.panel1 = New System.Windows.Forms.Panel
        Me.lbDutyCycle = New System.Windows.Forms.Label
        Me.lbPeriod = New System.Windows.Forms.Label
        Me.tbDutyCycle = New System.Windows.Forms.TextBox
        Me.tbFrequency = New System.Windows.Forms.TextBox
        Me.button6 = New System.Windows.Forms.Button
        Me.button4 = New System.Windows.Forms.Button
        Me.label9 = New System.Windows.Forms.Label
        Me.cbbChannel = New System.Windows.Forms.ComboBox
        Me.lbMode = New System.Windows.Forms.Label
        Me.label2 = New System.Windows.Forms.Label
        Me.tabPage3 = New System.Windows.Forms.TabPage
        Me.button7 = New System.Windows.Forms.Button
        Me.button8 = New System.Windows.Forms.Button
        Me.label12 = New System.Windows.Forms.Label
        Me.cbbChannel_Normal = New System.Windows.Forms.ComboBox
        Me.lbLPF = New System.Windows.Forms.Label
        Me.label3 = New System.Windows.Forms.Label
        Me.tabPage4 = New System.Windows.Forms.TabPage
        Me.label22 = New System.Windows.Forms.Label
        Me.checkBox7 = New System.Windows.Forms.CheckBox
        Me.checkBox1 = New System.Windows.Forms.CheckBox
        Me.checkBox8 = New System.Windows.Forms.CheckBox
        Me.checkBox2 = New System.Windows.Forms.CheckBox
        Me.checkBox3 = New System.Windows.Forms.CheckBox
        Me.checkBox6 = New System.Windows.Forms.CheckBox
        Me.checkBox4 = New System.Windows.Forms.CheckBox
        Me.checkBox5 = New System.Windows.Forms.CheckBox
        Me.button14 = New System.Windows.Forms.Button
        Me.button15 = New System.Windows.Forms.Button
        Me.button2 = New System.Windows.Forms.Button
        Me.button5 = New System.Windows.Forms.Button
        Me.lbFreq = New System.Windows.Forms.Label
        Me.label6 = New System.Windows.Forms.Label
        Me.tabPage5 = New System.Windows.Forms.TabPage
        Me.button3 = New System.Windows.Forms.Button
        Me.cbbTriggerState = New System.Windows.Forms.ComboBox
        Me.label8 = New System.Windows.Forms.Label
        Me.label15 = New System.Windows.Forms.Label
        Me.cbbChannel_HardwareTrigger = New System.Windows.Forms.ComboBox
        Me.button9 = New System.Windows.Forms.Button
        Me.lbReadings = New System.Windows.Forms.Label
        Me.label19 = New System.Windows.Forms.Label
        Me.lvHardwareTrigger = New System.Windows.Forms.ListView
        Me.columnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.tabPage6 = New System.Windows.Forms.TabPage
        Me.label7 = New System.Windows.Forms.Label
        Me.tbActiveState = New System.Windows.Forms.TextBox
        Me.label5 = New System.Windows.Forms.Label
        Me.tbDI = New System.Windows.Forms.TextBox
        Me.button10 = New System.Windows.Forms.Button
        Me.button12 = New System.Windows.Forms.Button
        Me.button11 = New System.Windows.Forms.Button
        Me.lbDI = New System.Windows.Forms.Label
        Me.label17 = New System.Windows.Forms.Label
        Me.lvInfo = New System.Windows.Forms.ListView
        Me.columnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.tabControl1.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.tabPage2.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.tabPage3.SuspendLayout()
        Me.tabPage4.SuspendLayout()
        Me.tabPage5.SuspendLayout()
        Me.tabPage6.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl1
        '
        Me.tabControl1.Controls.Add(Me.tabPage1)
        Me.tabControl1.Controls.Add(Me.tabPage2)
        Me.tabControl1.Controls.Add(Me.tabPage3)
        Me.tabControl1.Controls.Add(Me.tabPage4)
        Me.tabControl1.Controls.Add(Me.tabPage5)
        Me.tabControl1.Controls.Add(Me.tabPage6)
        Me.tabControl1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tabControl1.Location = New System.Drawing.Point(12, 12)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(351, 386)
        Me.tabControl1.TabIndex = 0
        '
        'tabPage1
        '
        Me.tabPage1.Controls.Add(Me.lvBasics)
        Me.tabPage1.Controls.Add(Me.button1)
        Me.tabPage1.Controls.Add(Me.cbbSlot)
        Me.tabPage1.Controls.Add(Me.label4)
        Me.tabPage1.Controls.Add(Me.label1)
        Me.tabPage1.Location = New System.Drawing.Point(4, 28)
        Me.tabPage1.Name = "tabPage1"
        Me.tabPage1.Size = New System.Drawing.Size(343, 354)
        Me.tabPage1.Text = "Basics"
        '
        'lvBasics
        '
        Me.lvBasics.Columns.Add(Me.columnHeader1)
        Me.lvBasics.Columns.Add(Me.columnHeader2)
        Me.lvBasics.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lvBasics.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        ListViewItem2.Text = "Library Version"
        ListViewItem2.SubItems.Add("")
        ListViewItem3.Text = "Library Building Date"
        ListViewItem3.SubItems.Add("")
        ListViewItem4.Text = "Firmware Version"
        ListViewItem4.SubItems.Add("")
        Me.lvBasics.Items.Add(ListViewItem2)
        Me.lvBasics.Items.Add(ListViewItem3)
        Me.lvBasics.Items.Add(ListViewItem4)
        Me.lvBasics.Location = New System.Drawing.Point(10, 54)
        Me.lvBasics.Name = "lvBasics"
        Me.lvBasics.Size = New System.Drawing.Size(314, 85)
        Me.lvBasics.TabIndex = 8
        Me.lvBasics.View = System.Windows.Forms.View.Details
        '
        'columnHeader1
        '
        Me.columnHeader1.Text = "ColumnHeader"
        Me.columnHeader1.Width = 157
        '
        'columnHeader2
        '
        Me.columnHeader2.Text = "ColumnHeader"
        Me.columnHeader2.Width = 157
        '
        'button1
        '
        Me.button1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button1.Location = New System.Drawing.Point(10, 197)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(224, 26)
        Me.button1.TabIndex = 7
        Me.button1.Text = "Initialize I-8088W"
        '
        'cbbSlot
        '
        Me.cbbSlot.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbSlot.Items.Add("1")
        Me.cbbSlot.Items.Add("2")
        Me.cbbSlot.Items.Add("3")
        Me.cbbSlot.Items.Add("4")
        Me.cbbSlot.Items.Add("5")
        Me.cbbSlot.Items.Add("6")
        Me.cbbSlot.Items.Add("7")
        Me.cbbSlot.Location = New System.Drawing.Point(83, 155)
        Me.cbbSlot.Name = "cbbSlot"
        Me.cbbSlot.Size = New System.Drawing.Size(87, 26)
        Me.cbbSlot.TabIndex = 6
        '
        'label4
        '
        Me.label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label4.Location = New System.Drawing.Point(10, 163)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(67, 18)
        Me.label4.Text = "In slot "
        '
        'label1
        '
        Me.label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label1.Location = New System.Drawing.Point(6, 19)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(326, 19)
        Me.label1.Text = "I-8088W is an Counter/Frequency module."
        '
        'tabPage2
        '
        Me.tabPage2.Controls.Add(Me.button13)
        Me.tabPage2.Controls.Add(Me.label20)
        Me.tabPage2.Controls.Add(Me.label21)
        Me.tabPage2.Controls.Add(Me.label18)
        Me.tabPage2.Controls.Add(Me.label10)
        Me.tabPage2.Controls.Add(Me.tbBurstCount)
        Me.tabPage2.Controls.Add(Me.lbBurstCount)
        Me.tabPage2.Controls.Add(Me.cbbCountMode)
        Me.tabPage2.Controls.Add(Me.label16)
        Me.tabPage2.Controls.Add(Me.tbLowCount)
        Me.tabPage2.Controls.Add(Me.tbHighCount)
        Me.tabPage2.Controls.Add(Me.panel1)
        Me.tabPage2.Controls.Add(Me.tbDutyCycle)
        Me.tabPage2.Controls.Add(Me.tbFrequency)
        Me.tabPage2.Controls.Add(Me.button6)
        Me.tabPage2.Controls.Add(Me.button4)
        Me.tabPage2.Controls.Add(Me.label9)
        Me.tabPage2.Controls.Add(Me.cbbChannel)
        Me.tabPage2.Controls.Add(Me.lbMode)
        Me.tabPage2.Controls.Add(Me.label2)
        Me.tabPage2.Location = New System.Drawing.Point(4, 28)
        Me.tabPage2.Name = "tabPage2"
        Me.tabPage2.Size = New System.Drawing.Size(343, 354)
        Me.tabPage2.Text = "Setting"
        '
        'button13
        '
        Me.button13.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button13.Location = New System.Drawing.Point(188, 318)
        Me.button13.Name = "button13"
        Me.button13.Size = New System.Drawing.Size(139, 27)
        Me.button13.TabIndex = 37
        Me.button13.Text = "Set Mode, Count"
        '
        'label20
        '
        Me.label20.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label20.Location = New System.Drawing.Point(110, 102)
        Me.label20.Name = "label20"
        Me.label20.Size = New System.Drawing.Size(85, 18)
        Me.label20.Text = "low count"
        '
        'label21
        '
        Me.label21.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label21.Location = New System.Drawing.Point(15, 102)
        Me.label21.Name = "label21"
        Me.label21.Size = New System.Drawing.Size(89, 18)
        Me.label21.Text = "high count"
        '
        'label18
        '
        Me.label18.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label18.Location = New System.Drawing.Point(110, 43)
        Me.label18.Name = "label18"
        Me.label18.Size = New System.Drawing.Size(85, 18)
        Me.label18.Text = "duty cycle"
        '
        'label10
        '
        Me.label10.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label10.Location = New System.Drawing.Point(15, 43)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(89, 18)
        Me.label10.Text = "frequency"
        '
        'tbBurstCount
        '
        Me.tbBurstCount.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbBurstCount.Location = New System.Drawing.Point(132, 319)
        Me.tbBurstCount.Name = "tbBurstCount"
        Me.tbBurstCount.Size = New System.Drawing.Size(50, 26)
        Me.tbBurstCount.TabIndex = 32
        Me.tbBurstCount.Text = "1000"
        '
        'lbBurstCount
        '
        Me.lbBurstCount.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lbBurstCount.Location = New System.Drawing.Point(15, 322)
        Me.lbBurstCount.Name = "lbBurstCount"
        Me.lbBurstCount.Size = New System.Drawing.Size(114, 18)
        Me.lbBurstCount.Text = "Burst Counts = "
        '
        'cbbCountMode
        '
        Me.cbbCountMode.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbCountMode.Items.Add("Burst Count")
        Me.cbbCountMode.Items.Add("Continuous")
        Me.cbbCountMode.Location = New System.Drawing.Point(132, 284)
        Me.cbbCountMode.Name = "cbbCountMode"
        Me.cbbCountMode.Size = New System.Drawing.Size(114, 26)
        Me.cbbCountMode.TabIndex = 30
        '
        'label16
        '
        Me.label16.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label16.Location = New System.Drawing.Point(15, 287)
        Me.label16.Name = "label16"
        Me.label16.Size = New System.Drawing.Size(93, 18)
        Me.label16.Text = "Count Mode"
        '
        'tbLowCount
        '
        Me.tbLowCount.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbLowCount.Location = New System.Drawing.Point(113, 123)
        Me.tbLowCount.Name = "tbLowCount"
        Me.tbLowCount.Size = New System.Drawing.Size(82, 26)
        Me.tbLowCount.TabIndex = 26
        Me.tbLowCount.Text = "500"
        '
        'tbHighCount
        '
        Me.tbHighCount.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbHighCount.Location = New System.Drawing.Point(18, 123)
        Me.tbHighCount.Name = "tbHighCount"
        Me.tbHighCount.Size = New System.Drawing.Size(89, 26)
        Me.tbHighCount.TabIndex = 25
        Me.tbHighCount.Text = "500"
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.SystemColors.Info
        Me.panel1.Controls.Add(Me.lbDutyCycle)
        Me.panel1.Controls.Add(Me.lbPeriod)
        Me.panel1.Location = New System.Drawing.Point(18, 155)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(309, 123)
        '
        'lbDutyCycle
        '
        Me.lbDutyCycle.Location = New System.Drawing.Point(38, 103)
        Me.lbDutyCycle.Name = "lbDutyCycle"
        Me.lbDutyCycle.Size = New System.Drawing.Size(128, 18)
        Me.lbDutyCycle.Text = "duty cycle = 50 %"
        '
        'lbPeriod
        '
        Me.lbPeriod.Location = New System.Drawing.Point(47, 0)
        Me.lbPeriod.Name = "lbPeriod"
        Me.lbPeriod.Size = New System.Drawing.Size(42, 18)
        Me.lbPeriod.Text = "1 ms"
        '
        'tbDutyCycle
        '
        Me.tbDutyCycle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbDutyCycle.Location = New System.Drawing.Point(113, 64)
        Me.tbDutyCycle.Name = "tbDutyCycle"
        Me.tbDutyCycle.Size = New System.Drawing.Size(82, 26)
        Me.tbDutyCycle.TabIndex = 23
        Me.tbDutyCycle.Text = "50"
        '
        'tbFrequency
        '
        Me.tbFrequency.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbFrequency.Location = New System.Drawing.Point(18, 64)
        Me.tbFrequency.Name = "tbFrequency"
        Me.tbFrequency.Size = New System.Drawing.Size(89, 26)
        Me.tbFrequency.TabIndex = 22
        Me.tbFrequency.Text = "1000"
        '
        'button6
        '
        Me.button6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button6.Location = New System.Drawing.Point(201, 122)
        Me.button6.Name = "button6"
        Me.button6.Size = New System.Drawing.Size(126, 27)
        Me.button6.TabIndex = 21
        Me.button6.Text = "Set Duty Count"
        '
        'button4
        '
        Me.button4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button4.Location = New System.Drawing.Point(201, 62)
        Me.button4.Name = "button4"
        Me.button4.Size = New System.Drawing.Size(126, 28)
        Me.button4.TabIndex = 18
        Me.button4.Text = "Set PWM Duty"
        '
        'label9
        '
        Me.label9.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label9.Location = New System.Drawing.Point(181, 15)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(65, 18)
        Me.label9.Text = "Channel"
        '
        'cbbChannel
        '
        Me.cbbChannel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbChannel.Items.Add("0")
        Me.cbbChannel.Items.Add("1")
        Me.cbbChannel.Items.Add("2")
        Me.cbbChannel.Items.Add("3")
        Me.cbbChannel.Items.Add("4")
        Me.cbbChannel.Items.Add("5")
        Me.cbbChannel.Items.Add("6")
        Me.cbbChannel.Items.Add("7")
        Me.cbbChannel.Location = New System.Drawing.Point(252, 12)
        Me.cbbChannel.Name = "cbbChannel"
        Me.cbbChannel.Size = New System.Drawing.Size(75, 26)
        Me.cbbChannel.TabIndex = 14
        '
        'lbMode
        '
        Me.lbMode.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lbMode.Location = New System.Drawing.Point(161, 15)
        Me.lbMode.Name = "lbMode"
        Me.lbMode.Size = New System.Drawing.Size(12, 18)
        Me.lbMode.Text = "."
        '
        'label2
        '
        Me.label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label2.Location = New System.Drawing.Point(15, 15)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(140, 18)
        Me.label2.Text = "I-8088W is on slot  "
        '
        'tabPage3
        '
        Me.tabPage3.Controls.Add(Me.button7)
        Me.tabPage3.Controls.Add(Me.button8)
        Me.tabPage3.Controls.Add(Me.label12)
        Me.tabPage3.Controls.Add(Me.cbbChannel_Normal)
        Me.tabPage3.Controls.Add(Me.lbLPF)
        Me.tabPage3.Controls.Add(Me.label3)
        Me.tabPage3.Location = New System.Drawing.Point(4, 28)
        Me.tabPage3.Name = "tabPage3"
        Me.tabPage3.Size = New System.Drawing.Size(343, 354)
        Me.tabPage3.Text = "Normal Operations"
        '
        'button7
        '
        Me.button7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button7.Location = New System.Drawing.Point(18, 153)
        Me.button7.Name = "button7"
        Me.button7.Size = New System.Drawing.Size(166, 51)
        Me.button7.TabIndex = 45
        Me.button7.Text = "PWM Stop"
        '
        'button8
        '
        Me.button8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button8.Location = New System.Drawing.Point(18, 95)
        Me.button8.Name = "button8"
        Me.button8.Size = New System.Drawing.Size(166, 52)
        Me.button8.TabIndex = 42
        Me.button8.Text = "PWM Start"
        '
        'label12
        '
        Me.label12.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label12.Location = New System.Drawing.Point(15, 47)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(65, 18)
        Me.label12.Text = "Channel"
        '
        'cbbChannel_Normal
        '
        Me.cbbChannel_Normal.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbChannel_Normal.Items.Add("0")
        Me.cbbChannel_Normal.Items.Add("1")
        Me.cbbChannel_Normal.Items.Add("2")
        Me.cbbChannel_Normal.Items.Add("3")
        Me.cbbChannel_Normal.Items.Add("4")
        Me.cbbChannel_Normal.Items.Add("5")
        Me.cbbChannel_Normal.Items.Add("6")
        Me.cbbChannel_Normal.Items.Add("7")
        Me.cbbChannel_Normal.Location = New System.Drawing.Point(110, 44)
        Me.cbbChannel_Normal.Name = "cbbChannel_Normal"
        Me.cbbChannel_Normal.Size = New System.Drawing.Size(74, 26)
        Me.cbbChannel_Normal.TabIndex = 38
        '
        'lbLPF
        '
        Me.lbLPF.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lbLPF.Location = New System.Drawing.Point(152, 15)
        Me.lbLPF.Name = "lbLPF"
        Me.lbLPF.Size = New System.Drawing.Size(12, 18)
        Me.lbLPF.Text = "."
        '
        'label3
        '
        Me.label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label3.Location = New System.Drawing.Point(15, 15)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(140, 18)
        Me.label3.Text = "I-8088W is on slot  "
        '
        'tabPage4
        '
        Me.tabPage4.Controls.Add(Me.label22)
        Me.tabPage4.Controls.Add(Me.checkBox7)
        Me.tabPage4.Controls.Add(Me.checkBox1)
        Me.tabPage4.Controls.Add(Me.checkBox8)
        Me.tabPage4.Controls.Add(Me.checkBox2)
        Me.tabPage4.Controls.Add(Me.checkBox3)
        Me.tabPage4.Controls.Add(Me.checkBox6)
        Me.tabPage4.Controls.Add(Me.checkBox4)
        Me.tabPage4.Controls.Add(Me.checkBox5)
        Me.tabPage4.Controls.Add(Me.button14)
        Me.tabPage4.Controls.Add(Me.button15)
        Me.tabPage4.Controls.Add(Me.button2)
        Me.tabPage4.Controls.Add(Me.button5)
        Me.tabPage4.Controls.Add(Me.lbFreq)
        Me.tabPage4.Controls.Add(Me.label6)
        Me.tabPage4.Location = New System.Drawing.Point(4, 28)
        Me.tabPage4.Name = "tabPage4"
        Me.tabPage4.Size = New System.Drawing.Size(343, 354)
        Me.tabPage4.Text = "Synchronization "
        '
        'label22
        '
        Me.label22.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label22.Location = New System.Drawing.Point(18, 49)
        Me.label22.Name = "label22"
        Me.label22.Size = New System.Drawing.Size(237, 18)
        Me.label22.Text = "Channels to be synchronized"
        '
        'checkBox7
        '
        Me.checkBox7.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.checkBox7.Location = New System.Drawing.Point(160, 98)
        Me.checkBox7.Name = "checkBox7"
        Me.checkBox7.Size = New System.Drawing.Size(65, 22)
        Me.checkBox7.TabIndex = 9
        Me.checkBox7.Text = "ch 6"
        '
        'checkBox1
        '
        Me.checkBox1.Checked = True
        Me.checkBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBox1.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.checkBox1.Location = New System.Drawing.Point(18, 70)
        Me.checkBox1.Name = "checkBox1"
        Me.checkBox1.Size = New System.Drawing.Size(62, 22)
        Me.checkBox1.TabIndex = 3
        Me.checkBox1.Text = "ch 0"
        '
        'checkBox8
        '
        Me.checkBox8.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.checkBox8.Location = New System.Drawing.Point(231, 98)
        Me.checkBox8.Name = "checkBox8"
        Me.checkBox8.Size = New System.Drawing.Size(67, 22)
        Me.checkBox8.TabIndex = 10
        Me.checkBox8.Text = "ch 7"
        '
        'checkBox2
        '
        Me.checkBox2.Checked = True
        Me.checkBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBox2.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.checkBox2.Location = New System.Drawing.Point(86, 70)
        Me.checkBox2.Name = "checkBox2"
        Me.checkBox2.Size = New System.Drawing.Size(68, 22)
        Me.checkBox2.TabIndex = 4
        Me.checkBox2.Text = "ch 1"
        '
        'checkBox3
        '
        Me.checkBox3.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.checkBox3.Location = New System.Drawing.Point(160, 70)
        Me.checkBox3.Name = "checkBox3"
        Me.checkBox3.Size = New System.Drawing.Size(65, 22)
        Me.checkBox3.TabIndex = 5
        Me.checkBox3.Text = "ch 2"
        '
        'checkBox6
        '
        Me.checkBox6.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.checkBox6.Location = New System.Drawing.Point(86, 98)
        Me.checkBox6.Name = "checkBox6"
        Me.checkBox6.Size = New System.Drawing.Size(68, 22)
        Me.checkBox6.TabIndex = 8
        Me.checkBox6.Text = "ch 5"
        '
        'checkBox4
        '
        Me.checkBox4.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.checkBox4.Location = New System.Drawing.Point(231, 70)
        Me.checkBox4.Name = "checkBox4"
        Me.checkBox4.Size = New System.Drawing.Size(67, 22)
        Me.checkBox4.TabIndex = 6
        Me.checkBox4.Text = "ch 3"
        '
        'checkBox5
        '
        Me.checkBox5.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.checkBox5.Location = New System.Drawing.Point(18, 98)
        Me.checkBox5.Name = "checkBox5"
        Me.checkBox5.Size = New System.Drawing.Size(62, 22)
        Me.checkBox5.TabIndex = 7
        Me.checkBox5.Text = "ch 4"
        '
        'button14
        '
        Me.button14.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button14.Location = New System.Drawing.Point(18, 277)
        Me.button14.Name = "button14"
        Me.button14.Size = New System.Drawing.Size(163, 52)
        Me.button14.TabIndex = 57
        Me.button14.Text = "Synchronized Stop"
        '
        'button15
        '
        Me.button15.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button15.Location = New System.Drawing.Point(18, 219)
        Me.button15.Name = "button15"
        Me.button15.Size = New System.Drawing.Size(163, 52)
        Me.button15.TabIndex = 56
        Me.button15.Text = "Synchronized Start"
        '
        'button2
        '
        Me.button2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button2.Location = New System.Drawing.Point(18, 139)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(62, 28)
        Me.button2.TabIndex = 53
        Me.button2.Text = "Get"
        '
        'button5
        '
        Me.button5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button5.Location = New System.Drawing.Point(86, 139)
        Me.button5.Name = "button5"
        Me.button5.Size = New System.Drawing.Size(62, 28)
        Me.button5.TabIndex = 52
        Me.button5.Text = "Set"
        '
        'lbFreq
        '
        Me.lbFreq.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lbFreq.Location = New System.Drawing.Point(169, 15)
        Me.lbFreq.Name = "lbFreq"
        Me.lbFreq.Size = New System.Drawing.Size(12, 18)
        Me.lbFreq.Text = "."
        '
        'label6
        '
        Me.label6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label6.Location = New System.Drawing.Point(15, 15)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(140, 18)
        Me.label6.Text = "I-8088W is on slot  "
        '
        'tabPage5
        '
        Me.tabPage5.Controls.Add(Me.button3)
        Me.tabPage5.Controls.Add(Me.cbbTriggerState)
        Me.tabPage5.Controls.Add(Me.label8)
        Me.tabPage5.Controls.Add(Me.label15)
        Me.tabPage5.Controls.Add(Me.cbbChannel_HardwareTrigger)
        Me.tabPage5.Controls.Add(Me.button9)
        Me.tabPage5.Controls.Add(Me.lbReadings)
        Me.tabPage5.Controls.Add(Me.label19)
        Me.tabPage5.Controls.Add(Me.lvHardwareTrigger)
        Me.tabPage5.Location = New System.Drawing.Point(4, 28)
        Me.tabPage5.Name = "tabPage5"
        Me.tabPage5.Size = New System.Drawing.Size(343, 354)
        Me.tabPage5.Text = "Hardware Trigger"
        '
        'button3
        '
        Me.button3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button3.Location = New System.Drawing.Point(157, 111)
        Me.button3.Name = "button3"
        Me.button3.Size = New System.Drawing.Size(170, 26)
        Me.button3.TabIndex = 69
        Me.button3.Text = "Get Hardware Trigger"
        '
        'cbbTriggerState
        '
        Me.cbbTriggerState.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbTriggerState.Items.Add("Disable trigger")
        Me.cbbTriggerState.Items.Add("Start trigger")
        Me.cbbTriggerState.Items.Add("Stop trigger")
        Me.cbbTriggerState.Location = New System.Drawing.Point(120, 79)
        Me.cbbTriggerState.Name = "cbbTriggerState"
        Me.cbbTriggerState.Size = New System.Drawing.Size(142, 26)
        Me.cbbTriggerState.TabIndex = 68
        '
        'label8
        '
        Me.label8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label8.Location = New System.Drawing.Point(15, 82)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(109, 18)
        Me.label8.Text = "Trigger State"
        '
        'label15
        '
        Me.label15.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label15.Location = New System.Drawing.Point(15, 45)
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(65, 18)
        Me.label15.Text = "Channel"
        '
        'cbbChannel_HardwareTrigger
        '
        Me.cbbChannel_HardwareTrigger.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbChannel_HardwareTrigger.Items.Add("0")
        Me.cbbChannel_HardwareTrigger.Items.Add("1")
        Me.cbbChannel_HardwareTrigger.Items.Add("2")
        Me.cbbChannel_HardwareTrigger.Items.Add("3")
        Me.cbbChannel_HardwareTrigger.Items.Add("4")
        Me.cbbChannel_HardwareTrigger.Items.Add("5")
        Me.cbbChannel_HardwareTrigger.Items.Add("6")
        Me.cbbChannel_HardwareTrigger.Items.Add("7")
        Me.cbbChannel_HardwareTrigger.Location = New System.Drawing.Point(120, 37)
        Me.cbbChannel_HardwareTrigger.Name = "cbbChannel_HardwareTrigger"
        Me.cbbChannel_HardwareTrigger.Size = New System.Drawing.Size(80, 26)
        Me.cbbChannel_HardwareTrigger.TabIndex = 65
        '
        'button9
        '
        Me.button9.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button9.Location = New System.Drawing.Point(268, 78)
        Me.button9.Name = "button9"
        Me.button9.Size = New System.Drawing.Size(59, 26)
        Me.button9.TabIndex = 62
        Me.button9.Text = "Set"
        '
        'lbReadings
        '
        Me.lbReadings.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lbReadings.Location = New System.Drawing.Point(161, 16)
        Me.lbReadings.Name = "lbReadings"
        Me.lbReadings.Size = New System.Drawing.Size(12, 18)
        Me.lbReadings.Text = "."
        '
        'label19
        '
        Me.label19.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label19.Location = New System.Drawing.Point(15, 15)
        Me.label19.Name = "label19"
        Me.label19.Size = New System.Drawing.Size(140, 18)
        Me.label19.Text = "I-8088W is on slot  "
        '
        'lvHardwareTrigger
        '
        Me.lvHardwareTrigger.Columns.Add(Me.columnHeader11)
        Me.lvHardwareTrigger.Columns.Add(Me.columnHeader12)
        Me.lvHardwareTrigger.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lvHardwareTrigger.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem5.Text = "0"
        ListViewItem5.SubItems.Add("")
        ListViewItem6.Text = "1"
        ListViewItem6.SubItems.Add("")
        ListViewItem7.Text = "2"
        ListViewItem7.SubItems.Add("")
        ListViewItem8.Text = "3"
        ListViewItem8.SubItems.Add("")
        ListViewItem9.Text = "4"
        ListViewItem9.SubItems.Add("")
        ListViewItem10.Text = "5"
        ListViewItem10.SubItems.Add("")
        ListViewItem11.Text = "6"
        ListViewItem11.SubItems.Add("")
        ListViewItem12.Text = "7"
        ListViewItem12.SubItems.Add("")
        Me.lvHardwareTrigger.Items.Add(ListViewItem5)
        Me.lvHardwareTrigger.Items.Add(ListViewItem6)
        Me.lvHardwareTrigger.Items.Add(ListViewItem7)
        Me.lvHardwareTrigger.Items.Add(ListViewItem8)
        Me.lvHardwareTrigger.Items.Add(ListViewItem9)
        Me.lvHardwareTrigger.Items.Add(ListViewItem10)
        Me.lvHardwareTrigger.Items.Add(ListViewItem11)
        Me.lvHardwareTrigger.Items.Add(ListViewItem12)
        Me.lvHardwareTrigger.Location = New System.Drawing.Point(18, 143)
        Me.lvHardwareTrigger.Name = "lvHardwareTrigger"
        Me.lvHardwareTrigger.Size = New System.Drawing.Size(309, 208)
        Me.lvHardwareTrigger.TabIndex = 39
        Me.lvHardwareTrigger.View = System.Windows.Forms.View.Details
        '
        'columnHeader11
        '
        Me.columnHeader11.Text = "channel"
        Me.columnHeader11.Width = 100
        '
        'columnHeader12
        '
        Me.columnHeader12.Text = "Hardware Trigger"
        Me.columnHeader12.Width = 210
        '
        'tabPage6
        '
        Me.tabPage6.Controls.Add(Me.label7)
        Me.tabPage6.Controls.Add(Me.tbActiveState)
        Me.tabPage6.Controls.Add(Me.label5)
        Me.tabPage6.Controls.Add(Me.tbDI)
        Me.tabPage6.Controls.Add(Me.button10)
        Me.tabPage6.Controls.Add(Me.button12)
        Me.tabPage6.Controls.Add(Me.button11)
        Me.tabPage6.Controls.Add(Me.lbDI)
        Me.tabPage6.Controls.Add(Me.label17)
        Me.tabPage6.Controls.Add(Me.lvInfo)
        Me.tabPage6.Location = New System.Drawing.Point(4, 28)
        Me.tabPage6.Name = "tabPage6"
        Me.tabPage6.Size = New System.Drawing.Size(343, 354)
        Me.tabPage6.Text = "Getting Info"
        '
        'label7
        '
        Me.label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label7.Location = New System.Drawing.Point(15, 89)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(24, 18)
        Me.label7.Text = "0x"
        '
        'tbActiveState
        '
        Me.tbActiveState.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbActiveState.Location = New System.Drawing.Point(45, 86)
        Me.tbActiveState.Name = "tbActiveState"
        Me.tbActiveState.Size = New System.Drawing.Size(59, 26)
        Me.tbActiveState.TabIndex = 69
        '
        'label5
        '
        Me.label5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label5.Location = New System.Drawing.Point(15, 55)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(24, 18)
        Me.label5.Text = "0x"
        '
        'tbDI
        '
        Me.tbDI.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbDI.Location = New System.Drawing.Point(45, 52)
        Me.tbDI.Name = "tbDI"
        Me.tbDI.Size = New System.Drawing.Size(59, 26)
        Me.tbDI.TabIndex = 67
        '
        'button10
        '
        Me.button10.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button10.Location = New System.Drawing.Point(110, 84)
        Me.button10.Name = "button10"
        Me.button10.Size = New System.Drawing.Size(217, 28)
        Me.button10.TabIndex = 66
        Me.button10.Text = "Get Active State"
        '
        'button12
        '
        Me.button12.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button12.Location = New System.Drawing.Point(110, 118)
        Me.button12.Name = "button12"
        Me.button12.Size = New System.Drawing.Size(217, 28)
        Me.button12.TabIndex = 65
        Me.button12.Text = "Get Frequency / Duty Cycle"
        '
        'button11
        '
        Me.button11.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button11.Location = New System.Drawing.Point(110, 50)
        Me.button11.Name = "button11"
        Me.button11.Size = New System.Drawing.Size(217, 28)
        Me.button11.TabIndex = 64
        Me.button11.Text = "Get DI"
        '
        'lbDI
        '
        Me.lbDI.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lbDI.Location = New System.Drawing.Point(161, 15)
        Me.lbDI.Name = "lbDI"
        Me.lbDI.Size = New System.Drawing.Size(12, 18)
        Me.lbDI.Text = "."
        '
        'label17
        '
        Me.label17.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label17.Location = New System.Drawing.Point(15, 15)
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(140, 18)
        Me.label17.Text = "I-8088W is on slot  "
        '
        'lvInfo
        '
        Me.lvInfo.Columns.Add(Me.columnHeader14)
        Me.lvInfo.Columns.Add(Me.columnHeader15)
        Me.lvInfo.Columns.Add(Me.columnHeader6)
        Me.lvInfo.Columns.Add(Me.columnHeader16)
        Me.lvInfo.Columns.Add(Me.columnHeader5)
        Me.lvInfo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lvInfo.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem13.Text = "0"
        ListViewItem13.SubItems.Add("")
        ListViewItem13.SubItems.Add("")
        ListViewItem13.SubItems.Add("")
        ListViewItem13.SubItems.Add("")
        ListViewItem14.Text = "1"
        ListViewItem14.SubItems.Add("")
        ListViewItem14.SubItems.Add("")
        ListViewItem14.SubItems.Add("")
        ListViewItem14.SubItems.Add("")
        ListViewItem15.Text = "2"
        ListViewItem15.SubItems.Add("")
        ListViewItem15.SubItems.Add("")
        ListViewItem15.SubItems.Add("")
        ListViewItem15.SubItems.Add("")
        ListViewItem16.Text = "3"
        ListViewItem16.SubItems.Add("")
        ListViewItem16.SubItems.Add("")
        ListViewItem16.SubItems.Add("")
        ListViewItem16.SubItems.Add("")
        ListViewItem17.Text = "4"
        ListViewItem17.SubItems.Add("")
        ListViewItem17.SubItems.Add("")
        ListViewItem17.SubItems.Add("")
        ListViewItem17.SubItems.Add("")
        ListViewItem18.Text = "5"
        ListViewItem18.SubItems.Add("")
        ListViewItem18.SubItems.Add("")
        ListViewItem18.SubItems.Add("")
        ListViewItem18.SubItems.Add("")
        ListViewItem19.Text = "6"
        ListViewItem19.SubItems.Add("")
        ListViewItem19.SubItems.Add("")
        ListViewItem19.SubItems.Add("")
        ListViewItem19.SubItems.Add("")
        ListViewItem20.Text = "7"
        ListViewItem20.SubItems.Add("")
        ListViewItem20.SubItems.Add("")
        ListViewItem20.SubItems.Add("")
        ListViewItem20.SubItems.Add("")
        Me.lvInfo.Items.Add(ListViewItem13)
        Me.lvInfo.Items.Add(ListViewItem14)
        Me.lvInfo.Items.Add(ListViewItem15)
        Me.lvInfo.Items.Add(ListViewItem16)
        Me.lvInfo.Items.Add(ListViewItem17)
        Me.lvInfo.Items.Add(ListViewItem18)
        Me.lvInfo.Items.Add(ListViewItem19)
        Me.lvInfo.Items.Add(ListViewItem20)
        Me.lvInfo.Location = New System.Drawing.Point(9, 152)
        Me.lvInfo.Name = "lvInfo"
        Me.lvInfo.Size = New System.Drawing.Size(318, 199)
        Me.lvInfo.TabIndex = 40
        Me.lvInfo.View = System.Windows.Forms.View.Details
        '
        'columnHeader14
        '
        Me.columnHeader14.Text = "ch"
        Me.columnHeader14.Width = 30
        '
        'columnHeader15
        '
        Me.columnHeader15.Text = "DI"
        Me.columnHeader15.Width = 50
        '
        'columnHeader6
        '
        Me.columnHeader6.Text = "active"
        Me.columnHeader6.Width = 57
        '
        'columnHeader16
        '
        Me.columnHeader16.Text = "frequency"
        Me.columnHeader16.Width = 96
        '
        'columnHeader5
        '
        Me.columnHeader5.Text = "duty cycle"
        Me.columnHeader5.Width = 87
        '
        'columnHeader3
        '
        Me.columnHeader3.Text = "ColumnHeader"
        Me.columnHeader3.Width = 157
        '
        'columnHeader4
        '
        Me.columnHeader4.Text = "ColumnHeader"
        Me.columnHeader4.Width = 157
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(375, 410)
        Me.Controls.Add(Me.tabControl1)
        Me.Name = "Form1"
        Me.Text = "I-8088W VB.NET Demo Full Version on CE6"
        Me.tabControl1.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        Me.tabPage2.ResumeLayout(False)
        Me.panel1.ResumeLayout(False)
        Me.tabPage3.ResumeLayout(False)
        Me.tabPage4.ResumeLayout(False)
        Me.tabPage5.ResumeLayout(False)
        Me.tabPage6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents cbbSlot As System.Windows.Forms.ComboBox
    Private WithEvents button1 As System.Windows.Forms.Button
    Private WithEvents cbbChannel As System.Windows.Forms.ComboBox
    Private WithEvents button4 As System.Windows.Forms.Button
    Private WithEvents button6 As System.Windows.Forms.Button
    Private WithEvents button7 As System.Windows.Forms.Button
    Private WithEvents button8 As System.Windows.Forms.Button
    Private WithEvents cbbChannel_Normal As System.Windows.Forms.ComboBox
    Private WithEvents button2 As System.Windows.Forms.Button
    Private WithEvents button5 As System.Windows.Forms.Button
    Private WithEvents button9 As System.Windows.Forms.Button
    Private WithEvents cbbChannel_HardwareTrigger As System.Windows.Forms.ComboBox
    Private WithEvents button11 As System.Windows.Forms.Button
    Private WithEvents button12 As System.Windows.Forms.Button
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents cbbCountMode As System.Windows.Forms.ComboBox
    Private WithEvents button13 As System.Windows.Forms.Button
    Private WithEvents button14 As System.Windows.Forms.Button
    Private WithEvents button15 As System.Windows.Forms.Button
    Private WithEvents cbbTriggerState As System.Windows.Forms.ComboBox
    Private WithEvents button3 As System.Windows.Forms.Button
    Private WithEvents button10 As System.Windows.Forms.Button

    Private mainMenu1 As System.Windows.Forms.MainMenu
    Private tabControl1 As System.Windows.Forms.TabControl
    Private tabPage1 As System.Windows.Forms.TabPage
    Private tabPage2 As System.Windows.Forms.TabPage
    Private tabPage3 As System.Windows.Forms.TabPage
    Private label1 As System.Windows.Forms.Label
    Private label4 As System.Windows.Forms.Label
    Private lbMode As System.Windows.Forms.Label
    Private label2 As System.Windows.Forms.Label
    Private lbLPF As System.Windows.Forms.Label
    Private label3 As System.Windows.Forms.Label
    Private lvBasics As System.Windows.Forms.ListView
    Private columnHeader1 As System.Windows.Forms.ColumnHeader
    Private columnHeader2 As System.Windows.Forms.ColumnHeader
    Private tabPage4 As System.Windows.Forms.TabPage
    Private columnHeader3 As System.Windows.Forms.ColumnHeader
    Private columnHeader4 As System.Windows.Forms.ColumnHeader
    Private lbFreq As System.Windows.Forms.Label
    Private label6 As System.Windows.Forms.Label
    Private tabPage5 As System.Windows.Forms.TabPage
    Private tabPage6 As System.Windows.Forms.TabPage
    Private label9 As System.Windows.Forms.Label
    Private label12 As System.Windows.Forms.Label
    Private label22 As System.Windows.Forms.Label
    Private lbReadings As System.Windows.Forms.Label
    Private label19 As System.Windows.Forms.Label
    Private lvHardwareTrigger As System.Windows.Forms.ListView
    Private columnHeader11 As System.Windows.Forms.ColumnHeader
    Private columnHeader12 As System.Windows.Forms.ColumnHeader
    Private label15 As System.Windows.Forms.Label
    Private lvInfo As System.Windows.Forms.ListView
    Private columnHeader14 As System.Windows.Forms.ColumnHeader
    Private columnHeader15 As System.Windows.Forms.ColumnHeader
    Private columnHeader16 As System.Windows.Forms.ColumnHeader
    Private lbDI As System.Windows.Forms.Label
    Private label17 As System.Windows.Forms.Label
    Private tbDutyCycle As System.Windows.Forms.TextBox
    Private tbFrequency As System.Windows.Forms.TextBox
    Private tbLowCount As System.Windows.Forms.TextBox
    Private tbHighCount As System.Windows.Forms.TextBox
    Private tbBurstCount As System.Windows.Forms.TextBox
    Private lbBurstCount As System.Windows.Forms.Label
    Private label16 As System.Windows.Forms.Label
    Private label18 As System.Windows.Forms.Label
    Private label10 As System.Windows.Forms.Label
    Private label20 As System.Windows.Forms.Label
    Private label21 As System.Windows.Forms.Label
    Private lbDutyCycle As System.Windows.Forms.Label
    Private lbPeriod As System.Windows.Forms.Label
	Private checkBox2 As System.Windows.Forms.CheckBox
    Private checkBox7 As System.Windows.Forms.CheckBox
    Private checkBox1 As System.Windows.Forms.CheckBox
    Private checkBox8 As System.Windows.Forms.CheckBox
    Private checkBox3 As System.Windows.Forms.CheckBox
    Private checkBox6 As System.Windows.Forms.CheckBox
	Private checkBox4 As System.Windows.Forms.CheckBox
	Private checkBox5 As System.Windows.Forms.CheckBox
    Private label8 As System.Windows.Forms.Label
    Private columnHeader5 As System.Windows.Forms.ColumnHeader
    Private columnHeader6 As System.Windows.Forms.ColumnHeader
	Private label7 As System.Windows.Forms.Label
	Private tbActiveState As System.Windows.Forms.TextBox
	Private label5 As System.Windows.Forms.Label
	Private tbDI As System.Windows.Forms.TextBox
End Class
