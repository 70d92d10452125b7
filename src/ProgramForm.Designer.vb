<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProgramForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.bgSlot1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.HbtnUložitMožnosti = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.hbtnSlot1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbPrůhlednost = New ComponentFactory.Krypton.Toolkit.KryptonTrackBar()
        Me.chbOnTop = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chbOnTask = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbSkin = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.chbGrEff = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.bgSlot2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.hbtnSlot2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.lblNázev = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblVerze = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.bgSlot3 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.hbtnSlot3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.gbOfflineAktivace = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbKlíč = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnAktivovat = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.gbOnlineAktivace = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.HbtnAktivaceOnline = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblAktivováno = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.bgSlot4 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.hbtnSlot4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.lblVerzeProgramu = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNejnovějšíVerze = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot1)
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot2)
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot3)
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot4)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'bgSlot1
        '
        Me.bgSlot1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.HbtnUložitMožnosti, Me.hbtnSlot1})
        Me.bgSlot1.MaximumSize = New System.Drawing.Size(400, 240)
        Me.bgSlot1.MinimumSize = New System.Drawing.Size(400, 30)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.bgSlot1.Panel.Controls.Add(Me.tbPrůhlednost)
        Me.bgSlot1.Panel.Controls.Add(Me.chbOnTop)
        Me.bgSlot1.Panel.Controls.Add(Me.chbOnTask)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.bgSlot1.Panel.Controls.Add(Me.cbSkin)
        Me.bgSlot1.Panel.Controls.Add(Me.chbGrEff)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.bgSlot1.Text = "Možnosti okna"
        '
        'HbtnUložitMožnosti
        '
        Me.HbtnUložitMožnosti.Text = "Uložit"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(8, 8)
        Me.KryptonLabel1.Text = "Neprůhlednost okna (%)"
        '
        'tbPrůhlednost
        '
        Me.tbPrůhlednost.Location = New System.Drawing.Point(8, 28)
        Me.tbPrůhlednost.Maximum = 100
        Me.tbPrůhlednost.Minimum = 10
        Me.tbPrůhlednost.Size = New System.Drawing.Size(380, 45)
        Me.tbPrůhlednost.TickFrequency = 10
        Me.tbPrůhlednost.Value = 100
        '
        'chbOnTop
        '
        Me.chbOnTop.AutoSize = True
        Me.chbOnTop.Location = New System.Drawing.Point(8, 76)
        Me.chbOnTop.Text = "Vždy navrchu"
        '
        'chbOnTask
        '
        Me.chbOnTask.AutoSize = True
        Me.chbOnTask.Location = New System.Drawing.Point(8, 100)
        Me.chbOnTask.Text = "Zobrazit v hlavním panelu"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(8, 130)
        Me.KryptonLabel2.Text = "Vzhled:"
        '
        'cbSkin
        '
        Me.cbSkin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSkin.Items.AddRange(New Object() {"2007 Blue", "2007 Silver", "2007 Black", "2010 Blue", "2010 Silver", "2010 Black", "2003 Office", "SparkleBlue", "System"})
        Me.cbSkin.Location = New System.Drawing.Point(80, 126)
        Me.cbSkin.Size = New System.Drawing.Size(160, 21)
        '
        'chbGrEff
        '
        Me.chbGrEff.AutoSize = True
        Me.chbGrEff.Location = New System.Drawing.Point(8, 156)
        Me.chbGrEff.Text = "Grafické efekty"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(8, 184)
        Me.KryptonLabel3.Text = "Změny se projeví při příštím spuštění programu."
        '
        'bgSlot2
        '
        Me.bgSlot2.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.hbtnSlot2})
        Me.bgSlot2.MaximumSize = New System.Drawing.Size(400, 95)
        Me.bgSlot2.MinimumSize = New System.Drawing.Size(400, 30)
        Me.bgSlot2.Panel.Controls.Add(Me.lblNázev)
        Me.bgSlot2.Panel.Controls.Add(Me.lblVerze)
        Me.bgSlot2.Text = "O programu"
        '
        'lblNázev
        '
        Me.lblNázev.Location = New System.Drawing.Point(8, 10)
        '
        'lblVerze
        '
        Me.lblVerze.Location = New System.Drawing.Point(8, 35)
        '
        'bgSlot3
        '
        Me.bgSlot3.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.hbtnSlot3})
        Me.bgSlot3.MaximumSize = New System.Drawing.Size(400, 230)
        Me.bgSlot3.MinimumSize = New System.Drawing.Size(400, 30)
        Me.bgSlot3.Panel.Controls.Add(Me.gbOfflineAktivace)
        Me.bgSlot3.Panel.Controls.Add(Me.gbOnlineAktivace)
        Me.bgSlot3.Panel.Controls.Add(Me.lblAktivováno)
        Me.bgSlot3.Text = "Aktivace"
        '
        'gbOfflineAktivace
        '
        Me.gbOfflineAktivace.Controls.Add(Me.KryptonLabel4)
        Me.gbOfflineAktivace.Controls.Add(Me.tbKlíč)
        Me.gbOfflineAktivace.Controls.Add(Me.btnAktivovat)
        Me.gbOfflineAktivace.Location = New System.Drawing.Point(8, 5)
        Me.gbOfflineAktivace.Size = New System.Drawing.Size(380, 70)
        Me.gbOfflineAktivace.Text = "Offline aktivace"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(10, 30)
        Me.KryptonLabel4.Text = "Klíč:"
        '
        'tbKlíč
        '
        Me.tbKlíč.Location = New System.Drawing.Point(50, 27)
        Me.tbKlíč.Size = New System.Drawing.Size(200, 20)
        '
        'btnAktivovat
        '
        Me.btnAktivovat.Location = New System.Drawing.Point(262, 24)
        Me.btnAktivovat.Size = New System.Drawing.Size(105, 27)
        Me.btnAktivovat.Text = "Aktivovat"
        '
        'gbOnlineAktivace
        '
        Me.gbOnlineAktivace.Controls.Add(Me.KryptonLabel5)
        Me.gbOnlineAktivace.Controls.Add(Me.HbtnAktivaceOnline)
        Me.gbOnlineAktivace.Location = New System.Drawing.Point(8, 82)
        Me.gbOnlineAktivace.Size = New System.Drawing.Size(380, 70)
        Me.gbOnlineAktivace.Text = "Online aktivace"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(10, 30)
        Me.KryptonLabel5.Text = "Klíč získáte na webu programu."
        '
        'HbtnAktivaceOnline
        '
        Me.HbtnAktivaceOnline.Location = New System.Drawing.Point(262, 24)
        Me.HbtnAktivaceOnline.Size = New System.Drawing.Size(105, 27)
        Me.HbtnAktivaceOnline.Text = "Přejít na web"
        '
        'lblAktivováno
        '
        Me.lblAktivováno.Location = New System.Drawing.Point(8, 165)
        Me.lblAktivováno.Text = "Program je aktivován."
        Me.lblAktivováno.Visible = False
        '
        'bgSlot4
        '
        Me.bgSlot4.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.hbtnSlot4})
        Me.bgSlot4.MaximumSize = New System.Drawing.Size(400, 95)
        Me.bgSlot4.MinimumSize = New System.Drawing.Size(400, 30)
        Me.bgSlot4.Panel.Controls.Add(Me.lblVerzeProgramu)
        Me.bgSlot4.Panel.Controls.Add(Me.lblNejnovějšíVerze)
        Me.bgSlot4.Text = "Aktualizace"
        '
        'lblVerzeProgramu
        '
        Me.lblVerzeProgramu.Location = New System.Drawing.Point(8, 10)
        '
        'lblNejnovějšíVerze
        '
        Me.lblNejnovějšíVerze.Location = New System.Drawing.Point(8, 35)
        Me.lblNejnovějšíVerze.Text = "Nejnovější verze: "
        '
        'ProgramForm
        '
        Me.ClientSize = New System.Drawing.Size(420, 400)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Program"
        Me.KryptonPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bgSlot1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents HbtnUložitMožnosti As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents hbtnSlot1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbPrůhlednost As ComponentFactory.Krypton.Toolkit.KryptonTrackBar
    Friend WithEvents chbOnTop As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chbOnTask As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbSkin As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chbGrEff As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents bgSlot2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents hbtnSlot2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents lblNázev As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblVerze As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents bgSlot3 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents hbtnSlot3 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents gbOfflineAktivace As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbKlíč As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnAktivovat As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents gbOnlineAktivace As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents HbtnAktivaceOnline As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblAktivováno As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents bgSlot4 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents hbtnSlot4 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents lblVerzeProgramu As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNejnovějšíVerze As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
