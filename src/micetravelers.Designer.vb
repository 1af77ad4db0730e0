<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class micetravelers
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(micetravelers))
        Me.lbl_Ver = New System.Windows.Forms.Label
        Me.lblVer = New System.Windows.Forms.Label
        Me.txtPixels = New System.Windows.Forms.Label
        Me.txtMiles = New System.Windows.Forms.Label
        Me.lbl_Pixels = New System.Windows.Forms.Label
        Me.lbl_Miles = New System.Windows.Forms.Label
        Me.myTimer = New System.Windows.Forms.Timer(Me.components)
        Me.sysTray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.SendTimer = New System.Windows.Forms.Timer(Me.components)
        Me.txtFurlongs = New System.Windows.Forms.Label
        Me.txtYards = New System.Windows.Forms.Label
        Me.txtFeet = New System.Windows.Forms.Label
        Me.txtInches = New System.Windows.Forms.Label
        Me.lbl_Furlongs = New System.Windows.Forms.Label
        Me.lbl_Yards = New System.Windows.Forms.Label
        Me.lbl_Feet = New System.Windows.Forms.Label
        Me.lbl_Inches = New System.Windows.Forms.Label
        Me.lblMessage = New System.Windows.Forms.Label
        Me.lbl_MSG = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.lbl_Time = New System.Windows.Forms.Label
        Me.lblSpeed = New System.Windows.Forms.Label
        Me.lbl_Speed = New System.Windows.Forms.Label
        Me.lblMAX = New System.Windows.Forms.Label
        Me.lbl_MAX = New System.Windows.Forms.Label
        Me.lblAVG = New System.Windows.Forms.Label
        Me.lbl_AVG = New System.Windows.Forms.Label
        Me.txtTotalMiles = New System.Windows.Forms.Label
        Me.lbl_TotalMiles = New System.Windows.Forms.Label
        Me.micetravelerads = New System.Windows.Forms.WebBrowser
        Me.TitleBar = New System.Windows.Forms.Panel
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.btnMin = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.lblWWW = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnSay = New System.Windows.Forms.Button
        Me.txtSay = New System.Windows.Forms.TextBox
        Me.txtChat = New System.Windows.Forms.TextBox
        Me.mnuMice = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveSteps = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStartTraveling = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStartWithWidows = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuResetLogin = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChat = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuConnect = New System.Windows.Forms.ToolStripMenuItem
        Me.TitleBar.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.mnuMice.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Ver
        '
        Me.lbl_Ver.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.lbl_Ver.Location = New System.Drawing.Point(335, 186)
        Me.lbl_Ver.Name = "lbl_Ver"
        Me.lbl_Ver.Size = New System.Drawing.Size(53, 13)
        Me.lbl_Ver.TabIndex = 62
        Me.lbl_Ver.Text = "Version:"
        Me.lbl_Ver.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVer
        '
        Me.lblVer.BackColor = System.Drawing.Color.White
        Me.lblVer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVer.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblVer.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblVer.Location = New System.Drawing.Point(388, 186)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(69, 13)
        Me.lblVer.TabIndex = 63
        Me.lblVer.Text = "Ver#"
        Me.lblVer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPixels
        '
        Me.txtPixels.BackColor = System.Drawing.Color.White
        Me.txtPixels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPixels.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtPixels.Location = New System.Drawing.Point(339, 2)
        Me.txtPixels.Name = "txtPixels"
        Me.txtPixels.Size = New System.Drawing.Size(116, 13)
        Me.txtPixels.TabIndex = 81
        Me.txtPixels.Text = "0"
        Me.txtPixels.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMiles
        '
        Me.txtMiles.BackColor = System.Drawing.Color.White
        Me.txtMiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMiles.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtMiles.Location = New System.Drawing.Point(339, 94)
        Me.txtMiles.Name = "txtMiles"
        Me.txtMiles.Size = New System.Drawing.Size(116, 13)
        Me.txtMiles.TabIndex = 82
        Me.txtMiles.Text = "0"
        Me.txtMiles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Pixels
        '
        Me.lbl_Pixels.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Pixels.Location = New System.Drawing.Point(273, 2)
        Me.lbl_Pixels.Name = "lbl_Pixels"
        Me.lbl_Pixels.Size = New System.Drawing.Size(64, 13)
        Me.lbl_Pixels.TabIndex = 79
        Me.lbl_Pixels.Text = "Pixels:"
        Me.lbl_Pixels.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Miles
        '
        Me.lbl_Miles.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Miles.Location = New System.Drawing.Point(273, 94)
        Me.lbl_Miles.Name = "lbl_Miles"
        Me.lbl_Miles.Size = New System.Drawing.Size(64, 13)
        Me.lbl_Miles.TabIndex = 80
        Me.lbl_Miles.Text = "Miles:"
        Me.lbl_Miles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'myTimer
        '
        '
        'sysTray
        '
        Me.sysTray.Icon = CType(resources.GetObject("sysTray.Icon"), System.Drawing.Icon)
        Me.sysTray.Text = "Mice Travelers"
        Me.sysTray.Visible = True
        '
        'SendTimer
        '
        Me.SendTimer.Interval = 1800000
        '
        'txtFurlongs
        '
        Me.txtFurlongs.BackColor = System.Drawing.Color.White
        Me.txtFurlongs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFurlongs.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtFurlongs.Location = New System.Drawing.Point(339, 75)
        Me.txtFurlongs.Name = "txtFurlongs"
        Me.txtFurlongs.Size = New System.Drawing.Size(116, 13)
        Me.txtFurlongs.TabIndex = 90
        Me.txtFurlongs.Text = "0"
        Me.txtFurlongs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtYards
        '
        Me.txtYards.BackColor = System.Drawing.Color.White
        Me.txtYards.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYards.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtYards.Location = New System.Drawing.Point(339, 58)
        Me.txtYards.Name = "txtYards"
        Me.txtYards.Size = New System.Drawing.Size(116, 13)
        Me.txtYards.TabIndex = 91
        Me.txtYards.Text = "0"
        Me.txtYards.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFeet
        '
        Me.txtFeet.BackColor = System.Drawing.Color.White
        Me.txtFeet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFeet.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtFeet.Location = New System.Drawing.Point(339, 39)
        Me.txtFeet.Name = "txtFeet"
        Me.txtFeet.Size = New System.Drawing.Size(116, 13)
        Me.txtFeet.TabIndex = 89
        Me.txtFeet.Text = "0"
        Me.txtFeet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInches
        '
        Me.txtInches.BackColor = System.Drawing.Color.White
        Me.txtInches.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInches.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtInches.Location = New System.Drawing.Point(339, 21)
        Me.txtInches.Name = "txtInches"
        Me.txtInches.Size = New System.Drawing.Size(116, 13)
        Me.txtInches.TabIndex = 88
        Me.txtInches.Text = "0"
        Me.txtInches.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Furlongs
        '
        Me.lbl_Furlongs.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Furlongs.Location = New System.Drawing.Point(266, 75)
        Me.lbl_Furlongs.Name = "lbl_Furlongs"
        Me.lbl_Furlongs.Size = New System.Drawing.Size(71, 13)
        Me.lbl_Furlongs.TabIndex = 87
        Me.lbl_Furlongs.Text = "Furlongs:"
        Me.lbl_Furlongs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Yards
        '
        Me.lbl_Yards.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Yards.Location = New System.Drawing.Point(273, 58)
        Me.lbl_Yards.Name = "lbl_Yards"
        Me.lbl_Yards.Size = New System.Drawing.Size(64, 13)
        Me.lbl_Yards.TabIndex = 86
        Me.lbl_Yards.Text = "Yards:"
        Me.lbl_Yards.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Feet
        '
        Me.lbl_Feet.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Feet.Location = New System.Drawing.Point(273, 39)
        Me.lbl_Feet.Name = "lbl_Feet"
        Me.lbl_Feet.Size = New System.Drawing.Size(64, 13)
        Me.lbl_Feet.TabIndex = 85
        Me.lbl_Feet.Text = "Feet:"
        Me.lbl_Feet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Inches
        '
        Me.lbl_Inches.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Inches.Location = New System.Drawing.Point(273, 21)
        Me.lbl_Inches.Name = "lbl_Inches"
        Me.lbl_Inches.Size = New System.Drawing.Size(64, 13)
        Me.lbl_Inches.TabIndex = 84
        Me.lbl_Inches.Text = "Inches:"
        Me.lbl_Inches.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.White
        Me.lblMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMessage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMessage.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblMessage.Location = New System.Drawing.Point(39, 186)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(290, 13)
        Me.lblMessage.TabIndex = 93
        Me.lblMessage.Text = "-"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_MSG
        '
        Me.lbl_MSG.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.lbl_MSG.Location = New System.Drawing.Point(0, 186)
        Me.lbl_MSG.Name = "lbl_MSG"
        Me.lbl_MSG.Size = New System.Drawing.Size(37, 13)
        Me.lbl_MSG.TabIndex = 92
        Me.lbl_MSG.Text = "MSG:"
        Me.lbl_MSG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.White
        Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTime.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblTime.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblTime.Location = New System.Drawing.Point(59, 72)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(192, 13)
        Me.lblTime.TabIndex = 101
        Me.lblTime.Text = "0"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTime.Visible = False
        '
        'lbl_Time
        '
        Me.lbl_Time.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Time.Location = New System.Drawing.Point(11, 72)
        Me.lbl_Time.Name = "lbl_Time"
        Me.lbl_Time.Size = New System.Drawing.Size(46, 13)
        Me.lbl_Time.TabIndex = 100
        Me.lbl_Time.Text = "Time:"
        Me.lbl_Time.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Time.Visible = False
        '
        'lblSpeed
        '
        Me.lblSpeed.BackColor = System.Drawing.Color.White
        Me.lblSpeed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSpeed.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSpeed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblSpeed.Location = New System.Drawing.Point(59, 56)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Size = New System.Drawing.Size(192, 13)
        Me.lblSpeed.TabIndex = 99
        Me.lblSpeed.Text = "0"
        Me.lblSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Speed
        '
        Me.lbl_Speed.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Speed.Location = New System.Drawing.Point(2, 56)
        Me.lbl_Speed.Name = "lbl_Speed"
        Me.lbl_Speed.Size = New System.Drawing.Size(55, 13)
        Me.lbl_Speed.TabIndex = 98
        Me.lbl_Speed.Text = "Speed:"
        Me.lbl_Speed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAX
        '
        Me.lblMAX.BackColor = System.Drawing.Color.White
        Me.lblMAX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAX.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMAX.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblMAX.Location = New System.Drawing.Point(59, 22)
        Me.lblMAX.Name = "lblMAX"
        Me.lblMAX.Size = New System.Drawing.Size(192, 13)
        Me.lblMAX.TabIndex = 97
        Me.lblMAX.Text = "0"
        Me.lblMAX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MAX
        '
        Me.lbl_MAX.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MAX.Location = New System.Drawing.Point(17, 22)
        Me.lbl_MAX.Name = "lbl_MAX"
        Me.lbl_MAX.Size = New System.Drawing.Size(40, 13)
        Me.lbl_MAX.TabIndex = 96
        Me.lbl_MAX.Text = "MAX:"
        Me.lbl_MAX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAVG
        '
        Me.lblAVG.BackColor = System.Drawing.Color.White
        Me.lblAVG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAVG.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblAVG.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblAVG.Location = New System.Drawing.Point(59, 39)
        Me.lblAVG.Name = "lblAVG"
        Me.lblAVG.Size = New System.Drawing.Size(192, 13)
        Me.lblAVG.TabIndex = 95
        Me.lblAVG.Text = "0"
        Me.lblAVG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AVG
        '
        Me.lbl_AVG.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AVG.Location = New System.Drawing.Point(17, 39)
        Me.lbl_AVG.Name = "lbl_AVG"
        Me.lbl_AVG.Size = New System.Drawing.Size(40, 13)
        Me.lbl_AVG.TabIndex = 94
        Me.lbl_AVG.Text = "AVG:"
        Me.lbl_AVG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalMiles
        '
        Me.txtTotalMiles.BackColor = System.Drawing.Color.White
        Me.txtTotalMiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalMiles.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtTotalMiles.Location = New System.Drawing.Point(339, 114)
        Me.txtTotalMiles.Name = "txtTotalMiles"
        Me.txtTotalMiles.Size = New System.Drawing.Size(116, 13)
        Me.txtTotalMiles.TabIndex = 103
        Me.txtTotalMiles.Text = "0"
        Me.txtTotalMiles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_TotalMiles
        '
        Me.lbl_TotalMiles.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalMiles.Location = New System.Drawing.Point(251, 114)
        Me.lbl_TotalMiles.Name = "lbl_TotalMiles"
        Me.lbl_TotalMiles.Size = New System.Drawing.Size(86, 13)
        Me.lbl_TotalMiles.TabIndex = 102
        Me.lbl_TotalMiles.Text = "Total Miles:"
        Me.lbl_TotalMiles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'micetravelerads
        '
        Me.micetravelerads.Location = New System.Drawing.Point(2, 130)
        Me.micetravelerads.MinimumSize = New System.Drawing.Size(20, 20)
        Me.micetravelerads.Name = "micetravelerads"
        Me.micetravelerads.ScrollBarsEnabled = False
        Me.micetravelerads.Size = New System.Drawing.Size(456, 53)
        Me.micetravelerads.TabIndex = 106
        Me.micetravelerads.Url = New System.Uri("", System.UriKind.Relative)
        '
        'TitleBar
        '
        Me.TitleBar.BackColor = System.Drawing.Color.SandyBrown
        Me.TitleBar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TitleBar.Controls.Add(Me.picIcon)
        Me.TitleBar.Controls.Add(Me.btnMin)
        Me.TitleBar.Controls.Add(Me.btnExit)
        Me.TitleBar.Controls.Add(Me.lblWWW)
        Me.TitleBar.Controls.Add(Me.lblTitle)
        Me.TitleBar.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleBar.Location = New System.Drawing.Point(0, 0)
        Me.TitleBar.Name = "TitleBar"
        Me.TitleBar.Size = New System.Drawing.Size(462, 33)
        Me.TitleBar.TabIndex = 107
        '
        'picIcon
        '
        Me.picIcon.Image = My.Resources.Resources.mouse_app
        Me.picIcon.Location = New System.Drawing.Point(1, 0)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(50, 31)
        Me.picIcon.TabIndex = 5
        Me.picIcon.TabStop = False
        '
        'btnMin
        '
        Me.btnMin.Location = New System.Drawing.Point(400, 5)
        Me.btnMin.Name = "btnMin"
        Me.btnMin.Size = New System.Drawing.Size(27, 23)
        Me.btnMin.TabIndex = 3
        Me.btnMin.Text = "-"
        Me.btnMin.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(433, 5)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(24, 23)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "X"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'lblWWW
        '
        Me.lblWWW.AutoSize = True
        Me.lblWWW.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWWW.Location = New System.Drawing.Point(52, 17)
        Me.lblWWW.Name = "lblWWW"
        Me.lblWWW.Size = New System.Drawing.Size(144, 13)
        Me.lblWWW.TabIndex = 1
        Me.lblWWW.Text = "www.mousemiles.example"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(52, 1)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(136, 18)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Mice Travelers"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnSay)
        Me.Panel1.Controls.Add(Me.txtSay)
        Me.Panel1.Controls.Add(Me.txtChat)
        Me.Panel1.Controls.Add(Me.micetravelerads)
        Me.Panel1.Controls.Add(Me.txtTotalMiles)
        Me.Panel1.Controls.Add(Me.lbl_TotalMiles)
        Me.Panel1.Controls.Add(Me.lblTime)
        Me.Panel1.Controls.Add(Me.lbl_Time)
        Me.Panel1.Controls.Add(Me.lblSpeed)
        Me.Panel1.Controls.Add(Me.lbl_Speed)
        Me.Panel1.Controls.Add(Me.lblMAX)
        Me.Panel1.Controls.Add(Me.lbl_MAX)
        Me.Panel1.Controls.Add(Me.lblAVG)
        Me.Panel1.Controls.Add(Me.lbl_AVG)
        Me.Panel1.Controls.Add(Me.lblMessage)
        Me.Panel1.Controls.Add(Me.lbl_MSG)
        Me.Panel1.Controls.Add(Me.txtFurlongs)
        Me.Panel1.Controls.Add(Me.txtYards)
        Me.Panel1.Controls.Add(Me.txtFeet)
        Me.Panel1.Controls.Add(Me.txtInches)
        Me.Panel1.Controls.Add(Me.lbl_Furlongs)
        Me.Panel1.Controls.Add(Me.lbl_Yards)
        Me.Panel1.Controls.Add(Me.lbl_Feet)
        Me.Panel1.Controls.Add(Me.lbl_Inches)
        Me.Panel1.Controls.Add(Me.txtPixels)
        Me.Panel1.Controls.Add(Me.txtMiles)
        Me.Panel1.Controls.Add(Me.lbl_Pixels)
        Me.Panel1.Controls.Add(Me.lbl_Miles)
        Me.Panel1.Controls.Add(Me.lbl_Ver)
        Me.Panel1.Controls.Add(Me.lblVer)
        Me.Panel1.Controls.Add(Me.mnuMice)
        Me.Panel1.Location = New System.Drawing.Point(0, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(462, 204)
        Me.Panel1.TabIndex = 108
        '
        'btnSay
        '
        Me.btnSay.BackColor = System.Drawing.Color.SandyBrown
        Me.btnSay.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSay.Location = New System.Drawing.Point(212, 108)
        Me.btnSay.Name = "btnSay"
        Me.btnSay.Size = New System.Drawing.Size(37, 19)
        Me.btnSay.TabIndex = 110
        Me.btnSay.Text = "Say"
        Me.btnSay.UseVisualStyleBackColor = False
        Me.btnSay.Visible = False
        '
        'txtSay
        '
        Me.txtSay.Location = New System.Drawing.Point(11, 107)
        Me.txtSay.MaxLength = 25
        Me.txtSay.Name = "txtSay"
        Me.txtSay.Size = New System.Drawing.Size(194, 20)
        Me.txtSay.TabIndex = 109
        Me.txtSay.Visible = False
        '
        'txtChat
        '
        Me.txtChat.Location = New System.Drawing.Point(11, 21)
        Me.txtChat.Multiline = True
        Me.txtChat.Name = "txtChat"
        Me.txtChat.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtChat.Size = New System.Drawing.Size(240, 83)
        Me.txtChat.TabIndex = 108
        Me.txtChat.Visible = False
        '
        'mnuMice
        '
        Me.mnuMice.AutoSize = False
        Me.mnuMice.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.mnuMice.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuMice.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuChat})
        Me.mnuMice.Location = New System.Drawing.Point(0, 0)
        Me.mnuMice.Name = "mnuMice"
        Me.mnuMice.Size = New System.Drawing.Size(460, 21)
        Me.mnuMice.Stretch = False
        Me.mnuMice.TabIndex = 107
        Me.mnuMice.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSaveSteps, Me.ToolStripSeparator2, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(43, 17)
        Me.mnuFile.Text = "File"
        '
        'mnuSaveSteps
        '
        Me.mnuSaveSteps.Name = "mnuSaveSteps"
        Me.mnuSaveSteps.Size = New System.Drawing.Size(157, 22)
        Me.mnuSaveSteps.Text = "Save Steps"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(154, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(157, 22)
        Me.mnuExit.Text = "Exit"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStartTraveling, Me.mnuStartWithWidows, Me.ToolStripSeparator1, Me.mnuResetLogin})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(68, 17)
        Me.mnuOptions.Text = "Options"
        '
        'mnuStartTraveling
        '
        Me.mnuStartTraveling.Name = "mnuStartTraveling"
        Me.mnuStartTraveling.Size = New System.Drawing.Size(203, 22)
        Me.mnuStartTraveling.Text = "Start Traveling"
        '
        'mnuStartWithWidows
        '
        Me.mnuStartWithWidows.Checked = True
        Me.mnuStartWithWidows.CheckOnClick = True
        Me.mnuStartWithWidows.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuStartWithWidows.Name = "mnuStartWithWidows"
        Me.mnuStartWithWidows.Size = New System.Drawing.Size(203, 22)
        Me.mnuStartWithWidows.Text = "Start With Widows"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(200, 6)
        '
        'mnuResetLogin
        '
        Me.mnuResetLogin.Name = "mnuResetLogin"
        Me.mnuResetLogin.Size = New System.Drawing.Size(203, 22)
        Me.mnuResetLogin.Text = "Reset Login"
        '
        'mnuChat
        '
        Me.mnuChat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConnect})
        Me.mnuChat.Name = "mnuChat"
        Me.mnuChat.Size = New System.Drawing.Size(48, 17)
        Me.mnuChat.Text = "Chat"
        Me.mnuChat.Visible = False
        '
        'mnuConnect
        '
        Me.mnuConnect.Name = "mnuConnect"
        Me.mnuConnect.Size = New System.Drawing.Size(152, 22)
        Me.mnuConnect.Text = "Connect"
        '
        'micetravelers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(462, 239)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TitleBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuMice
        Me.MaximizeBox = False
        Me.Name = "micetravelers"
        Me.Text = "Mice Travelers - www.mousemiles.example"
        Me.TitleBar.ResumeLayout(False)
        Me.TitleBar.PerformLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.mnuMice.ResumeLayout(False)
        Me.mnuMice.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Ver As System.Windows.Forms.Label
    Friend WithEvents lblVer As System.Windows.Forms.Label
    Friend WithEvents txtPixels As System.Windows.Forms.Label
    Friend WithEvents txtMiles As System.Windows.Forms.Label
    Friend WithEvents lbl_Pixels As System.Windows.Forms.Label
    Friend WithEvents lbl_Miles As System.Windows.Forms.Label
    Friend WithEvents myTimer As System.Windows.Forms.Timer
    Friend WithEvents sysTray As System.Windows.Forms.NotifyIcon
    Friend WithEvents SendTimer As System.Windows.Forms.Timer
    Friend WithEvents txtFurlongs As System.Windows.Forms.Label
    Friend WithEvents txtYards As System.Windows.Forms.Label
    Friend WithEvents txtFeet As System.Windows.Forms.Label
    Friend WithEvents txtInches As System.Windows.Forms.Label
    Friend WithEvents lbl_Furlongs As System.Windows.Forms.Label
    Friend WithEvents lbl_Yards As System.Windows.Forms.Label
    Friend WithEvents lbl_Feet As System.Windows.Forms.Label
    Friend WithEvents lbl_Inches As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lbl_MSG As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lbl_Time As System.Windows.Forms.Label
    Friend WithEvents lblSpeed As System.Windows.Forms.Label
    Friend WithEvents lbl_Speed As System.Windows.Forms.Label
    Friend WithEvents lblMAX As System.Windows.Forms.Label
    Friend WithEvents lbl_MAX As System.Windows.Forms.Label
    Friend WithEvents lblAVG As System.Windows.Forms.Label
    Friend WithEvents lbl_AVG As System.Windows.Forms.Label
    Friend WithEvents txtTotalMiles As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalMiles As System.Windows.Forms.Label
    Friend WithEvents micetravelerads As System.Windows.Forms.WebBrowser
    Friend WithEvents TitleBar As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnMin As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblWWW As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents mnuMice As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveSteps As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuResetLogin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStartTraveling As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStartWithWidows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuChat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConnect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSay As System.Windows.Forms.Button
    Friend WithEvents txtSay As System.Windows.Forms.TextBox
    Friend WithEvents txtChat As System.Windows.Forms.TextBox

End Class
