Imports ComponentFactory.Krypton.Toolkit

Public Class ProgramForm
    ''' <summary>
    ''' All handlers share this reader for set.ini in the program folder: Load reads it, and the
    ''' save and activation buttons write it.
    ''' </summary>
    Dim ini As New workIni.IniReader(My.Application.Info.DirectoryPath + "\set.ini")

    Private Sub ProgramForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Otevření sekce dle rychlého příkazu, ostatní zavřené
        Rozbalit(bgSlot1, hbtnSlot1, Home.InternCommand = "Možnosti okna")
        ' Each call expands its group only when Home.InternCommand equals that section's title.
        ' For example, "O programu" expands slot 2 and collapses slots 1, 3 and 4. Any other
        ' command leaves all four collapsed.
        Rozbalit(bgSlot2, hbtnSlot2, Home.InternCommand = "O programu")
        Rozbalit(bgSlot3, hbtnSlot3, Home.InternCommand = "Aktivace")
        Rozbalit(bgSlot4, hbtnSlot4, Home.InternCommand = "Aktualizace")
        'Možnosti okna
        tbPrůhlednost.Value = ini.ReadInteger("General", "Opac", 100)
        chbOnTop.Checked = ini.ReadBoolean("General", "OnTop", False)
        chbOnTask.Checked = ini.ReadBoolean("General", "OnTask", True)
        cbSkin.Text = ini.ReadString("General", "GrStyle", "2010 Blue")
        chbGrEff.Checked = ini.ReadBoolean("General", "GrEff", False)
        'O programu a verze
        lblNázev.Text = Home.Text
        lblVerze.Text = "Verze: " & Home.pcverze
        lblVerzeProgramu.Text = "Verze programu: " & Home.pcverze
    End Sub

    ''' <summary>The button type doubles as the expanded/collapsed flag, as in form2.</summary>
    Private Sub Rozbalit(slot As KryptonHeaderGroup, hbtn As ButtonSpecHeaderGroup, otevřít As Boolean)
        ' MaximumSize and MinimumSize serve as the expanded and collapsed heights. RibbonMinimize
        ' marks an expanded group.
        slot.Size = If(otevřít, slot.MaximumSize, slot.MinimumSize)
        hbtn.Type = If(otevřít, PaletteButtonSpecStyle.RibbonMinimize, PaletteButtonSpecStyle.RibbonExpand)
    End Sub

    Private Sub hbtnSlot_Click(sender As Object, e As EventArgs) Handles hbtnSlot1.Click, hbtnSlot2.Click, hbtnSlot3.Click, hbtnSlot4.Click
        ' The two arrays must list slots in the same order, since the clicked button's index
        ' selects its group.
        Dim slot = {bgSlot1, bgSlot2, bgSlot3, bgSlot4}(Array.IndexOf({hbtnSlot1, hbtnSlot2, hbtnSlot3, hbtnSlot4}, sender))
        ' A button showing RibbonExpand belongs to a collapsed group, so clicking it expands the
        ' group. Any other type collapses it.
        Rozbalit(slot, sender, sender.Type = PaletteButtonSpecStyle.RibbonExpand)
    End Sub

    Private Sub HbtnUložitMožnosti_Click(sender As Object, e As EventArgs) Handles HbtnUložitMožnosti.Click
        'Zápis nastavení, Home je načte při příštím spuštění
        ini.Write("General", "Opac", tbPrůhlednost.Value)
        ini.Write("General", "OnTop", chbOnTop.Checked)
        ini.Write("General", "OnTask", chbOnTask.Checked)
        ini.Write("General", "GrStyle", cbSkin.Text)
        ini.Write("General", "GrEff", chbGrEff.Checked)
    End Sub

    Private Sub btnAktivovat_Click(sender As Object, e As EventArgs) Handles btnAktivovat.Click
        ' The key is saved before the check runs and stays in set.ini even when it is rejected.
        ini.Write("Activate", "Key", tbKlíč.Text)
        Home.KontrolaAktivace()
        If Home.aktivováno = True Then
            lblAktivováno.Visible = True
            Home.HbtnAktivace.Visible = False
        Else
            KryptonMessageBox.Show("Zadaný klíč není platný.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub HbtnAktivaceOnline_Click(sender As Object, e As EventArgs) Handles HbtnAktivaceOnline.Click
        Try
            System.Diagnostics.Process.Start("http:\\vendor.example")
        Catch ex As Exception

        End Try
    End Sub
End Class
