Partial Class Home
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.KryptonManager1 = New ComponentFactory.Krypton.Toolkit.KryptonManager()
        Me.ButtonSpecHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup5 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup7 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup10 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItems5 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem9 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.myGoldMenuButton = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.HbtnChráněnýRežim = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.HbtnAktivace = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.HbtnAktualizace = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.HbtnAktualNelze = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.HbtnNeaktivováno = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonPalette1 = New ComponentFactory.Krypton.Toolkit.KryptonPalette()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.myGoldMenuPanel = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton16 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton15 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton14 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton13 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton7 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.panHesloVstup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.hbtnPassIncoming = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.tbHesloProVstup = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.panHesloProUložení = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup8 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.tbPassSave = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.panZměnaHesla = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup6 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.HbtnZměnaHeslaZrušit = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbOldPass = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbNewPass = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbNewPass2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.panPassOdemknutí = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup9 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.tbPassOdemknutí = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.panVytvořeníHesla = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.hbtnNovéHeslo = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbNewPassFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbNewPass2File = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.PanZobrazeníZáznamu = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.HbtnUpravitVytvořit = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.hbtnUložit = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.HbtnZrušitUpravy = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.HbtnSmazat = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.HbtnMaskovat = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbTitle = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbUrl = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonButton5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonButton6 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnKopírovatGenerovat = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblHesloZnovu = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbPassword2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblKategorie = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbSection = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbComment = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonButton8 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.panDalšíFunkce = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.gbOnlineAktivace = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblNašeptČasy = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNašepMasko = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton9 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblPočetZáloh = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnOdstraňteZálohy = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton10 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton11 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroupBox3 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton17 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonGroupBox2 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonGroupBox4 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton18 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton12 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.panSeznamZáznamů = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.chbRV01 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbRV02 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbRV03 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbRV04 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbRV05 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbRV06 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.KryptonCheckSet1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet()
        Me.cbKategorieFilter = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lbZáznamy = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.panUpozornění = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.panNeaktivováno = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton19 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lbTempZáznamy = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.lbTempKategorie = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.niNotify = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.timNeaktivováno = New System.Windows.Forms.Timer(Me.components)
        Me.timNašeptávání = New System.Windows.Forms.Timer(Me.components)
        Me.timMyGoldUkázka = New System.Windows.Forms.Timer(Me.components)
        Me.bgwAktualizaceAktivac = New System.ComponentModel.BackgroundWorker()
        Me.TaskUpravitVytvořit = New ComponentFactory.Krypton.Toolkit.KryptonTaskDialog()
        Me.TaskButtonUpravit = New ComponentFactory.Krypton.Toolkit.KryptonTaskDialogCommand()
        Me.TaskButtonVytvořit = New ComponentFactory.Krypton.Toolkit.KryptonTaskDialogCommand()
        Me.myGoldKontextMenu = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuHeading1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading()
        Me.KryptonContextMenuItems2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.cmiNašeptávání = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.cmiZálohování = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.cmiGenerátorHesel = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.cmiExportAImport = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuHeading2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading()
        Me.KryptonContextMenuItems4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.cmiZměnitHlHeslo = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuSeparator1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator()
        Me.KryptonContextMenuItems3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.cmiMožnostiOkna = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.cmiAktualizace = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.cmiAktivace = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.cmiOProgramu = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.cmiZavřítProgram = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'myGoldMenuButton
        '
        Me.myGoldMenuButton.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.myGoldMenuButton.Text = "Nabídka"
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Text = "Nápověda"
        '
        'HbtnChráněnýRežim
        '
        Me.HbtnChráněnýRežim.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        Me.HbtnChráněnýRežim.Text = "Chráněný režim"
        '
        'HbtnAktivace
        '
        Me.HbtnAktivace.Text = "Aktivovat program"
        Me.HbtnAktivace.Visible = False
        '
        'HbtnAktualizace
        '
        Me.HbtnAktualizace.Text = "Nová verze k dispozici"
        Me.HbtnAktualizace.Visible = False
        '
        'HbtnAktualNelze
        '
        Me.HbtnAktualNelze.Text = "Aktualizaci nelze ověřit"
        Me.HbtnAktualNelze.Visible = False
        '
        'HbtnNeaktivováno
        '
        Me.HbtnNeaktivováno.Text = "Neaktivováno, počkejte prosím..."
        Me.HbtnNeaktivováno.Visible = False
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.myGoldMenuPanel)
        Me.KryptonPanel1.Controls.Add(Me.panHesloVstup)
        Me.KryptonPanel1.Controls.Add(Me.panHesloProUložení)
        Me.KryptonPanel1.Controls.Add(Me.panZměnaHesla)
        Me.KryptonPanel1.Controls.Add(Me.panPassOdemknutí)
        Me.KryptonPanel1.Controls.Add(Me.panVytvořeníHesla)
        Me.KryptonPanel1.Controls.Add(Me.PanZobrazeníZáznamu)
        Me.KryptonPanel1.Controls.Add(Me.panDalšíFunkce)
        Me.KryptonPanel1.Controls.Add(Me.panSeznamZáznamů)
        Me.KryptonPanel1.Controls.Add(Me.panUpozornění)
        Me.KryptonPanel1.Controls.Add(Me.panNeaktivováno)
        Me.KryptonPanel1.Controls.Add(Me.lbTempZáznamy)
        Me.KryptonPanel1.Controls.Add(Me.lbTempKategorie)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(900, 570)
        '
        'myGoldMenuPanel
        '
        Me.myGoldMenuPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.myGoldMenuPanel.Controls.Add(Me.KryptonButton7)
        Me.myGoldMenuPanel.Controls.Add(Me.KryptonButton2)
        Me.myGoldMenuPanel.Controls.Add(Me.KryptonButton13)
        Me.myGoldMenuPanel.Controls.Add(Me.KryptonButton14)
        Me.myGoldMenuPanel.Controls.Add(Me.KryptonButton15)
        Me.myGoldMenuPanel.Controls.Add(Me.KryptonButton16)
        Me.myGoldMenuPanel.Controls.Add(Me.KryptonButton4)
        Me.myGoldMenuPanel.Controls.Add(Me.KryptonButton1)
        Me.myGoldMenuPanel.Controls.Add(Me.KryptonLabel12)
        Me.myGoldMenuPanel.Location = New System.Drawing.Point(698, 0)
        Me.myGoldMenuPanel.Name = "myGoldMenuPanel"
        Me.myGoldMenuPanel.Size = New System.Drawing.Size(202, 203)
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Text = "Nabídka"
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Text = "Možnosti okna"
        '
        'KryptonButton4
        '
        Me.KryptonButton4.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonButton4.Name = "KryptonButton4"
        Me.KryptonButton4.Text = "Změnit hlavní heslo"
        '
        'KryptonButton16
        '
        Me.KryptonButton16.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonButton16.Name = "KryptonButton16"
        Me.KryptonButton16.Text = "Našeptávání"
        '
        'KryptonButton15
        '
        Me.KryptonButton15.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonButton15.Name = "KryptonButton15"
        Me.KryptonButton15.Text = "Zálohování"
        '
        'KryptonButton14
        '
        Me.KryptonButton14.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonButton14.Name = "KryptonButton14"
        Me.KryptonButton14.Text = "Generátor hesel"
        '
        'KryptonButton13
        '
        Me.KryptonButton13.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonButton13.Name = "KryptonButton13"
        Me.KryptonButton13.Text = "Export a import"
        '
        'KryptonButton2
        '
        Me.KryptonButton2.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Text = "O programu"
        '
        'KryptonButton7
        '
        Me.KryptonButton7.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonButton7.Name = "KryptonButton7"
        Me.KryptonButton7.Text = "Zavřít program"
        '
        'panHesloVstup
        '
        Me.panHesloVstup.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.hbtnPassIncoming, Me.ButtonSpecHeaderGroup3})
        Me.panHesloVstup.Name = "panHesloVstup"
        Me.panHesloVstup.Panel.Controls.Add(Me.tbHesloProVstup)
        Me.panHesloVstup.Size = New System.Drawing.Size(320, 80)
        Me.panHesloVstup.Text = "Zadejte hlavní heslo"
        Me.panHesloVstup.Visible = False
        '
        'hbtnPassIncoming
        '
        Me.hbtnPassIncoming.Text = "Odemknout"
        '
        'tbHesloProVstup
        '
        Me.tbHesloProVstup.Location = New System.Drawing.Point(10, 14)
        Me.tbHesloProVstup.Name = "tbHesloProVstup"
        Me.tbHesloProVstup.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.tbHesloProVstup.Size = New System.Drawing.Size(296, 20)
        '
        'panHesloProUložení
        '
        Me.panHesloProUložení.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecHeaderGroup8, Me.ButtonSpecHeaderGroup7})
        Me.panHesloProUložení.Name = "panHesloProUložení"
        Me.panHesloProUložení.Panel.Controls.Add(Me.tbPassSave)
        Me.panHesloProUložení.Size = New System.Drawing.Size(320, 80)
        Me.panHesloProUložení.Text = "Hlavní heslo pro uložení"
        Me.panHesloProUložení.Visible = False
        '
        'ButtonSpecHeaderGroup8
        '
        Me.ButtonSpecHeaderGroup8.Text = "Uložit"
        '
        'tbPassSave
        '
        Me.tbPassSave.Location = New System.Drawing.Point(10, 14)
        Me.tbPassSave.Name = "tbPassSave"
        Me.tbPassSave.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.tbPassSave.Size = New System.Drawing.Size(296, 20)
        '
        'panZměnaHesla
        '
        Me.panZměnaHesla.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecHeaderGroup6, Me.HbtnZměnaHeslaZrušit, Me.ButtonSpecHeaderGroup5})
        Me.panZměnaHesla.Name = "panZměnaHesla"
        Me.panZměnaHesla.Panel.Controls.Add(Me.KryptonLabel7)
        Me.panZměnaHesla.Panel.Controls.Add(Me.tbOldPass)
        Me.panZměnaHesla.Panel.Controls.Add(Me.KryptonLabel8)
        Me.panZměnaHesla.Panel.Controls.Add(Me.tbNewPass)
        Me.panZměnaHesla.Panel.Controls.Add(Me.KryptonLabel9)
        Me.panZměnaHesla.Panel.Controls.Add(Me.tbNewPass2)
        Me.panZměnaHesla.Size = New System.Drawing.Size(340, 140)
        Me.panZměnaHesla.Text = "Změna hlavního hesla"
        Me.panZměnaHesla.Visible = False
        '
        'ButtonSpecHeaderGroup6
        '
        Me.ButtonSpecHeaderGroup6.Text = "Změnit"
        '
        'HbtnZměnaHeslaZrušit
        '
        Me.HbtnZměnaHeslaZrušit.Text = "Zrušit"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(10, 13)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Text = "Staré heslo:"
        '
        'tbOldPass
        '
        Me.tbOldPass.Location = New System.Drawing.Point(130, 10)
        Me.tbOldPass.Name = "tbOldPass"
        Me.tbOldPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.tbOldPass.Size = New System.Drawing.Size(196, 20)
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(10, 43)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Text = "Nové heslo:"
        '
        'tbNewPass
        '
        Me.tbNewPass.Location = New System.Drawing.Point(130, 40)
        Me.tbNewPass.Name = "tbNewPass"
        Me.tbNewPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.tbNewPass.Size = New System.Drawing.Size(196, 20)
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(10, 73)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Text = "Nové heslo znovu:"
        '
        'tbNewPass2
        '
        Me.tbNewPass2.Location = New System.Drawing.Point(130, 70)
        Me.tbNewPass2.Name = "tbNewPass2"
        Me.tbNewPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.tbNewPass2.Size = New System.Drawing.Size(196, 20)
        '
        'panPassOdemknutí
        '
        Me.panPassOdemknutí.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecHeaderGroup9, Me.ButtonSpecHeaderGroup4})
        Me.panPassOdemknutí.Name = "panPassOdemknutí"
        Me.panPassOdemknutí.Panel.Controls.Add(Me.tbPassOdemknutí)
        Me.panPassOdemknutí.Size = New System.Drawing.Size(320, 80)
        Me.panPassOdemknutí.Text = "Chráněný režim: hlavní heslo"
        Me.panPassOdemknutí.Visible = False
        '
        'ButtonSpecHeaderGroup9
        '
        Me.ButtonSpecHeaderGroup9.Text = "Zapnout"
        '
        'tbPassOdemknutí
        '
        Me.tbPassOdemknutí.Location = New System.Drawing.Point(10, 14)
        Me.tbPassOdemknutí.Name = "tbPassOdemknutí"
        Me.tbPassOdemknutí.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.tbPassOdemknutí.Size = New System.Drawing.Size(296, 20)
        '
        'panVytvořeníHesla
        '
        Me.panVytvořeníHesla.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.hbtnNovéHeslo, Me.ButtonSpecHeaderGroup10})
        Me.panVytvořeníHesla.Name = "panVytvořeníHesla"
        Me.panVytvořeníHesla.Panel.Controls.Add(Me.KryptonLabel6)
        Me.panVytvořeníHesla.Panel.Controls.Add(Me.tbNewPassFile)
        Me.panVytvořeníHesla.Panel.Controls.Add(Me.KryptonLabel10)
        Me.panVytvořeníHesla.Panel.Controls.Add(Me.tbNewPass2File)
        Me.panVytvořeníHesla.Size = New System.Drawing.Size(340, 110)
        Me.panVytvořeníHesla.Text = "Vytvoření hlavního hesla"
        Me.panVytvořeníHesla.Visible = False
        '
        'hbtnNovéHeslo
        '
        Me.hbtnNovéHeslo.Text = "Vytvořit"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(10, 13)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Text = "Hlavní heslo:"
        '
        'tbNewPassFile
        '
        Me.tbNewPassFile.Location = New System.Drawing.Point(130, 10)
        Me.tbNewPassFile.Name = "tbNewPassFile"
        Me.tbNewPassFile.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.tbNewPassFile.Size = New System.Drawing.Size(196, 20)
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(10, 43)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Text = "Heslo znovu:"
        '
        'tbNewPass2File
        '
        Me.tbNewPass2File.Location = New System.Drawing.Point(130, 40)
        Me.tbNewPass2File.Name = "tbNewPass2File"
        Me.tbNewPass2File.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.tbNewPass2File.Size = New System.Drawing.Size(196, 20)
        '
        'PanZobrazeníZáznamu
        '
        Me.PanZobrazeníZáznamu.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.HbtnUpravitVytvořit, Me.hbtnUložit, Me.HbtnZrušitUpravy, Me.HbtnSmazat, Me.HbtnMaskovat, Me.ButtonSpecHeaderGroup1})
        Me.PanZobrazeníZáznamu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanZobrazeníZáznamu.Name = "PanZobrazeníZáznamu"
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.KryptonLabel1)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.tbTitle)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.KryptonLabel2)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.tbUrl)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.KryptonButton5)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.KryptonLabel3)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.tbUsername)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.KryptonButton6)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.KryptonLabel4)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.tbPassword)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.btnKopírovatGenerovat)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.lblHesloZnovu)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.tbPassword2)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.lblKategorie)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.cbSection)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.KryptonLabel5)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.tbComment)
        Me.PanZobrazeníZáznamu.Panel.Controls.Add(Me.KryptonButton8)
        Me.PanZobrazeníZáznamu.Text = "Záznam"
        '
        'HbtnUpravitVytvořit
        '
        Me.HbtnUpravitVytvořit.Text = "Upravit/Vytvořit"
        '
        'hbtnUložit
        '
        Me.hbtnUložit.Text = "Uložit"
        Me.hbtnUložit.Visible = False
        '
        'HbtnZrušitUpravy
        '
        Me.HbtnZrušitUpravy.Text = "Zrušit úpravy"
        Me.HbtnZrušitUpravy.Visible = False
        '
        'HbtnSmazat
        '
        Me.HbtnSmazat.Text = "Smazat"
        '
        'HbtnMaskovat
        '
        Me.HbtnMaskovat.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        Me.HbtnMaskovat.Text = "Maskovat"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(10, 13)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Text = "Název:"
        '
        'tbTitle
        '
        Me.tbTitle.Location = New System.Drawing.Point(100, 13)
        Me.tbTitle.Name = "tbTitle"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(10, 43)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Text = "Adresa (URL):"
        '
        'tbUrl
        '
        Me.tbUrl.Location = New System.Drawing.Point(100, 40)
        Me.tbUrl.Name = "tbUrl"
        Me.tbUrl.ReadOnly = True
        Me.tbUrl.Size = New System.Drawing.Size(190, 20)
        '
        'KryptonButton5
        '
        Me.KryptonButton5.Location = New System.Drawing.Point(296, 38)
        Me.KryptonButton5.Name = "KryptonButton5"
        Me.KryptonButton5.Size = New System.Drawing.Size(90, 24)
        Me.KryptonButton5.Text = "Otevřít"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(10, 73)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Text = "Uživatel:"
        '
        'tbUsername
        '
        Me.tbUsername.Location = New System.Drawing.Point(100, 70)
        Me.tbUsername.Name = "tbUsername"
        Me.tbUsername.ReadOnly = True
        Me.tbUsername.Size = New System.Drawing.Size(190, 20)
        '
        'KryptonButton6
        '
        Me.KryptonButton6.Location = New System.Drawing.Point(296, 68)
        Me.KryptonButton6.Name = "KryptonButton6"
        Me.KryptonButton6.Size = New System.Drawing.Size(90, 24)
        Me.KryptonButton6.Text = "Kopírovat"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(10, 103)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Text = "Heslo:"
        '
        'tbPassword
        '
        Me.tbPassword.Location = New System.Drawing.Point(100, 100)
        Me.tbPassword.Name = "tbPassword"
        Me.tbPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.tbPassword.ReadOnly = True
        Me.tbPassword.Size = New System.Drawing.Size(190, 20)
        '
        'btnKopírovatGenerovat
        '
        Me.btnKopírovatGenerovat.Location = New System.Drawing.Point(296, 98)
        Me.btnKopírovatGenerovat.Name = "btnKopírovatGenerovat"
        Me.btnKopírovatGenerovat.Size = New System.Drawing.Size(90, 24)
        Me.btnKopírovatGenerovat.Text = "Kopírovat"
        '
        'lblHesloZnovu
        '
        Me.lblHesloZnovu.Location = New System.Drawing.Point(10, 133)
        Me.lblHesloZnovu.Name = "lblHesloZnovu"
        Me.lblHesloZnovu.Text = "Heslo znovu:"
        Me.lblHesloZnovu.Visible = False
        '
        'tbPassword2
        '
        Me.tbPassword2.Location = New System.Drawing.Point(100, 130)
        Me.tbPassword2.Name = "tbPassword2"
        Me.tbPassword2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.tbPassword2.Size = New System.Drawing.Size(190, 20)
        Me.tbPassword2.Visible = False
        '
        'lblKategorie
        '
        Me.lblKategorie.Location = New System.Drawing.Point(10, 163)
        Me.lblKategorie.Name = "lblKategorie"
        Me.lblKategorie.Text = "Kategorie:"
        Me.lblKategorie.Visible = False
        '
        'cbSection
        '
        Me.cbSection.Location = New System.Drawing.Point(100, 160)
        Me.cbSection.Name = "cbSection"
        Me.cbSection.Size = New System.Drawing.Size(190, 21)
        Me.cbSection.Visible = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(10, 193)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Text = "Poznámka:"
        '
        'tbComment
        '
        Me.tbComment.Location = New System.Drawing.Point(100, 190)
        Me.tbComment.Multiline = True
        Me.tbComment.Name = "tbComment"
        Me.tbComment.ReadOnly = True
        Me.tbComment.Size = New System.Drawing.Size(286, 150)
        '
        'KryptonButton8
        '
        Me.KryptonButton8.Location = New System.Drawing.Point(100, 350)
        Me.KryptonButton8.Name = "KryptonButton8"
        Me.KryptonButton8.Size = New System.Drawing.Size(286, 28)
        Me.KryptonButton8.Text = "Našeptat přihlašovací údaje"
        '
        'panDalšíFunkce
        '
        Me.panDalšíFunkce.Dock = System.Windows.Forms.DockStyle.Right
        Me.panDalšíFunkce.Name = "panDalšíFunkce"
        Me.panDalšíFunkce.Panel.Controls.Add(Me.KryptonButton12)
        Me.panDalšíFunkce.Panel.Controls.Add(Me.KryptonGroupBox4)
        Me.panDalšíFunkce.Panel.Controls.Add(Me.KryptonGroupBox2)
        Me.panDalšíFunkce.Panel.Controls.Add(Me.KryptonGroupBox3)
        Me.panDalšíFunkce.Panel.Controls.Add(Me.KryptonGroupBox1)
        Me.panDalšíFunkce.Panel.Controls.Add(Me.gbOnlineAktivace)
        Me.panDalšíFunkce.Size = New System.Drawing.Size(240, 570)
        Me.panDalšíFunkce.Text = "Další funkce"
        '
        'gbOnlineAktivace
        '
        Me.gbOnlineAktivace.Controls.Add(Me.lblNašeptČasy)
        Me.gbOnlineAktivace.Controls.Add(Me.lblNašepMasko)
        Me.gbOnlineAktivace.Controls.Add(Me.KryptonButton9)
        Me.gbOnlineAktivace.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbOnlineAktivace.Name = "gbOnlineAktivace"
        Me.gbOnlineAktivace.Size = New System.Drawing.Size(238, 96)
        Me.gbOnlineAktivace.Text = "Našeptávání"
        '
        'lblNašeptČasy
        '
        Me.lblNašeptČasy.Location = New System.Drawing.Point(6, 20)
        Me.lblNašeptČasy.Name = "lblNašeptČasy"
        Me.lblNašeptČasy.Text = "Časy pro našeptávání: 3; 6; 9"
        '
        'lblNašepMasko
        '
        Me.lblNašepMasko.Location = New System.Drawing.Point(6, 40)
        Me.lblNašepMasko.Name = "lblNašepMasko"
        Me.lblNašepMasko.Text = "Maskování přihlašovacích údajů vypnuto"
        '
        'KryptonButton9
        '
        Me.KryptonButton9.Location = New System.Drawing.Point(6, 62)
        Me.KryptonButton9.Name = "KryptonButton9"
        Me.KryptonButton9.Size = New System.Drawing.Size(110, 24)
        Me.KryptonButton9.Text = "Nastavit"
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.Controls.Add(Me.KryptonLabel18)
        Me.KryptonGroupBox1.Controls.Add(Me.lblPočetZáloh)
        Me.KryptonGroupBox1.Controls.Add(Me.btnOdstraňteZálohy)
        Me.KryptonGroupBox1.Controls.Add(Me.KryptonButton10)
        Me.KryptonGroupBox1.Controls.Add(Me.KryptonButton11)
        Me.KryptonGroupBox1.Controls.Add(Me.KryptonLabel11)
        Me.KryptonGroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(238, 100)
        Me.KryptonGroupBox1.Text = "Zálohování"
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(6, 22)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Text = "Počet záloh:"
        '
        'lblPočetZáloh
        '
        Me.lblPočetZáloh.Location = New System.Drawing.Point(80, 22)
        Me.lblPočetZáloh.Name = "lblPočetZáloh"
        Me.lblPočetZáloh.Text = "0"
        '
        'btnOdstraňteZálohy
        '
        Me.btnOdstraňteZálohy.Location = New System.Drawing.Point(112, 17)
        Me.btnOdstraňteZálohy.Name = "btnOdstraňteZálohy"
        Me.btnOdstraňteZálohy.Size = New System.Drawing.Size(120, 24)
        Me.btnOdstraňteZálohy.Text = "Odstraňte zálohy"
        Me.btnOdstraňteZálohy.Visible = False
        '
        'KryptonButton10
        '
        Me.KryptonButton10.Location = New System.Drawing.Point(6, 46)
        Me.KryptonButton10.Name = "KryptonButton10"
        Me.KryptonButton10.Size = New System.Drawing.Size(110, 24)
        Me.KryptonButton10.Text = "Správa záloh"
        '
        'KryptonButton11
        '
        Me.KryptonButton11.Location = New System.Drawing.Point(122, 46)
        Me.KryptonButton11.Name = "KryptonButton11"
        Me.KryptonButton11.Size = New System.Drawing.Size(110, 24)
        Me.KryptonButton11.Text = "Zálohovat nyní"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(6, 76)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Text = "Zálohy souboru s hesly"
        '
        'KryptonGroupBox3
        '
        Me.KryptonGroupBox3.Controls.Add(Me.KryptonLabel16)
        Me.KryptonGroupBox3.Controls.Add(Me.KryptonButton17)
        Me.KryptonGroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonGroupBox3.Name = "KryptonGroupBox3"
        Me.KryptonGroupBox3.Size = New System.Drawing.Size(238, 76)
        Me.KryptonGroupBox3.Text = "Výpis"
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(6, 20)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Text = "Výpis všech záznamů a tisk"
        '
        'KryptonButton17
        '
        Me.KryptonButton17.Location = New System.Drawing.Point(6, 42)
        Me.KryptonButton17.Name = "KryptonButton17"
        Me.KryptonButton17.Size = New System.Drawing.Size(110, 24)
        Me.KryptonButton17.Text = "Výpis záznamů"
        '
        'KryptonGroupBox2
        '
        Me.KryptonGroupBox2.Controls.Add(Me.KryptonLabel15)
        Me.KryptonGroupBox2.Controls.Add(Me.KryptonButton3)
        Me.KryptonGroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonGroupBox2.Name = "KryptonGroupBox2"
        Me.KryptonGroupBox2.Size = New System.Drawing.Size(238, 76)
        Me.KryptonGroupBox2.Text = "Generátor hesel"
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(6, 20)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Text = "Vytvoření silného hesla"
        '
        'KryptonButton3
        '
        Me.KryptonButton3.Location = New System.Drawing.Point(6, 42)
        Me.KryptonButton3.Name = "KryptonButton3"
        Me.KryptonButton3.Size = New System.Drawing.Size(110, 24)
        Me.KryptonButton3.Text = "Generovat heslo"
        '
        'KryptonGroupBox4
        '
        Me.KryptonGroupBox4.Controls.Add(Me.KryptonLabel17)
        Me.KryptonGroupBox4.Controls.Add(Me.KryptonButton18)
        Me.KryptonGroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonGroupBox4.Name = "KryptonGroupBox4"
        Me.KryptonGroupBox4.Size = New System.Drawing.Size(238, 76)
        Me.KryptonGroupBox4.Text = "Export a import"
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(6, 20)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Text = "Přenos souboru s hesly"
        '
        'KryptonButton18
        '
        Me.KryptonButton18.Location = New System.Drawing.Point(6, 42)
        Me.KryptonButton18.Name = "KryptonButton18"
        Me.KryptonButton18.Size = New System.Drawing.Size(110, 24)
        Me.KryptonButton18.Text = "Export a import"
        '
        'KryptonButton12
        '
        Me.KryptonButton12.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonButton12.Name = "KryptonButton12"
        Me.KryptonButton12.Text = "Odeslat klávesy"
        '
        'panSeznamZáznamů
        '
        Me.panSeznamZáznamů.Dock = System.Windows.Forms.DockStyle.Left
        Me.panSeznamZáznamů.Name = "panSeznamZáznamů"
        Me.panSeznamZáznamů.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecHeaderGroup2})
        Me.panSeznamZáznamů.Panel.Controls.Add(Me.lbZáznamy)
        Me.panSeznamZáznamů.Panel.Controls.Add(Me.cbKategorieFilter)
        Me.panSeznamZáznamů.Panel.Controls.Add(Me.chbRV01)
        Me.panSeznamZáznamů.Panel.Controls.Add(Me.chbRV02)
        Me.panSeznamZáznamů.Panel.Controls.Add(Me.chbRV03)
        Me.panSeznamZáznamů.Panel.Controls.Add(Me.chbRV04)
        Me.panSeznamZáznamů.Panel.Controls.Add(Me.chbRV05)
        Me.panSeznamZáznamů.Panel.Controls.Add(Me.chbRV06)
        Me.panSeznamZáznamů.Panel.Padding = New System.Windows.Forms.Padding(0, 44, 0, 0)
        Me.panSeznamZáznamů.Size = New System.Drawing.Size(260, 570)
        Me.panSeznamZáznamů.Text = "Seznam záznamů"
        '
        'chbRV01
        '
        Me.chbRV01.Location = New System.Drawing.Point(4, 2)
        Me.chbRV01.Name = "chbRV01"
        Me.chbRV01.Size = New System.Drawing.Size(40, 40)
        '
        'chbRV02
        '
        Me.chbRV02.Location = New System.Drawing.Point(46, 2)
        Me.chbRV02.Name = "chbRV02"
        Me.chbRV02.Size = New System.Drawing.Size(40, 40)
        '
        'chbRV03
        '
        Me.chbRV03.Location = New System.Drawing.Point(88, 2)
        Me.chbRV03.Name = "chbRV03"
        Me.chbRV03.Size = New System.Drawing.Size(40, 40)
        '
        'chbRV04
        '
        Me.chbRV04.Location = New System.Drawing.Point(130, 2)
        Me.chbRV04.Name = "chbRV04"
        Me.chbRV04.Size = New System.Drawing.Size(40, 40)
        '
        'chbRV05
        '
        Me.chbRV05.Location = New System.Drawing.Point(172, 2)
        Me.chbRV05.Name = "chbRV05"
        Me.chbRV05.Size = New System.Drawing.Size(40, 40)
        '
        'chbRV06
        '
        Me.chbRV06.Location = New System.Drawing.Point(214, 2)
        Me.chbRV06.Name = "chbRV06"
        Me.chbRV06.Size = New System.Drawing.Size(40, 40)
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
        'cbKategorieFilter
        '
        Me.cbKategorieFilter.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbKategorieFilter.Name = "cbKategorieFilter"
        '
        'lbZáznamy
        '
        Me.lbZáznamy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbZáznamy.Name = "lbZáznamy"
        '
        'panUpozornění
        '
        Me.panUpozornění.Controls.Add(Me.KryptonLabel13)
        Me.panUpozornění.Controls.Add(Me.KryptonLabel14)
        Me.panUpozornění.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panUpozornění.Name = "panUpozornění"
        Me.panUpozornění.Size = New System.Drawing.Size(900, 50)
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(10, 6)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Text = "Upozornění"
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(10, 26)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Text = "Zapomenuté hlavní heslo nelze obnovit. Bez něj se k uloženým záznamům nedostanete."
        '
        'panNeaktivováno
        '
        Me.panNeaktivováno.Controls.Add(Me.KryptonGroup1)
        Me.panNeaktivováno.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panNeaktivováno.Name = "panNeaktivováno"
        Me.panNeaktivováno.Size = New System.Drawing.Size(900, 44)
        Me.panNeaktivováno.Visible = False
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Controls.Add(Me.KryptonLabel19)
        Me.KryptonGroup1.Controls.Add(Me.KryptonButton19)
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(10, 13)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Text = "Program není aktivován."
        '
        'KryptonButton19
        '
        Me.KryptonButton19.Location = New System.Drawing.Point(200, 8)
        Me.KryptonButton19.Name = "KryptonButton19"
        Me.KryptonButton19.Size = New System.Drawing.Size(110, 24)
        Me.KryptonButton19.Text = "Aktivovat"
        '
        'lbTempZáznamy
        '
        Me.lbTempZáznamy.Name = "lbTempZáznamy"
        Me.lbTempZáznamy.Sorted = True
        Me.lbTempZáznamy.Visible = False
        '
        'lbTempKategorie
        '
        Me.lbTempKategorie.Name = "lbTempKategorie"
        Me.lbTempKategorie.Sorted = True
        Me.lbTempKategorie.Visible = False
        '
        'niNotify
        '
        Me.niNotify.Icon = Me.Icon
        Me.niNotify.Text = "Správce hesel"
        '
        'timNeaktivováno
        '
        Me.timNeaktivováno.Interval = 1000
        '
        'timNašeptávání
        '
        Me.timNašeptávání.Interval = 1000
        '
        'timMyGoldUkázka
        '
        Me.timMyGoldUkázka.Interval = 1000
        '
        'TaskUpravitVytvořit
        '
        Me.TaskUpravitVytvořit.CommandButtons.Add(Me.TaskButtonUpravit)
        Me.TaskUpravitVytvořit.CommandButtons.Add(Me.TaskButtonVytvořit)
        Me.TaskUpravitVytvořit.MainInstructions = "Chcete upravit vybraný záznam, nebo vytvořit nový?"
        Me.TaskUpravitVytvořit.WindowTitle = "Upravit/Vytvořit"
        '
        'TaskButtonUpravit
        '
        Me.TaskButtonUpravit.Text = "Upravit"
        '
        'TaskButtonVytvořit
        '
        Me.TaskButtonVytvořit.Text = "Vytvořit"
        '
        'myGoldKontextMenu
        '
        Me.myGoldKontextMenu.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuHeading1, Me.KryptonContextMenuItems2, Me.KryptonContextMenuHeading2, Me.KryptonContextMenuItems4, Me.KryptonContextMenuSeparator1, Me.KryptonContextMenuItems3})
        '
        'KryptonContextMenuHeading1
        '
        Me.KryptonContextMenuHeading1.Text = "Funkce"
        '
        'KryptonContextMenuItems2
        '
        Me.KryptonContextMenuItems2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.cmiNašeptávání, Me.cmiZálohování, Me.cmiGenerátorHesel, Me.cmiExportAImport, Me.KryptonContextMenuItem2})
        '
        'cmiNašeptávání
        '
        Me.cmiNašeptávání.Text = "Našeptávání"
        '
        'cmiZálohování
        '
        Me.cmiZálohování.Text = "Zálohování"
        '
        'cmiGenerátorHesel
        '
        Me.cmiGenerátorHesel.Text = "Generátor hesel"
        '
        'cmiExportAImport
        '
        Me.cmiExportAImport.Text = "Export a import"
        '
        'KryptonContextMenuItem2
        '
        Me.KryptonContextMenuItem2.Text = "Výpis záznamů"
        '
        'KryptonContextMenuHeading2
        '
        Me.KryptonContextMenuHeading2.Text = "Nastavení"
        '
        'KryptonContextMenuItems4
        '
        Me.KryptonContextMenuItems4.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.cmiZměnitHlHeslo, Me.KryptonContextMenuItem3, Me.KryptonContextMenuItem4, Me.cmiMožnostiOkna})
        '
        'cmiZměnitHlHeslo
        '
        Me.cmiZměnitHlHeslo.Text = "Změnit hlavní heslo"
        '
        'KryptonContextMenuItem3
        '
        Me.KryptonContextMenuItem3.Text = "Ikony rychlého výběru"
        '
        'KryptonContextMenuItem4
        '
        Me.KryptonContextMenuItem4.Text = "Umístění dat"
        '
        'cmiMožnostiOkna
        '
        Me.cmiMožnostiOkna.Text = "Možnosti okna"
        '
        'KryptonContextMenuItems3
        '
        Me.KryptonContextMenuItems3.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.cmiAktualizace, Me.cmiAktivace, Me.cmiOProgramu, Me.cmiZavřítProgram})
        '
        'cmiAktualizace
        '
        Me.cmiAktualizace.Text = "Aktualizace"
        '
        'cmiAktivace
        '
        Me.cmiAktivace.Text = "Aktivace"
        '
        'cmiOProgramu
        '
        Me.cmiOProgramu.Text = "O programu"
        '
        'cmiZavřítProgram
        '
        Me.cmiZavřítProgram.Text = "Zavřít program"
        '
        'ButtonSpecHeaderGroup1, 2, 3, 4, 5, 7, 10: header buttons without a role, hidden
        '
        Me.ButtonSpecHeaderGroup1.Visible = False
        Me.ButtonSpecHeaderGroup2.Visible = False
        Me.ButtonSpecHeaderGroup3.Visible = False
        Me.ButtonSpecHeaderGroup4.Visible = False
        Me.ButtonSpecHeaderGroup5.Visible = False
        Me.ButtonSpecHeaderGroup7.Visible = False
        Me.ButtonSpecHeaderGroup10.Visible = False
        '
        'PageSetupDialog1, PrintDialog1, PrintPreviewDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        '
        'Home
        '
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.myGoldMenuButton, Me.ButtonSpecAny1, Me.HbtnChráněnýRežim, Me.HbtnAktivace, Me.HbtnAktualizace, Me.HbtnAktualNelze, Me.HbtnNeaktivováno})
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.KryptonContextMenu = Me.myGoldKontextMenu
        Me.Name = "Home"
        Me.Text = "Správce hesel"
        Me.KryptonPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents HbtnAktivace As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonManager1 As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents KryptonPalette1 As ComponentFactory.Krypton.Toolkit.KryptonPalette
    Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents bgwAktualizaceAktivac As System.ComponentModel.BackgroundWorker
    Friend WithEvents HbtnAktualNelze As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents HbtnAktualizace As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents niNotify As System.Windows.Forms.NotifyIcon
    Friend WithEvents HbtnNeaktivováno As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents timNeaktivováno As System.Windows.Forms.Timer
    Friend WithEvents KryptonButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lbZáznamy As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents PanZobrazeníZáznamu As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents panSeznamZáznamů As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents tbComment As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbUrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblKategorie As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents panHesloVstup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup3 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents hbtnPassIncoming As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents tbHesloProVstup As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents panZměnaHesla As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup5 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup6 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbNewPass2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbNewPass As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbOldPass As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents HbtnChráněnýRežim As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents HbtnSmazat As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents HbtnMaskovat As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents lbTempZáznamy As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents cbSection As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents panHesloProUložení As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup7 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup8 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents tbPassSave As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblHesloZnovu As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbPassword2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents hbtnUložit As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents HbtnUpravitVytvořit As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents TaskUpravitVytvořit As ComponentFactory.Krypton.Toolkit.KryptonTaskDialog
End Class
