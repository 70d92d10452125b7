Partial Class form2
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.myGoldHeadico = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.bgSlot1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.hbtnUložitNašept = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.tempTrans1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.hbtnSlot1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pbJméno = New ComponentFactory.Krypton.Toolkit.KryptonTrackBar()
        Me.lblPbUsername = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pbHeslo = New ComponentFactory.Krypton.Toolkit.KryptonTrackBar()
        Me.lblPbPassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pbExit = New ComponentFactory.Krypton.Toolkit.KryptonTrackBar()
        Me.lblPbClose = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chbMaskovatNašeptávání = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.bgSlot2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.HbtnBackUpUložit = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.hbtnSlot2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonGroupBox2 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lbListZáloh = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton13 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonButton11 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonGroupBox3 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.chbAutoBackUp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMnohoZáloh = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.bgSlot3 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.hbtnSlot3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonGroupBox4 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonButton3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroupBox5 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonButton4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.bgSlot4 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.HbtnUložit = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.hbtnSlot4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chbMalaPismena = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chbVelkaPismena = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chbCisla = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chbBinarky = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chbSpecMalPis = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chbSpecVelPis = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chbZaklZnaky = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chbSpecZnaky = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbDélkaHesla = New ComponentFactory.Krypton.Toolkit.KryptonTrackBar()
        Me.lblPočetZnaků = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblGenerovanéHeslo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton6 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton7 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.bgSlot5 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.hbtnSlot5 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonTrackBar1 = New ComponentFactory.Krypton.Toolkit.KryptonTrackBar()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSilaPopisek = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.bgSlot6 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup5 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.hbtnSlot6 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonButton8 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton17 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton18 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton19 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonColorButton1 = New ComponentFactory.Krypton.Toolkit.KryptonColorButton()
        Me.rtbBox = New rtbPrint.RichTextBoxPrintCtrl.RichTextBoxPrintCtrl()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.bgSlot7 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup6 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.hbtnSlot7 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chbRV01 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbRV02 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbRV03 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbRV04 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbRV05 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbRV06 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.KryptonCheckSet1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet()
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbKategorieFilter = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonButton9 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonGroupBox6 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.pbtest = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cdomObrázky = New ComponentFactory.Krypton.Toolkit.KryptonDomainUpDown()
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton12 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton10 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.bgSlot8 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.hBtnUmístěníUložit = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup8 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.hbtnSlot8 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblAktualPath = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonBorderEdge2 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.rbVýchozí = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.tbNewPath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonButton14 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'myGoldHeadico
        '
        Me.myGoldHeadico.Visible = False
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Name = "KryptonPanel1"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot1)
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot2)
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot3)
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot4)
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot5)
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot6)
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot7)
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot8)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'bgSlot1
        '
        Me.bgSlot1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.hbtnUložitNašept, Me.ButtonSpecHeaderGroup2, Me.tempTrans1, Me.hbtnSlot1})
        Me.bgSlot1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.bgSlot1.MaximumSize = New System.Drawing.Size(420, 240)
        Me.bgSlot1.MinimumSize = New System.Drawing.Size(420, 30)
        Me.bgSlot1.Name = "bgSlot1"
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonLabel11)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.bgSlot1.Panel.Controls.Add(Me.pbJméno)
        Me.bgSlot1.Panel.Controls.Add(Me.lblPbUsername)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.bgSlot1.Panel.Controls.Add(Me.pbHeslo)
        Me.bgSlot1.Panel.Controls.Add(Me.lblPbPassword)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.bgSlot1.Panel.Controls.Add(Me.pbExit)
        Me.bgSlot1.Panel.Controls.Add(Me.lblPbClose)
        Me.bgSlot1.Panel.Controls.Add(Me.chbMaskovatNašeptávání)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonLabel7)
        Me.bgSlot1.Size = New System.Drawing.Size(420, 30)
        Me.bgSlot1.Text = "Našeptávání"
        '
        'hbtnUložitNašept
        '
        Me.hbtnUložitNašept.Text = "Uložit"
        Me.hbtnUložitNašept.Visible = False
        '
        'ButtonSpecHeaderGroup2
        '
        Me.ButtonSpecHeaderGroup2.Visible = False
        '
        'tempTrans1
        '
        Me.tempTrans1.Visible = False
        '
        'hbtnSlot1
        '
        Me.hbtnSlot1.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.RibbonExpand
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(10, 5)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Text = "Časy od otevření adresy záznamu (v sekundách):"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(10, 35)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Text = "Vložit jméno po:"
        '
        'pbJméno
        '
        Me.pbJméno.Location = New System.Drawing.Point(140, 28)
        Me.pbJméno.Minimum = 1
        Me.pbJméno.Name = "pbJméno"
        Me.pbJméno.Size = New System.Drawing.Size(220, 45)
        Me.pbJméno.Value = 3
        '
        'lblPbUsername
        '
        Me.lblPbUsername.Location = New System.Drawing.Point(370, 35)
        Me.lblPbUsername.Name = "lblPbUsername"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(10, 80)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Text = "Vložit heslo po:"
        '
        'pbHeslo
        '
        Me.pbHeslo.Location = New System.Drawing.Point(140, 73)
        Me.pbHeslo.Maximum = 20
        Me.pbHeslo.Minimum = 2
        Me.pbHeslo.Name = "pbHeslo"
        Me.pbHeslo.Size = New System.Drawing.Size(220, 45)
        Me.pbHeslo.Value = 6
        '
        'lblPbPassword
        '
        Me.lblPbPassword.Location = New System.Drawing.Point(370, 80)
        Me.lblPbPassword.Name = "lblPbPassword"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(10, 125)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Text = "Vymazat schránku po:"
        '
        'pbExit
        '
        Me.pbExit.Location = New System.Drawing.Point(140, 118)
        Me.pbExit.Maximum = 30
        Me.pbExit.Minimum = 3
        Me.pbExit.Name = "pbExit"
        Me.pbExit.Size = New System.Drawing.Size(220, 45)
        Me.pbExit.Value = 9
        '
        'lblPbClose
        '
        Me.lblPbClose.Location = New System.Drawing.Point(370, 125)
        Me.lblPbClose.Name = "lblPbClose"
        '
        'chbMaskovatNašeptávání
        '
        Me.chbMaskovatNašeptávání.AutoSize = True
        Me.chbMaskovatNašeptávání.Location = New System.Drawing.Point(10, 165)
        Me.chbMaskovatNašeptávání.Name = "chbMaskovatNašeptávání"
        Me.chbMaskovatNašeptávání.Text = "Maskovat jméno a heslo v oznámeních"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(10, 190)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Text = "Jméno přijde před heslem, heslo před vymazáním."
        '
        'bgSlot2
        '
        Me.bgSlot2.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.HbtnBackUpUložit, Me.ButtonSpecHeaderGroup1, Me.hbtnSlot2})
        Me.bgSlot2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.bgSlot2.MaximumSize = New System.Drawing.Size(420, 300)
        Me.bgSlot2.MinimumSize = New System.Drawing.Size(420, 30)
        Me.bgSlot2.Name = "bgSlot2"
        Me.bgSlot2.Panel.Controls.Add(Me.KryptonGroupBox2)
        Me.bgSlot2.Panel.Controls.Add(Me.KryptonGroupBox1)
        Me.bgSlot2.Panel.Controls.Add(Me.KryptonGroupBox3)
        Me.bgSlot2.Panel.Controls.Add(Me.lblMnohoZáloh)
        Me.bgSlot2.Size = New System.Drawing.Size(420, 30)
        Me.bgSlot2.Text = "Zálohování"
        '
        'HbtnBackUpUložit
        '
        Me.HbtnBackUpUložit.Text = "Uložit"
        Me.HbtnBackUpUložit.Visible = False
        '
        'ButtonSpecHeaderGroup1
        '
        Me.ButtonSpecHeaderGroup1.Visible = False
        '
        'hbtnSlot2
        '
        Me.hbtnSlot2.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.RibbonExpand
        '
        'KryptonGroupBox2
        '
        Me.KryptonGroupBox2.Controls.Add(Me.lbListZáloh)
        Me.KryptonGroupBox2.Controls.Add(Me.KryptonButton1)
        Me.KryptonGroupBox2.Controls.Add(Me.KryptonButton2)
        Me.KryptonGroupBox2.Controls.Add(Me.KryptonButton13)
        Me.KryptonGroupBox2.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroupBox2.Location = New System.Drawing.Point(5, 5)
        Me.KryptonGroupBox2.Name = "KryptonGroupBox2"
        Me.KryptonGroupBox2.Size = New System.Drawing.Size(408, 160)
        Me.KryptonGroupBox2.Text = "Zálohy souboru hesel"
        '
        'lbListZáloh
        '
        Me.lbListZáloh.Location = New System.Drawing.Point(10, 20)
        Me.lbListZáloh.Name = "lbListZáloh"
        Me.lbListZáloh.Size = New System.Drawing.Size(260, 130)
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Location = New System.Drawing.Point(280, 20)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(118, 25)
        Me.KryptonButton1.Text = "Obnovit"
        '
        'KryptonButton2
        '
        Me.KryptonButton2.Location = New System.Drawing.Point(280, 50)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Size = New System.Drawing.Size(118, 25)
        Me.KryptonButton2.Text = "Smazat"
        '
        'KryptonButton13
        '
        Me.KryptonButton13.Location = New System.Drawing.Point(280, 80)
        Me.KryptonButton13.Name = "KryptonButton13"
        Me.KryptonButton13.Size = New System.Drawing.Size(118, 25)
        Me.KryptonButton13.Text = "Otevřít složku"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.AutoSize = False
        Me.KryptonLabel4.Location = New System.Drawing.Point(280, 112)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(118, 40)
        Me.KryptonLabel4.Text = "Po obnovení se program restartuje."
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.Controls.Add(Me.KryptonButton11)
        Me.KryptonGroupBox1.Location = New System.Drawing.Point(5, 170)
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(170, 70)
        Me.KryptonGroupBox1.Text = "Ruční záloha"
        '
        'KryptonButton11
        '
        Me.KryptonButton11.Location = New System.Drawing.Point(10, 25)
        Me.KryptonButton11.Name = "KryptonButton11"
        Me.KryptonButton11.Size = New System.Drawing.Size(150, 25)
        Me.KryptonButton11.Text = "Zálohovat nyní"
        '
        'KryptonGroupBox3
        '
        Me.KryptonGroupBox3.Controls.Add(Me.chbAutoBackUp)
        Me.KryptonGroupBox3.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroupBox3.Location = New System.Drawing.Point(180, 170)
        Me.KryptonGroupBox3.Name = "KryptonGroupBox3"
        Me.KryptonGroupBox3.Size = New System.Drawing.Size(233, 70)
        Me.KryptonGroupBox3.Text = "Automatická záloha"
        '
        'chbAutoBackUp
        '
        Me.chbAutoBackUp.AutoSize = True
        Me.chbAutoBackUp.Location = New System.Drawing.Point(10, 20)
        Me.chbAutoBackUp.Name = "chbAutoBackUp"
        Me.chbAutoBackUp.Text = "Zálohovat při ukončení programu"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(10, 45)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Text = "Záloha proběhne tiše, bez dotazu."
        '
        'lblMnohoZáloh
        '
        Me.lblMnohoZáloh.StateCommon.ShortText.Color1 = System.Drawing.Color.Red
        Me.lblMnohoZáloh.Location = New System.Drawing.Point(10, 246)
        Me.lblMnohoZáloh.Name = "lblMnohoZáloh"
        Me.lblMnohoZáloh.Text = "Záloh je více než 30. Odstraňte prosím nepotřebné."
        Me.lblMnohoZáloh.Visible = False
        '
        'bgSlot3
        '
        Me.bgSlot3.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.hbtnSlot3})
        Me.bgSlot3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.bgSlot3.MaximumSize = New System.Drawing.Size(420, 135)
        Me.bgSlot3.MinimumSize = New System.Drawing.Size(420, 30)
        Me.bgSlot3.Name = "bgSlot3"
        Me.bgSlot3.Panel.Controls.Add(Me.KryptonGroupBox4)
        Me.bgSlot3.Panel.Controls.Add(Me.KryptonGroupBox5)
        Me.bgSlot3.Size = New System.Drawing.Size(420, 30)
        Me.bgSlot3.Text = "Export a import"
        '
        'hbtnSlot3
        '
        Me.hbtnSlot3.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.RibbonExpand
        '
        'KryptonGroupBox4
        '
        Me.KryptonGroupBox4.Controls.Add(Me.KryptonButton3)
        Me.KryptonGroupBox4.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroupBox4.Location = New System.Drawing.Point(5, 5)
        Me.KryptonGroupBox4.Name = "KryptonGroupBox4"
        Me.KryptonGroupBox4.Size = New System.Drawing.Size(200, 95)
        Me.KryptonGroupBox4.Text = "Export"
        '
        'KryptonButton3
        '
        Me.KryptonButton3.Location = New System.Drawing.Point(10, 20)
        Me.KryptonButton3.Name = "KryptonButton3"
        Me.KryptonButton3.Size = New System.Drawing.Size(180, 25)
        Me.KryptonButton3.Text = "Exportovat soubor hesel..."
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.AutoSize = False
        Me.KryptonLabel6.Location = New System.Drawing.Point(10, 52)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(180, 35)
        Me.KryptonLabel6.Text = "Uloží kopii zašifrovaného souboru hesel (*.gpc)."
        '
        'KryptonGroupBox5
        '
        Me.KryptonGroupBox5.Controls.Add(Me.KryptonButton4)
        Me.KryptonGroupBox5.Controls.Add(Me.KryptonLabel8)
        Me.KryptonGroupBox5.Location = New System.Drawing.Point(210, 5)
        Me.KryptonGroupBox5.Name = "KryptonGroupBox5"
        Me.KryptonGroupBox5.Size = New System.Drawing.Size(203, 95)
        Me.KryptonGroupBox5.Text = "Import"
        '
        'KryptonButton4
        '
        Me.KryptonButton4.Location = New System.Drawing.Point(10, 20)
        Me.KryptonButton4.Name = "KryptonButton4"
        Me.KryptonButton4.Size = New System.Drawing.Size(183, 25)
        Me.KryptonButton4.Text = "Importovat soubor hesel..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.AutoSize = False
        Me.KryptonLabel8.Location = New System.Drawing.Point(10, 52)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(183, 35)
        Me.KryptonLabel8.Text = "Nahradí soubor hesel vybraným a restartuje program."
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "gpc"
        Me.SaveFileDialog1.FileName = "passfile.gpc"
        Me.SaveFileDialog1.Filter = "Soubor hesel (*.gpc)|*.gpc"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Soubor hesel (*.gpc)|*.gpc"
        '
        'bgSlot4
        '
        Me.bgSlot4.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.HbtnUložit, Me.ButtonSpecHeaderGroup3, Me.hbtnSlot4})
        Me.bgSlot4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.bgSlot4.MaximumSize = New System.Drawing.Size(420, 265)
        Me.bgSlot4.MinimumSize = New System.Drawing.Size(420, 30)
        Me.bgSlot4.Name = "bgSlot4"
        Me.bgSlot4.Panel.Controls.Add(Me.KryptonLabel13)
        Me.bgSlot4.Panel.Controls.Add(Me.chbMalaPismena)
        Me.bgSlot4.Panel.Controls.Add(Me.chbVelkaPismena)
        Me.bgSlot4.Panel.Controls.Add(Me.chbCisla)
        Me.bgSlot4.Panel.Controls.Add(Me.chbBinarky)
        Me.bgSlot4.Panel.Controls.Add(Me.chbSpecMalPis)
        Me.bgSlot4.Panel.Controls.Add(Me.chbSpecVelPis)
        Me.bgSlot4.Panel.Controls.Add(Me.chbZaklZnaky)
        Me.bgSlot4.Panel.Controls.Add(Me.chbSpecZnaky)
        Me.bgSlot4.Panel.Controls.Add(Me.KryptonLabel9)
        Me.bgSlot4.Panel.Controls.Add(Me.tbDélkaHesla)
        Me.bgSlot4.Panel.Controls.Add(Me.lblPočetZnaků)
        Me.bgSlot4.Panel.Controls.Add(Me.KryptonButton5)
        Me.bgSlot4.Panel.Controls.Add(Me.lblGenerovanéHeslo)
        Me.bgSlot4.Panel.Controls.Add(Me.KryptonButton6)
        Me.bgSlot4.Panel.Controls.Add(Me.KryptonButton7)
        Me.bgSlot4.Size = New System.Drawing.Size(420, 30)
        Me.bgSlot4.Text = "Generátor hesel"
        '
        'HbtnUložit
        '
        Me.HbtnUložit.Visible = False
        '
        'ButtonSpecHeaderGroup3
        '
        Me.ButtonSpecHeaderGroup3.Visible = False
        '
        'hbtnSlot4
        '
        Me.hbtnSlot4.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.RibbonExpand
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(10, 5)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Text = "Heslo složit ze znaků:"
        '
        'chbMalaPismena
        '
        Me.chbMalaPismena.AutoSize = True
        Me.chbMalaPismena.Checked = True
        Me.chbMalaPismena.Location = New System.Drawing.Point(10, 25)
        Me.chbMalaPismena.Name = "chbMalaPismena"
        Me.chbMalaPismena.Text = "Malá písmena (a-z)"
        '
        'chbVelkaPismena
        '
        Me.chbVelkaPismena.AutoSize = True
        Me.chbVelkaPismena.Checked = True
        Me.chbVelkaPismena.Location = New System.Drawing.Point(10, 48)
        Me.chbVelkaPismena.Name = "chbVelkaPismena"
        Me.chbVelkaPismena.Text = "Velká písmena (A-Z)"
        '
        'chbCisla
        '
        Me.chbCisla.AutoSize = True
        Me.chbCisla.Checked = True
        Me.chbCisla.Location = New System.Drawing.Point(10, 71)
        Me.chbCisla.Name = "chbCisla"
        Me.chbCisla.Text = "Číslice (0-9)"
        '
        'chbBinarky
        '
        Me.chbBinarky.AutoSize = True
        Me.chbBinarky.Location = New System.Drawing.Point(10, 94)
        Me.chbBinarky.Name = "chbBinarky"
        Me.chbBinarky.Text = "Jen binární číslice (0, 1)"
        '
        'chbSpecMalPis
        '
        Me.chbSpecMalPis.AutoSize = True
        Me.chbSpecMalPis.Location = New System.Drawing.Point(200, 25)
        Me.chbSpecMalPis.Name = "chbSpecMalPis"
        Me.chbSpecMalPis.Text = "Malá česká písmena (ěščřž...)"
        '
        'chbSpecVelPis
        '
        Me.chbSpecVelPis.AutoSize = True
        Me.chbSpecVelPis.Location = New System.Drawing.Point(200, 48)
        Me.chbSpecVelPis.Name = "chbSpecVelPis"
        Me.chbSpecVelPis.Text = "Velká česká písmena (ĚŠČŘŽ...)"
        '
        'chbZaklZnaky
        '
        Me.chbZaklZnaky.AutoSize = True
        Me.chbZaklZnaky.Location = New System.Drawing.Point(200, 71)
        Me.chbZaklZnaky.Name = "chbZaklZnaky"
        Me.chbZaklZnaky.Text = "Základní znaky (_*-+?:!,@=.)"
        '
        'chbSpecZnaky
        '
        Me.chbSpecZnaky.AutoSize = True
        Me.chbSpecZnaky.Location = New System.Drawing.Point(200, 94)
        Me.chbSpecZnaky.Name = "chbSpecZnaky"
        Me.chbSpecZnaky.Text = "Speciální znaky (<>&&/\();"")"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(10, 130)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Text = "Délka hesla:"
        '
        'tbDélkaHesla
        '
        Me.tbDélkaHesla.Location = New System.Drawing.Point(90, 123)
        Me.tbDélkaHesla.Maximum = 40
        Me.tbDélkaHesla.Minimum = 4
        Me.tbDélkaHesla.Name = "tbDélkaHesla"
        Me.tbDélkaHesla.Size = New System.Drawing.Size(270, 45)
        Me.tbDélkaHesla.TickFrequency = 4
        Me.tbDélkaHesla.Value = 12
        '
        'lblPočetZnaků
        '
        Me.lblPočetZnaků.Location = New System.Drawing.Point(370, 130)
        Me.lblPočetZnaků.Name = "lblPočetZnaků"
        '
        'KryptonButton5
        '
        Me.KryptonButton5.Location = New System.Drawing.Point(10, 170)
        Me.KryptonButton5.Name = "KryptonButton5"
        Me.KryptonButton5.Size = New System.Drawing.Size(100, 25)
        Me.KryptonButton5.Text = "Generovat"
        '
        'lblGenerovanéHeslo
        '
        Me.lblGenerovanéHeslo.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblGenerovanéHeslo.Location = New System.Drawing.Point(120, 174)
        Me.lblGenerovanéHeslo.Name = "lblGenerovanéHeslo"
        '
        'KryptonButton6
        '
        Me.KryptonButton6.Location = New System.Drawing.Point(10, 205)
        Me.KryptonButton6.Name = "KryptonButton6"
        Me.KryptonButton6.Size = New System.Drawing.Size(195, 25)
        Me.KryptonButton6.Text = "Kopírovat do schránky"
        '
        'KryptonButton7
        '
        Me.KryptonButton7.Location = New System.Drawing.Point(213, 205)
        Me.KryptonButton7.Name = "KryptonButton7"
        Me.KryptonButton7.Size = New System.Drawing.Size(195, 25)
        Me.KryptonButton7.Text = "Vložit do upravovaného záznamu"
        '
        'bgSlot5
        '
        Me.bgSlot5.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecHeaderGroup4, Me.hbtnSlot5})
        Me.bgSlot5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.bgSlot5.MaximumSize = New System.Drawing.Size(420, 170)
        Me.bgSlot5.MinimumSize = New System.Drawing.Size(420, 30)
        Me.bgSlot5.Name = "bgSlot5"
        Me.bgSlot5.Panel.Controls.Add(Me.KryptonLabel14)
        Me.bgSlot5.Panel.Controls.Add(Me.KryptonLabel10)
        Me.bgSlot5.Panel.Controls.Add(Me.KryptonTrackBar1)
        Me.bgSlot5.Panel.Controls.Add(Me.KryptonLabel12)
        Me.bgSlot5.Panel.Controls.Add(Me.KryptonLabel15)
        Me.bgSlot5.Panel.Controls.Add(Me.lblSilaPopisek)
        Me.bgSlot5.Panel.Controls.Add(Me.KryptonLabel16)
        Me.bgSlot5.Size = New System.Drawing.Size(420, 30)
        Me.bgSlot5.Text = "Průvodce silou hesla"
        '
        'ButtonSpecHeaderGroup4
        '
        Me.ButtonSpecHeaderGroup4.Visible = False
        '
        'hbtnSlot5
        '
        Me.hbtnSlot5.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.RibbonExpand
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(10, 5)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Text = "Posuňte jezdcem a uvidíte, jak vypadá heslo dané síly:"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(10, 35)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Text = "Slabé"
        '
        'KryptonTrackBar1
        '
        Me.KryptonTrackBar1.Location = New System.Drawing.Point(60, 28)
        Me.KryptonTrackBar1.Maximum = 9
        Me.KryptonTrackBar1.Minimum = 1
        Me.KryptonTrackBar1.Name = "KryptonTrackBar1"
        Me.KryptonTrackBar1.Size = New System.Drawing.Size(290, 45)
        Me.KryptonTrackBar1.Value = 5
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(360, 35)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Text = "Silné"
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(10, 80)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Text = "Popis:"
        '
        'lblSilaPopisek
        '
        Me.lblSilaPopisek.AutoSize = False
        Me.lblSilaPopisek.Location = New System.Drawing.Point(60, 80)
        Me.lblSilaPopisek.Name = "lblSilaPopisek"
        Me.lblSilaPopisek.Size = New System.Drawing.Size(350, 36)
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(10, 118)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Text = "Doporučujeme heslo alespoň síly 6."
        '
        'bgSlot6
        '
        Me.bgSlot6.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecHeaderGroup5, Me.hbtnSlot6})
        Me.bgSlot6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.bgSlot6.MaximumSize = New System.Drawing.Size(420, 335)
        Me.bgSlot6.MinimumSize = New System.Drawing.Size(420, 30)
        Me.bgSlot6.Name = "bgSlot6"
        Me.bgSlot6.Panel.Controls.Add(Me.KryptonGroup1)
        Me.bgSlot6.Panel.Controls.Add(Me.KryptonLabel17)
        Me.bgSlot6.Panel.Controls.Add(Me.KryptonColorButton1)
        Me.bgSlot6.Panel.Controls.Add(Me.rtbBox)
        Me.bgSlot6.Size = New System.Drawing.Size(420, 30)
        Me.bgSlot6.Text = "Výpis hesel"
        '
        'ButtonSpecHeaderGroup5
        '
        Me.ButtonSpecHeaderGroup5.Visible = False
        '
        'hbtnSlot6
        '
        Me.hbtnSlot6.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.RibbonExpand
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Controls.Add(Me.KryptonButton8)
        Me.KryptonGroup1.Controls.Add(Me.KryptonButton17)
        Me.KryptonGroup1.Controls.Add(Me.KryptonButton18)
        Me.KryptonGroup1.Controls.Add(Me.KryptonButton19)
        Me.KryptonGroup1.Location = New System.Drawing.Point(5, 5)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.Size = New System.Drawing.Size(408, 35)
        '
        'KryptonButton8
        '
        Me.KryptonButton8.Location = New System.Drawing.Point(3, 3)
        Me.KryptonButton8.Name = "KryptonButton8"
        Me.KryptonButton8.Size = New System.Drawing.Size(100, 27)
        Me.KryptonButton8.Text = "Vytvořit výpis"
        '
        'KryptonButton17
        '
        Me.KryptonButton17.Location = New System.Drawing.Point(104, 3)
        Me.KryptonButton17.Name = "KryptonButton17"
        Me.KryptonButton17.Size = New System.Drawing.Size(95, 27)
        Me.KryptonButton17.Text = "Tisk..."
        '
        'KryptonButton18
        '
        Me.KryptonButton18.Location = New System.Drawing.Point(200, 3)
        Me.KryptonButton18.Name = "KryptonButton18"
        Me.KryptonButton18.Size = New System.Drawing.Size(95, 27)
        Me.KryptonButton18.Text = "Náhled tisku"
        '
        'KryptonButton19
        '
        Me.KryptonButton19.Location = New System.Drawing.Point(296, 3)
        Me.KryptonButton19.Name = "KryptonButton19"
        Me.KryptonButton19.Size = New System.Drawing.Size(107, 27)
        Me.KryptonButton19.Text = "Vzhled stránky..."
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(10, 50)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Text = "Barva nadpisů:"
        '
        'KryptonColorButton1
        '
        Me.KryptonColorButton1.Location = New System.Drawing.Point(100, 45)
        Me.KryptonColorButton1.Name = "KryptonColorButton1"
        Me.KryptonColorButton1.SelectedColor = System.Drawing.Color.RoyalBlue
        Me.KryptonColorButton1.Size = New System.Drawing.Size(100, 25)
        Me.KryptonColorButton1.Text = "Vybrat barvu"
        '
        'rtbBox
        '
        Me.rtbBox.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.rtbBox.Location = New System.Drawing.Point(5, 75)
        Me.rtbBox.Name = "rtbBox"
        Me.rtbBox.Size = New System.Drawing.Size(408, 225)
        Me.rtbBox.WordWrap = False
        '
        'bgSlot7
        '
        Me.bgSlot7.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecHeaderGroup6, Me.hbtnSlot7})
        Me.bgSlot7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.bgSlot7.MaximumSize = New System.Drawing.Size(420, 260)
        Me.bgSlot7.MinimumSize = New System.Drawing.Size(420, 30)
        Me.bgSlot7.Name = "bgSlot7"
        Me.bgSlot7.Panel.Controls.Add(Me.KryptonLabel18)
        Me.bgSlot7.Panel.Controls.Add(Me.chbRV01)
        Me.bgSlot7.Panel.Controls.Add(Me.chbRV02)
        Me.bgSlot7.Panel.Controls.Add(Me.chbRV03)
        Me.bgSlot7.Panel.Controls.Add(Me.chbRV04)
        Me.bgSlot7.Panel.Controls.Add(Me.chbRV05)
        Me.bgSlot7.Panel.Controls.Add(Me.chbRV06)
        Me.bgSlot7.Panel.Controls.Add(Me.KryptonLabel19)
        Me.bgSlot7.Panel.Controls.Add(Me.cbKategorieFilter)
        Me.bgSlot7.Panel.Controls.Add(Me.KryptonButton9)
        Me.bgSlot7.Panel.Controls.Add(Me.KryptonGroupBox6)
        Me.bgSlot7.Size = New System.Drawing.Size(420, 30)
        Me.bgSlot7.Text = "Ikony rychlého výběru"
        '
        'ButtonSpecHeaderGroup6
        '
        Me.ButtonSpecHeaderGroup6.Visible = False
        '
        'hbtnSlot7
        '
        Me.hbtnSlot7.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.RibbonExpand
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(10, 5)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Text = "Tlačítko rychlého výběru (6 = bez filtru):"
        '
        'chbRV01
        '
        Me.chbRV01.Location = New System.Drawing.Point(10, 25)
        Me.chbRV01.Name = "chbRV01"
        Me.chbRV01.Size = New System.Drawing.Size(52, 52)
        Me.chbRV01.Text = "1"
        Me.chbRV01.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'chbRV02
        '
        Me.chbRV02.Location = New System.Drawing.Point(68, 25)
        Me.chbRV02.Name = "chbRV02"
        Me.chbRV02.Size = New System.Drawing.Size(52, 52)
        Me.chbRV02.Text = "2"
        Me.chbRV02.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'chbRV03
        '
        Me.chbRV03.Location = New System.Drawing.Point(126, 25)
        Me.chbRV03.Name = "chbRV03"
        Me.chbRV03.Size = New System.Drawing.Size(52, 52)
        Me.chbRV03.Text = "3"
        Me.chbRV03.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'chbRV04
        '
        Me.chbRV04.Location = New System.Drawing.Point(184, 25)
        Me.chbRV04.Name = "chbRV04"
        Me.chbRV04.Size = New System.Drawing.Size(52, 52)
        Me.chbRV04.Text = "4"
        Me.chbRV04.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'chbRV05
        '
        Me.chbRV05.Location = New System.Drawing.Point(242, 25)
        Me.chbRV05.Name = "chbRV05"
        Me.chbRV05.Size = New System.Drawing.Size(52, 52)
        Me.chbRV05.Text = "5"
        Me.chbRV05.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'chbRV06
        '
        Me.chbRV06.Location = New System.Drawing.Point(300, 25)
        Me.chbRV06.Name = "chbRV06"
        Me.chbRV06.Size = New System.Drawing.Size(52, 52)
        Me.chbRV06.Text = "6"
        Me.chbRV06.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'KryptonCheckSet1
        '
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbRV01)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbRV02)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbRV03)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbRV04)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbRV05)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbRV06)
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(10, 88)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Text = "Kategorie:"
        '
        'cbKategorieFilter
        '
        Me.cbKategorieFilter.Location = New System.Drawing.Point(80, 85)
        Me.cbKategorieFilter.Name = "cbKategorieFilter"
        Me.cbKategorieFilter.Size = New System.Drawing.Size(210, 21)
        '
        'KryptonButton9
        '
        Me.KryptonButton9.Location = New System.Drawing.Point(300, 83)
        Me.KryptonButton9.Name = "KryptonButton9"
        Me.KryptonButton9.Size = New System.Drawing.Size(110, 25)
        Me.KryptonButton9.Text = "Uložit"
        '
        'KryptonGroupBox6
        '
        Me.KryptonGroupBox6.Controls.Add(Me.KryptonGroup2)
        Me.KryptonGroupBox6.Controls.Add(Me.KryptonLabel20)
        Me.KryptonGroupBox6.Controls.Add(Me.cdomObrázky)
        Me.KryptonGroupBox6.Controls.Add(Me.KryptonLabel21)
        Me.KryptonGroupBox6.Controls.Add(Me.KryptonButton12)
        Me.KryptonGroupBox6.Controls.Add(Me.KryptonButton10)
        Me.KryptonGroupBox6.Location = New System.Drawing.Point(5, 115)
        Me.KryptonGroupBox6.Name = "KryptonGroupBox6"
        Me.KryptonGroupBox6.Size = New System.Drawing.Size(408, 110)
        Me.KryptonGroupBox6.Text = "Ikona tlačítka"
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.Controls.Add(Me.pbtest)
        Me.KryptonGroup2.Location = New System.Drawing.Point(10, 20)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        Me.KryptonGroup2.Size = New System.Drawing.Size(60, 60)
        '
        'pbtest
        '
        Me.pbtest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbtest.Name = "pbtest"
        Me.pbtest.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.Location = New System.Drawing.Point(80, 23)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Text = "Obrázek:"
        '
        'cdomObrázky
        '
        Me.cdomObrázky.Location = New System.Drawing.Point(160, 20)
        Me.cdomObrázky.Name = "cdomObrázky"
        Me.cdomObrázky.Size = New System.Drawing.Size(230, 20)
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(80, 58)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Text = "Přidat:"
        '
        'KryptonButton12
        '
        Me.KryptonButton12.Location = New System.Drawing.Point(160, 53)
        Me.KryptonButton12.Name = "KryptonButton12"
        Me.KryptonButton12.Size = New System.Drawing.Size(110, 25)
        Me.KryptonButton12.Text = "Ze souboru..."
        '
        'KryptonButton10
        '
        Me.KryptonButton10.Location = New System.Drawing.Point(280, 53)
        Me.KryptonButton10.Name = "KryptonButton10"
        Me.KryptonButton10.Size = New System.Drawing.Size(110, 25)
        Me.KryptonButton10.Text = "Ze schránky"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "Obrázky (*.png; *.jpg; *.bmp; *.gif; *.ico)|*.png;*.jpg;*.bmp;*.gif;*.ico"
        '
        'bgSlot8
        '
        Me.bgSlot8.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.hBtnUmístěníUložit, Me.ButtonSpecHeaderGroup8, Me.hbtnSlot8})
        Me.bgSlot8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.bgSlot8.MaximumSize = New System.Drawing.Size(420, 200)
        Me.bgSlot8.MinimumSize = New System.Drawing.Size(420, 30)
        Me.bgSlot8.Name = "bgSlot8"
        Me.bgSlot8.Panel.Controls.Add(Me.KryptonLabel22)
        Me.bgSlot8.Panel.Controls.Add(Me.lblAktualPath)
        Me.bgSlot8.Panel.Controls.Add(Me.KryptonBorderEdge2)
        Me.bgSlot8.Panel.Controls.Add(Me.KryptonLabel23)
        Me.bgSlot8.Panel.Controls.Add(Me.rbVýchozí)
        Me.bgSlot8.Panel.Controls.Add(Me.KryptonRadioButton2)
        Me.bgSlot8.Panel.Controls.Add(Me.tbNewPath)
        Me.bgSlot8.Panel.Controls.Add(Me.KryptonButton14)
        Me.bgSlot8.Panel.Controls.Add(Me.KryptonLabel24)
        Me.bgSlot8.Panel.Controls.Add(Me.KryptonLabel25)
        Me.bgSlot8.Size = New System.Drawing.Size(420, 30)
        Me.bgSlot8.Text = "Umístění souboru hesel"
        '
        'hBtnUmístěníUložit
        '
        Me.hBtnUmístěníUložit.Text = "Uložit"
        Me.hBtnUmístěníUložit.Visible = False
        '
        'ButtonSpecHeaderGroup8
        '
        Me.ButtonSpecHeaderGroup8.Visible = False
        '
        'hbtnSlot8
        '
        Me.hbtnSlot8.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.RibbonExpand
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.Location = New System.Drawing.Point(10, 5)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.Text = "Současné umístění souboru hesel:"
        '
        'lblAktualPath
        '
        Me.lblAktualPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAktualPath.Location = New System.Drawing.Point(10, 25)
        Me.lblAktualPath.Name = "lblAktualPath"
        '
        'KryptonBorderEdge2
        '
        Me.KryptonBorderEdge2.Location = New System.Drawing.Point(10, 50)
        Me.KryptonBorderEdge2.Name = "KryptonBorderEdge2"
        Me.KryptonBorderEdge2.Size = New System.Drawing.Size(398, 1)
        '
        'KryptonLabel23
        '
        Me.KryptonLabel23.Location = New System.Drawing.Point(10, 58)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.Text = "Nové umístění:"
        '
        'rbVýchozí
        '
        Me.rbVýchozí.AutoSize = True
        Me.rbVýchozí.Location = New System.Drawing.Point(10, 78)
        Me.rbVýchozí.Name = "rbVýchozí"
        Me.rbVýchozí.Text = "Výchozí (složka programu)"
        '
        'KryptonRadioButton2
        '
        Me.KryptonRadioButton2.AutoSize = True
        Me.KryptonRadioButton2.Location = New System.Drawing.Point(10, 102)
        Me.KryptonRadioButton2.Name = "KryptonRadioButton2"
        Me.KryptonRadioButton2.Text = "Jiná složka:"
        '
        'tbNewPath
        '
        Me.tbNewPath.Location = New System.Drawing.Point(110, 101)
        Me.tbNewPath.Name = "tbNewPath"
        Me.tbNewPath.Size = New System.Drawing.Size(205, 20)
        '
        'KryptonButton14
        '
        Me.KryptonButton14.Location = New System.Drawing.Point(320, 98)
        Me.KryptonButton14.Name = "KryptonButton14"
        Me.KryptonButton14.Size = New System.Drawing.Size(90, 25)
        Me.KryptonButton14.Text = "Procházet..."
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.Location = New System.Drawing.Point(10, 132)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.Text = "Soubor passfile.gpc se přesune do nové složky."
        '
        'KryptonLabel25
        '
        Me.KryptonLabel25.Location = New System.Drawing.Point(10, 150)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.Text = "Po uložení (Uložit v záhlaví) se program ukončí."
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Vyberte složku pro soubor hesel"
        '
        'form2
        '
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.myGoldHeadico})
        Me.ClientSize = New System.Drawing.Size(434, 641)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(470, 680)
        Me.MinimumSize = New System.Drawing.Size(450, 680)
        Me.Name = "form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nástroje a nastavení"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents myGoldHeadico As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bgSlot1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents tempTrans1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents hbtnSlot1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents bgSlot2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents HbtnBackUpUložit As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents hbtnSlot2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents bgSlot3 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents hbtnSlot3 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Private WithEvents bgSlot4 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents HbtnUložit As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup3 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents hbtnSlot4 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Private WithEvents bgSlot5 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup4 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents hbtnSlot5 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents pbJméno As ComponentFactory.Krypton.Toolkit.KryptonTrackBar
    Friend WithEvents chbMaskovatNašeptávání As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents pbExit As ComponentFactory.Krypton.Toolkit.KryptonTrackBar
    Friend WithEvents pbHeslo As ComponentFactory.Krypton.Toolkit.KryptonTrackBar
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPbClose As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPbPassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPbUsername As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents hbtnUložitNašept As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents KryptonGroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonButton11 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonGroupBox2 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lbListZáloh As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroupBox3 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents chbAutoBackUp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMnohoZáloh As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonGroupBox4 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents KryptonGroupBox5 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonButton4 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chbSpecZnaky As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chbZaklZnaky As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chbSpecVelPis As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chbSpecMalPis As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chbBinarky As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chbCisla As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chbVelkaPismena As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chbMalaPismena As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents tbDélkaHesla As ComponentFactory.Krypton.Toolkit.KryptonTrackBar
    Friend WithEvents KryptonButton5 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblGenerovanéHeslo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPočetZnaků As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton7 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton6 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
