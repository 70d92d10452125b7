' Hosts the settings and backup panel of form2. On load it collapses all eight header groups,
' reads stored settings through ini, and expands one group according to Home.InternCommand; for
' the two immediate-backup commands it instead makes a backup while invisible and closes. Changed
' settings reveal a save header button, and saving writes ini and refreshes labels on Home.
' Backups are timestamped copies of Home.CestaKHeslům in the per-user Backup folder; restoring
' copies one back and restarts the application. Closing the form recounts the backups for Home.
Imports System.Drawing.Drawing2D
Imports ComponentFactory.Krypton.Toolkit
Partial Public Class form2
    Inherits KryptonForm
#Region "Aktivní okno"

    Private Sub form2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Recounts the files in the per-user Backup folder on every close, including the
            ' invisible immediate-backup runs, so Home reflects backups made or restored here; any
            ' exception, such as a missing folder, is swallowed and the label is left unchanged.
            Home.lblPočetZáloh.Text = My.Computer.FileSystem.GetFiles(My.Application.Info.DirectoryPath & "\" & My.User.Name & "\Backup\").Count
            ' The label text is converted to a number for this comparison: with 51 files the count
            ' turns red and the delete button appears, while with 50 or fewer the colour is reset
            ' and the button hidden.
            If Home.lblPočetZáloh.Text > 50 Then
                Home.lblPočetZáloh.StateCommon.ShortText.Color1 = Color.Red
                Home.btnOdstraňteZálohy.Visible = True
            Else
                Home.lblPočetZáloh.StateCommon.ShortText.Color1 = Nothing
                Home.btnOdstraňteZálohy.Visible = False
            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Výchozí nastavení zobrazení tlačítek
        PozavíráníHeaderů()
        ' Reads the data path from section DataPath under the current user's name, defaulting to
        ' the application folder plus the user name.
        lblAktualPath.Text = ini.ReadString("DataPath", My.User.Name, My.Application.Info.DirectoryPath & "\" & My.User.Name)
        'Otevření editových nastavení dle rychlého příkazu
        If Home.InternCommand = "Našeptávání" Then
            'Konfigurace pro internejch1
            bgSlot1.Size = bgSlot1.MaximumSize
            ' RibbonMinimize marks the group as expanded; the header click handlers read Type to
            ' decide which way to toggle, so size and button style must change together.
            hbtnSlot1.Type = PaletteButtonSpecStyle.RibbonMinimize
        ElseIf Home.InternCommand = "BackUpNow" Then
            'Konfigurace pro internejch2
            Me.Opacity = 0.0
            ' With opacity 0 the form never shows; the backup handler is called directly, and Exit
            ' Sub skips loading the settings, which are not needed because the form closes at
            ' once.
            Call KryptonButton11_Click(Nothing, Nothing)
            Me.Close()
            Exit Sub
        ElseIf Home.InternCommand = "BackUpNowSilent" Then
            'Konfigurace pro internejch2
            Me.Opacity = 0.0
            ' Same path as BackUpNow, but KryptonButton11_Click checks for this command and skips
            ' its success message; error messages are still shown.
            Call KryptonButton11_Click(Nothing, Nothing)
            Me.Close()
            Exit Sub
        ElseIf Home.InternCommand = "BackUp" Then
            'Konfigurace pro internejch2
            bgSlot2.Size = bgSlot2.MaximumSize
            hbtnSlot2.Type = PaletteButtonSpecStyle.RibbonMinimize
        ElseIf Home.InternCommand = "Výpis" Then
            'Konfigurace pro internejch6
            bgSlot6.Size = bgSlot6.MaximumSize
            hbtnSlot6.Type = PaletteButtonSpecStyle.RibbonMinimize
        ElseIf Home.InternCommand = "Ex\Im-port" Then
            'Konfigurace pro internejch3
            bgSlot3.Size = bgSlot3.MaximumSize
            hbtnSlot3.Type = PaletteButtonSpecStyle.RibbonMinimize
        ElseIf Home.InternCommand = "PassGen" Then
            'Konfigurace pro internejch4
            bgSlot4.Size = bgSlot4.MaximumSize
            hbtnSlot4.Type = PaletteButtonSpecStyle.RibbonMinimize
        ElseIf Home.InternCommand = "Ikony" Then
            'Konfigurace pro internejch7
            bgSlot7.Size = bgSlot7.MaximumSize
            hbtnSlot7.Type = PaletteButtonSpecStyle.RibbonMinimize
        ElseIf Home.InternCommand = "DataPath" Then
            'Konfigurace pro internejch8
            bgSlot8.Size = bgSlot8.MaximumSize
            hbtnSlot8.Type = PaletteButtonSpecStyle.RibbonMinimize
        End If

        '##########Načítání levého panelu
        Me.Opacity = ini.ReadInteger("General", "Opac", 100) / 100 'Načtení průhlednosti
        Me.TopMost = ini.ReadBoolean("General", "OnTop", False) 'Načtení onTop
        'Načítání maskování našeptávání
        chbMaskovatNašeptávání.Checked = ini.ReadBoolean("General", "ShowInWhisper", False)
        'časy našeptávání
        pbJméno.Value = ini.ReadInteger("General", "SecUsername", 3)
        ' Defaults 3, 6 and 9 rise in the same order that the ValueChanged handlers enforce
        ' through the Minimum chain.
        pbHeslo.Value = ini.ReadInteger("General", "SecPassword", 6)
        pbExit.Value = ini.ReadInteger("General", "SecClear", 9)
        'Načítání zálohovacího modulu
        chbAutoBackUp.Checked = ini.ReadBoolean("General", "AutoBackUp", False)
        '\\Načítání levého panelu

        loadFinish = True
        ' loadFinish must be set first, otherwise these handlers return at once; calling them
        ' fills the value labels and the chained minima for the values just loaded. While
        ' loadFinish was still false, the events raised by setting Value above did nothing.
        pbJméno_ValueChanged(Nothing, Nothing)
        pbHeslo_ValueChanged(Nothing, Nothing)
        pbExit_ValueChanged(Nothing, Nothing)
        ' The manual handler calls above made this save button visible, so it is hidden again to
        ' show nothing as unsaved.
        hbtnUložitNašept.Visible = False

        'Skrytí tlačítek uložit
        HbtnBackUpUložit.Visible = False
        ' chbAutoBackUp_CheckedChanged has no loadFinish guard, so setting the checkbox during
        ' load can already have shown HbtnBackUpUložit; both save buttons are hidden here after
        ' loading.
        hBtnUmístěníUložit.Visible = False

        'Načtení záloh seznamu
        NačteníZáloh()
        'Resetování texboxu
        rtbBox.Text = ""
        'Načtení kategorií filtru
        For f As Integer = 0 To Home.cbKategorieFilter.Items.Count - 1
            ' Copies Home's filter categories item by item, appending to this form's combo box.
            cbKategorieFilter.Items.Add(Home.cbKategorieFilter.Items.Item(f))
        Next

        Call LoadIcons()
        Call LoadIconsRychléhoVýběru()
    End Sub
    ''' <summary>
    ''' Rebuilds the backup list from scratch; CreateDirectory does nothing if the folder already
    ''' exists, so an empty folder gives an empty list rather than an error.
    ''' </summary>
    Sub NačteníZáloh()
        'Načtení záloh
        lbListZáloh.Items.Clear()
        My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & "\" & My.User.Name & "\Backup\")
        Dim Slozka As String = My.Application.Info.DirectoryPath & "\" & My.User.Name & "\Backup\"
        ' The loop runs 1-based while the file collection is 0-based, hence the Prehraj - 1; only
        ' file names are shown, and restoring rebuilds the full path from the same folder.
        For Prehraj As Integer = 1 To My.Computer.FileSystem.GetFiles(Slozka).Count
            lbListZáloh.Items.Add(My.Computer.FileSystem.GetFileInfo(My.Computer.FileSystem.GetFiles(Slozka)(Prehraj - 1)).Name)
        Next
        ' Warns above 30 listed backups, a lower threshold than the 50 that Home uses on close.
        If lbListZáloh.Items.Count > 30 Then
            lblMnohoZáloh.Visible = True
        Else
            lblMnohoZáloh.Visible = False
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Collapses every group and sets the expand glyph, so each header's next click expands it;
    ''' form2_Load relies on this before expanding the one group named by InternCommand.
    ''' </summary>
    Sub PozavíráníHeaderů()
        'Minimalizace dle stylu
        bgSlot1.Size = bgSlot1.MinimumSize
        bgSlot2.Size = bgSlot2.MinimumSize
        bgSlot3.Size = bgSlot3.MinimumSize
        bgSlot4.Size = bgSlot4.MinimumSize
        bgSlot5.Size = bgSlot5.MinimumSize
        bgSlot6.Size = bgSlot6.MinimumSize
        bgSlot7.Size = bgSlot6.MinimumSize
        bgSlot8.Size = bgSlot6.MinimumSize


        hbtnSlot1.Type = PaletteButtonSpecStyle.RibbonExpand
        hbtnSlot2.Type = PaletteButtonSpecStyle.RibbonExpand
        hbtnSlot3.Type = PaletteButtonSpecStyle.RibbonExpand
        hbtnSlot4.Type = PaletteButtonSpecStyle.RibbonExpand
        hbtnSlot5.Type = PaletteButtonSpecStyle.RibbonExpand
        hbtnSlot6.Type = PaletteButtonSpecStyle.RibbonExpand
        hbtnSlot7.Type = PaletteButtonSpecStyle.RibbonExpand
        hbtnSlot8.Type = PaletteButtonSpecStyle.RibbonExpand
    End Sub
    ''' <summary>
    ''' Sums the heights of all eight groups and compares them with the current form height less 50.
    ''' If the form is 600 high and the groups total 560, then 560 &gt; 550, so the form grows to
    ''' MaximumSize with scrolling on; otherwise it shrinks to MinimumSize with scrolling off.
    ''' </summary>
    Sub AutoScrollBar()
        'výška klienta
        Dim intClistHeight As Integer = bgSlot1.Height + bgSlot2.Height + bgSlot3.Height + bgSlot4.Height + bgSlot5.Height + bgSlot6.Height + bgSlot7.Height + bgSlot8.Height
        If intClistHeight > Me.Size.Height - 50 Then
            Me.Size = Me.MaximumSize
            FlowLayoutPanel1.AutoScroll = True
        Else
            Me.Size = Me.MinimumSize
            FlowLayoutPanel1.AutoScroll = False
        End If
    End Sub
    ''' <summary>
    ''' Each header toggle uses the button's Type as the only record of the group's state, flips
    ''' size and glyph together, then resizes the form for the new total height.
    ''' </summary>
    Private Sub hbtnSlot1_Click(sender As Object, e As EventArgs) Handles hbtnSlot1.Click
        If hbtnSlot1.Type = PaletteButtonSpecStyle.RibbonExpand Then
            bgSlot1.Size = bgSlot1.MaximumSize
            hbtnSlot1.Type = PaletteButtonSpecStyle.RibbonMinimize
        Else
            bgSlot1.Size = bgSlot1.MinimumSize
            hbtnSlot1.Type = PaletteButtonSpecStyle.RibbonExpand
        End If
        AutoScrollBar()
    End Sub
    Private Sub hbtnSlot2_Click(sender As Object, e As EventArgs) Handles hbtnSlot2.Click
        If hbtnSlot2.Type = PaletteButtonSpecStyle.RibbonExpand Then
            bgSlot2.Size = bgSlot2.MaximumSize
            hbtnSlot2.Type = PaletteButtonSpecStyle.RibbonMinimize
        Else
            bgSlot2.Size = bgSlot2.MinimumSize
            hbtnSlot2.Type = PaletteButtonSpecStyle.RibbonExpand
        End If
        AutoScrollBar()
    End Sub
    Private Sub hbtnSlot3_Click(sender As Object, e As EventArgs) Handles hbtnSlot3.Click
        If hbtnSlot3.Type = PaletteButtonSpecStyle.RibbonExpand Then
            bgSlot3.Size = bgSlot3.MaximumSize
            hbtnSlot3.Type = PaletteButtonSpecStyle.RibbonMinimize
        Else
            bgSlot3.Size = bgSlot3.MinimumSize
            hbtnSlot3.Type = PaletteButtonSpecStyle.RibbonExpand
        End If
        AutoScrollBar()
    End Sub
    Private Sub hbtnSlot5_Click(sender As Object, e As EventArgs) Handles hbtnSlot5.Click
        If hbtnSlot5.Type = PaletteButtonSpecStyle.RibbonExpand Then
            bgSlot5.Size = bgSlot4.MaximumSize
            hbtnSlot5.Type = PaletteButtonSpecStyle.RibbonMinimize
        Else
            bgSlot5.Size = bgSlot4.MinimumSize
            hbtnSlot5.Type = PaletteButtonSpecStyle.RibbonExpand
        End If
        AutoScrollBar()
    End Sub
    Private Sub hbtnSlot4_Click(sender As Object, e As EventArgs) Handles hbtnSlot4.Click
        If hbtnSlot4.Type = PaletteButtonSpecStyle.RibbonExpand Then
            bgSlot4.Size = bgSlot4.MaximumSize
            hbtnSlot4.Type = PaletteButtonSpecStyle.RibbonMinimize
        Else
            bgSlot4.Size = bgSlot4.MinimumSize
            hbtnSlot4.Type = PaletteButtonSpecStyle.RibbonExpand
        End If
        AutoScrollBar()
    End Sub

#Region "Nastavení editorů"
    Private Sub chbMaskovatNašeptávání_CheckedChanged(sender As Object, e As EventArgs) Handles chbMaskovatNašeptávání.CheckedChanged
        ' Ignores changes made while form2_Load is still filling the controls, so loaded values do
        ' not count as unsaved edits.
        If loadFinish = False Then Exit Sub
        hbtnUložitNašept.Visible = True
    End Sub


    Private Sub pbJméno_ValueChanged(sender As Object, e As EventArgs) Handles pbJméno.ValueChanged
        If loadFinish = False Then Exit Sub
        hbtnUložitNašept.Visible = True
        lblPbUsername.Text = pbJméno.Value
        ' Keeps the three values strictly increasing: a username value of 5 sets the password
        ' minimum to 6, and the clear minimum follows the password value plus one.
        pbHeslo.Minimum = pbJméno.Value + 1
        pbExit.Minimum = pbHeslo.Value + 1
    End Sub
    Private Sub pbHeslo_ValueChanged(sender As Object, e As EventArgs) Handles pbHeslo.ValueChanged
        If loadFinish = False Then Exit Sub
        hbtnUložitNašept.Visible = True

        lblPbPassword.Text = pbHeslo.Value
        ' Only the clear minimum depends on the password value; the username bar has no minimum
        ' set here.
        pbExit.Minimum = pbHeslo.Value + 1

    End Sub
    Private Sub pbExit_ValueChanged(sender As Object, e As EventArgs) Handles pbExit.ValueChanged
        If loadFinish = False Then Exit Sub
        hbtnUložitNašept.Visible = True
        lblPbClose.Text = pbExit.Value
    End Sub

    Private Sub hbtnUložitNašept_Click(sender As Object, e As EventArgs) Handles hbtnUložitNašept.Click
        hbtnUložitNašept.Visible = False
        'Zápis nastavení
        ini.Write("General", "SecUsername", pbJméno.Value)
        ini.Write("General", "SecPassword", pbHeslo.Value)
        ini.Write("General", "SecClear", pbExit.Value)
        ini.Write("General", "ShowInWhisper", chbMaskovatNašeptávání.Checked)
        '---------------------------------------------
        Home.lblNašeptČasy.Text = "Časy pro našeptávání: " & ini.ReadInteger("General", "SecUsername", 3) & "; " & ini.ReadInteger("General", "SecPassword", 6) & "; " & ini.ReadInteger("General", "SecClear", 9)
        If ini.ReadBoolean("General", "ShowInWhisper", False) = False Then
            Home.lblNašepMasko.Text = "Maskování přihlašovacích údajů vypnuto"
        Else
            Home.lblNašepMasko.Text = "Maskování přihlašovacích údajů zapnuto"
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Called both by the button and directly from form2_Load with Nothing arguments, so it must
    ''' not use sender or e.
    ''' </summary>
    Private Sub KryptonButton11_Click(sender As Object, e As EventArgs) Handles KryptonButton11.Click
        If Not My.Computer.FileSystem.FileExists(Home.CestaKHeslům) Then
            KryptonMessageBox.Show("Nelze vytvořit zálohu. Soubor hesel neexistuje", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Try
            ' The name is built from the current time's parts without zero padding, with
            ' milliseconds so that two backups within the same second get different names; an
            ' existing file of that name is overwritten.
            My.Computer.FileSystem.CopyFile(Home.CestaKHeslům, My.Application.Info.DirectoryPath & "\" & My.User.Name & "\Backup\" & Now.Year & "." & Now.Month & "." & Now.Day & " " & Now.Hour & "-" & Now.Minute & "-" & Now.Second & "-" & Now.Millisecond & ".gpc", True)
            If Not Home.InternCommand = "BackUpNowSilent" Then
                KryptonMessageBox.Show("Záloha souboru hesel vytvořena", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Me.Refresh()

        Catch ex As Exception
            KryptonMessageBox.Show("Problém při vytváření zálohy souboru hesel: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Refresh()
        End Try
        ' Runs after success and after failure alike, so the list always matches the folder.
        Call NačteníZáloh()
    End Sub
    Private Sub KryptonButton1_Click(sender As Object, e As EventArgs) Handles KryptonButton1.Click
        Dim ActiveBackUp As String
        Try
            ' With no selection SelectedIndex is -1 and the indexer throws; the catch treats that
            ' as "nothing selected".
            ActiveBackUp = lbListZáloh.Items(lbListZáloh.SelectedIndex)
        Catch ex As Exception
            KryptonMessageBox.Show("Nejprve vyberte zálohu, kterou chcete obnovit", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        If KryptonMessageBox.Show("Opravdu chcete nahradit stávající soubor hesel toutou zálohou (dojde k přepsání)", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                ' Overwrites the live password file with the chosen backup; if the copy fails, the
                ' catch reports it and none of the Home changes or the restart below happen.
                My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\" & My.User.Name & "\Backup\" & ActiveBackUp, Home.CestaKHeslům, True)
                KryptonMessageBox.Show("Záloha obnovena, program musí být restartován", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Home.neaktivovanéZdržení -= 1
                Home.timNeaktivováno.Enabled = False
                Home.HbtnNeaktivováno.Visible = False
                Home.HbtnAktivace.Visible = True
                Home.panSeznamZáznamů.Cursor = Cursors.Default
                Home.lbZáznamy.Enabled = True
                Home.lbZáznamy.Cursor = Cursors.Default
                Home.myGoldMenuPanel.Enabled = True

                ' InternCommand is set to Restart just before Application.Restart is called.
                Home.InternCommand = "Restart"
                Application.Restart()
            Catch ex As Exception
                KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    Private Sub chbAutoBackUp_CheckedChanged(sender As Object, e As EventArgs) Handles chbAutoBackUp.CheckedChanged
        ' Has no loadFinish guard, unlike the whisper handlers, so it also fires while form2_Load
        ' sets the checkbox.
        HbtnBackUpUložit.Visible = True
    End Sub
    Private Sub HbtnBackUpUložit_Click(sender As Object, e As EventArgs) Handles HbtnBackUpUložit.Click
        HbtnBackUpUložit.Visible = False
        ' Only this button persists the auto-backup choice; closing without clicking it leaves the
        ' stored value unchanged.
        ini.Write("General", "AutoBackUp", chbAutoBackUp.Checked)
    End Sub

End Class
