Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Temperature As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.sendPanel = New System.Windows.Forms.Panel()
        Me.sndTextbox = New System.Windows.Forms.TextBox()
        Me.outgoingLbl = New System.Windows.Forms.Label()
        Me.incomingLbl = New System.Windows.Forms.Label()
        Me.commsetGrp = New System.Windows.Forms.GroupBox()
        Me.baudselcolonLbl = New System.Windows.Forms.Label()
        Me.portselcolonLbl = New System.Windows.Forms.Label()
        Me.baudselLbl = New System.Windows.Forms.Label()
        Me.portselLbl = New System.Windows.Forms.Label()
        Me.portComboBx = New System.Windows.Forms.ComboBox()
        Me.portLbl = New System.Windows.Forms.Label()
        Me.baudLbl = New System.Windows.Forms.Label()
        Me.commportRdobtn = New System.Windows.Forms.RadioButton()
        Me.txPnl = New System.Windows.Forms.Panel()
        Me.txRdobtn = New System.Windows.Forms.RadioButton()
        Me.rxPnl = New System.Windows.Forms.Panel()
        Me.rxRdobtn = New System.Windows.Forms.RadioButton()
        Me.comstartBtn = New System.Windows.Forms.Button()
        Me.baudComboBx = New System.Windows.Forms.ComboBox()
        Me.commLbl = New System.Windows.Forms.Label()
        Me.exitPicBx = New System.Windows.Forms.PictureBox()
        Me.minPicBx = New System.Windows.Forms.PictureBox()
        Me.timeLbl = New System.Windows.Forms.Label()
        Me.updateClockTmr = New System.Windows.Forms.Timer(Me.components)
        Me.timePicBx = New System.Windows.Forms.PictureBox()
        Me.sndbuttonPicBx = New System.Windows.Forms.PictureBox()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dporttitleLbl = New System.Windows.Forms.Label()
        Me.rxPanel = New System.Windows.Forms.Panel()
        Me.rxTextbox = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cleartxPicbx = New System.Windows.Forms.PictureBox()
        Me.clearrxPicbx = New System.Windows.Forms.PictureBox()
        Me.stopTmr = New System.Windows.Forms.Timer(Me.components)
        Me.autosendPicbx = New System.Windows.Forms.PictureBox()
        Me.avaiblecomportTmt = New System.Windows.Forms.Timer(Me.components)
        Me.comliteTmr = New System.Windows.Forms.Timer(Me.components)
        Me.titleLbl = New System.Windows.Forms.Label()
        Me.adctitileLbl = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.adcvalueLbl = New System.Windows.Forms.Label()
        Me.pollTmr = New System.Windows.Forms.Timer(Me.components)
        Me.tempChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.temperatureUpdateTmr = New System.Windows.Forms.Timer(Me.components)
        Me.temperatureLbl = New System.Windows.Forms.Label()
        Me.currenttemplbl = New System.Windows.Forms.Label()
        Me.currentLbl = New System.Windows.Forms.Label()
        Me.minmaxtempvalueLbl = New System.Windows.Forms.Label()
        Me.minmaxLbl = New System.Windows.Forms.Label()
        Me.ShortDivider1 = New System.Windows.Forms.PictureBox()
        Me.ShortDivider2 = New System.Windows.Forms.PictureBox()
        Me.minmaxTmr = New System.Windows.Forms.Timer(Me.components)
        Me.ShortDivider3 = New System.Windows.Forms.PictureBox()
        Me.starttimelbl = New System.Windows.Forms.Label()
        Me.ShortDivider4 = New System.Windows.Forms.PictureBox()
        Me.ShortDivider5 = New System.Windows.Forms.PictureBox()
        Me.ShortDivider6 = New System.Windows.Forms.PictureBox()
        Me.elapsetimeLbl = New System.Windows.Forms.Label()
        Me.startLbl = New System.Windows.Forms.Label()
        Me.elapsedlbl = New System.Windows.Forms.Label()
        Me.B6 = New System.Windows.Forms.PictureBox()
        Me.C4 = New System.Windows.Forms.PictureBox()
        Me.C5 = New System.Windows.Forms.PictureBox()
        Me.C1 = New System.Windows.Forms.PictureBox()
        Me.C2 = New System.Windows.Forms.PictureBox()
        Me.C3 = New System.Windows.Forms.PictureBox()
        Me.B7 = New System.Windows.Forms.PictureBox()
        Me.C0 = New System.Windows.Forms.PictureBox()
        Me.border1 = New System.Windows.Forms.PictureBox()
        Me.border3 = New System.Windows.Forms.PictureBox()
        Me.border2 = New System.Windows.Forms.PictureBox()
        Me.border4 = New System.Windows.Forms.PictureBox()
        Me.bcportLbl = New System.Windows.Forms.Label()
        Me.LongDivider2 = New System.Windows.Forms.PictureBox()
        Me.LongDivider1 = New System.Windows.Forms.PictureBox()
        Me.ontimeTextbox = New System.Windows.Forms.TextBox()
        Me.ontimeLbl = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.entertimeLbl = New System.Windows.Forms.Label()
        Me.delayonPicBx = New System.Windows.Forms.PictureBox()
        Me.delayonLbl = New System.Windows.Forms.Label()
        Me.sendPanel.SuspendLayout()
        Me.commsetGrp.SuspendLayout()
        Me.txPnl.SuspendLayout()
        Me.rxPnl.SuspendLayout()
        CType(Me.exitPicBx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.minPicBx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timePicBx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sndbuttonPicBx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rxPanel.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cleartxPicbx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clearrxPicbx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.autosendPicbx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tempChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShortDivider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShortDivider2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShortDivider3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShortDivider4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShortDivider5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShortDivider6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.B6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.B7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.border1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.border3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.border2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.border4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LongDivider2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LongDivider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.delayonPicBx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sendPanel
        '
        Me.sendPanel.BackColor = System.Drawing.Color.Transparent
        Me.sendPanel.Controls.Add(Me.sndTextbox)
        Me.sendPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sendPanel.Location = New System.Drawing.Point(354, 95)
        Me.sendPanel.Name = "sendPanel"
        Me.sendPanel.Size = New System.Drawing.Size(294, 115)
        Me.sendPanel.TabIndex = 3
        '
        'sndTextbox
        '
        Me.sndTextbox.BackColor = System.Drawing.Color.Black
        Me.sndTextbox.Font = New System.Drawing.Font("Niagara Solid", 21.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sndTextbox.ForeColor = System.Drawing.Color.White
        Me.sndTextbox.Location = New System.Drawing.Point(-2, -7)
        Me.sndTextbox.Multiline = True
        Me.sndTextbox.Name = "sndTextbox"
        Me.sndTextbox.Size = New System.Drawing.Size(301, 131)
        Me.sndTextbox.TabIndex = 4
        '
        'outgoingLbl
        '
        Me.outgoingLbl.AutoSize = True
        Me.outgoingLbl.BackColor = System.Drawing.Color.Transparent
        Me.outgoingLbl.Font = New System.Drawing.Font("Niagara Solid", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.outgoingLbl.ForeColor = System.Drawing.Color.White
        Me.outgoingLbl.Location = New System.Drawing.Point(512, 57)
        Me.outgoingLbl.Name = "outgoingLbl"
        Me.outgoingLbl.Size = New System.Drawing.Size(66, 35)
        Me.outgoingLbl.TabIndex = 4
        Me.outgoingLbl.Text = "Outgoing"
        Me.outgoingLbl.UseCompatibleTextRendering = True
        '
        'incomingLbl
        '
        Me.incomingLbl.AutoSize = True
        Me.incomingLbl.BackColor = System.Drawing.Color.Transparent
        Me.incomingLbl.Font = New System.Drawing.Font("Niagara Solid", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incomingLbl.ForeColor = System.Drawing.Color.White
        Me.incomingLbl.Location = New System.Drawing.Point(512, 234)
        Me.incomingLbl.Name = "incomingLbl"
        Me.incomingLbl.Size = New System.Drawing.Size(69, 35)
        Me.incomingLbl.TabIndex = 5
        Me.incomingLbl.Text = "Incoming"
        Me.incomingLbl.UseCompatibleTextRendering = True
        '
        'commsetGrp
        '
        Me.commsetGrp.BackColor = System.Drawing.Color.Transparent
        Me.commsetGrp.Controls.Add(Me.baudselcolonLbl)
        Me.commsetGrp.Controls.Add(Me.portselcolonLbl)
        Me.commsetGrp.Controls.Add(Me.baudselLbl)
        Me.commsetGrp.Controls.Add(Me.portselLbl)
        Me.commsetGrp.Controls.Add(Me.portComboBx)
        Me.commsetGrp.Controls.Add(Me.portLbl)
        Me.commsetGrp.Controls.Add(Me.baudLbl)
        Me.commsetGrp.Controls.Add(Me.commportRdobtn)
        Me.commsetGrp.Controls.Add(Me.txPnl)
        Me.commsetGrp.Controls.Add(Me.rxPnl)
        Me.commsetGrp.Controls.Add(Me.comstartBtn)
        Me.commsetGrp.Controls.Add(Me.baudComboBx)
        Me.commsetGrp.Font = New System.Drawing.Font("Modern No. 20", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.commsetGrp.ForeColor = System.Drawing.Color.Transparent
        Me.commsetGrp.Location = New System.Drawing.Point(32, 323)
        Me.commsetGrp.Name = "commsetGrp"
        Me.commsetGrp.Size = New System.Drawing.Size(160, 140)
        Me.commsetGrp.TabIndex = 0
        Me.commsetGrp.TabStop = False
        Me.commsetGrp.Text = "dddddddd"
        Me.commsetGrp.UseCompatibleTextRendering = True
        '
        'baudselcolonLbl
        '
        Me.baudselcolonLbl.AutoSize = True
        Me.baudselcolonLbl.ForeColor = System.Drawing.Color.Black
        Me.baudselcolonLbl.Location = New System.Drawing.Point(64, 66)
        Me.baudselcolonLbl.Name = "baudselcolonLbl"
        Me.baudselcolonLbl.Size = New System.Drawing.Size(12, 28)
        Me.baudselcolonLbl.TabIndex = 16
        Me.baudselcolonLbl.Text = ":"
        Me.baudselcolonLbl.UseCompatibleTextRendering = True
        Me.baudselcolonLbl.Visible = False
        '
        'portselcolonLbl
        '
        Me.portselcolonLbl.AutoSize = True
        Me.portselcolonLbl.ForeColor = System.Drawing.Color.Black
        Me.portselcolonLbl.Location = New System.Drawing.Point(64, 29)
        Me.portselcolonLbl.Name = "portselcolonLbl"
        Me.portselcolonLbl.Size = New System.Drawing.Size(12, 28)
        Me.portselcolonLbl.TabIndex = 11
        Me.portselcolonLbl.Text = ":"
        Me.portselcolonLbl.UseCompatibleTextRendering = True
        Me.portselcolonLbl.Visible = False
        '
        'baudselLbl
        '
        Me.baudselLbl.AutoSize = True
        Me.baudselLbl.ForeColor = System.Drawing.Color.Black
        Me.baudselLbl.Location = New System.Drawing.Point(6, 67)
        Me.baudselLbl.Name = "baudselLbl"
        Me.baudselLbl.Size = New System.Drawing.Size(50, 28)
        Me.baudselLbl.TabIndex = 15
        Me.baudselLbl.Text = "baud"
        Me.baudselLbl.UseCompatibleTextRendering = True
        Me.baudselLbl.Visible = False
        '
        'portselLbl
        '
        Me.portselLbl.AutoSize = True
        Me.portselLbl.ForeColor = System.Drawing.Color.Black
        Me.portselLbl.Location = New System.Drawing.Point(5, 30)
        Me.portselLbl.Name = "portselLbl"
        Me.portselLbl.Size = New System.Drawing.Size(42, 28)
        Me.portselLbl.TabIndex = 10
        Me.portselLbl.Text = "com"
        Me.portselLbl.UseCompatibleTextRendering = True
        Me.portselLbl.Visible = False
        '
        'portComboBx
        '
        Me.portComboBx.BackColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.portComboBx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.portComboBx.DropDownHeight = 28
        Me.portComboBx.DropDownWidth = 64
        Me.portComboBx.Font = New System.Drawing.Font("Impact", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.portComboBx.ForeColor = System.Drawing.Color.Black
        Me.portComboBx.FormattingEnabled = True
        Me.portComboBx.IntegralHeight = False
        Me.portComboBx.ItemHeight = 26
        Me.portComboBx.Location = New System.Drawing.Point(6, 27)
        Me.portComboBx.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.portComboBx.Name = "portComboBx"
        Me.portComboBx.Size = New System.Drawing.Size(64, 34)
        Me.portComboBx.TabIndex = 0
        '
        'portLbl
        '
        Me.portLbl.AutoSize = True
        Me.portLbl.Font = New System.Drawing.Font("Niagara Solid", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.portLbl.ForeColor = System.Drawing.Color.Black
        Me.portLbl.Location = New System.Drawing.Point(72, 30)
        Me.portLbl.Name = "portLbl"
        Me.portLbl.Size = New System.Drawing.Size(34, 28)
        Me.portLbl.TabIndex = 2
        Me.portLbl.Text = "PORT"
        Me.portLbl.UseCompatibleTextRendering = True
        '
        'baudLbl
        '
        Me.baudLbl.AutoSize = True
        Me.baudLbl.Font = New System.Drawing.Font("Niagara Solid", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baudLbl.ForeColor = System.Drawing.Color.Black
        Me.baudLbl.Location = New System.Drawing.Point(72, 67)
        Me.baudLbl.Name = "baudLbl"
        Me.baudLbl.Size = New System.Drawing.Size(33, 28)
        Me.baudLbl.TabIndex = 3
        Me.baudLbl.Text = "BAUD"
        Me.baudLbl.UseCompatibleTextRendering = True
        '
        'commportRdobtn
        '
        Me.commportRdobtn.AutoSize = True
        Me.commportRdobtn.Font = New System.Drawing.Font("Niagara Solid", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.commportRdobtn.ForeColor = System.Drawing.Color.Black
        Me.commportRdobtn.Location = New System.Drawing.Point(76, 100)
        Me.commportRdobtn.Name = "commportRdobtn"
        Me.commportRdobtn.Size = New System.Drawing.Size(76, 29)
        Me.commportRdobtn.TabIndex = 5
        Me.commportRdobtn.Text = "COM PORT"
        Me.commportRdobtn.UseCompatibleTextRendering = True
        Me.commportRdobtn.UseVisualStyleBackColor = True
        '
        'txPnl
        '
        Me.txPnl.BackColor = System.Drawing.Color.Transparent
        Me.txPnl.Controls.Add(Me.txRdobtn)
        Me.txPnl.ForeColor = System.Drawing.Color.Black
        Me.txPnl.Location = New System.Drawing.Point(103, 59)
        Me.txPnl.Name = "txPnl"
        Me.txPnl.Size = New System.Drawing.Size(64, 36)
        Me.txPnl.TabIndex = 9
        '
        'txRdobtn
        '
        Me.txRdobtn.AutoSize = True
        Me.txRdobtn.Font = New System.Drawing.Font("Niagara Solid", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRdobtn.ForeColor = System.Drawing.Color.Black
        Me.txRdobtn.Location = New System.Drawing.Point(11, 5)
        Me.txRdobtn.Name = "txRdobtn"
        Me.txRdobtn.Size = New System.Drawing.Size(38, 29)
        Me.txRdobtn.TabIndex = 7
        Me.txRdobtn.Text = "TX"
        Me.txRdobtn.UseCompatibleTextRendering = True
        Me.txRdobtn.UseVisualStyleBackColor = True
        '
        'rxPnl
        '
        Me.rxPnl.BackColor = System.Drawing.Color.Transparent
        Me.rxPnl.Controls.Add(Me.rxRdobtn)
        Me.rxPnl.ForeColor = System.Drawing.Color.Black
        Me.rxPnl.Location = New System.Drawing.Point(106, 5)
        Me.rxPnl.Name = "rxPnl"
        Me.rxPnl.Size = New System.Drawing.Size(78, 50)
        Me.rxPnl.TabIndex = 8
        '
        'rxRdobtn
        '
        Me.rxRdobtn.AutoSize = True
        Me.rxRdobtn.Font = New System.Drawing.Font("Niagara Solid", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rxRdobtn.ForeColor = System.Drawing.Color.Black
        Me.rxRdobtn.Location = New System.Drawing.Point(7, 23)
        Me.rxRdobtn.Name = "rxRdobtn"
        Me.rxRdobtn.Size = New System.Drawing.Size(38, 29)
        Me.rxRdobtn.TabIndex = 6
        Me.rxRdobtn.Text = "RX"
        Me.rxRdobtn.UseCompatibleTextRendering = True
        Me.rxRdobtn.UseVisualStyleBackColor = True
        '
        'comstartBtn
        '
        Me.comstartBtn.BackColor = System.Drawing.Color.Transparent
        Me.comstartBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comstartBtn.Font = New System.Drawing.Font("Niagara Solid", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comstartBtn.ForeColor = System.Drawing.Color.Black
        Me.comstartBtn.Location = New System.Drawing.Point(6, 99)
        Me.comstartBtn.Name = "comstartBtn"
        Me.comstartBtn.Size = New System.Drawing.Size(64, 32)
        Me.comstartBtn.TabIndex = 2
        Me.comstartBtn.Text = "Connect"
        Me.comstartBtn.UseCompatibleTextRendering = True
        Me.comstartBtn.UseVisualStyleBackColor = False
        '
        'baudComboBx
        '
        Me.baudComboBx.BackColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.baudComboBx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.baudComboBx.DropDownHeight = 28
        Me.baudComboBx.Font = New System.Drawing.Font("Impact", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baudComboBx.FormattingEnabled = True
        Me.baudComboBx.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.baudComboBx.IntegralHeight = False
        Me.baudComboBx.ItemHeight = 17
        Me.baudComboBx.Items.AddRange(New Object() {"2400", "4800", "9600", "14400", "19200", "28800", "57600", "115200", "128000", "256000"})
        Me.baudComboBx.Location = New System.Drawing.Point(6, 63)
        Me.baudComboBx.MaxDropDownItems = 1
        Me.baudComboBx.Name = "baudComboBx"
        Me.baudComboBx.Size = New System.Drawing.Size(64, 25)
        Me.baudComboBx.TabIndex = 1
        '
        'commLbl
        '
        Me.commLbl.AutoSize = True
        Me.commLbl.BackColor = System.Drawing.Color.Transparent
        Me.commLbl.Font = New System.Drawing.Font("Niagara Solid", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.commLbl.ForeColor = System.Drawing.Color.Black
        Me.commLbl.Location = New System.Drawing.Point(40, 317)
        Me.commLbl.Name = "commLbl"
        Me.commLbl.Size = New System.Drawing.Size(99, 28)
        Me.commLbl.TabIndex = 7
        Me.commLbl.Text = "Com Port Settings"
        Me.ToolTip1.SetToolTip(Me.commLbl, "8 / 1 / N")
        Me.commLbl.UseCompatibleTextRendering = True
        '
        'exitPicBx
        '
        Me.exitPicBx.BackColor = System.Drawing.Color.Transparent
        Me.exitPicBx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.exitPicBx.Image = CType(resources.GetObject("exitPicBx.Image"), System.Drawing.Image)
        Me.exitPicBx.Location = New System.Drawing.Point(10, 558)
        Me.exitPicBx.Name = "exitPicBx"
        Me.exitPicBx.Size = New System.Drawing.Size(205, 37)
        Me.exitPicBx.TabIndex = 10
        Me.exitPicBx.TabStop = False
        '
        'minPicBx
        '
        Me.minPicBx.BackColor = System.Drawing.Color.Transparent
        Me.minPicBx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.minPicBx.Image = CType(resources.GetObject("minPicBx.Image"), System.Drawing.Image)
        Me.minPicBx.Location = New System.Drawing.Point(10, 521)
        Me.minPicBx.Name = "minPicBx"
        Me.minPicBx.Size = New System.Drawing.Size(205, 40)
        Me.minPicBx.TabIndex = 11
        Me.minPicBx.TabStop = False
        '
        'timeLbl
        '
        Me.timeLbl.BackColor = System.Drawing.Color.Transparent
        Me.timeLbl.Font = New System.Drawing.Font("Niagara Solid", 23.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.timeLbl.Image = CType(resources.GetObject("timeLbl.Image"), System.Drawing.Image)
        Me.timeLbl.Location = New System.Drawing.Point(60, 485)
        Me.timeLbl.Name = "timeLbl"
        Me.timeLbl.Size = New System.Drawing.Size(102, 40)
        Me.timeLbl.TabIndex = 12
        Me.timeLbl.Text = "00:00:00 AM"
        Me.timeLbl.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.timeLbl.UseCompatibleTextRendering = True
        '
        'updateClockTmr
        '
        Me.updateClockTmr.Enabled = True
        Me.updateClockTmr.Interval = 400
        '
        'timePicBx
        '
        Me.timePicBx.BackColor = System.Drawing.Color.Transparent
        Me.timePicBx.Cursor = System.Windows.Forms.Cursors.Default
        Me.timePicBx.Image = CType(resources.GetObject("timePicBx.Image"), System.Drawing.Image)
        Me.timePicBx.Location = New System.Drawing.Point(10, 485)
        Me.timePicBx.Name = "timePicBx"
        Me.timePicBx.Size = New System.Drawing.Size(205, 40)
        Me.timePicBx.TabIndex = 13
        Me.timePicBx.TabStop = False
        '
        'sndbuttonPicBx
        '
        Me.sndbuttonPicBx.BackColor = System.Drawing.Color.Transparent
        Me.sndbuttonPicBx.BackgroundImage = My.Resources.Resources.Send
        Me.sndbuttonPicBx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.sndbuttonPicBx.Location = New System.Drawing.Point(282, 148)
        Me.sndbuttonPicBx.Name = "sndbuttonPicBx"
        Me.sndbuttonPicBx.Size = New System.Drawing.Size(57, 37)
        Me.sndbuttonPicBx.TabIndex = 14
        Me.sndbuttonPicBx.TabStop = False
        '
        'SerialPort1
        '
        Me.SerialPort1.ReadTimeout = 500
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 2000
        ' Mono refuses a transparent ToolTip BackColor (shared/MONO.md 2), so the first tip keeps the default.
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.OwnerDraw = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'dporttitleLbl
        '
        Me.dporttitleLbl.AutoSize = True
        Me.dporttitleLbl.BackColor = System.Drawing.Color.Transparent
        Me.dporttitleLbl.Font = New System.Drawing.Font("Niagara Solid", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dporttitleLbl.ForeColor = System.Drawing.Color.Black
        Me.dporttitleLbl.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.dporttitleLbl.Location = New System.Drawing.Point(66, 173)
        Me.dporttitleLbl.Name = "dporttitleLbl"
        Me.dporttitleLbl.Size = New System.Drawing.Size(82, 28)
        Me.dporttitleLbl.TabIndex = 52
        Me.dporttitleLbl.Text = "Port B-C On/Off"
        Me.dporttitleLbl.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.dporttitleLbl.UseCompatibleTextRendering = True
        '
        'rxPanel
        '
        Me.rxPanel.BackColor = System.Drawing.Color.Transparent
        Me.rxPanel.Controls.Add(Me.rxTextbox)
        Me.rxPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rxPanel.Location = New System.Drawing.Point(354, 269)
        Me.rxPanel.Name = "rxPanel"
        Me.rxPanel.Size = New System.Drawing.Size(294, 115)
        Me.rxPanel.TabIndex = 15
        '
        'rxTextbox
        '
        Me.rxTextbox.BackColor = System.Drawing.Color.Black
        Me.rxTextbox.Font = New System.Drawing.Font("Niagara Solid", 21.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rxTextbox.ForeColor = System.Drawing.Color.White
        Me.rxTextbox.Location = New System.Drawing.Point(-2, -7)
        Me.rxTextbox.Multiline = True
        Me.rxTextbox.Name = "rxTextbox"
        Me.rxTextbox.Size = New System.Drawing.Size(301, 131)
        Me.rxTextbox.TabIndex = 4
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(11, 288)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(203, 20)
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'cleartxPicbx
        '
        Me.cleartxPicbx.BackColor = System.Drawing.Color.Transparent
        Me.cleartxPicbx.BackgroundImage = My.Resources.Resources.Clear
        Me.cleartxPicbx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cleartxPicbx.Location = New System.Drawing.Point(665, 148)
        Me.cleartxPicbx.Name = "cleartxPicbx"
        Me.cleartxPicbx.Size = New System.Drawing.Size(57, 37)
        Me.cleartxPicbx.TabIndex = 17
        Me.cleartxPicbx.TabStop = False
        '
        'clearrxPicbx
        '
        Me.clearrxPicbx.BackColor = System.Drawing.Color.Transparent
        Me.clearrxPicbx.BackgroundImage = My.Resources.Resources.RxClear
        Me.clearrxPicbx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.clearrxPicbx.Location = New System.Drawing.Point(665, 324)
        Me.clearrxPicbx.Name = "clearrxPicbx"
        Me.clearrxPicbx.Size = New System.Drawing.Size(57, 37)
        Me.clearrxPicbx.TabIndex = 18
        Me.clearrxPicbx.TabStop = False
        '
        'stopTmr
        '
        Me.stopTmr.Interval = 5
        '
        'autosendPicbx
        '
        Me.autosendPicbx.BackColor = System.Drawing.Color.Transparent
        Me.autosendPicbx.BackgroundImage = CType(resources.GetObject("autosendPicbx.BackgroundImage"), System.Drawing.Image)
        Me.autosendPicbx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.autosendPicbx.Location = New System.Drawing.Point(282, 115)
        Me.autosendPicbx.Name = "autosendPicbx"
        Me.autosendPicbx.Size = New System.Drawing.Size(57, 37)
        Me.autosendPicbx.TabIndex = 19
        Me.autosendPicbx.TabStop = False
        '
        'avaiblecomportTmt
        '
        Me.avaiblecomportTmt.Enabled = True
        Me.avaiblecomportTmt.Interval = 200
        '
        'comliteTmr
        '
        Me.comliteTmr.Enabled = True
        Me.comliteTmr.Interval = 10
        '
        'titleLbl
        '
        Me.titleLbl.AutoSize = True
        Me.titleLbl.BackColor = System.Drawing.Color.Black
        Me.titleLbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.titleLbl.Font = New System.Drawing.Font("Niagara Solid", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.titleLbl.ForeColor = System.Drawing.Color.White
        Me.titleLbl.Location = New System.Drawing.Point(611, 9)
        Me.titleLbl.Margin = New System.Windows.Forms.Padding(0)
        Me.titleLbl.Name = "titleLbl"
        Me.titleLbl.Size = New System.Drawing.Size(118, 45)
        Me.titleLbl.TabIndex = 1
        Me.titleLbl.Text = "EASYPIC V.7"
        Me.titleLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.titleLbl.UseCompatibleTextRendering = True
        '
        'adctitileLbl
        '
        Me.adctitileLbl.AutoSize = True
        Me.adctitileLbl.BackColor = System.Drawing.Color.Transparent
        Me.adctitileLbl.Font = New System.Drawing.Font("Niagara Solid", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.adctitileLbl.ForeColor = System.Drawing.Color.Black
        Me.adctitileLbl.Location = New System.Drawing.Point(45, 260)
        Me.adctitileLbl.Name = "adctitileLbl"
        Me.adctitileLbl.Size = New System.Drawing.Size(83, 38)
        Me.adctitileLbl.TabIndex = 20
        Me.adctitileLbl.Text = "ADC-AN0:"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(11, 245)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(203, 20)
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        '
        'adcvalueLbl
        '
        Me.adcvalueLbl.AutoSize = True
        Me.adcvalueLbl.BackColor = System.Drawing.Color.Transparent
        Me.adcvalueLbl.Font = New System.Drawing.Font("Niagara Solid", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.adcvalueLbl.ForeColor = System.Drawing.Color.Black
        Me.adcvalueLbl.Location = New System.Drawing.Point(123, 260)
        Me.adcvalueLbl.Name = "adcvalueLbl"
        Me.adcvalueLbl.Size = New System.Drawing.Size(57, 38)
        Me.adcvalueLbl.TabIndex = 22
        Me.adcvalueLbl.Text = "0000"
        '
        'pollTmr
        '
        Me.pollTmr.Interval = 200
        '
        'tempChart
        '
        Me.tempChart.BackColor = System.Drawing.Color.Transparent
        Me.tempChart.BackImageTransparentColor = System.Drawing.Color.Transparent
        Me.tempChart.BackSecondaryColor = System.Drawing.Color.Transparent
        Me.tempChart.BorderlineColor = System.Drawing.Color.Transparent
        Me.tempChart.CausesValidation = False
        ChartArea4.AxisX.IsLabelAutoFit = False
        ChartArea4.AxisX.IsStartedFromZero = False
        ChartArea4.AxisX.LabelStyle.Font = New System.Drawing.Font("Niagara Solid", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea4.AxisX.LabelStyle.ForeColor = System.Drawing.Color.White
        ChartArea4.AxisX.LineColor = System.Drawing.Color.White
        ChartArea4.AxisX.MajorGrid.LineColor = System.Drawing.Color.White
        ChartArea4.AxisX.MajorTickMark.LineColor = System.Drawing.Color.White
        ChartArea4.AxisX.MinorGrid.LineColor = System.Drawing.Color.White
        ChartArea4.AxisX.MinorTickMark.LineColor = System.Drawing.Color.White
        ChartArea4.AxisX.TitleForeColor = System.Drawing.Color.Transparent
        ChartArea4.AxisY.IsLabelAutoFit = False
        ChartArea4.AxisY.IsStartedFromZero = False
        ChartArea4.AxisY.LabelStyle.Font = New System.Drawing.Font("Niagara Solid", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea4.AxisY.LabelStyle.ForeColor = System.Drawing.Color.White
        ChartArea4.AxisY.LabelStyle.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea4.AxisY.LineColor = System.Drawing.Color.White
        ChartArea4.AxisY.MajorGrid.LineColor = System.Drawing.Color.White
        ChartArea4.AxisY.MajorTickMark.LineColor = System.Drawing.Color.White
        ChartArea4.AxisY.MinorGrid.LineColor = System.Drawing.Color.White
        ChartArea4.AxisY.TitleForeColor = System.Drawing.Color.Transparent
        ChartArea4.BackColor = System.Drawing.Color.Transparent
        ChartArea4.BorderColor = System.Drawing.Color.White
        ChartArea4.Name = "tempChartArea1"
        Me.tempChart.ChartAreas.Add(ChartArea4)
        Legend2.Enabled = False
        Legend2.ForeColor = System.Drawing.Color.White
        Legend2.Name = "Legend1"
        Me.tempChart.Legends.Add(Legend2)
        Me.tempChart.Location = New System.Drawing.Point(326, 436)
        Me.tempChart.Name = "tempChart"
        Me.tempChart.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Temperature.BorderColor = System.Drawing.Color.Transparent
        Temperature.ChartArea = "tempChartArea1"
        Temperature.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Temperature.Color = System.Drawing.Color.Transparent
        Temperature.Font = New System.Drawing.Font("Niagara Solid", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Temperature.LabelForeColor = System.Drawing.Color.White
        Temperature.Legend = "Legend1"
        Temperature.MarkerColor = System.Drawing.Color.White
        Temperature.Name = "Temperature"
        Temperature.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Time
        Me.tempChart.Series.Add(Temperature)
        Me.tempChart.Size = New System.Drawing.Size(346, 139)
        Me.tempChart.TabIndex = 23
        Me.tempChart.Text = "Chart1"
        '
        'temperatureUpdateTmr
        '
        Me.temperatureUpdateTmr.Interval = 1000
        '
        'temperatureLbl
        '
        Me.temperatureLbl.AutoSize = True
        Me.temperatureLbl.BackColor = System.Drawing.Color.Transparent
        Me.temperatureLbl.Font = New System.Drawing.Font("Niagara Solid", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.temperatureLbl.ForeColor = System.Drawing.Color.White
        Me.temperatureLbl.Location = New System.Drawing.Point(506, 410)
        Me.temperatureLbl.Name = "temperatureLbl"
        Me.temperatureLbl.Size = New System.Drawing.Size(82, 35)
        Me.temperatureLbl.TabIndex = 24
        Me.temperatureLbl.Text = "Ambient °C"
        Me.temperatureLbl.UseCompatibleTextRendering = True
        '
        'currenttemplbl
        '
        Me.currenttemplbl.AutoSize = True
        Me.currenttemplbl.BackColor = System.Drawing.Color.Transparent
        Me.currenttemplbl.Font = New System.Drawing.Font("Niagara Solid", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.currenttemplbl.ForeColor = System.Drawing.Color.Black
        Me.currenttemplbl.Location = New System.Drawing.Point(670, 457)
        Me.currenttemplbl.Name = "currenttemplbl"
        Me.currenttemplbl.Size = New System.Drawing.Size(52, 32)
        Me.currenttemplbl.TabIndex = 25
        Me.currenttemplbl.Text = "00.0 °C"
        Me.currenttemplbl.UseCompatibleTextRendering = True
        '
        'currentLbl
        '
        Me.currentLbl.AutoSize = True
        Me.currentLbl.BackColor = System.Drawing.Color.Transparent
        Me.currentLbl.Font = New System.Drawing.Font("Niagara Solid", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.currentLbl.ForeColor = System.Drawing.Color.Black
        Me.currentLbl.Location = New System.Drawing.Point(684, 476)
        Me.currentLbl.Name = "currentLbl"
        Me.currentLbl.Size = New System.Drawing.Size(36, 22)
        Me.currentLbl.TabIndex = 26
        Me.currentLbl.Text = "Current"
        Me.currentLbl.UseCompatibleTextRendering = True
        '
        'minmaxtempvalueLbl
        '
        Me.minmaxtempvalueLbl.AutoSize = True
        Me.minmaxtempvalueLbl.BackColor = System.Drawing.Color.Transparent
        Me.minmaxtempvalueLbl.Font = New System.Drawing.Font("Niagara Solid", 18.0!)
        Me.minmaxtempvalueLbl.ForeColor = System.Drawing.Color.Black
        Me.minmaxtempvalueLbl.Location = New System.Drawing.Point(670, 499)
        Me.minmaxtempvalueLbl.Name = "minmaxtempvalueLbl"
        Me.minmaxtempvalueLbl.Size = New System.Drawing.Size(52, 32)
        Me.minmaxtempvalueLbl.TabIndex = 27
        Me.minmaxtempvalueLbl.Text = "00.0 °C"
        Me.minmaxtempvalueLbl.UseCompatibleTextRendering = True
        '
        'minmaxLbl
        '
        Me.minmaxLbl.AutoSize = True
        Me.minmaxLbl.BackColor = System.Drawing.Color.Transparent
        Me.minmaxLbl.Font = New System.Drawing.Font("Niagara Solid", 12.0!)
        Me.minmaxLbl.ForeColor = System.Drawing.Color.Black
        Me.minmaxLbl.Location = New System.Drawing.Point(681, 520)
        Me.minmaxLbl.Name = "minmaxLbl"
        Me.minmaxLbl.Size = New System.Drawing.Size(34, 22)
        Me.minmaxLbl.TabIndex = 27
        Me.minmaxLbl.Text = "MinMax"
        Me.minmaxLbl.UseCompatibleTextRendering = True
        '
        'ShortDivider1
        '
        Me.ShortDivider1.BackColor = System.Drawing.Color.Black
        Me.ShortDivider1.Location = New System.Drawing.Point(663, 449)
        Me.ShortDivider1.Name = "ShortDivider1"
        Me.ShortDivider1.Size = New System.Drawing.Size(61, 4)
        Me.ShortDivider1.TabIndex = 30
        Me.ShortDivider1.TabStop = False
        '
        'ShortDivider2
        '
        Me.ShortDivider2.BackColor = System.Drawing.Color.Black
        Me.ShortDivider2.Location = New System.Drawing.Point(663, 494)
        Me.ShortDivider2.Name = "ShortDivider2"
        Me.ShortDivider2.Size = New System.Drawing.Size(61, 4)
        Me.ShortDivider2.TabIndex = 31
        Me.ShortDivider2.TabStop = False
        '
        'minmaxTmr
        '
        Me.minmaxTmr.Enabled = True
        Me.minmaxTmr.Interval = 3000
        '
        'ShortDivider3
        '
        Me.ShortDivider3.BackColor = System.Drawing.Color.Black
        Me.ShortDivider3.Location = New System.Drawing.Point(662, 539)
        Me.ShortDivider3.Name = "ShortDivider3"
        Me.ShortDivider3.Size = New System.Drawing.Size(61, 4)
        Me.ShortDivider3.TabIndex = 32
        Me.ShortDivider3.TabStop = False
        '
        'starttimelbl
        '
        Me.starttimelbl.AutoSize = True
        Me.starttimelbl.BackColor = System.Drawing.Color.Transparent
        Me.starttimelbl.Font = New System.Drawing.Font("Niagara Solid", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.starttimelbl.ForeColor = System.Drawing.Color.Black
        Me.starttimelbl.Location = New System.Drawing.Point(280, 457)
        Me.starttimelbl.Name = "starttimelbl"
        Me.starttimelbl.Size = New System.Drawing.Size(61, 32)
        Me.starttimelbl.TabIndex = 33
        Me.starttimelbl.Text = "00:00 AM"
        Me.starttimelbl.UseCompatibleTextRendering = True
        '
        'ShortDivider4
        '
        Me.ShortDivider4.BackColor = System.Drawing.Color.Black
        Me.ShortDivider4.Location = New System.Drawing.Point(278, 449)
        Me.ShortDivider4.Name = "ShortDivider4"
        Me.ShortDivider4.Size = New System.Drawing.Size(61, 4)
        Me.ShortDivider4.TabIndex = 31
        Me.ShortDivider4.TabStop = False
        '
        'ShortDivider5
        '
        Me.ShortDivider5.BackColor = System.Drawing.Color.Black
        Me.ShortDivider5.Location = New System.Drawing.Point(280, 494)
        Me.ShortDivider5.Name = "ShortDivider5"
        Me.ShortDivider5.Size = New System.Drawing.Size(61, 4)
        Me.ShortDivider5.TabIndex = 34
        Me.ShortDivider5.TabStop = False
        '
        'ShortDivider6
        '
        Me.ShortDivider6.BackColor = System.Drawing.Color.Black
        Me.ShortDivider6.Location = New System.Drawing.Point(280, 539)
        Me.ShortDivider6.Name = "ShortDivider6"
        Me.ShortDivider6.Size = New System.Drawing.Size(61, 4)
        Me.ShortDivider6.TabIndex = 35
        Me.ShortDivider6.TabStop = False
        '
        'elapsetimeLbl
        '
        Me.elapsetimeLbl.AutoSize = True
        Me.elapsetimeLbl.BackColor = System.Drawing.Color.Transparent
        Me.elapsetimeLbl.Font = New System.Drawing.Font("Niagara Solid", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.elapsetimeLbl.ForeColor = System.Drawing.Color.Black
        Me.elapsetimeLbl.Location = New System.Drawing.Point(282, 500)
        Me.elapsetimeLbl.Name = "elapsetimeLbl"
        Me.elapsetimeLbl.Size = New System.Drawing.Size(59, 32)
        Me.elapsetimeLbl.TabIndex = 37
        Me.elapsetimeLbl.Text = "00:00:00"
        Me.elapsetimeLbl.UseCompatibleTextRendering = True
        '
        'startLbl
        '
        Me.startLbl.AutoSize = True
        Me.startLbl.BackColor = System.Drawing.Color.Transparent
        Me.startLbl.Font = New System.Drawing.Font("Niagara Solid", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.startLbl.ForeColor = System.Drawing.Color.Black
        Me.startLbl.Location = New System.Drawing.Point(313, 476)
        Me.startLbl.Name = "startLbl"
        Me.startLbl.Size = New System.Drawing.Size(25, 22)
        Me.startLbl.TabIndex = 36
        Me.startLbl.Text = "Start"
        Me.startLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.startLbl.UseCompatibleTextRendering = True
        '
        'elapsedlbl
        '
        Me.elapsedlbl.AutoSize = True
        Me.elapsedlbl.BackColor = System.Drawing.Color.Transparent
        Me.elapsedlbl.Font = New System.Drawing.Font("Niagara Solid", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.elapsedlbl.ForeColor = System.Drawing.Color.Black
        Me.elapsedlbl.Location = New System.Drawing.Point(302, 520)
        Me.elapsedlbl.Name = "elapsedlbl"
        Me.elapsedlbl.Size = New System.Drawing.Size(36, 22)
        Me.elapsedlbl.TabIndex = 38
        Me.elapsedlbl.Text = "Elapsed"
        Me.elapsedlbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.elapsedlbl.UseCompatibleTextRendering = True
        '
        'B6
        '
        Me.B6.BackColor = System.Drawing.Color.Transparent
        Me.B6.BackgroundImage = CType(resources.GetObject("B6.BackgroundImage"), System.Drawing.Image)
        Me.B6.Location = New System.Drawing.Point(45, 201)
        Me.B6.Name = "B6"
        Me.B6.Size = New System.Drawing.Size(20, 20)
        Me.B6.TabIndex = 40
        Me.B6.TabStop = False
        '
        'C4
        '
        Me.C4.BackColor = System.Drawing.Color.Transparent
        Me.C4.BackgroundImage = CType(resources.GetObject("C4.BackgroundImage"), System.Drawing.Image)
        Me.C4.Location = New System.Drawing.Point(91, 201)
        Me.C4.Name = "C4"
        Me.C4.Size = New System.Drawing.Size(20, 20)
        Me.C4.TabIndex = 42
        Me.C4.TabStop = False
        '
        'C5
        '
        Me.C5.BackColor = System.Drawing.Color.Transparent
        Me.C5.BackgroundImage = CType(resources.GetObject("C5.BackgroundImage"), System.Drawing.Image)
        Me.C5.Location = New System.Drawing.Point(68, 201)
        Me.C5.Name = "C5"
        Me.C5.Size = New System.Drawing.Size(20, 20)
        Me.C5.TabIndex = 41
        Me.C5.TabStop = False
        '
        'C1
        '
        Me.C1.BackColor = System.Drawing.Color.Transparent
        Me.C1.BackgroundImage = CType(resources.GetObject("C1.BackgroundImage"), System.Drawing.Image)
        Me.C1.Location = New System.Drawing.Point(160, 201)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(20, 20)
        Me.C1.TabIndex = 45
        Me.C1.TabStop = False
        '
        'C2
        '
        Me.C2.BackColor = System.Drawing.Color.Transparent
        Me.C2.BackgroundImage = CType(resources.GetObject("C2.BackgroundImage"), System.Drawing.Image)
        Me.C2.Location = New System.Drawing.Point(137, 201)
        Me.C2.Name = "C2"
        Me.C2.Size = New System.Drawing.Size(20, 20)
        Me.C2.TabIndex = 44
        Me.C2.TabStop = False
        '
        'C3
        '
        Me.C3.BackColor = System.Drawing.Color.Transparent
        Me.C3.BackgroundImage = CType(resources.GetObject("C3.BackgroundImage"), System.Drawing.Image)
        Me.C3.Location = New System.Drawing.Point(114, 201)
        Me.C3.Name = "C3"
        Me.C3.Size = New System.Drawing.Size(20, 20)
        Me.C3.TabIndex = 43
        Me.C3.TabStop = False
        '
        'B7
        '
        Me.B7.BackColor = System.Drawing.Color.Transparent
        Me.B7.BackgroundImage = CType(resources.GetObject("B7.BackgroundImage"), System.Drawing.Image)
        Me.B7.Location = New System.Drawing.Point(22, 201)
        Me.B7.Name = "B7"
        Me.B7.Size = New System.Drawing.Size(20, 20)
        Me.B7.TabIndex = 41
        Me.B7.TabStop = False
        '
        'C0
        '
        Me.C0.BackColor = System.Drawing.Color.Transparent
        Me.C0.BackgroundImage = CType(resources.GetObject("C0.BackgroundImage"), System.Drawing.Image)
        Me.C0.Location = New System.Drawing.Point(183, 201)
        Me.C0.Name = "C0"
        Me.C0.Size = New System.Drawing.Size(20, 20)
        Me.C0.TabIndex = 46
        Me.C0.TabStop = False
        '
        'border1
        '
        Me.border1.BackColor = System.Drawing.SystemColors.Control
        Me.border1.Location = New System.Drawing.Point(20, 191)
        Me.border1.Name = "border1"
        Me.border1.Size = New System.Drawing.Size(187, 2)
        Me.border1.TabIndex = 47
        Me.border1.TabStop = False
        Me.border1.Visible = False
        '
        'border3
        '
        Me.border3.BackColor = System.Drawing.SystemColors.Control
        Me.border3.Location = New System.Drawing.Point(20, 243)
        Me.border3.Name = "border3"
        Me.border3.Size = New System.Drawing.Size(187, 2)
        Me.border3.TabIndex = 48
        Me.border3.TabStop = False
        Me.border3.Visible = False
        '
        'border2
        '
        Me.border2.BackColor = System.Drawing.SystemColors.Control
        Me.border2.Location = New System.Drawing.Point(206, 191)
        Me.border2.Name = "border2"
        Me.border2.Size = New System.Drawing.Size(2, 54)
        Me.border2.TabIndex = 49
        Me.border2.TabStop = False
        Me.border2.Visible = False
        '
        'border4
        '
        Me.border4.BackColor = System.Drawing.SystemColors.Control
        Me.border4.Location = New System.Drawing.Point(18, 191)
        Me.border4.Name = "border4"
        Me.border4.Size = New System.Drawing.Size(2, 54)
        Me.border4.TabIndex = 50
        Me.border4.TabStop = False
        Me.border4.Visible = False
        '
        'bcportLbl
        '
        Me.bcportLbl.AutoSize = True
        Me.bcportLbl.BackColor = System.Drawing.Color.Transparent
        Me.bcportLbl.Font = New System.Drawing.Font("Niagara Solid", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bcportLbl.Location = New System.Drawing.Point(22, 220)
        Me.bcportLbl.Name = "bcportLbl"
        Me.bcportLbl.Size = New System.Drawing.Size(178, 23)
        Me.bcportLbl.TabIndex = 51
        Me.bcportLbl.Text = "B7   B6   C5   C4   C3   C2   C1   C0"
        '
        'LongDivider2
        '
        Me.LongDivider2.BackColor = System.Drawing.Color.Black
        Me.LongDivider2.Location = New System.Drawing.Point(11, 167)
        Me.LongDivider2.Name = "LongDivider2"
        Me.LongDivider2.Size = New System.Drawing.Size(203, 4)
        Me.LongDivider2.TabIndex = 56
        Me.LongDivider2.TabStop = False
        '
        'LongDivider1
        '
        Me.LongDivider1.BackColor = System.Drawing.Color.Black
        Me.LongDivider1.Location = New System.Drawing.Point(11, 101)
        Me.LongDivider1.Name = "LongDivider1"
        Me.LongDivider1.Size = New System.Drawing.Size(203, 4)
        Me.LongDivider1.TabIndex = 57
        Me.LongDivider1.TabStop = False
        '
        'ontimeTextbox
        '
        Me.ontimeTextbox.BackColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ontimeTextbox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ontimeTextbox.Font = New System.Drawing.Font("Niagara Solid", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ontimeTextbox.ForeColor = System.Drawing.Color.Black
        Me.ontimeTextbox.Location = New System.Drawing.Point(-2, -3)
        Me.ontimeTextbox.MaxLength = 8
        Me.ontimeTextbox.Multiline = True
        Me.ontimeTextbox.Name = "ontimeTextbox"
        Me.ontimeTextbox.Size = New System.Drawing.Size(63, 33)
        Me.ontimeTextbox.TabIndex = 5
        Me.ontimeTextbox.Text = "12:00 AM"
        Me.ontimeTextbox.WordWrap = False
        '
        'ontimeLbl
        '
        Me.ontimeLbl.AutoSize = True
        Me.ontimeLbl.BackColor = System.Drawing.Color.Transparent
        Me.ontimeLbl.Font = New System.Drawing.Font("Niagara Solid", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ontimeLbl.Location = New System.Drawing.Point(45, 110)
        Me.ontimeLbl.Name = "ontimeLbl"
        Me.ontimeLbl.Size = New System.Drawing.Size(130, 23)
        Me.ontimeLbl.TabIndex = 58
        Me.ontimeLbl.Text = "Port B-C Delay On Time"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.ontimeTextbox)
        Me.Panel1.Location = New System.Drawing.Point(60, 138)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(58, 24)
        Me.Panel1.TabIndex = 59
        '
        'entertimeLbl
        '
        Me.entertimeLbl.AutoSize = True
        Me.entertimeLbl.BackColor = System.Drawing.Color.Transparent
        Me.entertimeLbl.Font = New System.Drawing.Font("Niagara Solid", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.entertimeLbl.Location = New System.Drawing.Point(21, 137)
        Me.entertimeLbl.Name = "entertimeLbl"
        Me.entertimeLbl.Size = New System.Drawing.Size(42, 23)
        Me.entertimeLbl.TabIndex = 60
        Me.entertimeLbl.Text = "Enter:"
        '
        'delayonPicBx
        '
        Me.delayonPicBx.BackColor = System.Drawing.Color.Transparent
        Me.delayonPicBx.BackgroundImage = CType(resources.GetObject("delayonPicBx.BackgroundImage"), System.Drawing.Image)
        Me.delayonPicBx.Location = New System.Drawing.Point(133, 140)
        Me.delayonPicBx.Name = "delayonPicBx"
        Me.delayonPicBx.Size = New System.Drawing.Size(20, 20)
        Me.delayonPicBx.TabIndex = 61
        Me.delayonPicBx.TabStop = False
        '
        'delayonLbl
        '
        Me.delayonLbl.AutoSize = True
        Me.delayonLbl.BackColor = System.Drawing.Color.Transparent
        Me.delayonLbl.Font = New System.Drawing.Font("Niagara Solid", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.delayonLbl.Location = New System.Drawing.Point(151, 137)
        Me.delayonLbl.Name = "delayonLbl"
        Me.delayonLbl.Size = New System.Drawing.Size(55, 23)
        Me.delayonLbl.TabIndex = 62
        Me.delayonLbl.Text = "Delay On"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.delayonLbl)
        Me.Controls.Add(Me.delayonPicBx)
        Me.Controls.Add(Me.entertimeLbl)
        Me.Controls.Add(Me.ontimeLbl)
        Me.Controls.Add(Me.LongDivider1)
        Me.Controls.Add(Me.LongDivider2)
        Me.Controls.Add(Me.border4)
        Me.Controls.Add(Me.border2)
        Me.Controls.Add(Me.border3)
        Me.Controls.Add(Me.border1)
        Me.Controls.Add(Me.C0)
        Me.Controls.Add(Me.B7)
        Me.Controls.Add(Me.C1)
        Me.Controls.Add(Me.C2)
        Me.Controls.Add(Me.C3)
        Me.Controls.Add(Me.C4)
        Me.Controls.Add(Me.C5)
        Me.Controls.Add(Me.B6)
        Me.Controls.Add(Me.ShortDivider6)
        Me.Controls.Add(Me.elapsedlbl)
        Me.Controls.Add(Me.elapsetimeLbl)
        Me.Controls.Add(Me.ShortDivider5)
        Me.Controls.Add(Me.startLbl)
        Me.Controls.Add(Me.ShortDivider4)
        Me.Controls.Add(Me.starttimelbl)
        Me.Controls.Add(Me.ShortDivider3)
        Me.Controls.Add(Me.ShortDivider2)
        Me.Controls.Add(Me.ShortDivider1)
        Me.Controls.Add(Me.minmaxLbl)
        Me.Controls.Add(Me.minmaxtempvalueLbl)
        Me.Controls.Add(Me.currentLbl)
        Me.Controls.Add(Me.currenttemplbl)
        Me.Controls.Add(Me.temperatureLbl)
        Me.Controls.Add(Me.tempChart)
        Me.Controls.Add(Me.adcvalueLbl)
        Me.Controls.Add(Me.adctitileLbl)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.titleLbl)
        Me.Controls.Add(Me.autosendPicbx)
        Me.Controls.Add(Me.clearrxPicbx)
        Me.Controls.Add(Me.cleartxPicbx)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.rxPanel)
        Me.Controls.Add(Me.sndbuttonPicBx)
        Me.Controls.Add(Me.timeLbl)
        Me.Controls.Add(Me.timePicBx)
        Me.Controls.Add(Me.minPicBx)
        Me.Controls.Add(Me.exitPicBx)
        Me.Controls.Add(Me.commLbl)
        Me.Controls.Add(Me.incomingLbl)
        Me.Controls.Add(Me.outgoingLbl)
        Me.Controls.Add(Me.sendPanel)
        Me.Controls.Add(Me.commsetGrp)
        Me.Controls.Add(Me.bcportLbl)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dporttitleLbl)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.sendPanel.ResumeLayout(False)
        Me.sendPanel.PerformLayout()
        Me.commsetGrp.ResumeLayout(False)
        Me.commsetGrp.PerformLayout()
        Me.txPnl.ResumeLayout(False)
        Me.txPnl.PerformLayout()
        Me.rxPnl.ResumeLayout(False)
        Me.rxPnl.PerformLayout()
        CType(Me.exitPicBx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.minPicBx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timePicBx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sndbuttonPicBx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rxPanel.ResumeLayout(False)
        Me.rxPanel.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cleartxPicbx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clearrxPicbx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.autosendPicbx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tempChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShortDivider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShortDivider2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShortDivider3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShortDivider4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShortDivider5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShortDivider6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.B6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.B7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.border1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.border3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.border2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.border4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LongDivider2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LongDivider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.delayonPicBx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
