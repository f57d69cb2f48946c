Partial Public Class Form1
#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuNewGame = New System.Windows.Forms.MenuItem
        Me.MenuSpeed = New System.Windows.Forms.MenuItem
        Me.MenuSpdCD = New System.Windows.Forms.MenuItem
        Me.MenuSpdDD = New System.Windows.Forms.MenuItem
        Me.Menuspdgame = New System.Windows.Forms.MenuItem
        Me.Menu_Exit = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuCheat = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuStdUno = New System.Windows.Forms.MenuItem
        Me.MenuRALREDORCards = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuUnoLaunch = New System.Windows.Forms.MenuItem
        Me.MenuStack4 = New System.Windows.Forms.MenuItem
        Me.MenuStack2 = New System.Windows.Forms.MenuItem
        Me.MenuNoMad = New System.Windows.Forms.MenuItem
        Me.MenuSwitcher = New System.Windows.Forms.MenuItem
        Me.MenuDumpCards = New System.Windows.Forms.MenuItem
        Me.MenuScores = New System.Windows.Forms.MenuItem
        Me.MenuSort = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuHelpCards = New System.Windows.Forms.MenuItem
        Me.MenuHelpRules = New System.Windows.Forms.MenuItem
        Me.MenuAbout = New System.Windows.Forms.MenuItem
        Me.GPic = New System.Windows.Forms.PictureBox
        Me.GS = New System.Windows.Forms.HScrollBar
        Me.GName = New System.Windows.Forms.Label
        Me.GCARDS = New System.Windows.Forms.Label
        Me.DCARDS = New System.Windows.Forms.Label
        Me.DName = New System.Windows.Forms.Label
        Me.DS = New System.Windows.Forms.HScrollBar
        Me.DRAW = New System.Windows.Forms.PictureBox
        Me.D5 = New System.Windows.Forms.PictureBox
        Me.DPic = New System.Windows.Forms.PictureBox
        Me.MCARDS = New System.Windows.Forms.Label
        Me.MName = New System.Windows.Forms.Label
        Me.MS = New System.Windows.Forms.HScrollBar
        Me.MPic = New System.Windows.Forms.PictureBox
        Me.OCARDS = New System.Windows.Forms.Label
        Me.ONAME = New System.Windows.Forms.Label
        Me.OS = New System.Windows.Forms.HScrollBar
        Me.OPIC = New System.Windows.Forms.PictureBox
        Me.FCARDS = New System.Windows.Forms.Label
        Me.FNAME = New System.Windows.Forms.Label
        Me.FS = New System.Windows.Forms.HScrollBar
        Me.FPIC = New System.Windows.Forms.PictureBox
        Me.JCARDS = New System.Windows.Forms.Label
        Me.JName = New System.Windows.Forms.Label
        Me.JS = New System.Windows.Forms.HScrollBar
        Me.JPic = New System.Windows.Forms.PictureBox
        Me.PCARDS = New System.Windows.Forms.Label
        Me.PS = New System.Windows.Forms.HScrollBar
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.D4 = New System.Windows.Forms.PictureBox
        Me.D3 = New System.Windows.Forms.PictureBox
        Me.D2 = New System.Windows.Forms.PictureBox
        Me.D1 = New System.Windows.Forms.PictureBox
        Me.DISCARD = New System.Windows.Forms.PictureBox
        Me.G5 = New System.Windows.Forms.PictureBox
        Me.G4 = New System.Windows.Forms.PictureBox
        Me.G3 = New System.Windows.Forms.PictureBox
        Me.G2 = New System.Windows.Forms.PictureBox
        Me.G1 = New System.Windows.Forms.PictureBox
        Me.O1 = New System.Windows.Forms.PictureBox
        Me.O2 = New System.Windows.Forms.PictureBox
        Me.O3 = New System.Windows.Forms.PictureBox
        Me.O4 = New System.Windows.Forms.PictureBox
        Me.O5 = New System.Windows.Forms.PictureBox
        Me.F1 = New System.Windows.Forms.PictureBox
        Me.F2 = New System.Windows.Forms.PictureBox
        Me.F3 = New System.Windows.Forms.PictureBox
        Me.F4 = New System.Windows.Forms.PictureBox
        Me.F5 = New System.Windows.Forms.PictureBox
        Me.J1 = New System.Windows.Forms.PictureBox
        Me.J2 = New System.Windows.Forms.PictureBox
        Me.J3 = New System.Windows.Forms.PictureBox
        Me.J4 = New System.Windows.Forms.PictureBox
        Me.J5 = New System.Windows.Forms.PictureBox
        Me.M5 = New System.Windows.Forms.PictureBox
        Me.M4 = New System.Windows.Forms.PictureBox
        Me.M3 = New System.Windows.Forms.PictureBox
        Me.M2 = New System.Windows.Forms.PictureBox
        Me.M1 = New System.Windows.Forms.PictureBox
        Me.P1 = New System.Windows.Forms.PictureBox
        Me.P2 = New System.Windows.Forms.PictureBox
        Me.P3 = New System.Windows.Forms.PictureBox
        Me.P4 = New System.Windows.Forms.PictureBox
        Me.P5 = New System.Windows.Forms.PictureBox
        Me.gchat = New System.Windows.Forms.Label
        Me.Dchat = New System.Windows.Forms.Label
        Me.mchat = New System.Windows.Forms.Label
        Me.OChat = New System.Windows.Forms.Label
        Me.FChat = New System.Windows.Forms.Label
        Me.jchat = New System.Windows.Forms.Label
        Me.PName = New System.Windows.Forms.Label
        Me.DCColor = New System.Windows.Forms.Label
        Me.FlyingCard = New System.Windows.Forms.PictureBox
        Me.DirectionBox = New System.Windows.Forms.PictureBox
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.P6 = New System.Windows.Forms.PictureBox
        Me.P7 = New System.Windows.Forms.PictureBox
        Me.SortpHand = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem4, Me.MenuScores, Me.MenuSort, Me.MenuItem11})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuNewGame, Me.MenuSpeed, Me.Menu_Exit, Me.MenuItem5, Me.MenuItem3, Me.MenuCheat})
        Me.MenuItem1.Text = "Hot Death Uno"
        '
        'MenuNewGame
        '
        Me.MenuNewGame.Index = 0
        Me.MenuNewGame.Text = "New Game"
        '
        'MenuSpeed
        '
        Me.MenuSpeed.Index = 1
        Me.MenuSpeed.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuSpdCD, Me.MenuSpdDD, Me.Menuspdgame})
        Me.MenuSpeed.Text = "Speed"
        '
        'MenuSpdCD
        '
        Me.MenuSpdCD.Index = 0
        Me.MenuSpdCD.Text = "Chat Delay (1500)"
        '
        'MenuSpdDD
        '
        Me.MenuSpdDD.Index = 1
        Me.MenuSpdDD.Text = "Draw Delay (1)"
        '
        'Menuspdgame
        '
        Me.Menuspdgame.Index = 2
        Me.Menuspdgame.Text = "Game Play Delay (50)"
        '
        'Menu_Exit
        '
        Me.Menu_Exit.Index = 2
        Me.Menu_Exit.Text = "Exit"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Enabled = False
        Me.MenuItem3.Index = 4
        Me.MenuItem3.Text = "Report"
        '
        'MenuCheat
        '
        Me.MenuCheat.Enabled = False
        Me.MenuCheat.Index = 5
        Me.MenuCheat.Text = "Cheat"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuStdUno, Me.MenuRALREDORCards, Me.MenuItem2, Me.MenuUnoLaunch, Me.MenuStack4, Me.MenuStack2, Me.MenuNoMad, Me.MenuSwitcher, Me.MenuDumpCards})
        Me.MenuItem4.Text = "Rules"
        '
        'MenuStdUno
        '
        Me.MenuStdUno.Index = 0
        Me.MenuStdUno.Text = "Standard Uno"
        '
        'MenuRALREDORCards
        '
        Me.MenuRALREDORCards.Checked = True
        Me.MenuRALREDORCards.Index = 1
        Me.MenuRALREDORCards.Text = "Hot Death Cards"
        '
        'MenuItem2
        '
        Me.MenuItem2.Enabled = False
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "-"
        '
        'MenuUnoLaunch
        '
        Me.MenuUnoLaunch.Index = 3
        Me.MenuUnoLaunch.Text = "Uno Launcher"
        '
        'MenuStack4
        '
        Me.MenuStack4.Checked = True
        Me.MenuStack4.Index = 4
        Me.MenuStack4.Text = "Stack Draw 4's"
        '
        'MenuStack2
        '
        Me.MenuStack2.Checked = True
        Me.MenuStack2.Index = 5
        Me.MenuStack2.Text = "Stack Draw 2's"
        '
        'MenuNoMad
        '
        Me.MenuNoMad.Checked = True
        Me.MenuNoMad.Index = 6
        Me.MenuNoMad.Text = "No Mad On 3 Players"
        '
        'MenuSwitcher
        '
        Me.MenuSwitcher.Index = 7
        Me.MenuSwitcher.Text = "Hand Switchers"
        '
        'MenuDumpCards
        '
        Me.MenuDumpCards.Index = 8
        Me.MenuDumpCards.Text = "Dump Cards"
        '
        'MenuScores
        '
        Me.MenuScores.Index = 2
        Me.MenuScores.Text = "Show Scores"
        '
        'MenuSort
        '
        Me.MenuSort.Index = 3
        Me.MenuSort.Text = "Sort Hand"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 4
        Me.MenuItem11.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuHelpCards, Me.MenuHelpRules, Me.MenuAbout})
        Me.MenuItem11.Text = "Help"
        '
        'MenuHelpCards
        '
        Me.MenuHelpCards.Index = 0
        Me.MenuHelpCards.Text = "Help On Cards"
        '
        'MenuHelpRules
        '
        Me.MenuHelpRules.Index = 1
        Me.MenuHelpRules.Text = "Help On Rules"
        '
        'MenuAbout
        '
        Me.MenuAbout.Index = 2
        Me.MenuAbout.Text = "About"
        '
        'GPic
        '
        Me.GPic.Location = New System.Drawing.Point(24, 392)
        Me.GPic.Name = "GPic"
        Me.GPic.Size = New System.Drawing.Size(144, 144)
        Me.GPic.TabIndex = 1
        Me.GPic.TabStop = False
        Me.GPic.Visible = False
        '
        'GS
        '
        Me.GS.LargeChange = 2
        Me.GS.Location = New System.Drawing.Point(192, 488)
        Me.GS.Maximum = 1
        Me.GS.Name = "GS"
        Me.GS.Size = New System.Drawing.Size(224, 32)
        Me.GS.TabIndex = 9
        Me.GS.Visible = False
        '
        'GName
        '
        Me.GName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GName.Location = New System.Drawing.Point(24, 544)
        Me.GName.Name = "GName"
        Me.GName.Size = New System.Drawing.Size(144, 24)
        Me.GName.TabIndex = 10
        Me.GName.Text = "Grigorian"
        Me.GName.Visible = False
        '
        'GCARDS
        '
        Me.GCARDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GCARDS.Location = New System.Drawing.Point(192, 528)
        Me.GCARDS.Name = "GCARDS"
        Me.GCARDS.Size = New System.Drawing.Size(40, 32)
        Me.GCARDS.TabIndex = 11
        Me.GCARDS.Text = "23"
        Me.GCARDS.Visible = False
        '
        'DCARDS
        '
        Me.DCARDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DCARDS.Location = New System.Drawing.Point(192, 336)
        Me.DCARDS.Name = "DCARDS"
        Me.DCARDS.Size = New System.Drawing.Size(40, 32)
        Me.DCARDS.TabIndex = 22
        Me.DCARDS.Text = "23"
        Me.DCARDS.Visible = False
        '
        'DName
        '
        Me.DName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DName.Location = New System.Drawing.Point(24, 352)
        Me.DName.Name = "DName"
        Me.DName.Size = New System.Drawing.Size(144, 24)
        Me.DName.TabIndex = 21
        Me.DName.Text = "Destiny"
        Me.DName.Visible = False
        '
        'DS
        '
        Me.DS.LargeChange = 2
        Me.DS.Location = New System.Drawing.Point(192, 296)
        Me.DS.Maximum = 1
        Me.DS.Name = "DS"
        Me.DS.Size = New System.Drawing.Size(224, 32)
        Me.DS.TabIndex = 20
        Me.DS.Visible = False
        '
        'DRAW
        '
        Me.DRAW.Image = CType(resources.GetObject("DRAW.Image"), System.Drawing.Image)
        Me.DRAW.Location = New System.Drawing.Point(488, 152)
        Me.DRAW.Name = "DRAW"
        Me.DRAW.Size = New System.Drawing.Size(64, 88)
        Me.DRAW.TabIndex = 18
        Me.DRAW.TabStop = False
        Me.DRAW.Visible = False
        '
        'D5
        '
        Me.D5.Image = CType(resources.GetObject("D5.Image"), System.Drawing.Image)
        Me.D5.Location = New System.Drawing.Point(352, 200)
        Me.D5.Name = "D5"
        Me.D5.Size = New System.Drawing.Size(64, 88)
        Me.D5.TabIndex = 17
        Me.D5.TabStop = False
        Me.D5.Visible = False
        '
        'DPic
        '
        Me.DPic.Location = New System.Drawing.Point(24, 200)
        Me.DPic.Name = "DPic"
        Me.DPic.Size = New System.Drawing.Size(144, 144)
        Me.DPic.TabIndex = 12
        Me.DPic.TabStop = False
        Me.DPic.Visible = False
        '
        'MCARDS
        '
        Me.MCARDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MCARDS.Location = New System.Drawing.Point(192, 144)
        Me.MCARDS.Name = "MCARDS"
        Me.MCARDS.Size = New System.Drawing.Size(40, 32)
        Me.MCARDS.TabIndex = 33
        Me.MCARDS.Text = "23"
        Me.MCARDS.Visible = False
        '
        'MName
        '
        Me.MName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MName.Location = New System.Drawing.Point(24, 168)
        Me.MName.Name = "MName"
        Me.MName.Size = New System.Drawing.Size(144, 24)
        Me.MName.TabIndex = 32
        Me.MName.Text = "Magic"
        Me.MName.Visible = False
        '
        'MS
        '
        Me.MS.LargeChange = 2
        Me.MS.Location = New System.Drawing.Point(192, 104)
        Me.MS.Maximum = 1
        Me.MS.Name = "MS"
        Me.MS.Size = New System.Drawing.Size(224, 32)
        Me.MS.TabIndex = 31
        Me.MS.Visible = False
        '
        'MPic
        '
        Me.MPic.Location = New System.Drawing.Point(24, 8)
        Me.MPic.Name = "MPic"
        Me.MPic.Size = New System.Drawing.Size(144, 160)
        Me.MPic.TabIndex = 23
        Me.MPic.TabStop = False
        Me.MPic.Visible = False
        '
        'OCARDS
        '
        Me.OCARDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OCARDS.Location = New System.Drawing.Point(784, 152)
        Me.OCARDS.Name = "OCARDS"
        Me.OCARDS.Size = New System.Drawing.Size(40, 32)
        Me.OCARDS.TabIndex = 44
        Me.OCARDS.Text = "23"
        Me.OCARDS.Visible = False
        '
        'ONAME
        '
        Me.ONAME.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ONAME.Location = New System.Drawing.Point(832, 160)
        Me.ONAME.Name = "ONAME"
        Me.ONAME.Size = New System.Drawing.Size(176, 24)
        Me.ONAME.TabIndex = 43
        Me.ONAME.Text = "Blue Screen of Death"
        Me.ONAME.Visible = False
        '
        'OS
        '
        Me.OS.LargeChange = 2
        Me.OS.Location = New System.Drawing.Point(616, 104)
        Me.OS.Maximum = 1
        Me.OS.Name = "OS"
        Me.OS.Size = New System.Drawing.Size(224, 32)
        Me.OS.TabIndex = 42
        Me.OS.Visible = False
        '
        'OPIC
        '
        Me.OPIC.Location = New System.Drawing.Point(856, 8)
        Me.OPIC.Name = "OPIC"
        Me.OPIC.Size = New System.Drawing.Size(144, 144)
        Me.OPIC.TabIndex = 34
        Me.OPIC.TabStop = False
        Me.OPIC.Visible = False
        '
        'FCARDS
        '
        Me.FCARDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FCARDS.Location = New System.Drawing.Point(808, 336)
        Me.FCARDS.Name = "FCARDS"
        Me.FCARDS.Size = New System.Drawing.Size(40, 32)
        Me.FCARDS.TabIndex = 55
        Me.FCARDS.Text = "23"
        Me.FCARDS.Visible = False
        '
        'FNAME
        '
        Me.FNAME.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FNAME.Location = New System.Drawing.Point(864, 368)
        Me.FNAME.Name = "FNAME"
        Me.FNAME.Size = New System.Drawing.Size(144, 24)
        Me.FNAME.TabIndex = 54
        Me.FNAME.Text = "Felle"
        Me.FNAME.Visible = False
        '
        'FS
        '
        Me.FS.LargeChange = 2
        Me.FS.Location = New System.Drawing.Point(624, 296)
        Me.FS.Maximum = 1
        Me.FS.Name = "FS"
        Me.FS.Size = New System.Drawing.Size(224, 32)
        Me.FS.TabIndex = 53
        Me.FS.Visible = False
        '
        'FPIC
        '
        Me.FPIC.Location = New System.Drawing.Point(864, 184)
        Me.FPIC.Name = "FPIC"
        Me.FPIC.Size = New System.Drawing.Size(144, 176)
        Me.FPIC.TabIndex = 45
        Me.FPIC.TabStop = False
        Me.FPIC.Visible = False
        '
        'JCARDS
        '
        Me.JCARDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JCARDS.Location = New System.Drawing.Point(808, 536)
        Me.JCARDS.Name = "JCARDS"
        Me.JCARDS.Size = New System.Drawing.Size(40, 32)
        Me.JCARDS.TabIndex = 66
        Me.JCARDS.Text = "23"
        Me.JCARDS.Visible = False
        '
        'JName
        '
        Me.JName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JName.Location = New System.Drawing.Point(864, 552)
        Me.JName.Name = "JName"
        Me.JName.Size = New System.Drawing.Size(144, 24)
        Me.JName.TabIndex = 65
        Me.JName.Text = "GrimmJack"
        Me.JName.Visible = False
        '
        'JS
        '
        Me.JS.LargeChange = 2
        Me.JS.Location = New System.Drawing.Point(624, 496)
        Me.JS.Maximum = 1
        Me.JS.Name = "JS"
        Me.JS.Size = New System.Drawing.Size(224, 32)
        Me.JS.TabIndex = 64
        Me.JS.Visible = False
        '
        'JPic
        '
        Me.JPic.Location = New System.Drawing.Point(864, 400)
        Me.JPic.Name = "JPic"
        Me.JPic.Size = New System.Drawing.Size(144, 144)
        Me.JPic.TabIndex = 56
        Me.JPic.TabStop = False
        Me.JPic.Visible = False
        '
        'PCARDS
        '
        Me.PCARDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCARDS.Location = New System.Drawing.Point(512, 504)
        Me.PCARDS.Name = "PCARDS"
        Me.PCARDS.Size = New System.Drawing.Size(32, 32)
        Me.PCARDS.TabIndex = 77
        Me.PCARDS.Text = "23"
        Me.PCARDS.Visible = False
        '
        'PS
        '
        Me.PS.LargeChange = 2
        Me.PS.Location = New System.Drawing.Point(416, 640)
        Me.PS.Maximum = 1
        Me.PS.Name = "PS"
        Me.PS.Size = New System.Drawing.Size(224, 32)
        Me.PS.TabIndex = 76
        Me.PS.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(150, 190)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'D4
        '
        Me.D4.Image = CType(resources.GetObject("D4.Image"), System.Drawing.Image)
        Me.D4.Location = New System.Drawing.Point(312, 200)
        Me.D4.Name = "D4"
        Me.D4.Size = New System.Drawing.Size(64, 88)
        Me.D4.TabIndex = 19
        Me.D4.TabStop = False
        Me.D4.Visible = False
        '
        'D3
        '
        Me.D3.Image = CType(resources.GetObject("D3.Image"), System.Drawing.Image)
        Me.D3.Location = New System.Drawing.Point(272, 200)
        Me.D3.Name = "D3"
        Me.D3.Size = New System.Drawing.Size(64, 88)
        Me.D3.TabIndex = 80
        Me.D3.TabStop = False
        Me.D3.Visible = False
        '
        'D2
        '
        Me.D2.Image = CType(resources.GetObject("D2.Image"), System.Drawing.Image)
        Me.D2.Location = New System.Drawing.Point(232, 200)
        Me.D2.Name = "D2"
        Me.D2.Size = New System.Drawing.Size(64, 88)
        Me.D2.TabIndex = 79
        Me.D2.TabStop = False
        Me.D2.Visible = False
        '
        'D1
        '
        Me.D1.Image = CType(resources.GetObject("D1.Image"), System.Drawing.Image)
        Me.D1.Location = New System.Drawing.Point(192, 200)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(64, 88)
        Me.D1.TabIndex = 78
        Me.D1.TabStop = False
        Me.D1.Visible = False
        '
        'DISCARD
        '
        Me.DISCARD.Image = CType(resources.GetObject("DISCARD.Image"), System.Drawing.Image)
        Me.DISCARD.Location = New System.Drawing.Point(488, 272)
        Me.DISCARD.Name = "DISCARD"
        Me.DISCARD.Size = New System.Drawing.Size(64, 88)
        Me.DISCARD.TabIndex = 81
        Me.DISCARD.TabStop = False
        Me.DISCARD.Visible = False
        '
        'G5
        '
        Me.G5.Image = CType(resources.GetObject("G5.Image"), System.Drawing.Image)
        Me.G5.Location = New System.Drawing.Point(352, 392)
        Me.G5.Name = "G5"
        Me.G5.Size = New System.Drawing.Size(64, 88)
        Me.G5.TabIndex = 82
        Me.G5.TabStop = False
        Me.G5.Visible = False
        '
        'G4
        '
        Me.G4.Image = CType(resources.GetObject("G4.Image"), System.Drawing.Image)
        Me.G4.Location = New System.Drawing.Point(312, 392)
        Me.G4.Name = "G4"
        Me.G4.Size = New System.Drawing.Size(64, 88)
        Me.G4.TabIndex = 83
        Me.G4.TabStop = False
        Me.G4.Visible = False
        '
        'G3
        '
        Me.G3.Image = CType(resources.GetObject("G3.Image"), System.Drawing.Image)
        Me.G3.Location = New System.Drawing.Point(272, 392)
        Me.G3.Name = "G3"
        Me.G3.Size = New System.Drawing.Size(64, 88)
        Me.G3.TabIndex = 86
        Me.G3.TabStop = False
        Me.G3.Visible = False
        '
        'G2
        '
        Me.G2.Image = CType(resources.GetObject("G2.Image"), System.Drawing.Image)
        Me.G2.Location = New System.Drawing.Point(232, 392)
        Me.G2.Name = "G2"
        Me.G2.Size = New System.Drawing.Size(64, 88)
        Me.G2.TabIndex = 85
        Me.G2.TabStop = False
        Me.G2.Visible = False
        '
        'G1
        '
        Me.G1.Image = CType(resources.GetObject("G1.Image"), System.Drawing.Image)
        Me.G1.Location = New System.Drawing.Point(192, 392)
        Me.G1.Name = "G1"
        Me.G1.Size = New System.Drawing.Size(64, 88)
        Me.G1.TabIndex = 84
        Me.G1.TabStop = False
        Me.G1.Visible = False
        '
        'O1
        '
        Me.O1.Image = CType(resources.GetObject("O1.Image"), System.Drawing.Image)
        Me.O1.Location = New System.Drawing.Point(616, 8)
        Me.O1.Name = "O1"
        Me.O1.Size = New System.Drawing.Size(64, 88)
        Me.O1.TabIndex = 87
        Me.O1.TabStop = False
        Me.O1.Visible = False
        '
        'O2
        '
        Me.O2.Image = CType(resources.GetObject("O2.Image"), System.Drawing.Image)
        Me.O2.Location = New System.Drawing.Point(656, 8)
        Me.O2.Name = "O2"
        Me.O2.Size = New System.Drawing.Size(64, 88)
        Me.O2.TabIndex = 88
        Me.O2.TabStop = False
        Me.O2.Visible = False
        '
        'O3
        '
        Me.O3.Image = CType(resources.GetObject("O3.Image"), System.Drawing.Image)
        Me.O3.Location = New System.Drawing.Point(696, 8)
        Me.O3.Name = "O3"
        Me.O3.Size = New System.Drawing.Size(64, 88)
        Me.O3.TabIndex = 91
        Me.O3.TabStop = False
        Me.O3.Visible = False
        '
        'O4
        '
        Me.O4.Image = CType(resources.GetObject("O4.Image"), System.Drawing.Image)
        Me.O4.Location = New System.Drawing.Point(736, 8)
        Me.O4.Name = "O4"
        Me.O4.Size = New System.Drawing.Size(64, 88)
        Me.O4.TabIndex = 90
        Me.O4.TabStop = False
        Me.O4.Visible = False
        '
        'O5
        '
        Me.O5.Image = CType(resources.GetObject("O5.Image"), System.Drawing.Image)
        Me.O5.Location = New System.Drawing.Point(776, 8)
        Me.O5.Name = "O5"
        Me.O5.Size = New System.Drawing.Size(64, 88)
        Me.O5.TabIndex = 89
        Me.O5.TabStop = False
        Me.O5.Visible = False
        '
        'F1
        '
        Me.F1.Image = CType(resources.GetObject("F1.Image"), System.Drawing.Image)
        Me.F1.Location = New System.Drawing.Point(624, 200)
        Me.F1.Name = "F1"
        Me.F1.Size = New System.Drawing.Size(64, 88)
        Me.F1.TabIndex = 92
        Me.F1.TabStop = False
        Me.F1.Visible = False
        '
        'F2
        '
        Me.F2.Image = CType(resources.GetObject("F2.Image"), System.Drawing.Image)
        Me.F2.Location = New System.Drawing.Point(664, 200)
        Me.F2.Name = "F2"
        Me.F2.Size = New System.Drawing.Size(64, 88)
        Me.F2.TabIndex = 93
        Me.F2.TabStop = False
        Me.F2.Visible = False
        '
        'F3
        '
        Me.F3.Image = CType(resources.GetObject("F3.Image"), System.Drawing.Image)
        Me.F3.Location = New System.Drawing.Point(704, 200)
        Me.F3.Name = "F3"
        Me.F3.Size = New System.Drawing.Size(64, 88)
        Me.F3.TabIndex = 96
        Me.F3.TabStop = False
        Me.F3.Visible = False
        '
        'F4
        '
        Me.F4.Image = CType(resources.GetObject("F4.Image"), System.Drawing.Image)
        Me.F4.Location = New System.Drawing.Point(744, 200)
        Me.F4.Name = "F4"
        Me.F4.Size = New System.Drawing.Size(64, 88)
        Me.F4.TabIndex = 95
        Me.F4.TabStop = False
        Me.F4.Visible = False
        '
        'F5
        '
        Me.F5.Image = CType(resources.GetObject("F5.Image"), System.Drawing.Image)
        Me.F5.Location = New System.Drawing.Point(784, 200)
        Me.F5.Name = "F5"
        Me.F5.Size = New System.Drawing.Size(64, 88)
        Me.F5.TabIndex = 94
        Me.F5.TabStop = False
        Me.F5.Visible = False
        '
        'J1
        '
        Me.J1.Image = CType(resources.GetObject("J1.Image"), System.Drawing.Image)
        Me.J1.Location = New System.Drawing.Point(624, 400)
        Me.J1.Name = "J1"
        Me.J1.Size = New System.Drawing.Size(64, 88)
        Me.J1.TabIndex = 97
        Me.J1.TabStop = False
        Me.J1.Visible = False
        '
        'J2
        '
        Me.J2.Image = CType(resources.GetObject("J2.Image"), System.Drawing.Image)
        Me.J2.Location = New System.Drawing.Point(664, 400)
        Me.J2.Name = "J2"
        Me.J2.Size = New System.Drawing.Size(64, 88)
        Me.J2.TabIndex = 98
        Me.J2.TabStop = False
        Me.J2.Visible = False
        '
        'J3
        '
        Me.J3.Image = CType(resources.GetObject("J3.Image"), System.Drawing.Image)
        Me.J3.Location = New System.Drawing.Point(704, 400)
        Me.J3.Name = "J3"
        Me.J3.Size = New System.Drawing.Size(64, 88)
        Me.J3.TabIndex = 101
        Me.J3.TabStop = False
        Me.J3.Visible = False
        '
        'J4
        '
        Me.J4.Image = CType(resources.GetObject("J4.Image"), System.Drawing.Image)
        Me.J4.Location = New System.Drawing.Point(744, 400)
        Me.J4.Name = "J4"
        Me.J4.Size = New System.Drawing.Size(64, 88)
        Me.J4.TabIndex = 100
        Me.J4.TabStop = False
        Me.J4.Visible = False
        '
        'J5
        '
        Me.J5.Image = CType(resources.GetObject("J5.Image"), System.Drawing.Image)
        Me.J5.Location = New System.Drawing.Point(784, 400)
        Me.J5.Name = "J5"
        Me.J5.Size = New System.Drawing.Size(64, 88)
        Me.J5.TabIndex = 99
        Me.J5.TabStop = False
        Me.J5.Visible = False
        '
        'M5
        '
        Me.M5.Image = CType(resources.GetObject("M5.Image"), System.Drawing.Image)
        Me.M5.Location = New System.Drawing.Point(352, 8)
        Me.M5.Name = "M5"
        Me.M5.Size = New System.Drawing.Size(64, 88)
        Me.M5.TabIndex = 102
        Me.M5.TabStop = False
        Me.M5.Visible = False
        '
        'M4
        '
        Me.M4.Image = CType(resources.GetObject("M4.Image"), System.Drawing.Image)
        Me.M4.Location = New System.Drawing.Point(312, 8)
        Me.M4.Name = "M4"
        Me.M4.Size = New System.Drawing.Size(64, 88)
        Me.M4.TabIndex = 103
        Me.M4.TabStop = False
        Me.M4.Visible = False
        '
        'M3
        '
        Me.M3.Image = CType(resources.GetObject("M3.Image"), System.Drawing.Image)
        Me.M3.Location = New System.Drawing.Point(272, 8)
        Me.M3.Name = "M3"
        Me.M3.Size = New System.Drawing.Size(64, 88)
        Me.M3.TabIndex = 106
        Me.M3.TabStop = False
        Me.M3.Visible = False
        '
        'M2
        '
        Me.M2.Image = CType(resources.GetObject("M2.Image"), System.Drawing.Image)
        Me.M2.Location = New System.Drawing.Point(232, 8)
        Me.M2.Name = "M2"
        Me.M2.Size = New System.Drawing.Size(64, 88)
        Me.M2.TabIndex = 105
        Me.M2.TabStop = False
        Me.M2.Visible = False
        '
        'M1
        '
        Me.M1.Image = CType(resources.GetObject("M1.Image"), System.Drawing.Image)
        Me.M1.Location = New System.Drawing.Point(192, 8)
        Me.M1.Name = "M1"
        Me.M1.Size = New System.Drawing.Size(64, 88)
        Me.M1.TabIndex = 104
        Me.M1.TabStop = False
        Me.M1.Visible = False
        '
        'P1
        '
        Me.P1.Image = CType(resources.GetObject("P1.Image"), System.Drawing.Image)
        Me.P1.Location = New System.Drawing.Point(296, 544)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(64, 88)
        Me.P1.TabIndex = 107
        Me.P1.TabStop = False
        Me.P1.Visible = False
        '
        'P2
        '
        Me.P2.Image = CType(resources.GetObject("P2.Image"), System.Drawing.Image)
        Me.P2.Location = New System.Drawing.Point(360, 544)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(64, 88)
        Me.P2.TabIndex = 108
        Me.P2.TabStop = False
        Me.P2.Visible = False
        '
        'P3
        '
        Me.P3.Image = CType(resources.GetObject("P3.Image"), System.Drawing.Image)
        Me.P3.Location = New System.Drawing.Point(424, 544)
        Me.P3.Name = "P3"
        Me.P3.Size = New System.Drawing.Size(64, 88)
        Me.P3.TabIndex = 111
        Me.P3.TabStop = False
        Me.P3.Visible = False
        '
        'P4
        '
        Me.P4.Image = CType(resources.GetObject("P4.Image"), System.Drawing.Image)
        Me.P4.Location = New System.Drawing.Point(488, 544)
        Me.P4.Name = "P4"
        Me.P4.Size = New System.Drawing.Size(64, 88)
        Me.P4.TabIndex = 110
        Me.P4.TabStop = False
        Me.P4.Visible = False
        '
        'P5
        '
        Me.P5.Image = CType(resources.GetObject("P5.Image"), System.Drawing.Image)
        Me.P5.Location = New System.Drawing.Point(552, 544)
        Me.P5.Name = "P5"
        Me.P5.Size = New System.Drawing.Size(64, 88)
        Me.P5.TabIndex = 109
        Me.P5.TabStop = False
        Me.P5.Visible = False
        '
        'gchat
        '
        Me.gchat.BackColor = System.Drawing.Color.Indigo
        Me.gchat.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gchat.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.gchat.Location = New System.Drawing.Point(184, 384)
        Me.gchat.Name = "gchat"
        Me.gchat.Size = New System.Drawing.Size(256, 104)
        Me.gchat.TabIndex = 112
        Me.gchat.Text = "I'm Watching You.."
        Me.gchat.Visible = False
        '
        'Dchat
        '
        Me.Dchat.BackColor = System.Drawing.Color.Chocolate
        Me.Dchat.Font = New System.Drawing.Font("Arial Black", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dchat.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Dchat.Location = New System.Drawing.Point(184, 192)
        Me.Dchat.Name = "Dchat"
        Me.Dchat.Size = New System.Drawing.Size(264, 104)
        Me.Dchat.TabIndex = 113
        Me.Dchat.Text = "It IS your Destiny."
        Me.Dchat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Dchat.Visible = False
        '
        'mchat
        '
        Me.mchat.BackColor = System.Drawing.Color.Snow
        Me.mchat.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mchat.ForeColor = System.Drawing.Color.Red
        Me.mchat.Location = New System.Drawing.Point(176, 8)
        Me.mchat.Name = "mchat"
        Me.mchat.Size = New System.Drawing.Size(256, 96)
        Me.mchat.TabIndex = 114
        Me.mchat.Text = "Ya Just Dont Fuckin Know now do ya!"
        Me.mchat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.mchat.Visible = False
        '
        'OChat
        '
        Me.OChat.BackColor = System.Drawing.Color.Aqua
        Me.OChat.Font = New System.Drawing.Font("Arial Black", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OChat.Location = New System.Drawing.Point(600, 8)
        Me.OChat.Name = "OChat"
        Me.OChat.Size = New System.Drawing.Size(240, 96)
        Me.OChat.TabIndex = 115
        Me.OChat.Text = "Let's Get it ON!"
        Me.OChat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OChat.Visible = False
        '
        'FChat
        '
        Me.FChat.BackColor = System.Drawing.Color.AntiqueWhite
        Me.FChat.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FChat.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.FChat.Location = New System.Drawing.Point(600, 192)
        Me.FChat.Name = "FChat"
        Me.FChat.Size = New System.Drawing.Size(248, 104)
        Me.FChat.TabIndex = 116
        Me.FChat.Text = "and light shall prevail"
        Me.FChat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.FChat.Visible = False
        '
        'jchat
        '
        Me.jchat.BackColor = System.Drawing.Color.Khaki
        Me.jchat.Font = New System.Drawing.Font("Lucida Console", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jchat.Location = New System.Drawing.Point(600, 368)
        Me.jchat.Name = "jchat"
        Me.jchat.Size = New System.Drawing.Size(248, 128)
        Me.jchat.TabIndex = 117
        Me.jchat.Text = "You're gonna fuckin lose eh.."
        Me.jchat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.jchat.Visible = False
        '
        'PName
        '
        Me.PName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PName.Location = New System.Drawing.Point(656, 632)
        Me.PName.Name = "PName"
        Me.PName.Size = New System.Drawing.Size(152, 40)
        Me.PName.TabIndex = 118
        Me.PName.Text = "Player"
        Me.PName.Visible = False
        '
        'DCColor
        '
        Me.DCColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DCColor.Location = New System.Drawing.Point(472, 88)
        Me.DCColor.Name = "DCColor"
        Me.DCColor.Size = New System.Drawing.Size(96, 32)
        Me.DCColor.TabIndex = 119
        Me.DCColor.Text = "Color Unspecified"
        Me.DCColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DCColor.Visible = False
        '
        'FlyingCard
        '
        Me.FlyingCard.Image = CType(resources.GetObject("FlyingCard.Image"), System.Drawing.Image)
        Me.FlyingCard.Location = New System.Drawing.Point(816, 568)
        Me.FlyingCard.Name = "FlyingCard"
        Me.FlyingCard.Size = New System.Drawing.Size(64, 88)
        Me.FlyingCard.TabIndex = 120
        Me.FlyingCard.TabStop = False
        Me.FlyingCard.Visible = False
        '
        'DirectionBox
        '
        Me.DirectionBox.Image = CType(resources.GetObject("DirectionBox.Image"), System.Drawing.Image)
        Me.DirectionBox.Location = New System.Drawing.Point(488, 392)
        Me.DirectionBox.Name = "DirectionBox"
        Me.DirectionBox.Size = New System.Drawing.Size(64, 88)
        Me.DirectionBox.TabIndex = 121
        Me.DirectionBox.TabStop = False
        Me.DirectionBox.Visible = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageSize = New System.Drawing.Size(64, 88)
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'P6
        '
        Me.P6.Image = CType(resources.GetObject("P6.Image"), System.Drawing.Image)
        Me.P6.Location = New System.Drawing.Point(616, 544)
        Me.P6.Name = "P6"
        Me.P6.Size = New System.Drawing.Size(64, 88)
        Me.P6.TabIndex = 122
        Me.P6.TabStop = False
        Me.P6.Visible = False
        '
        'P7
        '
        Me.P7.Image = CType(resources.GetObject("P7.Image"), System.Drawing.Image)
        Me.P7.Location = New System.Drawing.Point(680, 544)
        Me.P7.Name = "P7"
        Me.P7.Size = New System.Drawing.Size(64, 88)
        Me.P7.TabIndex = 123
        Me.P7.TabStop = False
        Me.P7.Visible = False
        '
        'SortpHand
        '
        Me.SortpHand.Location = New System.Drawing.Point(272, 640)
        Me.SortpHand.Name = "SortpHand"
        Me.SortpHand.Size = New System.Drawing.Size(128, 32)
        Me.SortpHand.TabIndex = 124
        Me.SortpHand.Text = "Sort Hand"
        Me.SortpHand.Visible = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1016, 689)
        Me.Controls.Add(Me.SortpHand)
        Me.Controls.Add(Me.P7)
        Me.Controls.Add(Me.P6)
        Me.Controls.Add(Me.DirectionBox)
        Me.Controls.Add(Me.P5)
        Me.Controls.Add(Me.P4)
        Me.Controls.Add(Me.P3)
        Me.Controls.Add(Me.P2)
        Me.Controls.Add(Me.FlyingCard)
        Me.Controls.Add(Me.DCColor)
        Me.Controls.Add(Me.PName)
        Me.Controls.Add(Me.jchat)
        Me.Controls.Add(Me.FChat)
        Me.Controls.Add(Me.OChat)
        Me.Controls.Add(Me.mchat)
        Me.Controls.Add(Me.Dchat)
        Me.Controls.Add(Me.gchat)
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.M5)
        Me.Controls.Add(Me.M4)
        Me.Controls.Add(Me.M3)
        Me.Controls.Add(Me.M2)
        Me.Controls.Add(Me.M1)
        Me.Controls.Add(Me.J1)
        Me.Controls.Add(Me.J2)
        Me.Controls.Add(Me.J3)
        Me.Controls.Add(Me.J4)
        Me.Controls.Add(Me.J5)
        Me.Controls.Add(Me.F1)
        Me.Controls.Add(Me.F2)
        Me.Controls.Add(Me.F3)
        Me.Controls.Add(Me.F4)
        Me.Controls.Add(Me.F5)
        Me.Controls.Add(Me.O1)
        Me.Controls.Add(Me.O2)
        Me.Controls.Add(Me.O3)
        Me.Controls.Add(Me.O4)
        Me.Controls.Add(Me.O5)
        Me.Controls.Add(Me.G5)
        Me.Controls.Add(Me.G4)
        Me.Controls.Add(Me.G3)
        Me.Controls.Add(Me.G2)
        Me.Controls.Add(Me.G1)
        Me.Controls.Add(Me.DISCARD)
        Me.Controls.Add(Me.D5)
        Me.Controls.Add(Me.D4)
        Me.Controls.Add(Me.D3)
        Me.Controls.Add(Me.D2)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.PCARDS)
        Me.Controls.Add(Me.PS)
        Me.Controls.Add(Me.JCARDS)
        Me.Controls.Add(Me.JName)
        Me.Controls.Add(Me.JS)
        Me.Controls.Add(Me.JPic)
        Me.Controls.Add(Me.FCARDS)
        Me.Controls.Add(Me.FNAME)
        Me.Controls.Add(Me.FS)
        Me.Controls.Add(Me.FPIC)
        Me.Controls.Add(Me.OCARDS)
        Me.Controls.Add(Me.ONAME)
        Me.Controls.Add(Me.OS)
        Me.Controls.Add(Me.OPIC)
        Me.Controls.Add(Me.MCARDS)
        Me.Controls.Add(Me.MName)
        Me.Controls.Add(Me.MS)
        Me.Controls.Add(Me.MPic)
        Me.Controls.Add(Me.DCARDS)
        Me.Controls.Add(Me.DName)
        Me.Controls.Add(Me.DS)
        Me.Controls.Add(Me.DRAW)
        Me.Controls.Add(Me.DPic)
        Me.Controls.Add(Me.GCARDS)
        Me.Controls.Add(Me.GName)
        Me.Controls.Add(Me.GS)
        Me.Controls.Add(Me.GPic)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "The New Hot Death!"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
