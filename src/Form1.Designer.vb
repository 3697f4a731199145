Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlDefend As System.Windows.Forms.Panel
    Friend WithEvents lblGun1 As System.Windows.Forms.Label
    Friend WithEvents lblGun2 As System.Windows.Forms.Label
    Friend WithEvents lblGun3 As System.Windows.Forms.Label
    Friend WithEvents pnlAttack As System.Windows.Forms.Panel
    Friend WithEvents bCarW As System.Windows.Forms.Button
    Friend WithEvents pnlControl As System.Windows.Forms.Panel
    Friend WithEvents lblBuyShip As System.Windows.Forms.Label
    Friend WithEvents lblGold As System.Windows.Forms.Label
    Friend WithEvents lblCancelShip As System.Windows.Forms.Label
    Friend WithEvents lblSelectShips As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cheat As System.Windows.Forms.Label
    Friend WithEvents txtBoxMessage As System.Windows.Forms.Label
    Friend WithEvents txtBoxMessage2 As System.Windows.Forms.Label
    Friend WithEvents lbl1Cost As System.Windows.Forms.Label
    Friend WithEvents lbl2Cost As System.Windows.Forms.Label
    Friend WithEvents lbl3Cost As System.Windows.Forms.Label
    Friend WithEvents lbl4Cost As System.Windows.Forms.Label
    Friend WithEvents lblResearch As System.Windows.Forms.Label
    Friend WithEvents lbl5Cost As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents txtInfo As System.Windows.Forms.Label
    Friend WithEvents PicShip As System.Windows.Forms.PictureBox
    Friend WithEvents PicTorp As System.Windows.Forms.PictureBox
    Friend WithEvents PicResearch As System.Windows.Forms.PictureBox
    Friend WithEvents PicBomb As System.Windows.Forms.PictureBox
    Friend WithEvents PicSmart As System.Windows.Forms.PictureBox
    Friend WithEvents bBatL As System.Windows.Forms.Button
    Friend WithEvents bBatW As System.Windows.Forms.Button
    Friend WithEvents bDesW As System.Windows.Forms.Button
    Friend WithEvents bDesL As System.Windows.Forms.Button
    Friend WithEvents bCarL As System.Windows.Forms.Button
    Friend WithEvents bSubW As System.Windows.Forms.Button
    Friend WithEvents bCruW As System.Windows.Forms.Button
    Friend WithEvents bCruL As System.Windows.Forms.Button
    Friend WithEvents bSubL As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.lblGun2 = New System.Windows.Forms.Label()
        Me.pnlDefend = New System.Windows.Forms.Panel()
        Me.lblGun1 = New System.Windows.Forms.Label()
        Me.lblGun3 = New System.Windows.Forms.Label()
        Me.pnlAttack = New System.Windows.Forms.Panel()
        Me.bCarW = New System.Windows.Forms.Button()
        Me.bSubL = New System.Windows.Forms.Button()
        Me.bBatL = New System.Windows.Forms.Button()
        Me.bBatW = New System.Windows.Forms.Button()
        Me.bDesL = New System.Windows.Forms.Button()
        Me.bCarL = New System.Windows.Forms.Button()
        Me.bCruL = New System.Windows.Forms.Button()
        Me.bCruW = New System.Windows.Forms.Button()
        Me.bSubW = New System.Windows.Forms.Button()
        Me.bDesW = New System.Windows.Forms.Button()
        Me.pnlControl = New System.Windows.Forms.Panel()
        Me.PicSmart = New System.Windows.Forms.PictureBox()
        Me.PicBomb = New System.Windows.Forms.PictureBox()
        Me.PicResearch = New System.Windows.Forms.PictureBox()
        Me.PicTorp = New System.Windows.Forms.PictureBox()
        Me.PicShip = New System.Windows.Forms.PictureBox()
        Me.txtInfo = New System.Windows.Forms.Label()
        Me.lbl5Cost = New System.Windows.Forms.Label()
        Me.lblResearch = New System.Windows.Forms.Label()
        Me.lbl4Cost = New System.Windows.Forms.Label()
        Me.lbl3Cost = New System.Windows.Forms.Label()
        Me.lbl2Cost = New System.Windows.Forms.Label()
        Me.lbl1Cost = New System.Windows.Forms.Label()
        Me.txtBoxMessage2 = New System.Windows.Forms.Label()
        Me.txtBoxMessage = New System.Windows.Forms.Label()
        Me.Cheat = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblGold = New System.Windows.Forms.Label()
        Me.lblBuyShip = New System.Windows.Forms.Label()
        Me.lblCancelShip = New System.Windows.Forms.Label()
        Me.lblSelectShips = New System.Windows.Forms.Label()
        Me.lblExit = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.pnlControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblGun2
        '
        Me.lblGun2.BackColor = System.Drawing.Color.DimGray
        Me.lblGun2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGun2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGun2.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGun2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblGun2.Location = New System.Drawing.Point(8, 39)
        Me.lblGun2.Name = "lblGun2"
        Me.lblGun2.Size = New System.Drawing.Size(112, 24)
        Me.lblGun2.TabIndex = 44
        Me.lblGun2.Text = "Smart Torp"
        Me.lblGun2.Visible = False
        '
        'pnlDefend
        '
        Me.pnlDefend.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.pnlDefend.BackgroundImage = CType(resources.GetObject("pnlDefend.BackgroundImage"), System.Drawing.Image)
        Me.pnlDefend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDefend.ForeColor = System.Drawing.Color.White
        Me.pnlDefend.Location = New System.Drawing.Point(8, 9)
        Me.pnlDefend.Name = "pnlDefend"
        Me.pnlDefend.Size = New System.Drawing.Size(303, 303)
        Me.pnlDefend.TabIndex = 2
        '
        'lblGun1
        '
        Me.lblGun1.BackColor = System.Drawing.Color.DimGray
        Me.lblGun1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGun1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGun1.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGun1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblGun1.Location = New System.Drawing.Point(8, 10)
        Me.lblGun1.Name = "lblGun1"
        Me.lblGun1.Size = New System.Drawing.Size(112, 24)
        Me.lblGun1.TabIndex = 48
        Me.lblGun1.Text = "Torpedo"
        Me.lblGun1.Visible = False
        '
        'lblGun3
        '
        Me.lblGun3.BackColor = System.Drawing.Color.DimGray
        Me.lblGun3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGun3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGun3.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGun3.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblGun3.Location = New System.Drawing.Point(8, 69)
        Me.lblGun3.Name = "lblGun3"
        Me.lblGun3.Size = New System.Drawing.Size(112, 24)
        Me.lblGun3.TabIndex = 49
        Me.lblGun3.Text = "Bomb"
        Me.lblGun3.Visible = False
        '
        'pnlAttack
        '
        Me.pnlAttack.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.pnlAttack.BackgroundImage = CType(resources.GetObject("pnlAttack.BackgroundImage"), System.Drawing.Image)
        Me.pnlAttack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAttack.ForeColor = System.Drawing.Color.White
        Me.pnlAttack.Location = New System.Drawing.Point(334, 9)
        Me.pnlAttack.Name = "pnlAttack"
        Me.pnlAttack.Size = New System.Drawing.Size(303, 303)
        Me.pnlAttack.TabIndex = 33
        Me.pnlAttack.Visible = False
        '
        'bCarW
        '
        Me.bCarW.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.bCarW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bCarW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bCarW.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bCarW.ForeColor = System.Drawing.Color.Yellow
        Me.bCarW.Location = New System.Drawing.Point(487, 10)
        Me.bCarW.Name = "bCarW"
        Me.bCarW.Size = New System.Drawing.Size(150, 29)
        Me.bCarW.TabIndex = 16
        Me.bCarW.Text = "Carrier"
        '
        'bSubL
        '
        Me.bSubL.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.bSubL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bSubL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bSubL.ForeColor = System.Drawing.Color.LimeGreen
        Me.bSubL.Location = New System.Drawing.Point(448, 92)
        Me.bSubL.Name = "bSubL"
        Me.bSubL.Size = New System.Drawing.Size(30, 89)
        Me.bSubL.TabIndex = 26
        '
        'bBatL
        '
        Me.bBatL.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.bBatL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bBatL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bBatL.ForeColor = System.Drawing.Color.Orange
        Me.bBatL.Location = New System.Drawing.Point(372, 62)
        Me.bBatL.Name = "bBatL"
        Me.bBatL.Size = New System.Drawing.Size(30, 119)
        Me.bBatL.TabIndex = 20
        '
        'bBatW
        '
        Me.bBatW.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.bBatW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bBatW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bBatW.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bBatW.ForeColor = System.Drawing.Color.Orange
        Me.bBatW.Location = New System.Drawing.Point(517, 48)
        Me.bBatW.Name = "bBatW"
        Me.bBatW.Size = New System.Drawing.Size(120, 29)
        Me.bBatW.TabIndex = 19
        Me.bBatW.Text = "BattleShip"
        '
        'bDesL
        '
        Me.bDesL.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.bDesL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bDesL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDesL.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.bDesL.Location = New System.Drawing.Point(486, 122)
        Me.bDesL.Name = "bDesL"
        Me.bDesL.Size = New System.Drawing.Size(30, 59)
        Me.bDesL.TabIndex = 29
        '
        'bCarL
        '
        Me.bCarL.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.bCarL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bCarL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bCarL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bCarL.ForeColor = System.Drawing.Color.Yellow
        Me.bCarL.Location = New System.Drawing.Point(333, 32)
        Me.bCarL.Name = "bCarL"
        Me.bCarL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bCarL.Size = New System.Drawing.Size(30, 149)
        Me.bCarL.TabIndex = 17
        '
        'bCruL
        '
        Me.bCruL.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.bCruL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bCruL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bCruL.ForeColor = System.Drawing.Color.Magenta
        Me.bCruL.Location = New System.Drawing.Point(410, 92)
        Me.bCruL.Name = "bCruL"
        Me.bCruL.Size = New System.Drawing.Size(30, 89)
        Me.bCruL.TabIndex = 32
        '
        'bCruW
        '
        Me.bCruW.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.bCruW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bCruW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bCruW.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bCruW.ForeColor = System.Drawing.Color.Magenta
        Me.bCruW.Location = New System.Drawing.Point(547, 86)
        Me.bCruW.Name = "bCruW"
        Me.bCruW.Size = New System.Drawing.Size(90, 29)
        Me.bCruW.TabIndex = 31
        Me.bCruW.Text = "Cruiser"
        '
        'bSubW
        '
        Me.bSubW.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.bSubW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bSubW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bSubW.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bSubW.ForeColor = System.Drawing.Color.LimeGreen
        Me.bSubW.Location = New System.Drawing.Point(547, 124)
        Me.bSubW.Name = "bSubW"
        Me.bSubW.Size = New System.Drawing.Size(90, 29)
        Me.bSubW.TabIndex = 25
        Me.bSubW.Text = "Submarine"
        '
        'bDesW
        '
        Me.bDesW.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.bDesW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bDesW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDesW.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bDesW.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.bDesW.Location = New System.Drawing.Point(577, 162)
        Me.bDesW.Name = "bDesW"
        Me.bDesW.Size = New System.Drawing.Size(60, 29)
        Me.bDesW.TabIndex = 28
        Me.bDesW.Text = "Dest"
        '
        'pnlControl
        '
        Me.pnlControl.BackgroundImage = CType(resources.GetObject("pnlControl.BackgroundImage"), System.Drawing.Image)
        Me.pnlControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControl.Controls.Add(Me.PicSmart)
        Me.pnlControl.Controls.Add(Me.PicBomb)
        Me.pnlControl.Controls.Add(Me.PicResearch)
        Me.pnlControl.Controls.Add(Me.PicTorp)
        Me.pnlControl.Controls.Add(Me.PicShip)
        Me.pnlControl.Controls.Add(Me.txtInfo)
        Me.pnlControl.Controls.Add(Me.lbl5Cost)
        Me.pnlControl.Controls.Add(Me.lblResearch)
        Me.pnlControl.Controls.Add(Me.lbl4Cost)
        Me.pnlControl.Controls.Add(Me.lbl3Cost)
        Me.pnlControl.Controls.Add(Me.lbl2Cost)
        Me.pnlControl.Controls.Add(Me.lbl1Cost)
        Me.pnlControl.Controls.Add(Me.txtBoxMessage2)
        Me.pnlControl.Controls.Add(Me.txtBoxMessage)
        Me.pnlControl.Controls.Add(Me.Cheat)
        Me.pnlControl.Controls.Add(Me.Label1)
        Me.pnlControl.Controls.Add(Me.lblGold)
        Me.pnlControl.Controls.Add(Me.lblBuyShip)
        Me.pnlControl.Controls.Add(Me.lblGun1)
        Me.pnlControl.Controls.Add(Me.lblGun2)
        Me.pnlControl.Controls.Add(Me.lblGun3)
        Me.pnlControl.Location = New System.Drawing.Point(8, 320)
        Me.pnlControl.Name = "pnlControl"
        Me.pnlControl.Size = New System.Drawing.Size(630, 164)
        Me.pnlControl.TabIndex = 50
        Me.pnlControl.Visible = False
        '
        'PicSmart
        '
        Me.PicSmart.BackColor = System.Drawing.Color.DimGray
        Me.PicSmart.Image = CType(resources.GetObject("PicSmart.Image"), System.Drawing.Image)
        Me.PicSmart.Location = New System.Drawing.Point(184, 94)
        Me.PicSmart.Name = "PicSmart"
        Me.PicSmart.Size = New System.Drawing.Size(312, 56)
        Me.PicSmart.TabIndex = 70
        Me.PicSmart.TabStop = False
        Me.PicSmart.Visible = False
        '
        'PicBomb
        '
        Me.PicBomb.BackColor = System.Drawing.Color.DimGray
        Me.PicBomb.Image = CType(resources.GetObject("PicBomb.Image"), System.Drawing.Image)
        Me.PicBomb.Location = New System.Drawing.Point(216, 89)
        Me.PicBomb.Name = "PicBomb"
        Me.PicBomb.Size = New System.Drawing.Size(240, 56)
        Me.PicBomb.TabIndex = 69
        Me.PicBomb.TabStop = False
        Me.PicBomb.Visible = False
        '
        'PicResearch
        '
        Me.PicResearch.BackColor = System.Drawing.Color.DimGray
        Me.PicResearch.Image = CType(resources.GetObject("PicResearch.Image"), System.Drawing.Image)
        Me.PicResearch.Location = New System.Drawing.Point(224, 88)
        Me.PicResearch.Name = "PicResearch"
        Me.PicResearch.Size = New System.Drawing.Size(250, 64)
        Me.PicResearch.TabIndex = 68
        Me.PicResearch.TabStop = False
        Me.PicResearch.Visible = False
        '
        'PicTorp
        '
        Me.PicTorp.BackColor = System.Drawing.Color.DimGray
        Me.PicTorp.Image = CType(resources.GetObject("PicTorp.Image"), System.Drawing.Image)
        Me.PicTorp.Location = New System.Drawing.Point(184, 88)
        Me.PicTorp.Name = "PicTorp"
        Me.PicTorp.Size = New System.Drawing.Size(312, 56)
        Me.PicTorp.TabIndex = 67
        Me.PicTorp.TabStop = False
        Me.PicTorp.Visible = False
        '
        'PicShip
        '
        Me.PicShip.BackColor = System.Drawing.Color.DimGray
        Me.PicShip.Image = CType(resources.GetObject("PicShip.Image"), System.Drawing.Image)
        Me.PicShip.Location = New System.Drawing.Point(185, 88)
        Me.PicShip.Name = "PicShip"
        Me.PicShip.Size = New System.Drawing.Size(312, 56)
        Me.PicShip.TabIndex = 66
        Me.PicShip.TabStop = False
        Me.PicShip.Visible = False
        '
        'txtInfo
        '
        Me.txtInfo.BackColor = System.Drawing.Color.DimGray
        Me.txtInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtInfo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtInfo.Location = New System.Drawing.Point(168, 66)
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.Size = New System.Drawing.Size(344, 88)
        Me.txtInfo.TabIndex = 65
        Me.txtInfo.Text = "Sinks the entire ship upon impact"
        '
        'lbl5Cost
        '
        Me.lbl5Cost.BackColor = System.Drawing.Color.DimGray
        Me.lbl5Cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl5Cost.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl5Cost.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl5Cost.ForeColor = System.Drawing.Color.Gold
        Me.lbl5Cost.Location = New System.Drawing.Point(119, 129)
        Me.lbl5Cost.Name = "lbl5Cost"
        Me.lbl5Cost.Size = New System.Drawing.Size(30, 24)
        Me.lbl5Cost.TabIndex = 64
        Me.lbl5Cost.Text = "50"
        '
        'lblResearch
        '
        Me.lblResearch.BackColor = System.Drawing.Color.DimGray
        Me.lblResearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblResearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblResearch.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResearch.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblResearch.Location = New System.Drawing.Point(8, 129)
        Me.lblResearch.Name = "lblResearch"
        Me.lblResearch.Size = New System.Drawing.Size(112, 24)
        Me.lblResearch.TabIndex = 63
        Me.lblResearch.Text = "Research"
        '
        'lbl4Cost
        '
        Me.lbl4Cost.BackColor = System.Drawing.Color.DimGray
        Me.lbl4Cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl4Cost.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl4Cost.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4Cost.ForeColor = System.Drawing.Color.Gold
        Me.lbl4Cost.Location = New System.Drawing.Point(119, 99)
        Me.lbl4Cost.Name = "lbl4Cost"
        Me.lbl4Cost.Size = New System.Drawing.Size(41, 24)
        Me.lbl4Cost.TabIndex = 62
        Me.lbl4Cost.Text = "200"
        '
        'lbl3Cost
        '
        Me.lbl3Cost.BackColor = System.Drawing.Color.DimGray
        Me.lbl3Cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3Cost.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl3Cost.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3Cost.ForeColor = System.Drawing.Color.Gold
        Me.lbl3Cost.Location = New System.Drawing.Point(119, 69)
        Me.lbl3Cost.Name = "lbl3Cost"
        Me.lbl3Cost.Size = New System.Drawing.Size(30, 24)
        Me.lbl3Cost.TabIndex = 61
        Me.lbl3Cost.Text = "80"
        '
        'lbl2Cost
        '
        Me.lbl2Cost.BackColor = System.Drawing.Color.DimGray
        Me.lbl2Cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2Cost.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl2Cost.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2Cost.ForeColor = System.Drawing.Color.Gold
        Me.lbl2Cost.Location = New System.Drawing.Point(119, 39)
        Me.lbl2Cost.Name = "lbl2Cost"
        Me.lbl2Cost.Size = New System.Drawing.Size(30, 24)
        Me.lbl2Cost.TabIndex = 60
        Me.lbl2Cost.Text = "40"
        '
        'lbl1Cost
        '
        Me.lbl1Cost.BackColor = System.Drawing.Color.DimGray
        Me.lbl1Cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1Cost.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl1Cost.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1Cost.ForeColor = System.Drawing.Color.Gold
        Me.lbl1Cost.Location = New System.Drawing.Point(119, 10)
        Me.lbl1Cost.Name = "lbl1Cost"
        Me.lbl1Cost.Size = New System.Drawing.Size(17, 24)
        Me.lbl1Cost.TabIndex = 59
        Me.lbl1Cost.Text = "0"
        '
        'txtBoxMessage2
        '
        Me.txtBoxMessage2.BackColor = System.Drawing.Color.DimGray
        Me.txtBoxMessage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxMessage2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtBoxMessage2.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxMessage2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBoxMessage2.Location = New System.Drawing.Point(169, 35)
        Me.txtBoxMessage2.Name = "txtBoxMessage2"
        Me.txtBoxMessage2.Size = New System.Drawing.Size(319, 24)
        Me.txtBoxMessage2.TabIndex = 58
        Me.txtBoxMessage2.Text = "A derivative of the game Battleship"
        '
        'txtBoxMessage
        '
        Me.txtBoxMessage.BackColor = System.Drawing.Color.DimGray
        Me.txtBoxMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxMessage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtBoxMessage.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBoxMessage.Location = New System.Drawing.Point(169, 10)
        Me.txtBoxMessage.Name = "txtBoxMessage"
        Me.txtBoxMessage.Size = New System.Drawing.Size(319, 22)
        Me.txtBoxMessage.TabIndex = 57
        Me.txtBoxMessage.Text = "Welcome To Ship Attack (Single Player)"
        '
        'Cheat
        '
        Me.Cheat.BackColor = System.Drawing.Color.DimGray
        Me.Cheat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Cheat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cheat.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cheat.ForeColor = System.Drawing.Color.White
        Me.Cheat.Location = New System.Drawing.Point(541, 72)
        Me.Cheat.Name = "Cheat"
        Me.Cheat.Size = New System.Drawing.Size(80, 24)
        Me.Cheat.TabIndex = 56
        Me.Cheat.Text = "Cheat"
        Me.Cheat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DimGray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(541, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 24)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Refresh"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGold
        '
        Me.lblGold.BackColor = System.Drawing.Color.DimGray
        Me.lblGold.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGold.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGold.ForeColor = System.Drawing.Color.Gold
        Me.lblGold.Location = New System.Drawing.Point(504, 10)
        Me.lblGold.Name = "lblGold"
        Me.lblGold.Size = New System.Drawing.Size(112, 24)
        Me.lblGold.TabIndex = 52
        Me.lblGold.Visible = False
        '
        'lblBuyShip
        '
        Me.lblBuyShip.BackColor = System.Drawing.Color.DimGray
        Me.lblBuyShip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBuyShip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBuyShip.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyShip.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblBuyShip.Location = New System.Drawing.Point(8, 99)
        Me.lblBuyShip.Name = "lblBuyShip"
        Me.lblBuyShip.Size = New System.Drawing.Size(112, 24)
        Me.lblBuyShip.TabIndex = 51
        Me.lblBuyShip.Text = "Buy Ship"
        Me.lblBuyShip.Visible = False
        '
        'lblCancelShip
        '
        Me.lblCancelShip.BackColor = System.Drawing.Color.DimGray
        Me.lblCancelShip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCancelShip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCancelShip.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelShip.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblCancelShip.Location = New System.Drawing.Point(378, 232)
        Me.lblCancelShip.Name = "lblCancelShip"
        Me.lblCancelShip.Size = New System.Drawing.Size(200, 28)
        Me.lblCancelShip.TabIndex = 51
        Me.lblCancelShip.Text = "Cancel Buying Ship"
        Me.lblCancelShip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCancelShip.Visible = False
        '
        'lblSelectShips
        '
        Me.lblSelectShips.BackColor = System.Drawing.Color.DimGray
        Me.lblSelectShips.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelectShips.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblSelectShips.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectShips.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblSelectShips.Location = New System.Drawing.Point(338, 216)
        Me.lblSelectShips.Name = "lblSelectShips"
        Me.lblSelectShips.Size = New System.Drawing.Size(285, 28)
        Me.lblSelectShips.TabIndex = 52
        Me.lblSelectShips.Text = "Select Your Ship Layout Above"
        Me.lblSelectShips.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExit
        '
        Me.lblExit.BackColor = System.Drawing.Color.DimGray
        Me.lblExit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExit.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExit.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblExit.Location = New System.Drawing.Point(574, 456)
        Me.lblExit.Name = "lblExit"
        Me.lblExit.Size = New System.Drawing.Size(56, 24)
        Me.lblExit.TabIndex = 53
        Me.lblExit.Text = "Exit"
        Me.lblExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem3, Me.MenuItem4})
        Me.MenuItem1.Text = "Menu"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "About"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "Rules"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "Exit"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(646, 492)
        Me.Controls.Add(Me.lblExit)
        Me.Controls.Add(Me.lblSelectShips)
        Me.Controls.Add(Me.lblCancelShip)
        Me.Controls.Add(Me.pnlDefend)
        Me.Controls.Add(Me.pnlAttack)
        Me.Controls.Add(Me.bCruL)
        Me.Controls.Add(Me.bCarW)
        Me.Controls.Add(Me.bSubL)
        Me.Controls.Add(Me.bDesL)
        Me.Controls.Add(Me.bBatL)
        Me.Controls.Add(Me.bBatW)
        Me.Controls.Add(Me.bCruW)
        Me.Controls.Add(Me.bSubW)
        Me.Controls.Add(Me.bCarL)
        Me.Controls.Add(Me.bDesW)
        Me.Controls.Add(Me.pnlControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ship Attack - Single Player - By Alex Example (Team Blue Gull)"
        Me.pnlControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
