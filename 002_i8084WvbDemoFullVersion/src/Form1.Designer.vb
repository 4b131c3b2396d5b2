<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    ''' <summary>
    ''' 設計工具所需的變數。
    ''' </summary>
    Private components As System.ComponentModel.IContainer = Nothing

    ''' <summary>
    ''' 清除任何使用中的資源。
    ''' </summary>
    ''' <param name="disposing">如果應該處置 Managed 資源則為 true，否則為 false。</param>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    #Region "Windows Form 設計工具產生的程式碼"

    ''' <summary>
    ''' 此為設計工具支援的必要方法 - 請不要使用程式碼編輯器修改
    ''' 這個方法的內容。
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim listViewItem1 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem2 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem3 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem4 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem5 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem6 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem7 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem8 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem9 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem10 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem11 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem12 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem13 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem14 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem15 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem16 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem17 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem18 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem19 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem20 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem21 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem22 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem23 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem24 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem25 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem26 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem27 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem28 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem29 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem30 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem31 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem32 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem33 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem34 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem35 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem36 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem37 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem38 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem39 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem40 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem41 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem42 As New System.Windows.Forms.ListViewItem()
        Dim listViewItem43 As New System.Windows.Forms.ListViewItem()
        Me.tabControl1 = New System.Windows.Forms.TabControl()
        Me.tabPage1 = New System.Windows.Forms.TabPage()
        Me.button13 = New System.Windows.Forms.Button()
        Me.lvBasics = New System.Windows.Forms.ListView()
        Me.columnHeader1 = (New System.Windows.Forms.ColumnHeader())
        Me.columnHeader2 = (New System.Windows.Forms.ColumnHeader())
        Me.button1 = New System.Windows.Forms.Button()
        Me.cbbSlot = New System.Windows.Forms.ComboBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.tabPage2 = New System.Windows.Forms.TabPage()
        Me.button6 = New System.Windows.Forms.Button()
        Me.cbbActiveState = New System.Windows.Forms.ComboBox()
        Me.label10 = New System.Windows.Forms.Label()
        Me.button4 = New System.Windows.Forms.Button()
        Me.cbbOpMode = New System.Windows.Forms.ComboBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.label9 = New System.Windows.Forms.Label()
        Me.cbbChannel = New System.Windows.Forms.ComboBox()
        Me.lvMode = New System.Windows.Forms.ListView()
        Me.ch = (New System.Windows.Forms.ColumnHeader())
        Me.mode = (New System.Windows.Forms.ColumnHeader())
        Me.active = (New System.Windows.Forms.ColumnHeader())
        Me.lbMode = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.tabPage3 = New System.Windows.Forms.TabPage()
        Me.label7 = New System.Windows.Forms.Label()
        Me.button7 = New System.Windows.Forms.Button()
        Me.button8 = New System.Windows.Forms.Button()
        Me.cbbLPFStatus = New System.Windows.Forms.ComboBox()
        Me.label11 = New System.Windows.Forms.Label()
        Me.label12 = New System.Windows.Forms.Label()
        Me.cbbChannel_LPF = New System.Windows.Forms.ComboBox()
        Me.lvLPF = New System.Windows.Forms.ListView()
        Me.columnHeader5 = (New System.Windows.Forms.ColumnHeader())
        Me.columnHeader6 = (New System.Windows.Forms.ColumnHeader())
        Me.columnHeader7 = (New System.Windows.Forms.ColumnHeader())
        Me.lbLPF = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.tbLPFWidth = New System.Windows.Forms.TextBox()
        Me.tabPage4 = New System.Windows.Forms.TabPage()
        Me.label5 = New System.Windows.Forms.Label()
        Me.button2 = New System.Windows.Forms.Button()
        Me.button5 = New System.Windows.Forms.Button()
        Me.cbbFreqMode = New System.Windows.Forms.ComboBox()
        Me.label13 = New System.Windows.Forms.Label()
        Me.label14 = New System.Windows.Forms.Label()
        Me.cbbChannel_Freq = New System.Windows.Forms.ComboBox()
        Me.tbFreqTimeout = New System.Windows.Forms.TextBox()
        Me.lvFreq = New System.Windows.Forms.ListView()
        Me.columnHeader8 = (New System.Windows.Forms.ColumnHeader())
        Me.columnHeader9 = (New System.Windows.Forms.ColumnHeader())
        Me.columnHeader10 = (New System.Windows.Forms.ColumnHeader())
        Me.lbFreq = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.tabPage5 = New System.Windows.Forms.TabPage()
        Me.label15 = New System.Windows.Forms.Label()
        Me.cbbChannel_Readings = New System.Windows.Forms.ComboBox()
        Me.button10 = New System.Windows.Forms.Button()
        Me.button3 = New System.Windows.Forms.Button()
        Me.button9 = New System.Windows.Forms.Button()
        Me.lbReadings = New System.Windows.Forms.Label()
        Me.label19 = New System.Windows.Forms.Label()
        Me.lvReadings = New System.Windows.Forms.ListView()
        Me.columnHeader11 = (New System.Windows.Forms.ColumnHeader())
        Me.columnHeader12 = (New System.Windows.Forms.ColumnHeader())
        Me.columnHeader13 = (New System.Windows.Forms.ColumnHeader())
        Me.tabPage6 = New System.Windows.Forms.TabPage()
        Me.button12 = New System.Windows.Forms.Button()
        Me.button11 = New System.Windows.Forms.Button()
        Me.lbDI = New System.Windows.Forms.Label()
        Me.label17 = New System.Windows.Forms.Label()
        Me.lvDI = New System.Windows.Forms.ListView()
        Me.columnHeader14 = (New System.Windows.Forms.ColumnHeader())
        Me.columnHeader15 = (New System.Windows.Forms.ColumnHeader())
        Me.columnHeader16 = (New System.Windows.Forms.ColumnHeader())
        Me.columnHeader3 = (New System.Windows.Forms.ColumnHeader())
        Me.columnHeader4 = (New System.Windows.Forms.ColumnHeader())
        Me.tabControl1.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.tabPage2.SuspendLayout()
        Me.tabPage3.SuspendLayout()
        Me.tabPage4.SuspendLayout()
        Me.tabPage5.SuspendLayout()
        Me.tabPage6.SuspendLayout()
        Me.SuspendLayout()
        ' 
        ' tabControl1
        ' 
        Me.tabControl1.Controls.Add(Me.tabPage1)
        Me.tabControl1.Controls.Add(Me.tabPage2)
        Me.tabControl1.Controls.Add(Me.tabPage3)
        Me.tabControl1.Controls.Add(Me.tabPage4)
        Me.tabControl1.Controls.Add(Me.tabPage5)
        Me.tabControl1.Controls.Add(Me.tabPage6)
        Me.tabControl1.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.tabControl1.Location = New System.Drawing.Point(12, 12)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(351, 386)
        Me.tabControl1.TabIndex = 0
        ' 
        ' tabPage1
        ' 
        Me.tabPage1.Controls.Add(Me.button13)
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
        ' button13
        ' 
        Me.button13.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.button13.Location = New System.Drawing.Point(10, 238)
        Me.button13.Name = "button13"
        Me.button13.Size = New System.Drawing.Size(224, 26)
        Me.button13.TabIndex = 9
        Me.button13.Text = "Recover Default Setting"
        ' 
        ' lvBasics
        ' 
        Me.lvBasics.Columns.Add(Me.columnHeader1)
        Me.lvBasics.Columns.Add(Me.columnHeader2)
        Me.lvBasics.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.lvBasics.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        listViewItem1.Text = "Library Version"
        listViewItem1.SubItems.Add("")
        listViewItem2.Text = "Library Building Date"
        listViewItem2.SubItems.Add("")
        listViewItem3.Text = "Firmware Version"
        listViewItem3.SubItems.Add("")
        Me.lvBasics.Items.Add(listViewItem1)
        Me.lvBasics.Items.Add(listViewItem2)
        Me.lvBasics.Items.Add(listViewItem3)
        Me.lvBasics.Location = New System.Drawing.Point(10, 54)
        Me.lvBasics.Name = "lvBasics"
        Me.lvBasics.Size = New System.Drawing.Size(314, 83)
        Me.lvBasics.TabIndex = 8
        Me.lvBasics.View = System.Windows.Forms.View.Details
        ' 
        ' columnHeader1
        ' 
        Me.columnHeader1.Text = "ColumnHeader"
        Me.columnHeader1.Width = 157
        ' 
        ' columnHeader2
        ' 
        Me.columnHeader2.Text = "ColumnHeader"
        Me.columnHeader2.Width = 157
        ' 
        ' button1
        ' 
        Me.button1.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.button1.Location = New System.Drawing.Point(10, 206)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(224, 26)
        Me.button1.TabIndex = 7
        Me.button1.Text = "Initialize I-8084W"
        ' 
        ' cbbSlot
        ' 
        Me.cbbSlot.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.cbbSlot.Items.Add("1")
        Me.cbbSlot.Items.Add("2")
        Me.cbbSlot.Items.Add("3")
        Me.cbbSlot.Items.Add("4")
        Me.cbbSlot.Items.Add("5")
        Me.cbbSlot.Items.Add("6")
        Me.cbbSlot.Items.Add("7")
        Me.cbbSlot.Location = New System.Drawing.Point(67, 174)
        Me.cbbSlot.Name = "cbbSlot"
        Me.cbbSlot.Size = New System.Drawing.Size(87, 26)
        Me.cbbSlot.TabIndex = 6
        ' 
        ' label4
        ' 
        Me.label4.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label4.Location = New System.Drawing.Point(7, 177)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(54, 18)
        Me.label4.Text = "In slot "
        ' 
        ' label1
        ' 
        Me.label1.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label1.Location = New System.Drawing.Point(6, 19)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(326, 19)
        Me.label1.Text = "I-8084W is an Counter/Frequency module."
        ' 
        ' tabPage2
        ' 
        Me.tabPage2.Controls.Add(Me.button6)
        Me.tabPage2.Controls.Add(Me.cbbActiveState)
        Me.tabPage2.Controls.Add(Me.label10)
        Me.tabPage2.Controls.Add(Me.button4)
        Me.tabPage2.Controls.Add(Me.cbbOpMode)
        Me.tabPage2.Controls.Add(Me.label8)
        Me.tabPage2.Controls.Add(Me.label9)
        Me.tabPage2.Controls.Add(Me.cbbChannel)
        Me.tabPage2.Controls.Add(Me.lvMode)
        Me.tabPage2.Controls.Add(Me.lbMode)
        Me.tabPage2.Controls.Add(Me.label2)
        Me.tabPage2.Location = New System.Drawing.Point(4, 28)
        Me.tabPage2.Name = "tabPage2"
        Me.tabPage2.Size = New System.Drawing.Size(343, 354)
        Me.tabPage2.Text = "Mode Setting"
        ' 
        ' button6
        ' 
        Me.button6.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.button6.Location = New System.Drawing.Point(237, 111)
        Me.button6.Name = "button6"
        Me.button6.Size = New System.Drawing.Size(90, 27)
        Me.button6.TabIndex = 21
        Me.button6.Text = "Set State"
        ' 
        ' cbbActiveState
        ' 
        Me.cbbActiveState.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.cbbActiveState.Items.Add("ActiveHigh")
        Me.cbbActiveState.Items.Add("ActiveLow")
        Me.cbbActiveState.Location = New System.Drawing.Point(110, 112)
        Me.cbbActiveState.Name = "cbbActiveState"
        Me.cbbActiveState.Size = New System.Drawing.Size(121, 26)
        Me.cbbActiveState.TabIndex = 20
        ' 
        ' label10
        ' 
        Me.label10.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label10.Location = New System.Drawing.Point(15, 112)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(92, 18)
        Me.label10.Text = "Active State"
        ' 
        ' button4
        ' 
        Me.button4.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.button4.Location = New System.Drawing.Point(237, 77)
        Me.button4.Name = "button4"
        Me.button4.Size = New System.Drawing.Size(90, 28)
        Me.button4.TabIndex = 18
        Me.button4.Text = "Set Mode"
        ' 
        ' cbbOpMode
        ' 
        Me.cbbOpMode.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.cbbOpMode.Items.Add("DirectionPulse")
        Me.cbbOpMode.Items.Add("UpDown")
        Me.cbbOpMode.Items.Add("Frequency")
        Me.cbbOpMode.Items.Add("Up")
        Me.cbbOpMode.Items.Add("Quadrant ")
        Me.cbbOpMode.Location = New System.Drawing.Point(110, 79)
        Me.cbbOpMode.Name = "cbbOpMode"
        Me.cbbOpMode.Size = New System.Drawing.Size(121, 26)
        Me.cbbOpMode.TabIndex = 17
        ' 
        ' label8
        ' 
        Me.label8.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label8.Location = New System.Drawing.Point(15, 82)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(48, 18)
        Me.label8.Text = "Mode"
        ' 
        ' label9
        ' 
        Me.label9.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label9.Location = New System.Drawing.Point(15, 47)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(65, 18)
        Me.label9.Text = "Channel"
        ' 
        ' cbbChannel
        ' 
        Me.cbbChannel.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.cbbChannel.Items.Add("0")
        Me.cbbChannel.Items.Add("1")
        Me.cbbChannel.Items.Add("2")
        Me.cbbChannel.Items.Add("3")
        Me.cbbChannel.Items.Add("4")
        Me.cbbChannel.Items.Add("5")
        Me.cbbChannel.Items.Add("6")
        Me.cbbChannel.Items.Add("7")
        Me.cbbChannel.Location = New System.Drawing.Point(110, 44)
        Me.cbbChannel.Name = "cbbChannel"
        Me.cbbChannel.Size = New System.Drawing.Size(121, 26)
        Me.cbbChannel.TabIndex = 14
        ' 
        ' lvMode
        ' 
        Me.lvMode.Columns.Add(Me.ch)
        Me.lvMode.Columns.Add(Me.mode)
        Me.lvMode.Columns.Add(Me.active)
        Me.lvMode.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.lvMode.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        listViewItem4.Text = "0"
        listViewItem4.SubItems.Add("")
        listViewItem4.SubItems.Add("")
        listViewItem5.Text = "1"
        listViewItem5.SubItems.Add("")
        listViewItem5.SubItems.Add("")
        listViewItem6.Text = "2"
        listViewItem6.SubItems.Add("")
        listViewItem6.SubItems.Add("")
        listViewItem7.Text = "3"
        listViewItem7.SubItems.Add("")
        listViewItem7.SubItems.Add("")
        listViewItem8.Text = "4"
        listViewItem8.SubItems.Add("")
        listViewItem8.SubItems.Add("")
        listViewItem9.Text = "5"
        listViewItem9.SubItems.Add("")
        listViewItem9.SubItems.Add("")
        listViewItem10.Text = "6"
        listViewItem10.SubItems.Add("")
        listViewItem10.SubItems.Add("")
        listViewItem11.Text = "7"
        listViewItem11.SubItems.Add("")
        listViewItem11.SubItems.Add("")
        Me.lvMode.Items.Add(listViewItem4)
        Me.lvMode.Items.Add(listViewItem5)
        Me.lvMode.Items.Add(listViewItem6)
        Me.lvMode.Items.Add(listViewItem7)
        Me.lvMode.Items.Add(listViewItem8)
        Me.lvMode.Items.Add(listViewItem9)
        Me.lvMode.Items.Add(listViewItem10)
        Me.lvMode.Items.Add(listViewItem11)
        Me.lvMode.Location = New System.Drawing.Point(9, 144)
        Me.lvMode.Name = "lvMode"
        Me.lvMode.Size = New System.Drawing.Size(318, 207)
        Me.lvMode.TabIndex = 9
        Me.lvMode.View = System.Windows.Forms.View.Details
        ' 
        ' ch
        ' 
        Me.ch.Text = "channel"
        Me.ch.Width = 68
        ' 
        ' mode
        ' 
        Me.mode.Text = "Operation Mode"
        Me.mode.Width = 125
        ' 
        ' active
        ' 
        Me.active.Text = "Active State"
        Me.active.Width = 125
        ' 
        ' lbMode
        ' 
        Me.lbMode.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.lbMode.Location = New System.Drawing.Point(161, 15)
        Me.lbMode.Name = "lbMode"
        Me.lbMode.Size = New System.Drawing.Size(12, 18)
        Me.lbMode.Text = "."
        ' 
        ' label2
        ' 
        Me.label2.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label2.Location = New System.Drawing.Point(15, 15)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(140, 18)
        Me.label2.Text = "I-8084W is on slot  "
        ' 
        ' tabPage3
        ' 
        Me.tabPage3.Controls.Add(Me.label7)
        Me.tabPage3.Controls.Add(Me.button7)
        Me.tabPage3.Controls.Add(Me.button8)
        Me.tabPage3.Controls.Add(Me.cbbLPFStatus)
        Me.tabPage3.Controls.Add(Me.label11)
        Me.tabPage3.Controls.Add(Me.label12)
        Me.tabPage3.Controls.Add(Me.cbbChannel_LPF)
        Me.tabPage3.Controls.Add(Me.lvLPF)
        Me.tabPage3.Controls.Add(Me.lbLPF)
        Me.tabPage3.Controls.Add(Me.label3)
        Me.tabPage3.Controls.Add(Me.tbLPFWidth)
        Me.tabPage3.Location = New System.Drawing.Point(4, 28)
        Me.tabPage3.Name = "tabPage3"
        Me.tabPage3.Size = New System.Drawing.Size(343, 354)
        Me.tabPage3.Text = "LPF Setting"
        ' 
        ' label7
        ' 
        Me.label7.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label7.Location = New System.Drawing.Point(15, 114)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(82, 18)
        Me.label7.Text = "LPF Width"
        ' 
        ' button7
        ' 
        Me.button7.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.button7.Location = New System.Drawing.Point(237, 111)
        Me.button7.Name = "button7"
        Me.button7.Size = New System.Drawing.Size(90, 27)
        Me.button7.TabIndex = 45
        Me.button7.Text = "Set Width"
        ' 
        ' button8
        ' 
        Me.button8.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.button8.Location = New System.Drawing.Point(237, 77)
        Me.button8.Name = "button8"
        Me.button8.Size = New System.Drawing.Size(90, 28)
        Me.button8.TabIndex = 42
        Me.button8.Text = "Set Status"
        ' 
        ' cbbLPFStatus
        ' 
        Me.cbbLPFStatus.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.cbbLPFStatus.Items.Add("Disabled")
        Me.cbbLPFStatus.Items.Add("Enabled")
        Me.cbbLPFStatus.Location = New System.Drawing.Point(110, 79)
        Me.cbbLPFStatus.Name = "cbbLPFStatus"
        Me.cbbLPFStatus.Size = New System.Drawing.Size(121, 26)
        Me.cbbLPFStatus.TabIndex = 41
        ' 
        ' label11
        ' 
        Me.label11.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label11.Location = New System.Drawing.Point(15, 82)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(86, 18)
        Me.label11.Text = "LPF Status"
        ' 
        ' label12
        ' 
        Me.label12.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label12.Location = New System.Drawing.Point(15, 47)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(65, 18)
        Me.label12.Text = "Channel"
        ' 
        ' cbbChannel_LPF
        ' 
        Me.cbbChannel_LPF.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.cbbChannel_LPF.Items.Add("0")
        Me.cbbChannel_LPF.Items.Add("1")
        Me.cbbChannel_LPF.Items.Add("2")
        Me.cbbChannel_LPF.Items.Add("3")
        Me.cbbChannel_LPF.Items.Add("4")
        Me.cbbChannel_LPF.Items.Add("5")
        Me.cbbChannel_LPF.Items.Add("6")
        Me.cbbChannel_LPF.Items.Add("7")
        Me.cbbChannel_LPF.Location = New System.Drawing.Point(110, 44)
        Me.cbbChannel_LPF.Name = "cbbChannel_LPF"
        Me.cbbChannel_LPF.Size = New System.Drawing.Size(121, 26)
        Me.cbbChannel_LPF.TabIndex = 38
        ' 
        ' lvLPF
        ' 
        Me.lvLPF.Columns.Add(Me.columnHeader5)
        Me.lvLPF.Columns.Add(Me.columnHeader6)
        Me.lvLPF.Columns.Add(Me.columnHeader7)
        Me.lvLPF.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.lvLPF.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        listViewItem12.Text = "0"
        listViewItem12.SubItems.Add("")
        listViewItem12.SubItems.Add("")
        listViewItem13.Text = "1"
        listViewItem13.SubItems.Add("")
        listViewItem13.SubItems.Add("")
        listViewItem14.Text = "2"
        listViewItem14.SubItems.Add("")
        listViewItem14.SubItems.Add("")
        listViewItem15.Text = "3"
        listViewItem15.SubItems.Add("")
        listViewItem15.SubItems.Add("")
        listViewItem16.Text = "4"
        listViewItem16.SubItems.Add("")
        listViewItem16.SubItems.Add("")
        listViewItem17.Text = "5"
        listViewItem17.SubItems.Add("")
        listViewItem17.SubItems.Add("")
        listViewItem18.Text = "6"
        listViewItem18.SubItems.Add("")
        listViewItem18.SubItems.Add("")
        listViewItem19.Text = "7"
        listViewItem19.SubItems.Add("")
        listViewItem19.SubItems.Add("")
        Me.lvLPF.Items.Add(listViewItem12)
        Me.lvLPF.Items.Add(listViewItem13)
        Me.lvLPF.Items.Add(listViewItem14)
        Me.lvLPF.Items.Add(listViewItem15)
        Me.lvLPF.Items.Add(listViewItem16)
        Me.lvLPF.Items.Add(listViewItem17)
        Me.lvLPF.Items.Add(listViewItem18)
        Me.lvLPF.Items.Add(listViewItem19)
        Me.lvLPF.Location = New System.Drawing.Point(9, 144)
        Me.lvLPF.Name = "lvLPF"
        Me.lvLPF.Size = New System.Drawing.Size(318, 207)
        Me.lvLPF.TabIndex = 37
        Me.lvLPF.View = System.Windows.Forms.View.Details
        ' 
        ' columnHeader5
        ' 
        Me.columnHeader5.Text = "channel"
        Me.columnHeader5.Width = 68
        ' 
        ' columnHeader6
        ' 
        Me.columnHeader6.Text = "LPF Status"
        Me.columnHeader6.Width = 125
        ' 
        ' columnHeader7
        ' 
        Me.columnHeader7.Text = "LPF Width (us)"
        Me.columnHeader7.Width = 125
        ' 
        ' lbLPF
        ' 
        Me.lbLPF.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.lbLPF.Location = New System.Drawing.Point(161, 15)
        Me.lbLPF.Name = "lbLPF"
        Me.lbLPF.Size = New System.Drawing.Size(12, 18)
        Me.lbLPF.Text = "."
        ' 
        ' label3
        ' 
        Me.label3.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label3.Location = New System.Drawing.Point(15, 15)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(140, 18)
        Me.label3.Text = "I-8084W is on slot  "
        ' 
        ' tbLPFWidth
        ' 
        Me.tbLPFWidth.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.tbLPFWidth.Location = New System.Drawing.Point(110, 111)
        Me.tbLPFWidth.Name = "tbLPFWidth"
        Me.tbLPFWidth.Size = New System.Drawing.Size(121, 26)
        Me.tbLPFWidth.TabIndex = 12
        Me.tbLPFWidth.Text = "1000"
        ' 
        ' tabPage4
        ' 
        Me.tabPage4.Controls.Add(Me.label5)
        Me.tabPage4.Controls.Add(Me.button2)
        Me.tabPage4.Controls.Add(Me.button5)
        Me.tabPage4.Controls.Add(Me.cbbFreqMode)
        Me.tabPage4.Controls.Add(Me.label13)
        Me.tabPage4.Controls.Add(Me.label14)
        Me.tabPage4.Controls.Add(Me.cbbChannel_Freq)
        Me.tabPage4.Controls.Add(Me.tbFreqTimeout)
        Me.tabPage4.Controls.Add(Me.lvFreq)
        Me.tabPage4.Controls.Add(Me.lbFreq)
        Me.tabPage4.Controls.Add(Me.label6)
        Me.tabPage4.Location = New System.Drawing.Point(4, 28)
        Me.tabPage4.Name = "tabPage4"
        Me.tabPage4.Size = New System.Drawing.Size(343, 354)
        Me.tabPage4.Text = "Frequency Setting"
        ' 
        ' label5
        ' 
        Me.label5.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label5.Location = New System.Drawing.Point(15, 114)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(85, 18)
        Me.label5.Text = "Timeout"
        ' 
        ' button2
        ' 
        Me.button2.Font = New System.Drawing.Font("Tahoma", 11F, System.Drawing.FontStyle.Regular)
        Me.button2.Location = New System.Drawing.Point(237, 111)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(90, 27)
        Me.button2.TabIndex = 53
        Me.button2.Text = "Set Timeout"
        ' 
        ' button5
        ' 
        Me.button5.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.button5.Location = New System.Drawing.Point(237, 77)
        Me.button5.Name = "button5"
        Me.button5.Size = New System.Drawing.Size(90, 28)
        Me.button5.TabIndex = 52
        Me.button5.Text = "Set Mode"
        ' 
        ' cbbFreqMode
        ' 
        Me.cbbFreqMode.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.cbbFreqMode.Items.Add("Normal")
        Me.cbbFreqMode.Items.Add("HighSpeed")
        Me.cbbFreqMode.Location = New System.Drawing.Point(110, 79)
        Me.cbbFreqMode.Name = "cbbFreqMode"
        Me.cbbFreqMode.Size = New System.Drawing.Size(121, 26)
        Me.cbbFreqMode.TabIndex = 51
        ' 
        ' label13
        ' 
        Me.label13.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label13.Location = New System.Drawing.Point(15, 82)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(85, 18)
        Me.label13.Text = "Freq Mode" & vbCr & vbLf & ""
        ' 
        ' label14
        ' 
        Me.label14.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label14.Location = New System.Drawing.Point(15, 47)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(65, 18)
        Me.label14.Text = "Channel"
        ' 
        ' cbbChannel_Freq
        ' 
        Me.cbbChannel_Freq.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.cbbChannel_Freq.Items.Add("0")
        Me.cbbChannel_Freq.Items.Add("1")
        Me.cbbChannel_Freq.Items.Add("2")
        Me.cbbChannel_Freq.Items.Add("3")
        Me.cbbChannel_Freq.Items.Add("4")
        Me.cbbChannel_Freq.Items.Add("5")
        Me.cbbChannel_Freq.Items.Add("6")
        Me.cbbChannel_Freq.Items.Add("7")
        Me.cbbChannel_Freq.Location = New System.Drawing.Point(110, 44)
        Me.cbbChannel_Freq.Name = "cbbChannel_Freq"
        Me.cbbChannel_Freq.Size = New System.Drawing.Size(121, 26)
        Me.cbbChannel_Freq.TabIndex = 48
        ' 
        ' tbFreqTimeout
        ' 
        Me.tbFreqTimeout.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.tbFreqTimeout.Location = New System.Drawing.Point(110, 111)
        Me.tbFreqTimeout.Name = "tbFreqTimeout"
        Me.tbFreqTimeout.Size = New System.Drawing.Size(121, 26)
        Me.tbFreqTimeout.TabIndex = 47
        Me.tbFreqTimeout.Text = "300"
        ' 
        ' lvFreq
        ' 
        Me.lvFreq.Columns.Add(Me.columnHeader8)
        Me.lvFreq.Columns.Add(Me.columnHeader9)
        Me.lvFreq.Columns.Add(Me.columnHeader10)
        Me.lvFreq.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.lvFreq.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        listViewItem20.Text = "0"
        listViewItem20.SubItems.Add("")
        listViewItem20.SubItems.Add("")
        listViewItem21.Text = "1"
        listViewItem21.SubItems.Add("")
        listViewItem21.SubItems.Add("")
        listViewItem22.Text = "2"
        listViewItem22.SubItems.Add("")
        listViewItem22.SubItems.Add("")
        listViewItem23.Text = "3"
        listViewItem23.SubItems.Add("")
        listViewItem23.SubItems.Add("")
        listViewItem24.Text = "4"
        listViewItem24.SubItems.Add("")
        listViewItem24.SubItems.Add("")
        listViewItem25.Text = "5"
        listViewItem25.SubItems.Add("")
        listViewItem25.SubItems.Add("")
        listViewItem26.Text = "6"
        listViewItem26.SubItems.Add("")
        listViewItem26.SubItems.Add("")
        listViewItem27.Text = "7"
        listViewItem27.SubItems.Add("")
        listViewItem27.SubItems.Add("")
        Me.lvFreq.Items.Add(listViewItem20)
        Me.lvFreq.Items.Add(listViewItem21)
        Me.lvFreq.Items.Add(listViewItem22)
        Me.lvFreq.Items.Add(listViewItem23)
        Me.lvFreq.Items.Add(listViewItem24)
        Me.lvFreq.Items.Add(listViewItem25)
        Me.lvFreq.Items.Add(listViewItem26)
        Me.lvFreq.Items.Add(listViewItem27)
        Me.lvFreq.Location = New System.Drawing.Point(9, 144)
        Me.lvFreq.Name = "lvFreq"
        Me.lvFreq.Size = New System.Drawing.Size(318, 207)
        Me.lvFreq.TabIndex = 38
        Me.lvFreq.View = System.Windows.Forms.View.Details
        ' 
        ' columnHeader8
        ' 
        Me.columnHeader8.Text = "channel"
        Me.columnHeader8.Width = 68
        ' 
        ' columnHeader9
        ' 
        Me.columnHeader9.Text = "Freq Mode"
        Me.columnHeader9.Width = 125
        ' 
        ' columnHeader10
        ' 
        Me.columnHeader10.Text = "Freq Timeout"
        Me.columnHeader10.Width = 125
        ' 
        ' lbFreq
        ' 
        Me.lbFreq.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.lbFreq.Location = New System.Drawing.Point(161, 15)
        Me.lbFreq.Name = "lbFreq"
        Me.lbFreq.Size = New System.Drawing.Size(12, 18)
        Me.lbFreq.Text = "."
        ' 
        ' label6
        ' 
        Me.label6.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label6.Location = New System.Drawing.Point(15, 15)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(140, 18)
        Me.label6.Text = "I-8084W is on slot  "
        ' 
        ' tabPage5
        ' 
        Me.tabPage5.Controls.Add(Me.label15)
        Me.tabPage5.Controls.Add(Me.cbbChannel_Readings)
        Me.tabPage5.Controls.Add(Me.button10)
        Me.tabPage5.Controls.Add(Me.button3)
        Me.tabPage5.Controls.Add(Me.button9)
        Me.tabPage5.Controls.Add(Me.lbReadings)
        Me.tabPage5.Controls.Add(Me.label19)
        Me.tabPage5.Controls.Add(Me.lvReadings)
        Me.tabPage5.Location = New System.Drawing.Point(4, 28)
        Me.tabPage5.Name = "tabPage5"
        Me.tabPage5.Size = New System.Drawing.Size(343, 354)
        Me.tabPage5.Text = "Readings"
        ' 
        ' label15
        ' 
        Me.label15.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label15.Location = New System.Drawing.Point(134, 82)
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(65, 18)
        Me.label15.Text = "Channel"
        ' 
        ' cbbChannel_Readings
        ' 
        Me.cbbChannel_Readings.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.cbbChannel_Readings.Items.Add("0")
        Me.cbbChannel_Readings.Items.Add("1")
        Me.cbbChannel_Readings.Items.Add("2")
        Me.cbbChannel_Readings.Items.Add("3")
        Me.cbbChannel_Readings.Items.Add("4")
        Me.cbbChannel_Readings.Items.Add("5")
        Me.cbbChannel_Readings.Items.Add("6")
        Me.cbbChannel_Readings.Items.Add("7")
        Me.cbbChannel_Readings.Location = New System.Drawing.Point(205, 79)
        Me.cbbChannel_Readings.Name = "cbbChannel_Readings"
        Me.cbbChannel_Readings.Size = New System.Drawing.Size(122, 26)
        Me.cbbChannel_Readings.TabIndex = 65
        ' 
        ' button10
        ' 
        Me.button10.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.button10.Location = New System.Drawing.Point(18, 111)
        Me.button10.Name = "button10"
        Me.button10.Size = New System.Drawing.Size(309, 28)
        Me.button10.TabIndex = 64
        Me.button10.Text = "Clear All Counts"
        ' 
        ' button3
        ' 
        Me.button3.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.button3.Location = New System.Drawing.Point(18, 79)
        Me.button3.Name = "button3"
        Me.button3.Size = New System.Drawing.Size(110, 28)
        Me.button3.TabIndex = 63
        Me.button3.Text = "Clear "
        ' 
        ' button9
        ' 
        Me.button9.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.button9.Location = New System.Drawing.Point(18, 45)
        Me.button9.Name = "button9"
        Me.button9.Size = New System.Drawing.Size(309, 28)
        Me.button9.TabIndex = 62
        Me.button9.Text = "Read Count/Frequency"
        ' 
        ' lbReadings
        ' 
        Me.lbReadings.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.lbReadings.Location = New System.Drawing.Point(161, 15)
        Me.lbReadings.Name = "lbReadings"
        Me.lbReadings.Size = New System.Drawing.Size(12, 18)
        Me.lbReadings.Text = "."
        ' 
        ' label19
        ' 
        Me.label19.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label19.Location = New System.Drawing.Point(15, 15)
        Me.label19.Name = "label19"
        Me.label19.Size = New System.Drawing.Size(140, 18)
        Me.label19.Text = "I-8084W is on slot  "
        ' 
        ' lvReadings
        ' 
        Me.lvReadings.Columns.Add(Me.columnHeader11)
        Me.lvReadings.Columns.Add(Me.columnHeader12)
        Me.lvReadings.Columns.Add(Me.columnHeader13)
        Me.lvReadings.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.lvReadings.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        listViewItem28.Text = "0"
        listViewItem28.SubItems.Add("")
        listViewItem28.SubItems.Add("")
        listViewItem29.Text = "1"
        listViewItem29.SubItems.Add("")
        listViewItem29.SubItems.Add("")
        listViewItem30.Text = "2"
        listViewItem30.SubItems.Add("")
        listViewItem30.SubItems.Add("")
        listViewItem31.Text = "3"
        listViewItem31.SubItems.Add("")
        listViewItem31.SubItems.Add("")
        listViewItem32.Text = "4"
        listViewItem32.SubItems.Add("")
        listViewItem32.SubItems.Add("")
        listViewItem33.Text = "5"
        listViewItem33.SubItems.Add("")
        listViewItem33.SubItems.Add("")
        listViewItem34.Text = "6"
        listViewItem34.SubItems.Add("")
        listViewItem34.SubItems.Add("")
        listViewItem35.Text = "7"
        listViewItem35.SubItems.Add("")
        listViewItem35.SubItems.Add("")
        Me.lvReadings.Items.Add(listViewItem28)
        Me.lvReadings.Items.Add(listViewItem29)
        Me.lvReadings.Items.Add(listViewItem30)
        Me.lvReadings.Items.Add(listViewItem31)
        Me.lvReadings.Items.Add(listViewItem32)
        Me.lvReadings.Items.Add(listViewItem33)
        Me.lvReadings.Items.Add(listViewItem34)
        Me.lvReadings.Items.Add(listViewItem35)
        Me.lvReadings.Location = New System.Drawing.Point(9, 145)
        Me.lvReadings.Name = "lvReadings"
        Me.lvReadings.Size = New System.Drawing.Size(318, 206)
        Me.lvReadings.TabIndex = 39
        Me.lvReadings.View = System.Windows.Forms.View.Details
        ' 
        ' columnHeader11
        ' 
        Me.columnHeader11.Text = "channel"
        Me.columnHeader11.Width = 68
        ' 
        ' columnHeader12
        ' 
        Me.columnHeader12.Text = "Operation Mode"
        Me.columnHeader12.Width = 125
        ' 
        ' columnHeader13
        ' 
        Me.columnHeader13.Text = "Readings"
        Me.columnHeader13.Width = 125
        ' 
        ' tabPage6
        ' 
        Me.tabPage6.Controls.Add(Me.button12)
        Me.tabPage6.Controls.Add(Me.button11)
        Me.tabPage6.Controls.Add(Me.lbDI)
        Me.tabPage6.Controls.Add(Me.label17)
        Me.tabPage6.Controls.Add(Me.lvDI)
        Me.tabPage6.Location = New System.Drawing.Point(4, 28)
        Me.tabPage6.Name = "tabPage6"
        Me.tabPage6.Size = New System.Drawing.Size(343, 354)
        Me.tabPage6.Text = "DI"
        ' 
        ' button12
        ' 
        Me.button12.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.button12.Location = New System.Drawing.Point(18, 84)
        Me.button12.Name = "button12"
        Me.button12.Size = New System.Drawing.Size(148, 28)
        Me.button12.TabIndex = 65
        Me.button12.Text = "Read Filtered DI"
        ' 
        ' button11
        ' 
        Me.button11.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.button11.Location = New System.Drawing.Point(18, 50)
        Me.button11.Name = "button11"
        Me.button11.Size = New System.Drawing.Size(148, 28)
        Me.button11.TabIndex = 64
        Me.button11.Text = "Read DI"
        ' 
        ' lbDI
        ' 
        Me.lbDI.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.lbDI.Location = New System.Drawing.Point(161, 15)
        Me.lbDI.Name = "lbDI"
        Me.lbDI.Size = New System.Drawing.Size(12, 18)
        Me.lbDI.Text = "."
        ' 
        ' label17
        ' 
        Me.label17.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.label17.Location = New System.Drawing.Point(15, 15)
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(140, 18)
        Me.label17.Text = "I-8084W is on slot  "
        ' 
        ' lvDI
        ' 
        Me.lvDI.Columns.Add(Me.columnHeader14)
        Me.lvDI.Columns.Add(Me.columnHeader15)
        Me.lvDI.Columns.Add(Me.columnHeader16)
        Me.lvDI.Font = New System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular)
        Me.lvDI.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        listViewItem36.Text = "0"
        listViewItem36.SubItems.Add("")
        listViewItem36.SubItems.Add("")
        listViewItem37.Text = "1"
        listViewItem37.SubItems.Add("")
        listViewItem37.SubItems.Add("")
        listViewItem38.Text = "2"
        listViewItem38.SubItems.Add("")
        listViewItem38.SubItems.Add("")
        listViewItem39.Text = "3"
        listViewItem39.SubItems.Add("")
        listViewItem39.SubItems.Add("")
        listViewItem40.Text = "4"
        listViewItem40.SubItems.Add("")
        listViewItem40.SubItems.Add("")
        listViewItem41.Text = "5"
        listViewItem41.SubItems.Add("")
        listViewItem41.SubItems.Add("")
        listViewItem42.Text = "6"
        listViewItem42.SubItems.Add("")
        listViewItem42.SubItems.Add("")
        listViewItem43.Text = "7"
        listViewItem43.SubItems.Add("")
        listViewItem43.SubItems.Add("")
        Me.lvDI.Items.Add(listViewItem36)
        Me.lvDI.Items.Add(listViewItem37)
        Me.lvDI.Items.Add(listViewItem38)
        Me.lvDI.Items.Add(listViewItem39)
        Me.lvDI.Items.Add(listViewItem40)
        Me.lvDI.Items.Add(listViewItem41)
        Me.lvDI.Items.Add(listViewItem42)
        Me.lvDI.Items.Add(listViewItem43)
        Me.lvDI.Location = New System.Drawing.Point(15, 140)
        Me.lvDI.Name = "lvDI"
        Me.lvDI.Size = New System.Drawing.Size(318, 211)
        Me.lvDI.TabIndex = 40
        Me.lvDI.View = System.Windows.Forms.View.Details
        ' 
        ' columnHeader14
        ' 
        Me.columnHeader14.Text = "channel"
        Me.columnHeader14.Width = 68
        ' 
        ' columnHeader15
        ' 
        Me.columnHeader15.Text = "DI"
        Me.columnHeader15.Width = 125
        ' 
        ' columnHeader16
        ' 
        Me.columnHeader16.Text = "Filtered DI"
        Me.columnHeader16.Width = 125
        ' 
        ' columnHeader3
        ' 
        Me.columnHeader3.Text = "ColumnHeader"
        Me.columnHeader3.Width = 157
        ' 
        ' columnHeader4
        ' 
        Me.columnHeader4.Text = "ColumnHeader"
        Me.columnHeader4.Width = 157
        ' 
        ' Form1
        ' 
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(375, 410)
        Me.Controls.Add(Me.tabControl1)
        Me.Name = "Form1"
        Me.Text = "I-8084W VB.NET Demo Full Version on CE6"
        Me.tabControl1.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        Me.tabPage2.ResumeLayout(False)
        Me.tabPage3.ResumeLayout(False)
        Me.tabPage4.ResumeLayout(False)
        Me.tabPage5.ResumeLayout(False)
        Me.tabPage6.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    #End Region

    Private tabControl1 As System.Windows.Forms.TabControl
    Private tabPage1 As System.Windows.Forms.TabPage
    Private tabPage2 As System.Windows.Forms.TabPage
    Private tabPage3 As System.Windows.Forms.TabPage
    Private label1 As System.Windows.Forms.Label
    Private WithEvents cbbSlot As System.Windows.Forms.ComboBox
    Private label4 As System.Windows.Forms.Label
    Private WithEvents button1 As System.Windows.Forms.Button
    Private lbMode As System.Windows.Forms.Label
    Private label2 As System.Windows.Forms.Label
    Private lbLPF As System.Windows.Forms.Label
    Private label3 As System.Windows.Forms.Label
    Private tbLPFWidth As System.Windows.Forms.TextBox
    Private lvBasics As System.Windows.Forms.ListView
    Private columnHeader1 As System.Windows.Forms.ColumnHeader
    Private columnHeader2 As System.Windows.Forms.ColumnHeader
    Private tabPage4 As System.Windows.Forms.TabPage
    Private columnHeader3 As System.Windows.Forms.ColumnHeader
    Private columnHeader4 As System.Windows.Forms.ColumnHeader
    Private lvMode As System.Windows.Forms.ListView
    Private ch As System.Windows.Forms.ColumnHeader
    Private mode As System.Windows.Forms.ColumnHeader
    Private active As System.Windows.Forms.ColumnHeader
    Private lbFreq As System.Windows.Forms.Label
    Private label6 As System.Windows.Forms.Label
    Private tabPage5 As System.Windows.Forms.TabPage
    Private tabPage6 As System.Windows.Forms.TabPage
    Private lvLPF As System.Windows.Forms.ListView
    Private columnHeader5 As System.Windows.Forms.ColumnHeader
    Private columnHeader6 As System.Windows.Forms.ColumnHeader
    Private columnHeader7 As System.Windows.Forms.ColumnHeader
    Private lvFreq As System.Windows.Forms.ListView
    Private columnHeader8 As System.Windows.Forms.ColumnHeader
    Private columnHeader9 As System.Windows.Forms.ColumnHeader
    Private columnHeader10 As System.Windows.Forms.ColumnHeader
    Private label9 As System.Windows.Forms.Label
    Private WithEvents cbbChannel As System.Windows.Forms.ComboBox
    Private label8 As System.Windows.Forms.Label
    Private cbbOpMode As System.Windows.Forms.ComboBox
    Private WithEvents button4 As System.Windows.Forms.Button
    Private label10 As System.Windows.Forms.Label
    Private WithEvents button6 As System.Windows.Forms.Button
    Private cbbActiveState As System.Windows.Forms.ComboBox
    Private label7 As System.Windows.Forms.Label
    Private WithEvents button7 As System.Windows.Forms.Button
    Private WithEvents button8 As System.Windows.Forms.Button
    Private cbbLPFStatus As System.Windows.Forms.ComboBox
    Private label11 As System.Windows.Forms.Label
    Private label12 As System.Windows.Forms.Label
    Private WithEvents cbbChannel_LPF As System.Windows.Forms.ComboBox
    Private label5 As System.Windows.Forms.Label
    Private WithEvents button2 As System.Windows.Forms.Button
    Private WithEvents button5 As System.Windows.Forms.Button
    Private cbbFreqMode As System.Windows.Forms.ComboBox
    Private label13 As System.Windows.Forms.Label
    Private label14 As System.Windows.Forms.Label
    Private WithEvents cbbChannel_Freq As System.Windows.Forms.ComboBox
    Private tbFreqTimeout As System.Windows.Forms.TextBox
    Private WithEvents button9 As System.Windows.Forms.Button
    Private lbReadings As System.Windows.Forms.Label
    Private label19 As System.Windows.Forms.Label
    Private lvReadings As System.Windows.Forms.ListView
    Private columnHeader11 As System.Windows.Forms.ColumnHeader
    Private columnHeader12 As System.Windows.Forms.ColumnHeader
    Private columnHeader13 As System.Windows.Forms.ColumnHeader
    Private label15 As System.Windows.Forms.Label
    Private WithEvents cbbChannel_Readings As System.Windows.Forms.ComboBox
    Private WithEvents button10 As System.Windows.Forms.Button
    Private WithEvents button3 As System.Windows.Forms.Button
    Private lvDI As System.Windows.Forms.ListView
    Private columnHeader14 As System.Windows.Forms.ColumnHeader
    Private columnHeader15 As System.Windows.Forms.ColumnHeader
    Private columnHeader16 As System.Windows.Forms.ColumnHeader
    Private lbDI As System.Windows.Forms.Label
    Private label17 As System.Windows.Forms.Label
    Private WithEvents button11 As System.Windows.Forms.Button
    Private WithEvents button12 As System.Windows.Forms.Button
    Private WithEvents button13 As System.Windows.Forms.Button
End Class
