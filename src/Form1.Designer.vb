Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnQsplit = New System.Windows.Forms.Button()
        Me.btnBKIN = New System.Windows.Forms.Button()
        Me.txbClar = New System.Windows.Forms.TextBox()
        Me.cbXIT = New System.Windows.Forms.CheckBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.cbRIT = New System.Windows.Forms.CheckBox()
        Me.nudCON = New System.Windows.Forms.NumericUpDown()
        Me.nudClar = New System.Windows.Forms.NumericUpDown()
        Me.cbCON = New System.Windows.Forms.CheckBox()
        Me.nudAPF = New System.Windows.Forms.NumericUpDown()
        Me.cbAPF = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cbAGCauto = New System.Windows.Forms.CheckBox()
        Me.rbSLOW = New System.Windows.Forms.RadioButton()
        Me.rbMID = New System.Windows.Forms.RadioButton()
        Me.rbFAST = New System.Windows.Forms.RadioButton()
        Me.rbOFF = New System.Windows.Forms.RadioButton()
        Me.nudProc = New System.Windows.Forms.NumericUpDown()
        Me.cbNotch = New System.Windows.Forms.CheckBox()
        Me.nudNotch = New System.Windows.Forms.NumericUpDown()
        Me.cbProc = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nudWidth = New System.Windows.Forms.NumericUpDown()
        Me.nudShift = New System.Windows.Forms.NumericUpDown()
        Me.cbNR = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.nudSQlevel = New System.Windows.Forms.NumericUpDown()
        Me.nudNB = New System.Windows.Forms.NumericUpDown()
        Me.cbNB = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.nudMICgain = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbAMP2 = New System.Windows.Forms.RadioButton()
        Me.rbAMP1 = New System.Windows.Forms.RadioButton()
        Me.rbIPO = New System.Windows.Forms.RadioButton()
        Me.cbNarrow = New System.Windows.Forms.CheckBox()
        Me.cbATT = New System.Windows.Forms.CheckBox()
        Me.nudNR = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.nudPower = New System.Windows.Forms.NumericUpDown()
        Me.nudRFgain = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.nudAFgain = New System.Windows.Forms.NumericUpDown()
        Me.btnVOX = New System.Windows.Forms.Button()
        Me.nudVFOA = New System.Windows.Forms.NumericUpDown()
        Me.btnSPLIT = New System.Windows.Forms.Button()
        Me.btnM2A = New System.Windows.Forms.Button()
        Me.cbMemory = New System.Windows.Forms.ComboBox()
        Me.btnA2M = New System.Windows.Forms.Button()
        Me.nudVFOB = New System.Windows.Forms.NumericUpDown()
        Me.btnVFOB = New System.Windows.Forms.Button()
        Me.btnVFOA = New System.Windows.Forms.Button()
        Me.btnXMIT = New System.Windows.Forms.Button()
        Me.cbStep = New System.Windows.Forms.ComboBox()
        Me.cbMode = New System.Windows.Forms.ComboBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FreqBookFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BANDDataBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IniFileIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FreqBookBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitXToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BookKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AppendAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditEToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbBookSelect = New System.Windows.Forms.ToolStripComboBox()
        Me.ConfigCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResizeMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbResize = New System.Windows.Forms.ToolStripComboBox()
        Me.BANDBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbBandSelect = New System.Windows.Forms.ToolStripComboBox()
        Me.SyncSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadMetxtRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistorytxtHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualpdfMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnEnter = New System.Windows.Forms.Button()
        Me.rbHz = New System.Windows.Forms.RadioButton()
        Me.rbKHz = New System.Windows.Forms.RadioButton()
        Me.rbMHz = New System.Windows.Forms.RadioButton()
        Me.txbFreq = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnMSG5 = New System.Windows.Forms.Button()
        Me.btnMSG4 = New System.Windows.Forms.Button()
        Me.btnMSG3 = New System.Windows.Forms.Button()
        Me.btnMSG2 = New System.Windows.Forms.Button()
        Me.btnMSG1 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblMSG = New System.Windows.Forms.Label()
        Me.btnCommandSend = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txbCommand = New System.Windows.Forms.TextBox()
        Me.txbRx = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnSTOP = New System.Windows.Forms.Button()
        Me.cbAutoNotch = New System.Windows.Forms.CheckBox()
        Me.btnZin = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.nudKS = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.MISCmeter = New System.Windows.Forms.PictureBox()
        Me.Smeter = New System.Windows.Forms.PictureBox()
        Me.cbRefresh = New System.Windows.Forms.ComboBox()
        Me.cbMISC = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cbS = New System.Windows.Forms.CheckBox()
        Me.rbALC = New System.Windows.Forms.RadioButton()
        Me.rbPO = New System.Windows.Forms.RadioButton()
        Me.MeterBar = New System.Windows.Forms.ProgressBar()
        Me.rbVDD = New System.Windows.Forms.RadioButton()
        Me.rbID = New System.Windows.Forms.RadioButton()
        Me.rbSWR = New System.Windows.Forms.RadioButton()
        Me.rbCOMP = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbBR = New System.Windows.Forms.ComboBox()
        Me.btn430 = New System.Windows.Forms.Button()
        Me.btn18 = New System.Windows.Forms.Button()
        Me.btn144 = New System.Windows.Forms.Button()
        Me.btnPOWER = New System.Windows.Forms.Button()
        Me.btn50 = New System.Windows.Forms.Button()
        Me.btn14 = New System.Windows.Forms.Button()
        Me.btn28 = New System.Windows.Forms.Button()
        Me.btn10 = New System.Windows.Forms.Button()
        Me.txbCOM = New System.Windows.Forms.TextBox()
        Me.btn24 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btn7R0 = New System.Windows.Forms.Button()
        Me.btn21 = New System.Windows.Forms.Button()
        Me.rbCOM = New System.Windows.Forms.RadioButton()
        Me.rbIP = New System.Windows.Forms.RadioButton()
        Me.btn3R5 = New System.Windows.Forms.Button()
        Me.btnConn = New System.Windows.Forms.Button()
        Me.txbPort = New System.Windows.Forms.TextBox()
        Me.txbIP = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn1R8 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.TextBoxSend = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.CATport = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.nudCON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudClar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAPF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudProc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNotch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudShift, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSQlevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMICgain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudNR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPower, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRFgain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAFgain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVFOA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVFOB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.nudKS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.MISCmeter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Smeter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnQsplit)
        Me.Panel1.Controls.Add(Me.btnBKIN)
        Me.Panel1.Controls.Add(Me.txbClar)
        Me.Panel1.Controls.Add(Me.cbXIT)
        Me.Panel1.Controls.Add(Me.btnClear)
        Me.Panel1.Controls.Add(Me.cbRIT)
        Me.Panel1.Controls.Add(Me.nudCON)
        Me.Panel1.Controls.Add(Me.nudClar)
        Me.Panel1.Controls.Add(Me.cbCON)
        Me.Panel1.Controls.Add(Me.nudAPF)
        Me.Panel1.Controls.Add(Me.cbAPF)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.nudProc)
        Me.Panel1.Controls.Add(Me.cbNotch)
        Me.Panel1.Controls.Add(Me.nudNotch)
        Me.Panel1.Controls.Add(Me.cbProc)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.nudWidth)
        Me.Panel1.Controls.Add(Me.nudShift)
        Me.Panel1.Controls.Add(Me.cbNR)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.nudSQlevel)
        Me.Panel1.Controls.Add(Me.nudNB)
        Me.Panel1.Controls.Add(Me.cbNB)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.nudMICgain)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.cbNarrow)
        Me.Panel1.Controls.Add(Me.cbATT)
        Me.Panel1.Controls.Add(Me.nudNR)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.nudPower)
        Me.Panel1.Controls.Add(Me.nudRFgain)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.nudAFgain)
        Me.Panel1.Controls.Add(Me.btnVOX)
        Me.Panel1.Controls.Add(Me.nudVFOA)
        Me.Panel1.Controls.Add(Me.btnSPLIT)
        Me.Panel1.Controls.Add(Me.btnM2A)
        Me.Panel1.Controls.Add(Me.cbMemory)
        Me.Panel1.Controls.Add(Me.btnA2M)
        Me.Panel1.Controls.Add(Me.nudVFOB)
        Me.Panel1.Controls.Add(Me.btnVFOB)
        Me.Panel1.Controls.Add(Me.btnVFOA)
        Me.Panel1.Controls.Add(Me.btnXMIT)
        Me.Panel1.Controls.Add(Me.cbStep)
        Me.Panel1.Controls.Add(Me.cbMode)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(694, 194)
        Me.Panel1.TabIndex = 0
        '
        'btnQsplit
        '
        Me.btnQsplit.Location = New System.Drawing.Point(197, 98)
        Me.btnQsplit.Name = "btnQsplit"
        Me.btnQsplit.Size = New System.Drawing.Size(65, 23)
        Me.btnQsplit.TabIndex = 56
        Me.btnQsplit.Text = "Q Split"
        Me.btnQsplit.UseVisualStyleBackColor = True
        '
        'btnBKIN
        '
        Me.btnBKIN.Location = New System.Drawing.Point(22, 131)
        Me.btnBKIN.Name = "btnBKIN"
        Me.btnBKIN.Size = New System.Drawing.Size(65, 23)
        Me.btnBKIN.TabIndex = 55
        Me.btnBKIN.Text = "BK-IN"
        Me.btnBKIN.UseVisualStyleBackColor = True
        '
        'txbClar
        '
        Me.txbClar.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txbClar.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.txbClar.Location = New System.Drawing.Point(22, 62)
        Me.txbClar.Name = "txbClar"
        Me.txbClar.Size = New System.Drawing.Size(58, 27)
        Me.txbClar.TabIndex = 54
        Me.txbClar.Text = "-9,999"
        Me.txbClar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbXIT
        '
        Me.cbXIT.AutoSize = True
        Me.cbXIT.Location = New System.Drawing.Point(151, 104)
        Me.cbXIT.Name = "cbXIT"
        Me.cbXIT.Size = New System.Drawing.Size(41, 16)
        Me.cbXIT.TabIndex = 49
        Me.cbXIT.Text = "XIT"
        Me.cbXIT.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(22, 98)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(65, 23)
        Me.btnClear.TabIndex = 51
        Me.btnClear.Text = "Clar 0"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'cbRIT
        '
        Me.cbRIT.AutoSize = True
        Me.cbRIT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbRIT.Location = New System.Drawing.Point(111, 104)
        Me.cbRIT.Name = "cbRIT"
        Me.cbRIT.Size = New System.Drawing.Size(42, 16)
        Me.cbRIT.TabIndex = 48
        Me.cbRIT.Text = "RIT"
        Me.cbRIT.UseVisualStyleBackColor = True
        '
        'nudCON
        '
        Me.nudCON.Location = New System.Drawing.Point(534, 36)
        Me.nudCON.Maximum = New Decimal(New Integer() {3200, 0, 0, 0})
        Me.nudCON.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudCON.Name = "nudCON"
        Me.nudCON.Size = New System.Drawing.Size(52, 19)
        Me.nudCON.TabIndex = 53
        Me.nudCON.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'nudClar
        '
        Me.nudClar.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudClar.Location = New System.Drawing.Point(80, 62)
        Me.nudClar.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudClar.Minimum = New Decimal(New Integer() {9999, 0, 0, -2147483648})
        Me.nudClar.Name = "nudClar"
        Me.nudClar.Size = New System.Drawing.Size(16, 26)
        Me.nudClar.TabIndex = 50
        '
        'cbCON
        '
        Me.cbCON.AutoSize = True
        Me.cbCON.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbCON.Location = New System.Drawing.Point(481, 36)
        Me.cbCON.Name = "cbCON"
        Me.cbCON.Size = New System.Drawing.Size(48, 16)
        Me.cbCON.TabIndex = 52
        Me.cbCON.Text = "CON"
        Me.cbCON.UseVisualStyleBackColor = True
        '
        'nudAPF
        '
        Me.nudAPF.Location = New System.Drawing.Point(534, 60)
        Me.nudAPF.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.nudAPF.Minimum = New Decimal(New Integer() {250, 0, 0, -2147483648})
        Me.nudAPF.Name = "nudAPF"
        Me.nudAPF.Size = New System.Drawing.Size(52, 19)
        Me.nudAPF.TabIndex = 51
        '
        'cbAPF
        '
        Me.cbAPF.AutoSize = True
        Me.cbAPF.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbAPF.Location = New System.Drawing.Point(481, 61)
        Me.cbAPF.Name = "cbAPF"
        Me.cbAPF.Size = New System.Drawing.Size(46, 16)
        Me.cbAPF.TabIndex = 50
        Me.cbAPF.Text = "APF"
        Me.cbAPF.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbAGCauto)
        Me.GroupBox2.Controls.Add(Me.rbSLOW)
        Me.GroupBox2.Controls.Add(Me.rbMID)
        Me.GroupBox2.Controls.Add(Me.rbFAST)
        Me.GroupBox2.Controls.Add(Me.rbOFF)
        Me.GroupBox2.Location = New System.Drawing.Point(603, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(78, 102)
        Me.GroupBox2.TabIndex = 49
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "AGC"
        '
        'cbAGCauto
        '
        Me.cbAGCauto.AutoSize = True
        Me.cbAGCauto.Location = New System.Drawing.Point(6, 78)
        Me.cbAGCauto.Name = "cbAGCauto"
        Me.cbAGCauto.Size = New System.Drawing.Size(55, 16)
        Me.cbAGCauto.TabIndex = 4
        Me.cbAGCauto.Text = "AUTO"
        Me.cbAGCauto.UseVisualStyleBackColor = True
        '
        'rbSLOW
        '
        Me.rbSLOW.AutoSize = True
        Me.rbSLOW.Location = New System.Drawing.Point(6, 61)
        Me.rbSLOW.Name = "rbSLOW"
        Me.rbSLOW.Size = New System.Drawing.Size(53, 16)
        Me.rbSLOW.TabIndex = 3
        Me.rbSLOW.TabStop = True
        Me.rbSLOW.Text = "SLOW"
        Me.rbSLOW.UseVisualStyleBackColor = True
        '
        'rbMID
        '
        Me.rbMID.AutoSize = True
        Me.rbMID.Location = New System.Drawing.Point(6, 44)
        Me.rbMID.Name = "rbMID"
        Me.rbMID.Size = New System.Drawing.Size(43, 16)
        Me.rbMID.TabIndex = 2
        Me.rbMID.TabStop = True
        Me.rbMID.Text = "MID"
        Me.rbMID.UseVisualStyleBackColor = True
        '
        'rbFAST
        '
        Me.rbFAST.AutoSize = True
        Me.rbFAST.Location = New System.Drawing.Point(6, 28)
        Me.rbFAST.Name = "rbFAST"
        Me.rbFAST.Size = New System.Drawing.Size(52, 16)
        Me.rbFAST.TabIndex = 1
        Me.rbFAST.TabStop = True
        Me.rbFAST.Text = "FAST"
        Me.rbFAST.UseVisualStyleBackColor = True
        '
        'rbOFF
        '
        Me.rbOFF.AutoSize = True
        Me.rbOFF.Location = New System.Drawing.Point(6, 12)
        Me.rbOFF.Name = "rbOFF"
        Me.rbOFF.Size = New System.Drawing.Size(45, 16)
        Me.rbOFF.TabIndex = 0
        Me.rbOFF.TabStop = True
        Me.rbOFF.Text = "OFF"
        Me.rbOFF.UseVisualStyleBackColor = True
        '
        'nudProc
        '
        Me.nudProc.Location = New System.Drawing.Point(534, 83)
        Me.nudProc.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudProc.Name = "nudProc"
        Me.nudProc.Size = New System.Drawing.Size(52, 19)
        Me.nudProc.TabIndex = 48
        '
        'cbNotch
        '
        Me.cbNotch.AutoSize = True
        Me.cbNotch.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbNotch.Location = New System.Drawing.Point(474, 159)
        Me.cbNotch.Name = "cbNotch"
        Me.cbNotch.Size = New System.Drawing.Size(54, 16)
        Me.cbNotch.TabIndex = 47
        Me.cbNotch.Text = "Notch"
        Me.cbNotch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbNotch.UseVisualStyleBackColor = True
        '
        'nudNotch
        '
        Me.nudNotch.Location = New System.Drawing.Point(534, 158)
        Me.nudNotch.Maximum = New Decimal(New Integer() {320, 0, 0, 0})
        Me.nudNotch.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNotch.Name = "nudNotch"
        Me.nudNotch.Size = New System.Drawing.Size(52, 19)
        Me.nudNotch.TabIndex = 46
        Me.nudNotch.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbProc
        '
        Me.cbProc.AutoSize = True
        Me.cbProc.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbProc.Location = New System.Drawing.Point(481, 84)
        Me.cbProc.Name = "cbProc"
        Me.cbProc.Size = New System.Drawing.Size(47, 16)
        Me.cbProc.TabIndex = 45
        Me.cbProc.Text = "Proc"
        Me.cbProc.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(375, 161)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 12)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "Width"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(379, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Shift"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudWidth
        '
        Me.nudWidth.Location = New System.Drawing.Point(414, 159)
        Me.nudWidth.Maximum = New Decimal(New Integer() {21, 0, 0, 0})
        Me.nudWidth.Name = "nudWidth"
        Me.nudWidth.Size = New System.Drawing.Size(52, 19)
        Me.nudWidth.TabIndex = 42
        '
        'nudShift
        '
        Me.nudShift.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudShift.Location = New System.Drawing.Point(414, 134)
        Me.nudShift.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudShift.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.nudShift.Name = "nudShift"
        Me.nudShift.Size = New System.Drawing.Size(52, 19)
        Me.nudShift.TabIndex = 41
        '
        'cbNR
        '
        Me.cbNR.AutoSize = True
        Me.cbNR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbNR.Location = New System.Drawing.Point(487, 135)
        Me.cbNR.Name = "cbNR"
        Me.cbNR.Size = New System.Drawing.Size(40, 16)
        Me.cbNR.TabIndex = 40
        Me.cbNR.Text = "NR"
        Me.cbNR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbNR.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(382, 110)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 12)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "SQL"
        '
        'nudSQlevel
        '
        Me.nudSQlevel.Location = New System.Drawing.Point(414, 109)
        Me.nudSQlevel.Name = "nudSQlevel"
        Me.nudSQlevel.Size = New System.Drawing.Size(52, 19)
        Me.nudSQlevel.TabIndex = 38
        '
        'nudNB
        '
        Me.nudNB.Location = New System.Drawing.Point(534, 108)
        Me.nudNB.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudNB.Name = "nudNB"
        Me.nudNB.Size = New System.Drawing.Size(52, 19)
        Me.nudNB.TabIndex = 36
        '
        'cbNB
        '
        Me.cbNB.AutoSize = True
        Me.cbNB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbNB.Location = New System.Drawing.Point(488, 109)
        Me.cbNB.Name = "cbNB"
        Me.cbNB.Size = New System.Drawing.Size(40, 16)
        Me.cbNB.TabIndex = 35
        Me.cbNB.Text = "NB"
        Me.cbNB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbNB.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(383, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 12)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "MIC"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudMICgain
        '
        Me.nudMICgain.Location = New System.Drawing.Point(414, 84)
        Me.nudMICgain.Name = "nudMICgain"
        Me.nudMICgain.Size = New System.Drawing.Size(52, 19)
        Me.nudMICgain.TabIndex = 33
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbAMP2)
        Me.GroupBox1.Controls.Add(Me.rbAMP1)
        Me.GroupBox1.Controls.Add(Me.rbIPO)
        Me.GroupBox1.Location = New System.Drawing.Point(603, 115)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(78, 68)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pre AMP"
        '
        'rbAMP2
        '
        Me.rbAMP2.AutoSize = True
        Me.rbAMP2.Location = New System.Drawing.Point(6, 46)
        Me.rbAMP2.Name = "rbAMP2"
        Me.rbAMP2.Size = New System.Drawing.Size(53, 16)
        Me.rbAMP2.TabIndex = 2
        Me.rbAMP2.TabStop = True
        Me.rbAMP2.Text = "AMP2"
        Me.rbAMP2.UseVisualStyleBackColor = True
        '
        'rbAMP1
        '
        Me.rbAMP1.AutoSize = True
        Me.rbAMP1.Location = New System.Drawing.Point(6, 30)
        Me.rbAMP1.Name = "rbAMP1"
        Me.rbAMP1.Size = New System.Drawing.Size(53, 16)
        Me.rbAMP1.TabIndex = 1
        Me.rbAMP1.TabStop = True
        Me.rbAMP1.Text = "AMP1"
        Me.rbAMP1.UseVisualStyleBackColor = True
        '
        'rbIPO
        '
        Me.rbIPO.AutoSize = True
        Me.rbIPO.Location = New System.Drawing.Point(6, 14)
        Me.rbIPO.Name = "rbIPO"
        Me.rbIPO.Size = New System.Drawing.Size(41, 16)
        Me.rbIPO.TabIndex = 0
        Me.rbIPO.TabStop = True
        Me.rbIPO.Text = "IPO"
        Me.rbIPO.UseVisualStyleBackColor = True
        '
        'cbNarrow
        '
        Me.cbNarrow.AutoSize = True
        Me.cbNarrow.Location = New System.Drawing.Point(534, 14)
        Me.cbNarrow.Name = "cbNarrow"
        Me.cbNarrow.Size = New System.Drawing.Size(60, 16)
        Me.cbNarrow.TabIndex = 30
        Me.cbNarrow.Text = "Narrow"
        Me.cbNarrow.UseVisualStyleBackColor = True
        '
        'cbATT
        '
        Me.cbATT.AutoSize = True
        Me.cbATT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbATT.Location = New System.Drawing.Point(483, 14)
        Me.cbATT.Name = "cbATT"
        Me.cbATT.Size = New System.Drawing.Size(46, 16)
        Me.cbATT.TabIndex = 29
        Me.cbATT.Text = "ATT"
        Me.cbATT.UseVisualStyleBackColor = True
        '
        'nudNR
        '
        Me.nudNR.Location = New System.Drawing.Point(534, 133)
        Me.nudNR.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nudNR.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNR.Name = "nudNR"
        Me.nudNR.Size = New System.Drawing.Size(52, 19)
        Me.nudNR.TabIndex = 28
        Me.nudNR.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(379, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "PWR"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudPower
        '
        Me.nudPower.Location = New System.Drawing.Point(414, 59)
        Me.nudPower.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudPower.Name = "nudPower"
        Me.nudPower.Size = New System.Drawing.Size(52, 19)
        Me.nudPower.TabIndex = 23
        Me.nudPower.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'nudRFgain
        '
        Me.nudRFgain.Location = New System.Drawing.Point(414, 34)
        Me.nudRFgain.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudRFgain.Name = "nudRFgain"
        Me.nudRFgain.Size = New System.Drawing.Size(52, 19)
        Me.nudRFgain.TabIndex = 22
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(388, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 12)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "RF"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(388, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 12)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "AF"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudAFgain
        '
        Me.nudAFgain.Location = New System.Drawing.Point(414, 13)
        Me.nudAFgain.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudAFgain.Name = "nudAFgain"
        Me.nudAFgain.Size = New System.Drawing.Size(52, 19)
        Me.nudAFgain.TabIndex = 19
        '
        'btnVOX
        '
        Me.btnVOX.Location = New System.Drawing.Point(111, 131)
        Me.btnVOX.Name = "btnVOX"
        Me.btnVOX.Size = New System.Drawing.Size(65, 23)
        Me.btnVOX.TabIndex = 18
        Me.btnVOX.Text = "VOX"
        Me.btnVOX.UseVisualStyleBackColor = True
        '
        'nudVFOA
        '
        Me.nudVFOA.BackColor = System.Drawing.Color.White
        Me.nudVFOA.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudVFOA.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudVFOA.Location = New System.Drawing.Point(22, 11)
        Me.nudVFOA.Maximum = New Decimal(New Integer() {499999000, 0, 0, 0})
        Me.nudVFOA.Name = "nudVFOA"
        Me.nudVFOA.Size = New System.Drawing.Size(240, 43)
        Me.nudVFOA.TabIndex = 16
        Me.nudVFOA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudVFOA.ThousandsSeparator = True
        Me.nudVFOA.Value = New Decimal(New Integer() {432109876, 0, 0, 0})
        '
        'btnSPLIT
        '
        Me.btnSPLIT.Location = New System.Drawing.Point(198, 131)
        Me.btnSPLIT.Name = "btnSPLIT"
        Me.btnSPLIT.Size = New System.Drawing.Size(65, 23)
        Me.btnSPLIT.TabIndex = 15
        Me.btnSPLIT.Text = "SPLIT"
        Me.btnSPLIT.UseVisualStyleBackColor = True
        '
        'btnM2A
        '
        Me.btnM2A.Location = New System.Drawing.Point(286, 160)
        Me.btnM2A.Name = "btnM2A"
        Me.btnM2A.Size = New System.Drawing.Size(65, 23)
        Me.btnM2A.TabIndex = 13
        Me.btnM2A.Text = "M-->A"
        Me.btnM2A.UseVisualStyleBackColor = True
        '
        'cbMemory
        '
        Me.cbMemory.FormattingEnabled = True
        Me.cbMemory.Location = New System.Drawing.Point(110, 163)
        Me.cbMemory.Name = "cbMemory"
        Me.cbMemory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbMemory.Size = New System.Drawing.Size(152, 20)
        Me.cbMemory.Sorted = True
        Me.cbMemory.TabIndex = 12
        Me.cbMemory.Text = "Recall Memory"
        '
        'btnA2M
        '
        Me.btnA2M.Location = New System.Drawing.Point(22, 160)
        Me.btnA2M.Name = "btnA2M"
        Me.btnA2M.Size = New System.Drawing.Size(65, 23)
        Me.btnA2M.TabIndex = 11
        Me.btnA2M.Text = "A-->M"
        Me.btnA2M.UseVisualStyleBackColor = True
        '
        'nudVFOB
        '
        Me.nudVFOB.BackColor = System.Drawing.Color.White
        Me.nudVFOB.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudVFOB.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudVFOB.Location = New System.Drawing.Point(110, 60)
        Me.nudVFOB.Maximum = New Decimal(New Integer() {499999000, 0, 0, 0})
        Me.nudVFOB.Name = "nudVFOB"
        Me.nudVFOB.Size = New System.Drawing.Size(152, 31)
        Me.nudVFOB.TabIndex = 2
        Me.nudVFOB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudVFOB.ThousandsSeparator = True
        Me.nudVFOB.Value = New Decimal(New Integer() {144567890, 0, 0, 0})
        '
        'btnVFOB
        '
        Me.btnVFOB.Location = New System.Drawing.Point(286, 42)
        Me.btnVFOB.Name = "btnVFOB"
        Me.btnVFOB.Size = New System.Drawing.Size(65, 23)
        Me.btnVFOB.TabIndex = 6
        Me.btnVFOB.Text = "A/B"
        Me.btnVFOB.UseVisualStyleBackColor = True
        '
        'btnVFOA
        '
        Me.btnVFOA.Location = New System.Drawing.Point(286, 13)
        Me.btnVFOA.Name = "btnVFOA"
        Me.btnVFOA.Size = New System.Drawing.Size(65, 23)
        Me.btnVFOA.TabIndex = 5
        Me.btnVFOA.Text = "A=B"
        Me.btnVFOA.UseVisualStyleBackColor = True
        '
        'btnXMIT
        '
        Me.btnXMIT.Location = New System.Drawing.Point(286, 131)
        Me.btnXMIT.Name = "btnXMIT"
        Me.btnXMIT.Size = New System.Drawing.Size(65, 23)
        Me.btnXMIT.TabIndex = 10
        Me.btnXMIT.Text = "XMIT"
        Me.btnXMIT.UseVisualStyleBackColor = True
        '
        'cbStep
        '
        Me.cbStep.FormattingEnabled = True
        Me.cbStep.Items.AddRange(New Object() {"10MHz", "1MHz", "100kHz", "10kHz", "1kHz", "100Hz", "10Hz", "1Hz"})
        Me.cbStep.Location = New System.Drawing.Point(285, 71)
        Me.cbStep.Name = "cbStep"
        Me.cbStep.Size = New System.Drawing.Size(65, 20)
        Me.cbStep.TabIndex = 3
        Me.cbStep.Text = "1kHz"
        '
        'cbMode
        '
        Me.cbMode.FormattingEnabled = True
        Me.cbMode.Location = New System.Drawing.Point(286, 101)
        Me.cbMode.Name = "cbMode"
        Me.cbMode.Size = New System.Drawing.Size(65, 20)
        Me.cbMode.TabIndex = 4
        Me.cbMode.Text = "CW"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileFToolStripMenuItem, Me.BookKToolStripMenuItem, Me.ConfigCToolStripMenuItem, Me.BANDBToolStripMenuItem, Me.SyncSToolStripMenuItem, Me.HelpHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(694, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileFToolStripMenuItem
        '
        Me.FileFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadLToolStripMenuItem, Me.SaveSToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitXToolStripMenuItem1})
        Me.FileFToolStripMenuItem.Name = "FileFToolStripMenuItem"
        Me.FileFToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.FileFToolStripMenuItem.Text = "File(&F)"
        '
        'LoadLToolStripMenuItem
        '
        Me.LoadLToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FreqBookFToolStripMenuItem, Me.BANDDataBToolStripMenuItem})
        Me.LoadLToolStripMenuItem.Name = "LoadLToolStripMenuItem"
        Me.LoadLToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.LoadLToolStripMenuItem.Text = "Load(&L)"
        '
        'FreqBookFToolStripMenuItem
        '
        Me.FreqBookFToolStripMenuItem.Name = "FreqBookFToolStripMenuItem"
        Me.FreqBookFToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.FreqBookFToolStripMenuItem.Text = "FreqBook(&F)"
        '
        'BANDDataBToolStripMenuItem
        '
        Me.BANDDataBToolStripMenuItem.Name = "BANDDataBToolStripMenuItem"
        Me.BANDDataBToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.BANDDataBToolStripMenuItem.Text = "BandData(&B)"
        '
        'SaveSToolStripMenuItem
        '
        Me.SaveSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IniFileIToolStripMenuItem, Me.FreqBookBToolStripMenuItem})
        Me.SaveSToolStripMenuItem.Name = "SaveSToolStripMenuItem"
        Me.SaveSToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.SaveSToolStripMenuItem.Text = "Save(&S)"
        '
        'IniFileIToolStripMenuItem
        '
        Me.IniFileIToolStripMenuItem.Name = "IniFileIToolStripMenuItem"
        Me.IniFileIToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.IniFileIToolStripMenuItem.Text = "IniFile(&I)"
        '
        'FreqBookBToolStripMenuItem
        '
        Me.FreqBookBToolStripMenuItem.Name = "FreqBookBToolStripMenuItem"
        Me.FreqBookBToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.FreqBookBToolStripMenuItem.Text = "FreqBook(&B)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(111, 6)
        '
        'ExitXToolStripMenuItem1
        '
        Me.ExitXToolStripMenuItem1.Name = "ExitXToolStripMenuItem1"
        Me.ExitXToolStripMenuItem1.Size = New System.Drawing.Size(114, 22)
        Me.ExitXToolStripMenuItem1.Text = "Exit(&X)"
        '
        'BookKToolStripMenuItem
        '
        Me.BookKToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AppendAToolStripMenuItem, Me.EditEToolStripMenuItem1, Me.cbBookSelect})
        Me.BookKToolStripMenuItem.Name = "BookKToolStripMenuItem"
        Me.BookKToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.BookKToolStripMenuItem.Text = "Book(&K)"
        '
        'AppendAToolStripMenuItem
        '
        Me.AppendAToolStripMenuItem.Name = "AppendAToolStripMenuItem"
        Me.AppendAToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.AppendAToolStripMenuItem.Text = "Append(&A)"
        '
        'EditEToolStripMenuItem1
        '
        Me.EditEToolStripMenuItem1.Name = "EditEToolStripMenuItem1"
        Me.EditEToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.EditEToolStripMenuItem1.Text = "Edit(&E)"
        '
        'cbBookSelect
        '
        Me.cbBookSelect.Name = "cbBookSelect"
        Me.cbBookSelect.Size = New System.Drawing.Size(121, 23)
        Me.cbBookSelect.Text = "select"
        '
        'ConfigCToolStripMenuItem
        '
        Me.ConfigCToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResizeMenu})
        Me.ConfigCToolStripMenuItem.Name = "ConfigCToolStripMenuItem"
        Me.ConfigCToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.ConfigCToolStripMenuItem.Text = "Config(C)"
        '
        'ResizeMenu
        '
        Me.ResizeMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cbResize})
        Me.ResizeMenu.Name = "ResizeMenu"
        Me.ResizeMenu.Size = New System.Drawing.Size(121, 22)
        Me.ResizeMenu.Text = "Resize(&R)"
        '
        'cbResize
        '
        Me.cbResize.Items.AddRange(New Object() {"Compact", "Medium", "Large"})
        Me.cbResize.Name = "cbResize"
        Me.cbResize.Size = New System.Drawing.Size(80, 23)
        Me.cbResize.Text = "select"
        '
        'BANDBToolStripMenuItem
        '
        Me.BANDBToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cbBandSelect})
        Me.BANDBToolStripMenuItem.Name = "BANDBToolStripMenuItem"
        Me.BANDBToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.BANDBToolStripMenuItem.Text = "Band(&B)"
        '
        'cbBandSelect
        '
        Me.cbBandSelect.Items.AddRange(New Object() {"1.8MHz", "3.5MHz", "---", "7MHz", "10MHz", "14MHz", "18MHz", "21MHz", "24MHz", "28MHz", "50MHz", "GEN", "MW", "---", "AIR", "144MHz", "430MHz"})
        Me.cbBandSelect.Name = "cbBandSelect"
        Me.cbBandSelect.Size = New System.Drawing.Size(80, 23)
        Me.cbBandSelect.Text = "select"
        '
        'SyncSToolStripMenuItem
        '
        Me.SyncSToolStripMenuItem.Name = "SyncSToolStripMenuItem"
        Me.SyncSToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.SyncSToolStripMenuItem.Text = "Sync(&S)"
        '
        'HelpHToolStripMenuItem
        '
        Me.HelpHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutVToolStripMenuItem, Me.ReadMetxtRToolStripMenuItem, Me.HistorytxtHToolStripMenuItem, Me.ManualpdfMToolStripMenuItem})
        Me.HelpHToolStripMenuItem.Name = "HelpHToolStripMenuItem"
        Me.HelpHToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.HelpHToolStripMenuItem.Text = "Help(&H)"
        '
        'AboutVToolStripMenuItem
        '
        Me.AboutVToolStripMenuItem.Name = "AboutVToolStripMenuItem"
        Me.AboutVToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.AboutVToolStripMenuItem.Text = "About(&V)"
        '
        'ReadMetxtRToolStripMenuItem
        '
        Me.ReadMetxtRToolStripMenuItem.Name = "ReadMetxtRToolStripMenuItem"
        Me.ReadMetxtRToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ReadMetxtRToolStripMenuItem.Text = "ReadMe.txt(&R)"
        '
        'HistorytxtHToolStripMenuItem
        '
        Me.HistorytxtHToolStripMenuItem.Name = "HistorytxtHToolStripMenuItem"
        Me.HistorytxtHToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.HistorytxtHToolStripMenuItem.Text = "History.txt(&H)"
        '
        'ManualpdfMToolStripMenuItem
        '
        Me.ManualpdfMToolStripMenuItem.Name = "ManualpdfMToolStripMenuItem"
        Me.ManualpdfMToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ManualpdfMToolStripMenuItem.Text = "Manual.pdf(&M)"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 463)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(694, 22)
        Me.StatusStrip1.TabIndex = 2
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.btnSend)
        Me.Panel2.Controls.Add(Me.TextBoxSend)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 218)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(694, 245)
        Me.Panel2.TabIndex = 3
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GroupBox5)
        Me.Panel4.Controls.Add(Me.GroupBox4)
        Me.Panel4.Controls.Add(Me.TabControl1)
        Me.Panel4.Controls.Add(Me.GroupBox3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 72)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(694, 173)
        Me.Panel4.TabIndex = 23
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnEnter)
        Me.GroupBox5.Controls.Add(Me.rbHz)
        Me.GroupBox5.Controls.Add(Me.rbKHz)
        Me.GroupBox5.Controls.Add(Me.rbMHz)
        Me.GroupBox5.Controls.Add(Me.txbFreq)
        Me.GroupBox5.Location = New System.Drawing.Point(377, 123)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(304, 42)
        Me.GroupBox5.TabIndex = 25
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Frequency Input (VFO A)"
        '
        'btnEnter
        '
        Me.btnEnter.Location = New System.Drawing.Point(87, 17)
        Me.btnEnter.Name = "btnEnter"
        Me.btnEnter.Size = New System.Drawing.Size(40, 20)
        Me.btnEnter.TabIndex = 60
        Me.btnEnter.Text = "Enter"
        Me.btnEnter.UseVisualStyleBackColor = True
        '
        'rbHz
        '
        Me.rbHz.AutoSize = True
        Me.rbHz.Location = New System.Drawing.Point(252, 18)
        Me.rbHz.Name = "rbHz"
        Me.rbHz.Size = New System.Drawing.Size(36, 16)
        Me.rbHz.TabIndex = 7
        Me.rbHz.Text = "Hz"
        Me.rbHz.UseVisualStyleBackColor = True
        '
        'rbKHz
        '
        Me.rbKHz.AutoSize = True
        Me.rbKHz.Checked = True
        Me.rbKHz.Location = New System.Drawing.Point(207, 18)
        Me.rbKHz.Name = "rbKHz"
        Me.rbKHz.Size = New System.Drawing.Size(42, 16)
        Me.rbKHz.TabIndex = 6
        Me.rbKHz.TabStop = True
        Me.rbKHz.Text = "kHz"
        Me.rbKHz.UseVisualStyleBackColor = True
        '
        'rbMHz
        '
        Me.rbMHz.AutoSize = True
        Me.rbMHz.Location = New System.Drawing.Point(159, 18)
        Me.rbMHz.Name = "rbMHz"
        Me.rbMHz.Size = New System.Drawing.Size(45, 16)
        Me.rbMHz.TabIndex = 5
        Me.rbMHz.Text = "MHz"
        Me.rbMHz.UseVisualStyleBackColor = True
        '
        'txbFreq
        '
        Me.txbFreq.Location = New System.Drawing.Point(10, 18)
        Me.txbFreq.Name = "txbFreq"
        Me.txbFreq.Size = New System.Drawing.Size(64, 19)
        Me.txbFreq.TabIndex = 97
        Me.txbFreq.Text = "14195"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnMSG5)
        Me.GroupBox4.Controls.Add(Me.btnMSG4)
        Me.GroupBox4.Controls.Add(Me.btnMSG3)
        Me.GroupBox4.Controls.Add(Me.btnMSG2)
        Me.GroupBox4.Controls.Add(Me.btnMSG1)
        Me.GroupBox4.Location = New System.Drawing.Point(300, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(68, 159)
        Me.GroupBox4.TabIndex = 24
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Message"
        '
        'btnMSG5
        '
        Me.btnMSG5.Location = New System.Drawing.Point(15, 127)
        Me.btnMSG5.Name = "btnMSG5"
        Me.btnMSG5.Size = New System.Drawing.Size(40, 20)
        Me.btnMSG5.TabIndex = 59
        Me.btnMSG5.Text = "5"
        Me.btnMSG5.UseVisualStyleBackColor = True
        '
        'btnMSG4
        '
        Me.btnMSG4.Location = New System.Drawing.Point(15, 101)
        Me.btnMSG4.Name = "btnMSG4"
        Me.btnMSG4.Size = New System.Drawing.Size(40, 20)
        Me.btnMSG4.TabIndex = 58
        Me.btnMSG4.Text = "4"
        Me.btnMSG4.UseVisualStyleBackColor = True
        '
        'btnMSG3
        '
        Me.btnMSG3.Location = New System.Drawing.Point(15, 74)
        Me.btnMSG3.Name = "btnMSG3"
        Me.btnMSG3.Size = New System.Drawing.Size(40, 20)
        Me.btnMSG3.TabIndex = 57
        Me.btnMSG3.Text = "3"
        Me.btnMSG3.UseVisualStyleBackColor = True
        '
        'btnMSG2
        '
        Me.btnMSG2.Location = New System.Drawing.Point(15, 47)
        Me.btnMSG2.Name = "btnMSG2"
        Me.btnMSG2.Size = New System.Drawing.Size(40, 20)
        Me.btnMSG2.TabIndex = 56
        Me.btnMSG2.Text = "2"
        Me.btnMSG2.UseVisualStyleBackColor = True
        '
        'btnMSG1
        '
        Me.btnMSG1.Location = New System.Drawing.Point(15, 20)
        Me.btnMSG1.Name = "btnMSG1"
        Me.btnMSG1.Size = New System.Drawing.Size(40, 20)
        Me.btnMSG1.TabIndex = 55
        Me.btnMSG1.Text = "1"
        Me.btnMSG1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(293, 173)
        Me.TabControl1.TabIndex = 23
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.lblMSG)
        Me.TabPage1.Controls.Add(Me.btnCommandSend)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.txbCommand)
        Me.TabPage1.Controls.Add(Me.txbRx)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(285, 147)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Monitor"
        '
        'lblMSG
        '
        Me.lblMSG.AutoSize = True
        Me.lblMSG.Location = New System.Drawing.Point(169, 103)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.Size = New System.Drawing.Size(102, 12)
        Me.lblMSG.TabIndex = 57
        Me.lblMSG.Text = "message for debug"
        '
        'btnCommandSend
        '
        Me.btnCommandSend.Location = New System.Drawing.Point(239, 7)
        Me.btnCommandSend.Name = "btnCommandSend"
        Me.btnCommandSend.Size = New System.Drawing.Size(40, 20)
        Me.btnCommandSend.TabIndex = 56
        Me.btnCommandSend.Text = "Send"
        Me.btnCommandSend.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(169, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 12)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Command"
        '
        'txbCommand
        '
        Me.txbCommand.Location = New System.Drawing.Point(172, 29)
        Me.txbCommand.Multiline = True
        Me.txbCommand.Name = "txbCommand"
        Me.txbCommand.Size = New System.Drawing.Size(108, 45)
        Me.txbCommand.TabIndex = 55
        '
        'txbRx
        '
        Me.txbRx.Dock = System.Windows.Forms.DockStyle.Left
        Me.txbRx.Location = New System.Drawing.Point(3, 3)
        Me.txbRx.Multiline = True
        Me.txbRx.Name = "txbRx"
        Me.txbRx.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txbRx.Size = New System.Drawing.Size(163, 141)
        Me.txbRx.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.btnSTOP)
        Me.TabPage2.Controls.Add(Me.cbAutoNotch)
        Me.TabPage2.Controls.Add(Me.btnZin)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.nudKS)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(285, 147)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Others"
        '
        'btnSTOP
        '
        Me.btnSTOP.Location = New System.Drawing.Point(194, 106)
        Me.btnSTOP.Name = "btnSTOP"
        Me.btnSTOP.Size = New System.Drawing.Size(65, 23)
        Me.btnSTOP.TabIndex = 62
        Me.btnSTOP.Text = "STOP"
        Me.btnSTOP.UseVisualStyleBackColor = True
        '
        'cbAutoNotch
        '
        Me.cbAutoNotch.AutoSize = True
        Me.cbAutoNotch.Location = New System.Drawing.Point(46, 58)
        Me.cbAutoNotch.Name = "cbAutoNotch"
        Me.cbAutoNotch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbAutoNotch.Size = New System.Drawing.Size(82, 16)
        Me.cbAutoNotch.TabIndex = 61
        Me.cbAutoNotch.Text = "Auto Notch"
        Me.cbAutoNotch.UseVisualStyleBackColor = True
        '
        'btnZin
        '
        Me.btnZin.Location = New System.Drawing.Point(194, 27)
        Me.btnZin.Name = "btnZin"
        Me.btnZin.Size = New System.Drawing.Size(65, 23)
        Me.btnZin.TabIndex = 60
        Me.btnZin.Text = "Z-in"
        Me.btnZin.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(16, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 12)
        Me.Label15.TabIndex = 45
        Me.Label15.Text = "Key Speed"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudKS
        '
        Me.nudKS.Location = New System.Drawing.Point(76, 25)
        Me.nudKS.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudKS.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudKS.Name = "nudKS"
        Me.nudKS.Size = New System.Drawing.Size(52, 19)
        Me.nudKS.TabIndex = 43
        Me.nudKS.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.MISCmeter)
        Me.GroupBox3.Controls.Add(Me.Smeter)
        Me.GroupBox3.Controls.Add(Me.cbRefresh)
        Me.GroupBox3.Controls.Add(Me.cbMISC)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.cbS)
        Me.GroupBox3.Controls.Add(Me.rbALC)
        Me.GroupBox3.Controls.Add(Me.rbPO)
        Me.GroupBox3.Controls.Add(Me.MeterBar)
        Me.GroupBox3.Controls.Add(Me.rbVDD)
        Me.GroupBox3.Controls.Add(Me.rbID)
        Me.GroupBox3.Controls.Add(Me.rbSWR)
        Me.GroupBox3.Controls.Add(Me.rbCOMP)
        Me.GroupBox3.Location = New System.Drawing.Point(377, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(302, 111)
        Me.GroupBox3.TabIndex = 20
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Meter"
        '
        'MISCmeter
        '
        Me.MISCmeter.ImageLocation = ""
        Me.MISCmeter.InitialImage = Nothing
        Me.MISCmeter.Location = New System.Drawing.Point(10, 61)
        Me.MISCmeter.Name = "MISCmeter"
        Me.MISCmeter.Size = New System.Drawing.Size(222, 18)
        Me.MISCmeter.TabIndex = 58
        Me.MISCmeter.TabStop = False
        '
        'Smeter
        '
        Me.Smeter.Image = CType(resources.GetObject("Smeter.Image"), System.Drawing.Image)
        Me.Smeter.ImageLocation = ""
        Me.Smeter.InitialImage = Nothing
        Me.Smeter.Location = New System.Drawing.Point(10, 33)
        Me.Smeter.Name = "Smeter"
        Me.Smeter.Size = New System.Drawing.Size(222, 18)
        Me.Smeter.TabIndex = 57
        Me.Smeter.TabStop = False
        '
        'cbRefresh
        '
        Me.cbRefresh.FormattingEnabled = True
        Me.cbRefresh.Items.AddRange(New Object() {"1000", "500", "300", "200", "100"})
        Me.cbRefresh.Location = New System.Drawing.Point(157, 85)
        Me.cbRefresh.Name = "cbRefresh"
        Me.cbRefresh.Size = New System.Drawing.Size(50, 20)
        Me.cbRefresh.TabIndex = 22
        Me.cbRefresh.Text = "1000"
        '
        'cbMISC
        '
        Me.cbMISC.AutoSize = True
        Me.cbMISC.Location = New System.Drawing.Point(252, 61)
        Me.cbMISC.Name = "cbMISC"
        Me.cbMISC.Size = New System.Drawing.Size(51, 16)
        Me.cbMISC.TabIndex = 56
        Me.cbMISC.Text = "MISC"
        Me.cbMISC.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(64, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(87, 12)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Refresh Interval"
        '
        'cbS
        '
        Me.cbS.AutoSize = True
        Me.cbS.Location = New System.Drawing.Point(252, 37)
        Me.cbS.Name = "cbS"
        Me.cbS.Size = New System.Drawing.Size(31, 16)
        Me.cbS.TabIndex = 55
        Me.cbS.Text = "S"
        Me.cbS.UseVisualStyleBackColor = True
        '
        'rbALC
        '
        Me.rbALC.AutoSize = True
        Me.rbALC.Location = New System.Drawing.Point(65, 14)
        Me.rbALC.Name = "rbALC"
        Me.rbALC.Size = New System.Drawing.Size(45, 16)
        Me.rbALC.TabIndex = 54
        Me.rbALC.Text = "ALC"
        Me.rbALC.UseVisualStyleBackColor = True
        '
        'rbPO
        '
        Me.rbPO.AutoSize = True
        Me.rbPO.Location = New System.Drawing.Point(114, 14)
        Me.rbPO.Name = "rbPO"
        Me.rbPO.Size = New System.Drawing.Size(38, 16)
        Me.rbPO.TabIndex = 53
        Me.rbPO.Text = "PO"
        Me.rbPO.UseVisualStyleBackColor = True
        '
        'MeterBar
        '
        Me.MeterBar.ForeColor = System.Drawing.Color.Tan
        Me.MeterBar.Location = New System.Drawing.Point(34, 51)
        Me.MeterBar.Maximum = 255
        Me.MeterBar.Name = "MeterBar"
        Me.MeterBar.Size = New System.Drawing.Size(176, 10)
        Me.MeterBar.TabIndex = 4
        '
        'rbVDD
        '
        Me.rbVDD.AutoSize = True
        Me.rbVDD.Location = New System.Drawing.Point(252, 14)
        Me.rbVDD.Name = "rbVDD"
        Me.rbVDD.Size = New System.Drawing.Size(47, 16)
        Me.rbVDD.TabIndex = 3
        Me.rbVDD.Text = "VDD"
        Me.rbVDD.UseVisualStyleBackColor = True
        '
        'rbID
        '
        Me.rbID.AutoSize = True
        Me.rbID.Location = New System.Drawing.Point(211, 14)
        Me.rbID.Name = "rbID"
        Me.rbID.Size = New System.Drawing.Size(34, 16)
        Me.rbID.TabIndex = 2
        Me.rbID.Text = "ID"
        Me.rbID.UseVisualStyleBackColor = True
        '
        'rbSWR
        '
        Me.rbSWR.AutoSize = True
        Me.rbSWR.Location = New System.Drawing.Point(158, 14)
        Me.rbSWR.Name = "rbSWR"
        Me.rbSWR.Size = New System.Drawing.Size(47, 16)
        Me.rbSWR.TabIndex = 1
        Me.rbSWR.Text = "SWR"
        Me.rbSWR.UseVisualStyleBackColor = True
        '
        'rbCOMP
        '
        Me.rbCOMP.AutoSize = True
        Me.rbCOMP.Location = New System.Drawing.Point(10, 14)
        Me.rbCOMP.Name = "rbCOMP"
        Me.rbCOMP.Size = New System.Drawing.Size(55, 16)
        Me.rbCOMP.TabIndex = 0
        Me.rbCOMP.Text = "COMP"
        Me.rbCOMP.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.cbBR)
        Me.Panel3.Controls.Add(Me.btn430)
        Me.Panel3.Controls.Add(Me.btn18)
        Me.Panel3.Controls.Add(Me.btn144)
        Me.Panel3.Controls.Add(Me.btnPOWER)
        Me.Panel3.Controls.Add(Me.btn50)
        Me.Panel3.Controls.Add(Me.btn14)
        Me.Panel3.Controls.Add(Me.btn28)
        Me.Panel3.Controls.Add(Me.btn10)
        Me.Panel3.Controls.Add(Me.txbCOM)
        Me.Panel3.Controls.Add(Me.btn24)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.btn7R0)
        Me.Panel3.Controls.Add(Me.btn21)
        Me.Panel3.Controls.Add(Me.rbCOM)
        Me.Panel3.Controls.Add(Me.rbIP)
        Me.Panel3.Controls.Add(Me.btn3R5)
        Me.Panel3.Controls.Add(Me.btnConn)
        Me.Panel3.Controls.Add(Me.txbPort)
        Me.Panel3.Controls.Add(Me.txbIP)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.btn1R8)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(694, 72)
        Me.Panel3.TabIndex = 22
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(252, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 12)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "BPS"
        '
        'cbBR
        '
        Me.cbBR.FormattingEnabled = True
        Me.cbBR.Items.AddRange(New Object() {"4800", "9600", "19200", "38400"})
        Me.cbBR.Location = New System.Drawing.Point(285, 43)
        Me.cbBR.Name = "cbBR"
        Me.cbBR.Size = New System.Drawing.Size(65, 20)
        Me.cbBR.TabIndex = 66
        Me.cbBR.Text = "38400"
        '
        'btn430
        '
        Me.btn430.Location = New System.Drawing.Point(636, 42)
        Me.btn430.Name = "btn430"
        Me.btn430.Size = New System.Drawing.Size(40, 20)
        Me.btn430.TabIndex = 98
        Me.btn430.Text = "430"
        Me.btn430.UseVisualStyleBackColor = True
        '
        'btn18
        '
        Me.btn18.Location = New System.Drawing.Point(637, 12)
        Me.btn18.Name = "btn18"
        Me.btn18.Size = New System.Drawing.Size(40, 20)
        Me.btn18.TabIndex = 59
        Me.btn18.Text = "18"
        Me.btn18.UseVisualStyleBackColor = True
        '
        'btn144
        '
        Me.btn144.Location = New System.Drawing.Point(586, 41)
        Me.btn144.Name = "btn144"
        Me.btn144.Size = New System.Drawing.Size(40, 20)
        Me.btn144.TabIndex = 64
        Me.btn144.Text = "144"
        Me.btn144.UseVisualStyleBackColor = True
        '
        'btnPOWER
        '
        Me.btnPOWER.Enabled = False
        Me.btnPOWER.Location = New System.Drawing.Point(22, 41)
        Me.btnPOWER.Name = "btnPOWER"
        Me.btnPOWER.Size = New System.Drawing.Size(65, 23)
        Me.btnPOWER.TabIndex = 20
        Me.btnPOWER.Text = "POWER"
        Me.btnPOWER.UseVisualStyleBackColor = True
        '
        'btn50
        '
        Me.btn50.Location = New System.Drawing.Point(534, 41)
        Me.btn50.Name = "btn50"
        Me.btn50.Size = New System.Drawing.Size(40, 20)
        Me.btn50.TabIndex = 63
        Me.btn50.Text = "50"
        Me.btn50.UseVisualStyleBackColor = True
        '
        'btn14
        '
        Me.btn14.Location = New System.Drawing.Point(586, 12)
        Me.btn14.Name = "btn14"
        Me.btn14.Size = New System.Drawing.Size(40, 20)
        Me.btn14.TabIndex = 55
        Me.btn14.Text = "14"
        Me.btn14.UseVisualStyleBackColor = True
        '
        'btn28
        '
        Me.btn28.Location = New System.Drawing.Point(482, 42)
        Me.btn28.Name = "btn28"
        Me.btn28.Size = New System.Drawing.Size(40, 20)
        Me.btn28.TabIndex = 62
        Me.btn28.Text = "28"
        Me.btn28.UseVisualStyleBackColor = True
        '
        'btn10
        '
        Me.btn10.Location = New System.Drawing.Point(534, 12)
        Me.btn10.Name = "btn10"
        Me.btn10.Size = New System.Drawing.Size(40, 20)
        Me.btn10.TabIndex = 58
        Me.btn10.Text = "10"
        Me.btn10.UseVisualStyleBackColor = True
        '
        'txbCOM
        '
        Me.txbCOM.Location = New System.Drawing.Point(156, 43)
        Me.txbCOM.Name = "txbCOM"
        Me.txbCOM.Size = New System.Drawing.Size(53, 19)
        Me.txbCOM.TabIndex = 18
        Me.txbCOM.Text = "COM4"
        '
        'btn24
        '
        Me.btn24.Location = New System.Drawing.Point(430, 42)
        Me.btn24.Name = "btn24"
        Me.btn24.Size = New System.Drawing.Size(40, 20)
        Me.btn24.TabIndex = 61
        Me.btn24.Text = "24"
        Me.btn24.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(123, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 12)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "COM"
        '
        'btn7R0
        '
        Me.btn7R0.Location = New System.Drawing.Point(482, 12)
        Me.btn7R0.Name = "btn7R0"
        Me.btn7R0.Size = New System.Drawing.Size(40, 20)
        Me.btn7R0.TabIndex = 57
        Me.btn7R0.Text = "7.0"
        Me.btn7R0.UseVisualStyleBackColor = True
        '
        'btn21
        '
        Me.btn21.Location = New System.Drawing.Point(377, 41)
        Me.btn21.Name = "btn21"
        Me.btn21.Size = New System.Drawing.Size(40, 20)
        Me.btn21.TabIndex = 60
        Me.btn21.Text = "21"
        Me.btn21.UseVisualStyleBackColor = True
        '
        'rbCOM
        '
        Me.rbCOM.AutoSize = True
        Me.rbCOM.Checked = True
        Me.rbCOM.Location = New System.Drawing.Point(108, 46)
        Me.rbCOM.Name = "rbCOM"
        Me.rbCOM.Size = New System.Drawing.Size(14, 13)
        Me.rbCOM.TabIndex = 16
        Me.rbCOM.TabStop = True
        Me.rbCOM.UseVisualStyleBackColor = True
        '
        'rbIP
        '
        Me.rbIP.AutoSize = True
        Me.rbIP.Location = New System.Drawing.Point(108, 18)
        Me.rbIP.Name = "rbIP"
        Me.rbIP.Size = New System.Drawing.Size(14, 13)
        Me.rbIP.TabIndex = 15
        Me.rbIP.UseVisualStyleBackColor = True
        '
        'btn3R5
        '
        Me.btn3R5.Location = New System.Drawing.Point(430, 12)
        Me.btn3R5.Name = "btn3R5"
        Me.btn3R5.Size = New System.Drawing.Size(40, 20)
        Me.btn3R5.TabIndex = 56
        Me.btn3R5.Text = "3.5"
        Me.btn3R5.UseVisualStyleBackColor = True
        '
        'btnConn
        '
        Me.btnConn.Location = New System.Drawing.Point(22, 11)
        Me.btnConn.Name = "btnConn"
        Me.btnConn.Size = New System.Drawing.Size(65, 23)
        Me.btnConn.TabIndex = 14
        Me.btnConn.Text = "CONN"
        Me.btnConn.UseVisualStyleBackColor = True
        '
        'txbPort
        '
        Me.txbPort.Location = New System.Drawing.Point(286, 15)
        Me.txbPort.Name = "txbPort"
        Me.txbPort.Size = New System.Drawing.Size(64, 19)
        Me.txbPort.TabIndex = 3
        Me.txbPort.Text = "54321"
        '
        'txbIP
        '
        Me.txbIP.Location = New System.Drawing.Point(156, 15)
        Me.txbIP.Name = "txbIP"
        Me.txbIP.Size = New System.Drawing.Size(80, 19)
        Me.txbIP.TabIndex = 2
        Me.txbIP.Text = "192.168.0.17"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(257, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Port"
        '
        'btn1R8
        '
        Me.btn1R8.Location = New System.Drawing.Point(377, 12)
        Me.btn1R8.Name = "btn1R8"
        Me.btn1R8.Size = New System.Drawing.Size(40, 20)
        Me.btn1R8.TabIndex = 54
        Me.btn1R8.Text = "1.8"
        Me.btn1R8.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(124, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "IP"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 182)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "CI-V cmd"
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(277, 175)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(65, 19)
        Me.btnSend.TabIndex = 21
        Me.btnSend.Text = "Send"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'TextBoxSend
        '
        Me.TextBoxSend.Location = New System.Drawing.Point(66, 175)
        Me.TextBoxSend.Name = "TextBoxSend"
        Me.TextBoxSend.Size = New System.Drawing.Size(205, 19)
        Me.TextBoxSend.TabIndex = 20
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'CATport
        '
        Me.CATport.BaudRate = 38400
        Me.CATport.Handshake = System.IO.Ports.Handshake.RequestToSend
        Me.CATport.PortName = "COM4"
        ' Mono's SerialPort does not implement this setter; Timer1_Tick polls the port there.
        If Type.GetType("Mono.Runtime") Is Nothing Then Me.CATport.ReceivedBytesThreshold = 20
        Me.CATport.RtsEnable = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "CSV File(*.csv;*.txt)|*.csv;*.txt"
        Me.SaveFileDialog1.Title = "Save Frequency Book"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(199, 90)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 12)
        Me.Label16.TabIndex = 63
        Me.Label16.Text = "Play Back"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(694, 485)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(200, 200)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Remote Front Panel 991"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.nudCON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudClar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAPF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nudProc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNotch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudShift, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSQlevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMICgain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudNR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPower, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRFgain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAFgain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVFOA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVFOB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.nudKS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.MISCmeter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Smeter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
