<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Table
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Table))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PlayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewGameToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RulesAndHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeNamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeYourNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeOpponentNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FastToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MediumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SlowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewGameStatsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EraseGameStatsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LblBotName = New System.Windows.Forms.Label()
        Me.LblInstock = New System.Windows.Forms.Label()
        Me.LblDiscards = New System.Windows.Forms.Label()
        Me.BtnSortSuits = New System.Windows.Forms.Button()
        Me.BtnSortSame = New System.Windows.Forms.Button()
        Me.LblPName = New System.Windows.Forms.Label()
        Me.LblMakeMeld = New System.Windows.Forms.Label()
        Me.LblDiscard = New System.Windows.Forms.Label()
        Me.LblDiscardsBack = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LblGameScoreB = New System.Windows.Forms.Label()
        Me.LblGameScoreP = New System.Windows.Forms.Label()
        Me.LblMeldScoresB = New System.Windows.Forms.Label()
        Me.LblMeldScoresP = New System.Windows.Forms.Label()
        Me.LblNameB = New System.Windows.Forms.Label()
        Me.LblNameP = New System.Windows.Forms.Label()
        Me.GenInfo = New System.Windows.Forms.Label()
        Me.LblRndNumber = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayToolStripMenuItem, Me.HelpToolStripMenuItem1, Me.ChangeNamesToolStripMenuItem, Me.SpeedToolStripMenuItem, Me.AboutToolStripMenuItem, Me.StatisticsToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(954, 24)
        Me.MenuStrip1.TabIndex = 331
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PlayToolStripMenuItem
        '
        Me.PlayToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewGameToolStripMenuItem1, Me.ExitToolStripMenuItem1})
        Me.PlayToolStripMenuItem.Name = "PlayToolStripMenuItem"
        Me.PlayToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.PlayToolStripMenuItem.Text = "Play - F2"
        '
        'NewGameToolStripMenuItem1
        '
        Me.NewGameToolStripMenuItem1.Name = "NewGameToolStripMenuItem1"
        Me.NewGameToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.NewGameToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.NewGameToolStripMenuItem1.Text = "New Game"
        Me.NewGameToolStripMenuItem1.ToolTipText = "Press F2"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RulesAndHelpToolStripMenuItem})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(67, 20)
        Me.HelpToolStripMenuItem1.Text = "Help - F1"
        Me.HelpToolStripMenuItem1.ToolTipText = "Press F1 or click here"
        '
        'RulesAndHelpToolStripMenuItem
        '
        Me.RulesAndHelpToolStripMenuItem.Name = "RulesAndHelpToolStripMenuItem"
        Me.RulesAndHelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.RulesAndHelpToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.RulesAndHelpToolStripMenuItem.Text = "Rules and Help"
        Me.RulesAndHelpToolStripMenuItem.ToolTipText = "Help file"
        '
        'ChangeNamesToolStripMenuItem
        '
        Me.ChangeNamesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeYourNameToolStripMenuItem, Me.ChangeOpponentNameToolStripMenuItem})
        Me.ChangeNamesToolStripMenuItem.Name = "ChangeNamesToolStripMenuItem"
        Me.ChangeNamesToolStripMenuItem.Size = New System.Drawing.Size(100, 20)
        Me.ChangeNamesToolStripMenuItem.Text = "Change Names"
        '
        'ChangeYourNameToolStripMenuItem
        '
        Me.ChangeYourNameToolStripMenuItem.Name = "ChangeYourNameToolStripMenuItem"
        Me.ChangeYourNameToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ChangeYourNameToolStripMenuItem.Text = "Change Your Name"
        '
        'ChangeOpponentNameToolStripMenuItem
        '
        Me.ChangeOpponentNameToolStripMenuItem.Name = "ChangeOpponentNameToolStripMenuItem"
        Me.ChangeOpponentNameToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ChangeOpponentNameToolStripMenuItem.Text = "Change Opponent Name"
        '
        'SpeedToolStripMenuItem
        '
        Me.SpeedToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FastToolStripMenuItem, Me.MediumToolStripMenuItem, Me.SlowToolStripMenuItem})
        Me.SpeedToolStripMenuItem.Name = "SpeedToolStripMenuItem"
        Me.SpeedToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.SpeedToolStripMenuItem.Text = "Speed"
        '
        'FastToolStripMenuItem
        '
        Me.FastToolStripMenuItem.CheckOnClick = True
        Me.FastToolStripMenuItem.Name = "FastToolStripMenuItem"
        Me.FastToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.FastToolStripMenuItem.Text = "Fast"
        '
        'MediumToolStripMenuItem
        '
        Me.MediumToolStripMenuItem.CheckOnClick = True
        Me.MediumToolStripMenuItem.Name = "MediumToolStripMenuItem"
        Me.MediumToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.MediumToolStripMenuItem.Text = "Medium"
        '
        'SlowToolStripMenuItem
        '
        Me.SlowToolStripMenuItem.CheckOnClick = True
        Me.SlowToolStripMenuItem.Name = "SlowToolStripMenuItem"
        Me.SlowToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.SlowToolStripMenuItem.Text = "Slow"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'StatisticsToolStripMenuItem
        '
        Me.StatisticsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewGameStatsToolStripMenuItem, Me.EraseGameStatsToolStripMenuItem})
        Me.StatisticsToolStripMenuItem.Name = "StatisticsToolStripMenuItem"
        Me.StatisticsToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.StatisticsToolStripMenuItem.Text = "Statistics"
        '
        'ViewGameStatsToolStripMenuItem
        '
        Me.ViewGameStatsToolStripMenuItem.Name = "ViewGameStatsToolStripMenuItem"
        Me.ViewGameStatsToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ViewGameStatsToolStripMenuItem.Text = "View Game Stats"
        '
        'EraseGameStatsToolStripMenuItem
        '
        Me.EraseGameStatsToolStripMenuItem.Name = "EraseGameStatsToolStripMenuItem"
        Me.EraseGameStatsToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.EraseGameStatsToolStripMenuItem.Text = "Erase Game Stats"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(12, 20)
        '
        'LblBotName
        '
        Me.LblBotName.AutoSize = True
        Me.LblBotName.BackColor = System.Drawing.Color.MidnightBlue
        Me.LblBotName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblBotName.Font = New System.Drawing.Font("Arial", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LblBotName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblBotName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblBotName.Location = New System.Drawing.Point(97, 24)
        Me.LblBotName.Name = "LblBotName"
        Me.LblBotName.Size = New System.Drawing.Size(125, 19)
        Me.LblBotName.TabIndex = 332
        Me.LblBotName.Text = "Your Opponnent"
        Me.LblBotName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblInstock
        '
        Me.LblInstock.AutoSize = True
        Me.LblInstock.BackColor = System.Drawing.Color.DarkBlue
        Me.LblInstock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblInstock.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblInstock.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblInstock.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInstock.Location = New System.Drawing.Point(88, 55)
        Me.LblInstock.Name = "LblInstock"
        Me.LblInstock.Size = New System.Drawing.Size(49, 18)
        Me.LblInstock.TabIndex = 333
        Me.LblInstock.Text = " Stock"
        Me.ToolTip1.SetToolTip(Me.LblInstock, "Number of card left in stock")
        Me.LblInstock.Visible = False
        '
        'LblDiscards
        '
        Me.LblDiscards.AutoSize = True
        Me.LblDiscards.BackColor = System.Drawing.Color.DarkBlue
        Me.LblDiscards.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDiscards.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblDiscards.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblDiscards.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblDiscards.Location = New System.Drawing.Point(97, 125)
        Me.LblDiscards.Name = "LblDiscards"
        Me.LblDiscards.Size = New System.Drawing.Size(63, 18)
        Me.LblDiscards.TabIndex = 334
        Me.LblDiscards.Text = "Discards"
        Me.ToolTip1.SetToolTip(Me.LblDiscards, "Number of cards in discard")
        Me.LblDiscards.Visible = False
        '
        'BtnSortSuits
        '
        Me.BtnSortSuits.BackColor = System.Drawing.Color.DarkTurquoise
        Me.BtnSortSuits.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnSortSuits.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnSortSuits.Location = New System.Drawing.Point(0, 525)
        Me.BtnSortSuits.Name = "BtnSortSuits"
        Me.BtnSortSuits.Size = New System.Drawing.Size(99, 27)
        Me.BtnSortSuits.TabIndex = 337
        Me.BtnSortSuits.Text = "Sort S&uits"
        Me.BtnSortSuits.UseVisualStyleBackColor = False
        Me.BtnSortSuits.Visible = False
        '
        'BtnSortSame
        '
        Me.BtnSortSame.BackColor = System.Drawing.Color.DarkTurquoise
        Me.BtnSortSame.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnSortSame.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnSortSame.Location = New System.Drawing.Point(0, 558)
        Me.BtnSortSame.Name = "BtnSortSame"
        Me.BtnSortSame.Size = New System.Drawing.Size(99, 27)
        Me.BtnSortSame.TabIndex = 338
        Me.BtnSortSame.Text = "Sort Sa&me"
        Me.BtnSortSame.UseVisualStyleBackColor = False
        Me.BtnSortSame.Visible = False
        '
        'LblPName
        '
        Me.LblPName.AutoSize = True
        Me.LblPName.BackColor = System.Drawing.Color.MidnightBlue
        Me.LblPName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPName.Font = New System.Drawing.Font("Arial", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LblPName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblPName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblPName.Location = New System.Drawing.Point(0, 588)
        Me.LblPName.Name = "LblPName"
        Me.LblPName.Size = New System.Drawing.Size(54, 19)
        Me.LblPName.TabIndex = 339
        Me.LblPName.Text = "Player"
        Me.LblPName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblMakeMeld
        '
        Me.LblMakeMeld.AutoSize = True
        Me.LblMakeMeld.BackColor = System.Drawing.Color.DarkTurquoise
        Me.LblMakeMeld.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMakeMeld.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblMakeMeld.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblMakeMeld.Location = New System.Drawing.Point(149, 604)
        Me.LblMakeMeld.Name = "LblMakeMeld"
        Me.LblMakeMeld.Size = New System.Drawing.Size(231, 20)
        Me.LblMakeMeld.TabIndex = 340
        Me.LblMakeMeld.Text = "Ma&ke Meld 3 cards raised"
        Me.LblMakeMeld.Visible = False
        '
        'LblDiscard
        '
        Me.LblDiscard.AutoSize = True
        Me.LblDiscard.BackColor = System.Drawing.Color.DarkTurquoise
        Me.LblDiscard.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDiscard.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblDiscard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblDiscard.Location = New System.Drawing.Point(396, 604)
        Me.LblDiscard.Name = "LblDiscard"
        Me.LblDiscard.Size = New System.Drawing.Size(241, 20)
        Me.LblDiscard.TabIndex = 341
        Me.LblDiscard.Text = "Dis&card Card 1 card raised"
        Me.LblDiscard.Visible = False
        '
        'LblDiscardsBack
        '
        Me.LblDiscardsBack.AutoSize = True
        Me.LblDiscardsBack.BackColor = System.Drawing.Color.DarkTurquoise
        Me.LblDiscardsBack.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDiscardsBack.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LblDiscardsBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblDiscardsBack.Location = New System.Drawing.Point(655, 604)
        Me.LblDiscardsBack.Name = "LblDiscardsBack"
        Me.LblDiscardsBack.Size = New System.Drawing.Size(169, 20)
        Me.LblDiscardsBack.TabIndex = 342
        Me.LblDiscardsBack.Text = "&Send Discards Back"
        Me.LblDiscardsBack.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 75
        '
        'Timer1
        '
        Me.Timer1.Interval = 75
        '
        'LblGameScoreB
        '
        Me.LblGameScoreB.AutoSize = True
        Me.LblGameScoreB.BackColor = System.Drawing.Color.Red
        Me.LblGameScoreB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblGameScoreB.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGameScoreB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblGameScoreB.Location = New System.Drawing.Point(805, 89)
        Me.LblGameScoreB.Name = "LblGameScoreB"
        Me.LblGameScoreB.Size = New System.Drawing.Size(102, 18)
        Me.LblGameScoreB.TabIndex = 59
        Me.LblGameScoreB.Text = "Game Score:"
        Me.ToolTip1.SetToolTip(Me.LblGameScoreB, "Shows opponent's total score in game")
        '
        'LblGameScoreP
        '
        Me.LblGameScoreP.AutoSize = True
        Me.LblGameScoreP.BackColor = System.Drawing.Color.Red
        Me.LblGameScoreP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblGameScoreP.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGameScoreP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblGameScoreP.Location = New System.Drawing.Point(673, 89)
        Me.LblGameScoreP.Name = "LblGameScoreP"
        Me.LblGameScoreP.Size = New System.Drawing.Size(102, 18)
        Me.LblGameScoreP.TabIndex = 58
        Me.LblGameScoreP.Text = "Game Score:"
        Me.ToolTip1.SetToolTip(Me.LblGameScoreP, "Shows total game score ")
        '
        'LblMeldScoresB
        '
        Me.LblMeldScoresB.AutoSize = True
        Me.LblMeldScoresB.BackColor = System.Drawing.Color.LightSkyBlue
        Me.LblMeldScoresB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMeldScoresB.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMeldScoresB.ForeColor = System.Drawing.Color.Black
        Me.LblMeldScoresB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblMeldScoresB.Location = New System.Drawing.Point(805, 71)
        Me.LblMeldScoresB.Name = "LblMeldScoresB"
        Me.LblMeldScoresB.Size = New System.Drawing.Size(94, 16)
        Me.LblMeldScoresB.TabIndex = 54
        Me.LblMeldScoresB.Text = "Meld Scores:"
        Me.ToolTip1.SetToolTip(Me.LblMeldScoresB, "Opponents total meld points this hand")
        '
        'LblMeldScoresP
        '
        Me.LblMeldScoresP.AutoSize = True
        Me.LblMeldScoresP.BackColor = System.Drawing.Color.LightSkyBlue
        Me.LblMeldScoresP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMeldScoresP.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMeldScoresP.ForeColor = System.Drawing.Color.Black
        Me.LblMeldScoresP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblMeldScoresP.Location = New System.Drawing.Point(673, 73)
        Me.LblMeldScoresP.Name = "LblMeldScoresP"
        Me.LblMeldScoresP.Size = New System.Drawing.Size(94, 16)
        Me.LblMeldScoresP.TabIndex = 34
        Me.LblMeldScoresP.Text = "Meld Scores:"
        Me.ToolTip1.SetToolTip(Me.LblMeldScoresP, "Your total Meld points this hand")
        '
        'LblNameB
        '
        Me.LblNameB.AutoSize = True
        Me.LblNameB.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.LblNameB.Font = New System.Drawing.Font("Verdana", 9.75!, CType(((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                    Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNameB.ForeColor = System.Drawing.Color.LemonChiffon
        Me.LblNameB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblNameB.Location = New System.Drawing.Point(794, 55)
        Me.LblNameB.Name = "LblNameB"
        Me.LblNameB.Size = New System.Drawing.Size(125, 16)
        Me.LblNameB.TabIndex = 33
        Me.LblNameB.Text = "Opponent Name"
        '
        'LblNameP
        '
        Me.LblNameP.AutoSize = True
        Me.LblNameP.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.LblNameP.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNameP.ForeColor = System.Drawing.Color.LemonChiffon
        Me.LblNameP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblNameP.Location = New System.Drawing.Point(670, 57)
        Me.LblNameP.Name = "LblNameP"
        Me.LblNameP.Size = New System.Drawing.Size(100, 16)
        Me.LblNameP.TabIndex = 32
        Me.LblNameP.Text = "Player Name"
        '
        'GenInfo
        '
        Me.GenInfo.BackColor = System.Drawing.Color.Transparent
        Me.GenInfo.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GenInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GenInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GenInfo.Location = New System.Drawing.Point(0, 624)
        Me.GenInfo.Name = "GenInfo"
        Me.GenInfo.Size = New System.Drawing.Size(954, 48)
        Me.GenInfo.TabIndex = 344
        Me.GenInfo.Text = "General Information"
        Me.GenInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.GenInfo.Visible = False
        '
        'LblRndNumber
        '
        Me.LblRndNumber.AutoSize = True
        Me.LblRndNumber.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRndNumber.ForeColor = System.Drawing.Color.MistyRose
        Me.LblRndNumber.Location = New System.Drawing.Point(670, 39)
        Me.LblRndNumber.Name = "LblRndNumber"
        Me.LblRndNumber.Size = New System.Drawing.Size(48, 16)
        Me.LblRndNumber.TabIndex = 61
        Me.LblRndNumber.Text = "Rnd 1"
        '
        'Table
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.ClientSize = New System.Drawing.Size(954, 681)
        Me.Controls.Add(Me.LblDiscardsBack)
        Me.Controls.Add(Me.LblDiscard)
        Me.Controls.Add(Me.LblMakeMeld)
        Me.Controls.Add(Me.LblPName)
        Me.Controls.Add(Me.BtnSortSame)
        Me.Controls.Add(Me.BtnSortSuits)
        Me.Controls.Add(Me.LblDiscards)
        Me.Controls.Add(Me.LblRndNumber)
        Me.Controls.Add(Me.LblInstock)
        Me.Controls.Add(Me.LblBotName)
        Me.Controls.Add(Me.LblMeldScoresB)
        Me.Controls.Add(Me.LblGameScoreB)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.LblGameScoreP)
        Me.Controls.Add(Me.GenInfo)
        Me.Controls.Add(Me.LblNameP)
        Me.Controls.Add(Me.LblNameB)
        Me.Controls.Add(Me.LblMeldScoresP)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Table"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "500 Rummy"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PlayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewGameToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RulesAndHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeNamesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeYourNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeOpponentNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FastToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MediumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SlowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatisticsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewGameStatsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EraseGameStatsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblBotName As System.Windows.Forms.Label
    Friend WithEvents LblInstock As System.Windows.Forms.Label
    Friend WithEvents LblDiscards As System.Windows.Forms.Label
    Friend WithEvents BtnSortSuits As System.Windows.Forms.Button
    Friend WithEvents BtnSortSame As System.Windows.Forms.Button
    Friend WithEvents LblPName As System.Windows.Forms.Label
    Friend WithEvents LblMakeMeld As System.Windows.Forms.Label
    Friend WithEvents LblDiscard As System.Windows.Forms.Label
    Friend WithEvents LblDiscardsBack As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LblGameScoreB As System.Windows.Forms.Label
    Friend WithEvents LblGameScoreP As System.Windows.Forms.Label
    Friend WithEvents LblMeldScoresB As System.Windows.Forms.Label
    Friend WithEvents LblMeldScoresP As System.Windows.Forms.Label
    Friend WithEvents LblNameB As System.Windows.Forms.Label
    Friend WithEvents LblNameP As System.Windows.Forms.Label
    Friend WithEvents GenInfo As System.Windows.Forms.Label
    Friend WithEvents LblRndNumber As System.Windows.Forms.Label

End Class
