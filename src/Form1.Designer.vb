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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents pbGraph As System.Windows.Forms.PictureBox
    Friend WithEvents cDisplay As System.Windows.Forms.ComboBox
    Friend WithEvents cBDmg As System.Windows.Forms.ComboBox
    Friend WithEvents cBVel As System.Windows.Forms.ComboBox
    Friend WithEvents cGMP As System.Windows.Forms.ComboBox
    Friend WithEvents cMP As System.Windows.Forms.ComboBox
    Friend WithEvents cRL As System.Windows.Forms.ComboBox
    Friend WithEvents cTorpS As System.Windows.Forms.ComboBox
    Friend WithEvents cCruiS As System.Windows.Forms.ComboBox
    Friend WithEvents cHeavS As System.Windows.Forms.ComboBox
    Friend WithEvents cStanS As System.Windows.Forms.ComboBox
    Friend WithEvents cRockS As System.Windows.Forms.ComboBox
    Friend WithEvents cBROF As System.Windows.Forms.ComboBox
    Friend WithEvents cWU As System.Windows.Forms.ComboBox
    Friend WithEvents cTNP As System.Windows.Forms.ComboBox
    Friend WithEvents cMB As System.Windows.Forms.ComboBox
    Friend WithEvents cMLO As System.Windows.Forms.ComboBox
    Friend WithEvents cTorp As System.Windows.Forms.ComboBox
    Friend WithEvents cCrui As System.Windows.Forms.ComboBox
    Friend WithEvents cHeav As System.Windows.Forms.ComboBox
    Friend WithEvents cStan As System.Windows.Forms.ComboBox
    Friend WithEvents cRock As System.Windows.Forms.ComboBox
    Friend WithEvents cMWD As System.Windows.Forms.CheckBox
    Friend WithEvents cTP As System.Windows.Forms.CheckBox
    Friend WithEvents cBFli As System.Windows.Forms.ComboBox
    Friend WithEvents cVel As System.Windows.Forms.ComboBox
    Friend WithEvents cClass As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pbGraph = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cDisplay = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cBFli = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cBDmg = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.cBVel = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cGMP = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cMP = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cRL = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.cTorpS = New System.Windows.Forms.ComboBox
        Me.cCruiS = New System.Windows.Forms.ComboBox
        Me.cHeavS = New System.Windows.Forms.ComboBox
        Me.cStanS = New System.Windows.Forms.ComboBox
        Me.cRockS = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cBROF = New System.Windows.Forms.ComboBox
        Me.cWU = New System.Windows.Forms.ComboBox
        Me.cTNP = New System.Windows.Forms.ComboBox
        Me.cMB = New System.Windows.Forms.ComboBox
        Me.cMLO = New System.Windows.Forms.ComboBox
        Me.cTorp = New System.Windows.Forms.ComboBox
        Me.cCrui = New System.Windows.Forms.ComboBox
        Me.cHeav = New System.Windows.Forms.ComboBox
        Me.cStan = New System.Windows.Forms.ComboBox
        Me.cRock = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.cClass = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.cMWD = New System.Windows.Forms.CheckBox
        Me.cTP = New System.Windows.Forms.CheckBox
        Me.cVel = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbGraph
        '
        Me.pbGraph.BackColor = System.Drawing.Color.White
        Me.pbGraph.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbGraph.Location = New System.Drawing.Point(4, 4)
        Me.pbGraph.Name = "pbGraph"
        Me.pbGraph.Size = New System.Drawing.Size(500, 420)
        Me.pbGraph.TabIndex = 0
        Me.pbGraph.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cDisplay)
        Me.GroupBox1.Location = New System.Drawing.Point(508, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(260, 44)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Graph"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Display:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cDisplay
        '
        Me.cDisplay.Items.AddRange(New Object() {"Range", "Damage", "Velocity"})
        Me.cDisplay.Location = New System.Drawing.Point(104, 16)
        Me.cDisplay.Name = "cDisplay"
        Me.cDisplay.Size = New System.Drawing.Size(152, 21)
        Me.cDisplay.TabIndex = 0
        Me.cDisplay.Text = "ComboBox1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.cBFli)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.cBDmg)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.cBVel)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.cGMP)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.cMP)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.cRL)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.cTorpS)
        Me.GroupBox2.Controls.Add(Me.cCruiS)
        Me.GroupBox2.Controls.Add(Me.cHeavS)
        Me.GroupBox2.Controls.Add(Me.cStanS)
        Me.GroupBox2.Controls.Add(Me.cRockS)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cBROF)
        Me.GroupBox2.Controls.Add(Me.cWU)
        Me.GroupBox2.Controls.Add(Me.cTNP)
        Me.GroupBox2.Controls.Add(Me.cMB)
        Me.GroupBox2.Controls.Add(Me.cMLO)
        Me.GroupBox2.Controls.Add(Me.cTorp)
        Me.GroupBox2.Controls.Add(Me.cCrui)
        Me.GroupBox2.Controls.Add(Me.cHeav)
        Me.GroupBox2.Controls.Add(Me.cStan)
        Me.GroupBox2.Controls.Add(Me.cRock)
        Me.GroupBox2.Location = New System.Drawing.Point(508, 60)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(260, 284)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Skills"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(136, 256)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 24)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "- Flight Bonus"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cBFli
        '
        Me.cBFli.Items.AddRange(New Object() {"0", "5", "10", "15", "20", "25", "30", "35", "40", "45", "50"})
        Me.cBFli.Location = New System.Drawing.Point(216, 256)
        Me.cBFli.Name = "cBFli"
        Me.cBFli.Size = New System.Drawing.Size(40, 21)
        Me.cBFli.TabIndex = 40
        Me.cBFli.Text = "cBFli"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(8, 256)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 24)
        Me.Label21.TabIndex = 39
        Me.Label21.Text = "- Dmg. Bonus"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cBDmg
        '
        Me.cBDmg.Items.AddRange(New Object() {"0", "5", "10", "15", "20", "25", "30", "35", "40", "45", "50"})
        Me.cBDmg.Location = New System.Drawing.Point(88, 256)
        Me.cBDmg.Name = "cBDmg"
        Me.cBDmg.Size = New System.Drawing.Size(40, 21)
        Me.cBDmg.TabIndex = 38
        Me.cBDmg.Text = "cBDmg"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(136, 232)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 24)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "- Vel. Bonus"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cBVel
        '
        Me.cBVel.Items.AddRange(New Object() {"0", "5", "10", "15", "20", "25", "30", "35", "40", "45", "50"})
        Me.cBVel.Location = New System.Drawing.Point(216, 232)
        Me.cBVel.Name = "cBVel"
        Me.cBVel.Size = New System.Drawing.Size(40, 21)
        Me.cBVel.TabIndex = 36
        Me.cBVel.Text = "cBVel"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(136, 184)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 24)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "G. Mis. Prec."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cGMP
        '
        Me.cGMP.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cGMP.Location = New System.Drawing.Point(216, 184)
        Me.cGMP.Name = "cGMP"
        Me.cGMP.Size = New System.Drawing.Size(40, 21)
        Me.cGMP.TabIndex = 34
        Me.cGMP.Text = "ComboBox19"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(136, 160)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 24)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Mis. Project."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cMP
        '
        Me.cMP.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cMP.Location = New System.Drawing.Point(216, 160)
        Me.cMP.Name = "cMP"
        Me.cMP.Size = New System.Drawing.Size(40, 21)
        Me.cMP.TabIndex = 32
        Me.cMP.Text = "ComboBox18"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(136, 136)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 24)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "Rapid Launch"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cRL
        '
        Me.cRL.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cRL.Location = New System.Drawing.Point(216, 136)
        Me.cRL.Name = "cRL"
        Me.cRL.Size = New System.Drawing.Size(40, 21)
        Me.cRL.TabIndex = 30
        Me.cRL.Text = "ComboBox17"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(136, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 24)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Torpedo Spc."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(136, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 24)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Cruise Spc."
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(136, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 24)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Heavy Spc."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(136, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 24)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "Standard Spc."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(136, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 24)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "Rocket Spc."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cTorpS
        '
        Me.cTorpS.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cTorpS.Location = New System.Drawing.Point(216, 112)
        Me.cTorpS.Name = "cTorpS"
        Me.cTorpS.Size = New System.Drawing.Size(40, 21)
        Me.cTorpS.TabIndex = 24
        Me.cTorpS.Text = "ComboBox12"
        '
        'cCruiS
        '
        Me.cCruiS.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cCruiS.Location = New System.Drawing.Point(216, 88)
        Me.cCruiS.Name = "cCruiS"
        Me.cCruiS.Size = New System.Drawing.Size(40, 21)
        Me.cCruiS.TabIndex = 23
        Me.cCruiS.Text = "ComboBox13"
        '
        'cHeavS
        '
        Me.cHeavS.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cHeavS.Location = New System.Drawing.Point(216, 64)
        Me.cHeavS.Name = "cHeavS"
        Me.cHeavS.Size = New System.Drawing.Size(40, 21)
        Me.cHeavS.TabIndex = 22
        Me.cHeavS.Text = "ComboBox14"
        '
        'cStanS
        '
        Me.cStanS.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cStanS.Location = New System.Drawing.Point(216, 40)
        Me.cStanS.Name = "cStanS"
        Me.cStanS.Size = New System.Drawing.Size(40, 21)
        Me.cStanS.TabIndex = 21
        Me.cStanS.Text = "ComboBox15"
        '
        'cRockS
        '
        Me.cRockS.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cRockS.Location = New System.Drawing.Point(216, 16)
        Me.cRockS.Name = "cRockS"
        Me.cRockS.Size = New System.Drawing.Size(40, 21)
        Me.cRockS.TabIndex = 20
        Me.cRockS.Text = "ComboBox16"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(8, 232)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 24)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "- ROF Bonus"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(8, 208)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 24)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Warhead Upg."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(8, 184)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 24)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Tgt. Nav. Pred."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(8, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 24)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Mis. Bombard."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(8, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 24)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Mis. Lau. Ops."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(8, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 24)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Torpedos"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(8, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 24)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Cruise Mis."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(8, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 24)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Heavy Mis."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 24)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Standard Mis."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 24)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Rockets"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cBROF
        '
        Me.cBROF.Items.AddRange(New Object() {"0", "5", "10", "15", "20", "25", "30", "35", "40", "45", "50"})
        Me.cBROF.Location = New System.Drawing.Point(88, 232)
        Me.cBROF.Name = "cBROF"
        Me.cBROF.Size = New System.Drawing.Size(40, 21)
        Me.cBROF.TabIndex = 9
        Me.cBROF.Text = "cBROF"
        '
        'cWU
        '
        Me.cWU.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cWU.Location = New System.Drawing.Point(88, 208)
        Me.cWU.Name = "cWU"
        Me.cWU.Size = New System.Drawing.Size(40, 21)
        Me.cWU.TabIndex = 8
        Me.cWU.Text = "ComboBox11"
        '
        'cTNP
        '
        Me.cTNP.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cTNP.Location = New System.Drawing.Point(88, 184)
        Me.cTNP.Name = "cTNP"
        Me.cTNP.Size = New System.Drawing.Size(40, 21)
        Me.cTNP.TabIndex = 7
        Me.cTNP.Text = "ComboBox8"
        '
        'cMB
        '
        Me.cMB.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cMB.Location = New System.Drawing.Point(88, 160)
        Me.cMB.Name = "cMB"
        Me.cMB.Size = New System.Drawing.Size(40, 21)
        Me.cMB.TabIndex = 6
        Me.cMB.Text = "ComboBox9"
        '
        'cMLO
        '
        Me.cMLO.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cMLO.Location = New System.Drawing.Point(88, 136)
        Me.cMLO.Name = "cMLO"
        Me.cMLO.Size = New System.Drawing.Size(40, 21)
        Me.cMLO.TabIndex = 5
        Me.cMLO.Text = "ComboBox6"
        '
        'cTorp
        '
        Me.cTorp.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cTorp.Location = New System.Drawing.Point(88, 112)
        Me.cTorp.Name = "cTorp"
        Me.cTorp.Size = New System.Drawing.Size(40, 21)
        Me.cTorp.TabIndex = 4
        Me.cTorp.Text = "ComboBox7"
        '
        'cCrui
        '
        Me.cCrui.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cCrui.Location = New System.Drawing.Point(88, 88)
        Me.cCrui.Name = "cCrui"
        Me.cCrui.Size = New System.Drawing.Size(40, 21)
        Me.cCrui.TabIndex = 3
        Me.cCrui.Text = "ComboBox4"
        '
        'cHeav
        '
        Me.cHeav.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cHeav.Location = New System.Drawing.Point(88, 64)
        Me.cHeav.Name = "cHeav"
        Me.cHeav.Size = New System.Drawing.Size(40, 21)
        Me.cHeav.TabIndex = 2
        Me.cHeav.Text = "ComboBox5"
        '
        'cStan
        '
        Me.cStan.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cStan.Location = New System.Drawing.Point(88, 40)
        Me.cStan.Name = "cStan"
        Me.cStan.Size = New System.Drawing.Size(40, 21)
        Me.cStan.TabIndex = 1
        Me.cStan.Text = "ComboBox3"
        '
        'cRock
        '
        Me.cRock.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cRock.Location = New System.Drawing.Point(88, 16)
        Me.cRock.Name = "cRock"
        Me.cRock.Size = New System.Drawing.Size(40, 21)
        Me.cRock.TabIndex = 0
        Me.cRock.Text = "ComboBox2"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.cVel)
        Me.GroupBox3.Controls.Add(Me.cClass)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.cMWD)
        Me.GroupBox3.Controls.Add(Me.cTP)
        Me.GroupBox3.Location = New System.Drawing.Point(508, 356)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(260, 68)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Target"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(120, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 24)
        Me.Label26.TabIndex = 37
        Me.Label26.Text = "Velocity"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(120, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(56, 24)
        Me.Label25.TabIndex = 36
        Me.Label25.Text = "Class"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cClass
        '
        Me.cClass.Items.AddRange(New Object() {"Capsule", "Shuttle", "Frigate", "M. Barge", "Destroyer", "S. Indy", "Cruiser", "L. Indy", "BattleCruiser", "Battleship"})
        Me.cClass.Location = New System.Drawing.Point(176, 16)
        Me.cClass.Name = "cClass"
        Me.cClass.Size = New System.Drawing.Size(80, 21)
        Me.cClass.TabIndex = 17
        Me.cClass.Text = "ComboBox23"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(24, 32)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(80, 16)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "MWD"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(24, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 16)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "T. Painted"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cMWD
        '
        Me.cMWD.Location = New System.Drawing.Point(8, 32)
        Me.cMWD.Name = "cMWD"
        Me.cMWD.Size = New System.Drawing.Size(16, 16)
        Me.cMWD.TabIndex = 1
        Me.cMWD.Text = "CheckBox2"
        '
        'cTP
        '
        Me.cTP.Location = New System.Drawing.Point(8, 16)
        Me.cTP.Name = "cTP"
        Me.cTP.Size = New System.Drawing.Size(16, 16)
        Me.cTP.TabIndex = 0
        Me.cTP.Text = "CheckBox1"
        '
        'cVel
        '
        Me.cVel.ItemHeight = 13
        Me.cVel.Items.AddRange(New Object() {"0", "100", "200", "300", "400", "500", "600", "700", "800", "900", "1000", "1100", "1200", "1300", "1400", "1500", "1600", "1700", "1800", "1900", "2000", "2100", "2200", "2300", "2400", "2500", "2600", "2700", "2800", "2900", "3000", "3100", "3200", "3300", "3400", "3500", "3600", "3700", "3800", "3900", "4000", "4100", "4200", "4300", "4400", "4500", "4600", "4700", "4800", "4900", "5000"})
        Me.cVel.Location = New System.Drawing.Point(176, 40)
        Me.cVel.Name = "cVel"
        Me.cVel.Size = New System.Drawing.Size(80, 21)
        Me.cVel.TabIndex = 18
        Me.cVel.Text = "ComboBox24"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(772, 426)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pbGraph)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Missile Tool - Brought to you by MelneRel"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
