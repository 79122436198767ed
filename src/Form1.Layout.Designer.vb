Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.RaceDes1 = New System.Windows.Forms.Label()
        Me.Classdes1 = New System.Windows.Forms.Label()
        Me.Race1 = New System.Windows.Forms.ListBox()
        Me.Class1 = New System.Windows.Forms.ListBox()
        Me.Player1 = New System.Windows.Forms.Button()
        Me.Player2 = New System.Windows.Forms.Button()
        Me.Start = New System.Windows.Forms.Button()
        Me.Hero1a = New System.Windows.Forms.Label()
        Me.Hero1b = New System.Windows.Forms.Label()
        Me.Enemy = New System.Windows.Forms.Label()
        Me.EnRace = New System.Windows.Forms.Label()
        Me.Enclass = New System.Windows.Forms.Label()
        Me.Enlife = New System.Windows.Forms.Label()
        Me.Life = New System.Windows.Forms.Label()
        Me.Enpower = New System.Windows.Forms.Label()
        Me.power = New System.Windows.Forms.Label()
        Me.Feed = New System.Windows.Forms.Label()
        Me.at1 = New System.Windows.Forms.Button()
        Me.at2 = New System.Windows.Forms.Button()
        Me.at3 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.poisoned = New System.Windows.Forms.Label()
        Me.enpoisoned = New System.Windows.Forms.Label()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Restart = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Heroname = New System.Windows.Forms.Label()
        Me.ready2 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.at4 = New System.Windows.Forms.Button()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Fireball = New System.Windows.Forms.Timer(Me.components)
        Me.Fireball2 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RaceDes1
        '
        Me.RaceDes1.CausesValidation = False
        Me.RaceDes1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaceDes1.Location = New System.Drawing.Point(192, 182)
        Me.RaceDes1.Name = "RaceDes1"
        Me.RaceDes1.Size = New System.Drawing.Size(140, 88)
        Me.RaceDes1.TabIndex = 3
        Me.RaceDes1.Text = "Choose a race for your hero."
        Me.RaceDes1.Visible = False
        '
        'Classdes1
        '
        Me.Classdes1.Location = New System.Drawing.Point(326, 181)
        Me.Classdes1.Name = "Classdes1"
        Me.Classdes1.Size = New System.Drawing.Size(144, 84)
        Me.Classdes1.TabIndex = 5
        Me.Classdes1.Text = "Choose a class for your hero."
        Me.Classdes1.Visible = False
        '
        'Race1
        '
        Me.Race1.FormattingEnabled = True
        Me.Race1.Items.AddRange(New Object() {"Human", "Dwarf", "Ogre", "Vampire", "Orc", "Elf", "Darkspawn", "Merfolk", "Troll", "Naga"})
        Me.Race1.Location = New System.Drawing.Point(194, 35)
        Me.Race1.Name = "Race1"
        Me.Race1.Size = New System.Drawing.Size(111, 134)
        Me.Race1.TabIndex = 7
        Me.Race1.Visible = False
        '
        'Class1
        '
        Me.Class1.FormattingEnabled = True
        Me.Class1.Items.AddRange(New Object() {"Cleric", "Warrior", "Assasin", "Paladin", "Wizard", "Lich", "Archer", "Druid", "Spellsword", "Monk"})
        Me.Class1.Location = New System.Drawing.Point(331, 35)
        Me.Class1.Name = "Class1"
        Me.Class1.Size = New System.Drawing.Size(139, 134)
        Me.Class1.TabIndex = 8
        Me.Class1.Visible = False
        '
        'Player1
        '
        Me.Player1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Player1.Location = New System.Drawing.Point(346, 432)
        Me.Player1.Name = "Player1"
        Me.Player1.Size = New System.Drawing.Size(139, 42)
        Me.Player1.TabIndex = 10
        Me.Player1.Text = "Vs. Computer"
        Me.Player1.UseVisualStyleBackColor = True
        '
        'Player2
        '
        Me.Player2.Location = New System.Drawing.Point(547, 431)
        Me.Player2.Name = "Player2"
        Me.Player2.Size = New System.Drawing.Size(137, 45)
        Me.Player2.TabIndex = 11
        Me.Player2.Text = "Two Player Game"
        Me.Player2.UseVisualStyleBackColor = True
        '
        'Start
        '
        Me.Start.Location = New System.Drawing.Point(277, 269)
        Me.Start.Name = "Start"
        Me.Start.Size = New System.Drawing.Size(150, 52)
        Me.Start.TabIndex = 12
        Me.Start.Text = "Select First Character"
        Me.Start.UseVisualStyleBackColor = True
        Me.Start.Visible = False
        '
        'Hero1a
        '
        Me.Hero1a.AutoSize = True
        Me.Hero1a.Font = New System.Drawing.Font("AR JULIAN", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hero1a.Location = New System.Drawing.Point(43, 120)
        Me.Hero1a.Name = "Hero1a"
        Me.Hero1a.Size = New System.Drawing.Size(16, 18)
        Me.Hero1a.TabIndex = 13
        Me.Hero1a.Text = " "
        Me.Hero1a.Visible = False
        '
        'Hero1b
        '
        Me.Hero1b.AutoSize = True
        Me.Hero1b.Font = New System.Drawing.Font("AR JULIAN", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hero1b.Location = New System.Drawing.Point(43, 152)
        Me.Hero1b.Name = "Hero1b"
        Me.Hero1b.Size = New System.Drawing.Size(16, 18)
        Me.Hero1b.TabIndex = 14
        Me.Hero1b.Text = " "
        Me.Hero1b.Visible = False
        '
        'Enemy
        '
        Me.Enemy.AutoSize = True
        Me.Enemy.Location = New System.Drawing.Point(804, 49)
        Me.Enemy.Name = "Enemy"
        Me.Enemy.Size = New System.Drawing.Size(39, 13)
        Me.Enemy.TabIndex = 15
        Me.Enemy.Text = "Enemy"
        Me.Enemy.Visible = False
        '
        'EnRace
        '
        Me.EnRace.AutoSize = True
        Me.EnRace.Font = New System.Drawing.Font("AR JULIAN", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnRace.Location = New System.Drawing.Point(886, 120)
        Me.EnRace.Name = "EnRace"
        Me.EnRace.Size = New System.Drawing.Size(16, 18)
        Me.EnRace.TabIndex = 16
        Me.EnRace.Text = " "
        Me.EnRace.Visible = False
        '
        'Enclass
        '
        Me.Enclass.AutoSize = True
        Me.Enclass.Font = New System.Drawing.Font("AR JULIAN", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enclass.Location = New System.Drawing.Point(886, 152)
        Me.Enclass.Name = "Enclass"
        Me.Enclass.Size = New System.Drawing.Size(16, 18)
        Me.Enclass.TabIndex = 17
        Me.Enclass.Text = " "
        Me.Enclass.Visible = False
        '
        'Enlife
        '
        Me.Enlife.AutoSize = True
        Me.Enlife.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enlife.ForeColor = System.Drawing.Color.Lime
        Me.Enlife.Location = New System.Drawing.Point(882, 23)
        Me.Enlife.Name = "Enlife"
        Me.Enlife.Size = New System.Drawing.Size(42, 46)
        Me.Enlife.TabIndex = 18
        Me.Enlife.Text = "1"
        Me.Enlife.Visible = False
        '
        'Life
        '
        Me.Life.AutoSize = True
        Me.Life.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Life.ForeColor = System.Drawing.Color.Lime
        Me.Life.Location = New System.Drawing.Point(39, 23)
        Me.Life.Name = "Life"
        Me.Life.Size = New System.Drawing.Size(42, 46)
        Me.Life.TabIndex = 19
        Me.Life.Text = "1"
        Me.Life.Visible = False
        '
        'Enpower
        '
        Me.Enpower.AutoSize = True
        Me.Enpower.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enpower.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Enpower.Location = New System.Drawing.Point(887, 68)
        Me.Enpower.Name = "Enpower"
        Me.Enpower.Size = New System.Drawing.Size(51, 18)
        Me.Enpower.TabIndex = 20
        Me.Enpower.Text = "Label1"
        Me.Enpower.Visible = False
        '
        'power
        '
        Me.power.AutoSize = True
        Me.power.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.power.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.power.Location = New System.Drawing.Point(44, 68)
        Me.power.Name = "power"
        Me.power.Size = New System.Drawing.Size(51, 18)
        Me.power.TabIndex = 21
        Me.power.Text = "Label2"
        Me.power.Visible = False
        '
        'Feed
        '
        Me.Feed.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Feed.Location = New System.Drawing.Point(403, 2)
        Me.Feed.Name = "Feed"
        Me.Feed.Size = New System.Drawing.Size(217, 511)
        Me.Feed.TabIndex = 22
        Me.Feed.Text = "Label1"
        Me.Feed.Visible = False
        '
        'at1
        '
        Me.at1.Location = New System.Drawing.Point(23, 283)
        Me.at1.Name = "at1"
        Me.at1.Size = New System.Drawing.Size(89, 74)
        Me.at1.TabIndex = 23
        Me.at1.Text = "Rock"
        Me.at1.UseVisualStyleBackColor = True
        Me.at1.Visible = False
        '
        'at2
        '
        Me.at2.Location = New System.Drawing.Point(118, 283)
        Me.at2.Name = "at2"
        Me.at2.Size = New System.Drawing.Size(88, 75)
        Me.at2.TabIndex = 24
        Me.at2.Text = "Paper"
        Me.at2.UseVisualStyleBackColor = True
        Me.at2.Visible = False
        '
        'at3
        '
        Me.at3.Location = New System.Drawing.Point(215, 283)
        Me.at3.Name = "at3"
        Me.at3.Size = New System.Drawing.Size(90, 74)
        Me.at3.TabIndex = 25
        Me.at3.Text = "Scissors"
        Me.at3.UseVisualStyleBackColor = True
        Me.at3.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1666
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(699, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(699, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Label2"
        Me.Label2.Visible = False
        '
        'poisoned
        '
        Me.poisoned.AutoEllipsis = True
        Me.poisoned.AutoSize = True
        Me.poisoned.Font = New System.Drawing.Font("AR DARLING", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.poisoned.ForeColor = System.Drawing.Color.Green
        Me.poisoned.Location = New System.Drawing.Point(42, 86)
        Me.poisoned.Name = "poisoned"
        Me.poisoned.Size = New System.Drawing.Size(70, 20)
        Me.poisoned.TabIndex = 28
        Me.poisoned.Text = "Poisoned"
        Me.poisoned.Visible = False
        '
        'enpoisoned
        '
        Me.enpoisoned.AutoEllipsis = True
        Me.enpoisoned.AutoSize = True
        Me.enpoisoned.Font = New System.Drawing.Font("AR DARLING", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enpoisoned.ForeColor = System.Drawing.Color.Green
        Me.enpoisoned.Location = New System.Drawing.Point(885, 85)
        Me.enpoisoned.Name = "enpoisoned"
        Me.enpoisoned.Size = New System.Drawing.Size(70, 20)
        Me.enpoisoned.TabIndex = 29
        Me.enpoisoned.Text = "Poisoned"
        Me.enpoisoned.Visible = False
        '
        'Timer3
        '
        Me.Timer3.Interval = 4000
        '
        'Restart
        '
        Me.Restart.Location = New System.Drawing.Point(147, 364)
        Me.Restart.Name = "Restart"
        Me.Restart.Size = New System.Drawing.Size(119, 39)
        Me.Restart.TabIndex = 30
        Me.Restart.Text = "Restart"
        Me.Restart.UseVisualStyleBackColor = True
        Me.Restart.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(453, 393)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(92, 20)
        Me.TextBox1.TabIndex = 31
        Me.TextBox1.Text = "1st Player's Name"
        Me.TextBox1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(684, 393)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(92, 20)
        Me.TextBox2.TabIndex = 32
        Me.TextBox2.Text = "2nd Player's Name"
        Me.TextBox2.Visible = False
        '
        'Heroname
        '
        Me.Heroname.AutoSize = True
        Me.Heroname.Location = New System.Drawing.Point(127, 31)
        Me.Heroname.Name = "Heroname"
        Me.Heroname.Size = New System.Drawing.Size(39, 13)
        Me.Heroname.TabIndex = 33
        Me.Heroname.Text = "Label3"
        Me.Heroname.Visible = False
        '
        'ready2
        '
        Me.ready2.Location = New System.Drawing.Point(277, 268)
        Me.ready2.Name = "ready2"
        Me.ready2.Size = New System.Drawing.Size(116, 53)
        Me.ready2.TabIndex = 34
        Me.ready2.Text = "Select First Character"
        Me.ready2.UseVisualStyleBackColor = True
        Me.ready2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Label3"
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(96, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Label4"
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(28, 125)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Label5"
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(96, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "Label6"
        Me.Label6.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(34, 139)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Label7"
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(96, 142)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Label8"
        Me.Label8.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(42, 156)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Label9"
        Me.Label9.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(90, 157)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Label10"
        Me.Label10.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(96, 207)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "Label11"
        Me.Label11.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(28, 207)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 13)
        Me.Label12.TabIndex = 45
        Me.Label12.Text = "Label12"
        Me.Label12.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(96, 182)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 13)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "Label13"
        Me.Label13.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(28, 182)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 13)
        Me.Label14.TabIndex = 43
        Me.Label14.Text = "Label14"
        Me.Label14.Visible = False
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(699, 469)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(204, 44)
        Me.AxWindowsMediaPlayer1.TabIndex = 47
        '
        'at4
        '
        Me.at4.Location = New System.Drawing.Point(311, 284)
        Me.at4.Name = "at4"
        Me.at4.Size = New System.Drawing.Size(88, 74)
        Me.at4.TabIndex = 48
        Me.at4.Text = "Random"
        Me.at4.UseVisualStyleBackColor = True
        Me.at4.Visible = False
        '
        'Timer4
        '
        Me.Timer4.Interval = 2222
        '
        'Timer5
        '
        Me.Timer5.Interval = 4222
        '
        'Timer6
        '
        Me.Timer6.Enabled = True
        Me.Timer6.Interval = 111
        Me.Timer6.Tag = "1"
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(626, 2)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(250, 250)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 50
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(147, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(250, 250)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 49
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.WindowsApplication1.My.Resources.Resources.dfewrw
        Me.PictureBox1.Location = New System.Drawing.Point(240, 65)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(577, 321)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'Fireball2
        '
        Me.Fireball2.Interval = 120
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(991, 512)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.at4)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ready2)
        Me.Controls.Add(Me.Heroname)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Restart)
        Me.Controls.Add(Me.enpoisoned)
        Me.Controls.Add(Me.poisoned)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.at3)
        Me.Controls.Add(Me.at2)
        Me.Controls.Add(Me.at1)
        Me.Controls.Add(Me.Feed)
        Me.Controls.Add(Me.power)
        Me.Controls.Add(Me.Enpower)
        Me.Controls.Add(Me.Life)
        Me.Controls.Add(Me.Enlife)
        Me.Controls.Add(Me.Enclass)
        Me.Controls.Add(Me.EnRace)
        Me.Controls.Add(Me.Enemy)
        Me.Controls.Add(Me.Hero1b)
        Me.Controls.Add(Me.Hero1a)
        Me.Controls.Add(Me.Start)
        Me.Controls.Add(Me.Player2)
        Me.Controls.Add(Me.Player1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Class1)
        Me.Controls.Add(Me.Race1)
        Me.Controls.Add(Me.Classdes1)
        Me.Controls.Add(Me.RaceDes1)
        Me.Name = "Form1"
        Me.Text = "Wizards and Warriors RPS"
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
