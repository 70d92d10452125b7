Imports System.ComponentModel
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports Gold__PassCage_2
Imports Gold__PassCage_2.workIni
Imports Ionic.Zip
Imports Aplikace = Gold__PassCage_2.My.MyProject

''' <summary>Jobs 1 to 16 and 19 to 21: Home started as the program starts it, driven by its own handlers.</summary>
Public Class HomeTests
    ''' <summary>
    ''' Heslo is the master password that creates and unlocks the encrypted file in most tests. At
    ''' eight characters it is accepted, while "abc" is rejected as too short in both the create and
    ''' the change-password checks.
    ''' </summary>
    Private Const Heslo = "heslo123"
    ''' <summary>
    ''' Three records in INI text. Pošta and Banka share the category Osobní, and Git is alone in
    ''' Práce with no Url or Comment keys. The expected lists show Banka before Pošta, which is not
    ''' the order they are written in here.
    ''' </summary>
    Private Shared ReadOnly Záznamy As String = String.Join(vbCrLf,
        "[Pošta]", "Section=Osobní", "Url=", "Username=jan.novak", "Password=Tajne123", "Comment=",
        "[Banka]", "Section=Osobní", "Url=https://banka.invalid", "Username=petr99", "Password=Heslo456", "Comment=Účet",
        "[Git]", "Section=Práce", "Username=vyvojar", "Password=Kod789", "")
    ''' <summary>
    ''' One Enter key event is shared by every KeyDown handler the tests call. Each of those
    ''' handlers is expected to act on Enter the way its matching button does.
    ''' </summary>
    Private Shared ReadOnly Enter As New KeyEventArgs(Keys.Enter)

    ''' <summary>The records as the encrypted file holds them, opened with the given password.</summary>
    Private Shared Function ZeSouboru(home As Home, heslo As String) As IniReader
        ' The decrypted copy gets its own name under apppath, so checking the saved data never
        ' overwrites pass.dll, which Home itself keeps there while unlocked.
        Dim cíl = home.apppath & "ze-souboru.ini"
        ' CestaKHeslům is read as a zip archive. The MemoryStream receives the single decrypted
        ' entry before it is written out as plain INI text.
        Using zip = ZipFile.Read(home.CestaKHeslům), obsah As New MemoryStream
            ' Single fails the test if the archive holds no entry or more than one, so this also
            ' checks that only pass.dll is ever stored.
            Assert.Equal("pass.dll", zip.Entries.Single().FileName)
            ' A wrong password makes ExtractWithPassword throw BadPasswordException.
            ' ZměnaHlavníhoHeslaPřešifrujeSoubor relies on this to prove the old password no
            ' longer opens the file.
            zip.Entries.Single().ExtractWithPassword(obsah, heslo)
            File.WriteAllBytes(cíl, obsah.ToArray())
        End Using
        ' The checks read what was actually saved and encrypted, not what Home shows in its fields
        ' or list.
        Return New IniReader(cíl)
    End Function

    ''' <summary>
    ''' Items come back in display order: category names as they are, records prefixed with " &gt;
    ''' ".
    ''' </summary>
    Private Shared Function Seznam(home As Home) As String()
        Return home.lbZáznamy.Items.Cast(Of String).ToArray()
    End Function

    ''' <summary>Chooses the record in the list and opens it for editing through the task dialog.</summary>
    Private Shared Sub Upravit(home As Home, záznam As String)
        ' Records appear in the list as " > name", so the prefix is added here to match the item.
        ' Selecting it fills the fields, as VýběrZáznamuVyplníPole checks.
        home.lbZáznamy.SelectedItem = " > " & záznam
        ' The answer is given before the click because the handler asks through a task dialog
        ' whether to edit or create. "Upravit" picks edit; the create tests answer "Vytvořit".
        Answer("Upravit")
        Invoke(home, "HbtnUpravitVytvořit_Click")
    End Sub

    ''' <summary>Uložit, then the master password into the save panel and Enter.</summary>
    Private Shared Sub UložitSHeslem(home As Home)
        ' Uložit first validates the fields. Only when they pass does the save panel appear, so
        ' the next assertion also proves validation succeeded.
        Invoke(home, "hbtnUložit_Click")
        Assert.True(home.panHesloProUložení.Visible)
        home.tbPassSave.Text = Heslo
        ' Enter in tbPassSave finishes the save with the master password.
        ' SmazáníZáznamuHoOdebereZeSouboru finishes the same panel with
        ' ButtonSpecHeaderGroup8_Click instead.
        Invoke(home, "tbPassSave_KeyDown", Enter)
    End Sub

    <Fact>
    Public Sub StartObnovíOknoZeSetIniANabídneVytvořeníSouboru()
        OnUi(Sub()
                 Dim home = NovýHome(Sub(h)
                                         ' Each "key=value" pair is split at '=' and written to
                                         ' General before the checks. The started Home is expected
                                         ' to apply every one of them.
                                         For Each klíč In {"LocX=120", "LocY=80", "SizX=600", "SizY=420", "Opac=90", "OnTop=True", "OnTask=False", "GrStyle=2007 Black", "SCRmode=True"}
                                             h.ini.Write("General", klíč.Split("="c)(0), klíč.Split("="c)(1))
                                         Next
                                     End Sub)
                 Assert.Equal(New Drawing.Point(120, 80), home.Location)
                 Assert.Equal(New Drawing.Size(600, 420), home.Size)
                 ' Opac=90 is a percentage, so Opacity is expected to be 0.9, compared to two
                 ' decimal places.
                 Assert.Equal(0.9, home.Opacity, 2)
                 Assert.True(home.TopMost)
                 Assert.False(home.ShowInTaskbar)
                 ' The GrStyle text "2007 Black" is expected to select
                 ' PaletteMode.Office2007Black.
                 Assert.Equal(PaletteMode.Office2007Black, home.KryptonPalette1.BasePaletteMode)
                 Assert.Equal(ButtonCheckState.Checked, home.HbtnChráněnýRežim.Checked)
                 ' No password file exists yet, so start offers the panel for creating one rather
                 ' than the unlock panel.
                 Assert.True(home.panVytvořeníHesla.Visible)
                 ' Start creates the Backup folder inside the data folder. It is empty, so the
                 ' count is 0 and the button for removing backups stays hidden.
                 Assert.True(Directory.Exists(DatováSložka(home) & "\Backup"))
                 Assert.Equal("0", home.lblPočetZáloh.Text)
                 Assert.False(home.btnOdstraňteZálohy.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub OknoMimoObrazovkuSeVrátíSeZprávou()
        OnUi(Sub()
                 ' The answer is given before Home is built because the off-screen message appears
                 ' during start itself.
                 Answer("OK")
                 ' LocX=5000 puts the window outside the screen. Home is expected to report it and
                 ' move the window back to 0,0.
                 Dim home = NovýHome(Sub(h) h.ini.Write("General", "LocX", 5000))
                 Assert.Contains("chybnému umístění okna", Shown.Single())
                 Assert.Equal(New Drawing.Point(0, 0), home.Location)
             End Sub)
    End Sub

    <Fact>
    Public Sub VytvořeníSouboruZašifrujePrázdnýSeznam()
        OnUi(Sub()
                 Dim home = NovýHome()
                 home.tbNewPassFile.Text = Heslo
                 home.tbNewPass2File.Text = Heslo
                 ' Enter in the second box creates the file just as the button does. The new file
                 ' holds only the "_crt" section and no records, so the list stays empty.
                 Invoke(home, "tbNewPass2File_KeyDown", Enter)
                 Assert.Equal({"_crt"}, ZeSouboru(home, Heslo).GetSectionNames())
                 Assert.False(home.panVytvořeníHesla.Visible)
                 Assert.True(home.panSeznamZáznamů.Visible)
                 Assert.Empty(Seznam(home))
             End Sub)
    End Sub

    <Fact>
    Public Sub KrátkéNeboNeshodnéHlavníHesloSeOdmítne()
        OnUi(Sub()
                 Dim home = NovýHome()
                 ' Each row holds the first password, the confirmation and a fragment of the
                 ' expected message: too short, then not matching.
                 For Each pokus In {({"abc", "abc", "příloš krátké"}), ({Heslo, "heslo124", "neshodují"})}
                     home.tbNewPassFile.Text = pokus(0)
                     home.tbNewPass2File.Text = pokus(1)
                     Answer("OK")
                     Invoke(home, "hbtnNovéHeslo_Click")
                     Assert.Contains(pokus(2), Shown.Single())
                     ' A rejected attempt must neither write the file nor leave the create panel.
                     Assert.False(File.Exists(home.CestaKHeslům))
                     Assert.True(home.panVytvořeníHesla.Visible)
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub OdemčeníSprávnýmHeslemVypíšeZáznamyŠpatnýmNe()
        OnUi(Sub()
                 Dim home = NovýHome(Sub(h)
                                         SouborHesel(h, Heslo, Záznamy)
                                         ' The Backup folder is deleted before start, yet the
                                         ' count still reads 0.
                                         Directory.Delete(DatováSložka(h) & "\Backup")
                                     End Sub)
                 Assert.True(home.panHesloVstup.Visible)
                 Assert.Equal("0", home.lblPočetZáloh.Text)
                 home.tbHesloProVstup.Text = "spatne123"
                 Answer("OK")
                 ' A wrong password only shows a message; the record list stays hidden and the
                 ' same Home can be unlocked afterwards.
                 Invoke(home, "hbtnPassIncoming_Click")
                 Assert.Contains("Chybné heslo", Shown.Single())
                 Assert.False(home.panSeznamZáznamů.Visible)

                 home.tbHesloProVstup.Text = Heslo
                 ' Enter in the password box unlocks just as hbtnPassIncoming_Click does, and the
                 ' list appears grouped by category.
                 Invoke(home, "tbHesloProVstup_KeyDown", Enter)
                 Assert.True(home.panSeznamZáznamů.Visible)
                 Assert.Equal({"Osobní", " > Banka", " > Pošta", "Práce", " > Git"}, Seznam(home))
             End Sub)
    End Sub

    <Fact>
    Public Sub VýběrZáznamuVyplníPole()
        OnUi(Sub()
                 Dim home = OdemčenýHome(Heslo, Záznamy)
                 ' Selecting a category header also fills the fields. Here they show Git, the only
                 ' record under Práce.
                 home.lbZáznamy.SelectedItem = "Práce"
                 Assert.Equal("Git", home.tbTitle.Text)
                 home.lbZáznamy.SelectedItem = " > Banka"
                 Assert.Equal({"Banka", "https://banka.invalid", "petr99", "Heslo456", "Účet"},
                              {home.tbTitle.Text, home.tbUrl.Text, home.tbUsername.Text, home.tbPassword.Text, home.tbComment.Text})

                 ' A second Home whose only record lacks the Url, Password and Comment keys.
                 ' Selecting its category header still shows the record's title.
                 home = OdemčenýHome(Heslo, "[Wifi]" & vbCrLf & "Section=IT" & vbCrLf & "Username=host1")
                 home.lbZáznamy.SelectedItem = "IT"
                 Assert.Equal("Wifi", home.tbTitle.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub NovýZáznamSeUložíDoZašifrovanéhoSouboru()
        OnUi(Sub()
                 Dim home = OdemčenýHome(Heslo, Záznamy)
                 ' Three answers for the create path: the create choice, the record name Server
                 ' given with a leading '=', and an OK.
                 Answer("Vytvořit", "=Server", "OK")
                 Invoke(home, "HbtnUpravitVytvořit_Click")
                 Assert.Equal("Server", home.tbTitle.Text)
                 home.tbUsername.Text = "admin1"
                 home.tbPassword.Text = "Root4567"
                 home.tbPassword2.Text = "Root4567"
                 home.cbSection.Text = "Práce"
                 ' After saving, the record is in the encrypted file. The list gains " > Server"
                 ' under Práce, after Git.
                 UložitSHeslem(home)
                 Dim soubor = ZeSouboru(home, Heslo)
                 Assert.Equal({"admin1", "Root4567", "Práce"}, {soubor.ReadString("Server", "Username", ""), soubor.ReadString("Server", "Password", ""), soubor.ReadString("Server", "Section", "")})
                 Assert.Equal({"Osobní", " > Banka", " > Pošta", "Práce", " > Git", " > Server"}, Seznam(home))
             End Sub)
    End Sub

    <Fact>
    Public Sub KontrolyZáznamuOdmítnouNeplatnýZáznam()
        OnUi(Sub()
                 Dim home = OdemčenýHome(Heslo, Záznamy)
                 ' Rows for too short, an existing record name and an existing category name.
                 ' Shown.Last is used because two OK answers are given and more than one message
                 ' may appear.
                 For Each název In {"abc", "Banka", "Práce"}
                     Answer("Vytvořit", "=" & název, "OK", "OK")
                     Invoke(home, "HbtnUpravitVytvořit_Click")
                     Assert.Contains(If(název = "abc", "více jak 3 znaky", "již existuje"), Shown.Last())
                     ' A rejected name leaves the fields read-only, so no edit has started.
                     Assert.True(home.tbUsername.ReadOnly)
                 Next
                 Answer("Vytvořit", "=Server", "OK")
                 Invoke(home, "HbtnUpravitVytvořit_Click")
                 ' Each row holds the username, the password, its confirmation, the category and
                 ' the expected message fragment. A valid Server record is then spoiled in one
                 ' field at a time.
                 For Each pokus In {({"abc", "Root4567", "Root4567", "Práce", "jméno je příliš krátké"}),
                                    ({"admin1", "Root4567", "Root4568", "Práce", "neshodují"}),
                                    ({"admin1", "", "", "Práce", "nesmí být prázdné"}),
                                    ({"admin1", "Root4567", "Root4567", "Pr", "kategorie je příliš krátký"})}
                     home.tbUsername.Text = pokus(0)
                     home.tbPassword.Text = pokus(1)
                     home.tbPassword2.Text = pokus(2)
                     home.cbSection.Text = pokus(3)
                     Answer("OK")
                     Invoke(home, "hbtnUložit_Click")
                     Assert.Contains(pokus(4), Shown.Single())
                     ' Every failed check stops before the save panel, so nothing is written.
                     Assert.False(home.panHesloProUložení.Visible)
                 Next
                 ' Server was never saved, so its Username reads as the default empty text.
                 Assert.Equal("", ZeSouboru(home, Heslo).ReadString("Server", "Username", ""))
             End Sub)
    End Sub

    <Fact>
    Public Sub ÚpravaZáznamuSeUložíABezVýběruSeOdmítne()
        OnUi(Sub()
                 Dim home = OdemčenýHome(Heslo, Záznamy)
                 ' Edit with no record selected is refused with a message, and the fields stay
                 ' read-only.
                 Answer("Upravit", "OK")
                 Invoke(home, "HbtnUpravitVytvořit_Click")
                 Assert.Contains("Nejprve vyberte záznam, který chcete editovat", Shown.Last())
                 Assert.True(home.tbUsername.ReadOnly)

                 Upravit(home, "Banka")
                 home.tbUsername.Text = "petr2024"
                 UložitSHeslem(home)
                 Dim soubor = ZeSouboru(home, Heslo)
                 ' Only the changed username differs in the saved file; the password of Banka is
                 ' written back unchanged.
                 Assert.Equal({"petr2024", "Heslo456"}, {soubor.ReadString("Banka", "Username", ""), soubor.ReadString("Banka", "Password", "")})
             End Sub)
    End Sub

    <Fact>
    Public Sub SmazáníZáznamuHoOdebereZeSouboru()
        OnUi(Sub()
                 Dim home = OdemčenýHome(Heslo, Záznamy)
                 home.lbZáznamy.SelectedItem = " > Pošta"
                 ' "Ano" confirms the deletion. The save panel then asks for the master password
                 ' before anything is written.
                 Answer("Ano")
                 Invoke(home, "HbtnSmazat_Click")
                 Assert.True(home.panHesloProUložení.Visible)
                 home.tbPassSave.Text = Heslo
                 Invoke(home, "ButtonSpecHeaderGroup8_Click")
                 ' Only Pošta's section is gone; "_crt" and the other records stay, and the list
                 ' drops Pošta while keeping Osobní for Banka.
                 Assert.Equal({"_crt", "Banka", "Git"}, ZeSouboru(home, Heslo).GetSectionNames())
                 Assert.Equal({"Osobní", " > Banka", "Práce", " > Git"}, Seznam(home))
             End Sub)
    End Sub

    <Fact>
    Public Sub ZrušeníÚpravyNicNeuloží()
        OnUi(Sub()
                 Dim home = OdemčenýHome(Heslo, Záznamy)
                 Upravit(home, "Banka")
                 home.tbUsername.Text = "jiny1234"
                 ' "Ano" confirms discarding the changes. The form returns to browsing and the
                 ' file keeps the old username.
                 Answer("Ano")
                 Invoke(home, "HbtnZrušitUpravy_Click")
                 Assert.True(home.tbUsername.ReadOnly)
                 Assert.False(home.hbtnUložit.Visible)
                 Assert.True(home.HbtnUpravitVytvořit.Visible)
                 Assert.True(home.lbZáznamy.Enabled)
                 Assert.Equal("petr99", ZeSouboru(home, Heslo).ReadString("Banka", "Username", ""))
             End Sub)
    End Sub

    <Fact>
    Public Sub ZměnaHlavníhoHeslaPřešifrujeSoubor()
        OnUi(Sub()
                 Dim home = OdemčenýHome(Heslo, Záznamy)
                 ' KryptonButton4_Click opens the change-password panel.
                 Invoke(home, "KryptonButton4_Click")
                 Assert.True(home.panZměnaHesla.Visible)
                 home.tbOldPass.Text = Heslo
                 home.tbNewPass.Text = "noveHeslo9"
                 home.tbNewPass2.Text = "noveHeslo9"
                 Answer("OK")
                 Invoke(home, "tbNewPass2_KeyDown", Enter)
                 Assert.Contains("Hlavní heslo změněno", Shown.Single())
                 ' The same file now opens with the new password, and the old one throws
                 ' BadPasswordException.
                 Assert.Equal("petr99", ZeSouboru(home, "noveHeslo9").ReadString("Banka", "Username", ""))
                 Assert.Throws(Of BadPasswordException)(Sub() ZeSouboru(home, Heslo))
                 Assert.True(home.panSeznamZáznamů.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub ZměnaHeslaOdmítneŠpatnéStaréNeshodnéStejnéAKrátké()
        OnUi(Sub()
                 Dim home = OdemčenýHome(Heslo, Záznamy)
                 Invoke(home, "KryptonButton4_Click")
                 ' Each row holds the old password, the new one, its confirmation and the expected
                 ' message: wrong old, mismatch, new equal to old, too short.
                 For Each pokus In {({"spatne123", "noveHeslo9", "noveHeslo9", "Chybné hlavní heslo"}),
                                    ({Heslo, "noveHeslo9", "noveHeslo8", "Nová hesla se neshodují"}),
                                    ({Heslo, Heslo, Heslo, "Staré heslo se shoduje s novým"}),
                                    ({Heslo, "abc", "abc", "Hlavní heslo je příliš krátké"})}
                     home.tbOldPass.Text = pokus(0)
                     home.tbNewPass.Text = pokus(1)
                     home.tbNewPass2.Text = pokus(2)
                     Answer("OK")
                     Invoke(home, "ButtonSpecHeaderGroup6_Click")
                     Assert.Contains(pokus(3), Shown.Single())
                 Next
                 ' None of the rejected attempts re-encrypted the file, so it still opens with
                 ' Heslo.
                 Assert.Equal("petr99", ZeSouboru(home, Heslo).ReadString("Banka", "Username", ""))
             End Sub)
    End Sub

    <Fact>
    Public Sub ChráněnýRežimUložíBezHeslaAZůstaneVSetIni()
        OnUi(Sub()
                 Dim home = OdemčenýHome(Heslo, Záznamy)
                 ' Turning protected mode on asks for the master password in panPassOdemknutí.
                 ' After Enter the mode stays checked.
                 home.HbtnChráněnýRežim.Checked = ButtonCheckState.Checked
                 Invoke(home, "HbtnChráněnýRežim_Click")
                 Assert.True(home.panPassOdemknutí.Visible)
                 home.tbPassOdemknutí.Text = Heslo
                 Invoke(home, "tbPassOdemknutí_KeyDown", Enter)
                 Assert.Equal(ButtonCheckState.Checked, home.HbtnChráněnýRežim.Checked)

                 Upravit(home, "Banka")
                 home.tbUsername.Text = "petr2024"
                 Invoke(home, "hbtnUložit_Click")
                 ' In protected mode Uložit writes straight away without the save panel. The file
                 ' is still encrypted with Heslo.
                 Assert.False(home.panHesloProUložení.Visible)
                 Assert.Equal("petr2024", ZeSouboru(home, Heslo).ReadString("Banka", "Username", ""))

                 home.Close()
                 ' Closing stores the mode, so SCRmode stays True in the settings.
                 Assert.True(home.ini.ReadBoolean("General", "SCRmode", False))
             End Sub)
    End Sub

    <Fact>
    Public Sub MaskováníOdkryjeAZakryjeHesla()
        OnUi(Sub()
                 Dim home = OdemčenýHome(Heslo, Záznamy)
                 home.lbZáznamy.SelectedItem = " > Banka"
                 ' Passwords start masked with '•'.
                 Assert.Equal("•"c, home.tbPassword.PasswordChar)
                 home.HbtnMaskovat.Checked = ButtonCheckState.Checked
                 Invoke(home, "HbtnMaskovat_Click")
                 home.lbZáznamy.SelectedItem = " > Pošta"
                 ' ChrW(0) means no masking. Unmasking covers the record field and the unlock box,
                 ' and it survives choosing another record.
                 Assert.Equal(ChrW(0), home.tbPassword.PasswordChar)
                 Assert.Equal(ChrW(0), home.tbHesloProVstup.PasswordChar)
                 home.HbtnMaskovat.Checked = ButtonCheckState.Unchecked
                 Invoke(home, "HbtnMaskovat_Click")
                 Assert.Equal("•"c, home.tbPassword.PasswordChar)
                 Assert.Equal("•"c, home.tbHesloProVstup.PasswordChar)
             End Sub)
    End Sub

    <Fact>
    Public Sub KopírováníJménaAHeslaAPřiÚpravěGenerátor()
        OnUi(Sub()
                 Dim home = OdemčenýHome(Heslo, Záznamy)
                 Answer("OK")
                 ' Copying with no record selected is refused.
                 Invoke(home, "KryptonButton5_Click_1")
                 Assert.Contains("Nejprve vyberte záznam", Shown.Single())
                 home.lbZáznamy.SelectedItem = " > Banka"
                 ' KryptonButton6_Click copies the username and btnKopírovatGenerovat_Click the
                 ' password, both through the clipboard.
                 Invoke(home, "KryptonButton6_Click")
                 Assert.Equal("petr99", Clipboard.GetText())
                 Invoke(home, "btnKopírovatGenerovat_Click")
                 Assert.Equal("Heslo456", Clipboard.GetText())

                 Upravit(home, "Banka")
                 Answer("×")
                 ' While editing, the same button opens the generator on form2 instead of copying,
                 ' so the clipboard keeps the earlier password.
                 Invoke(home, "btnKopírovatGenerovat_Click")
                 ' The non-public property bgSlot4 is read from the form2 instance of
                 ' Aplikace.Forms. The generator is expected at its MaximumSize, that is,
                 ' expanded.
                 Dim generátor = CType(GetType(form2).GetProperty("bgSlot4", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Aplikace.Forms.form2), Control)
                 Assert.Equal(generátor.MaximumSize, generátor.Size)
                 Assert.Equal("Heslo456", Clipboard.GetText())
             End Sub)
    End Sub

    <Fact>
    Public Sub NašeptáváníDáDoSchránkyJménoPakHesloAPakJiVymaže()
        OnUi(Sub()
                 Dim home = OdemčenýHome(Heslo, Záznamy)
                 home.lbZáznamy.SelectedItem = " > Pošta"
                 Clipboard.Clear()
                 Invoke(home, "KryptonButton8_Click")
                 ' KryptonButton8_Click starts the timNašeptávání timer. A second start while it
                 ' runs is refused with a message.
                 Assert.True(home.timNašeptávání.Enabled)
                 Answer("OK")
                 Invoke(home, "KryptonButton8_Click")
                 Assert.Contains("Je již spuštěno jiné našeptávání", Shown.Single())

                 ' The list starts with an empty entry because the clipboard was cleared. A value
                 ' is added only when the clipboard changes, so repeated ticks with the same
                 ' content count once.
                 Dim schránka As New List(Of String) From {""}
                 ' At most 20 ticks are played, so the loop ends even if the timer never stops by
                 ' itself.
                 For tik = 1 To 20
                     If Not home.timNašeptávání.Enabled Then Exit For
                     Invoke(home, "timNašeptávání_Tick")
                     If Clipboard.GetText() <> schránka.Last() Then schránka.Add(Clipboard.GetText())
                 Next
                 ' The expected sequence is username, then password, then an emptied clipboard. At
                 ' the end the timer is off and the notify icon hidden.
                 Assert.Equal({"", "jan.novak", "Tajne123", ""}, schránka)
                 Assert.False(home.timNašeptávání.Enabled)
                 Assert.False(home.niNotify.Visible)

                 ' Cancelling an edit blanks the fields while the whisper runs; the clipboard is still cleared at the end.
                 Upravit(home, "Banka")
                 ' The whisper is started during an edit. The confirmed cancel then blanks the
                 ' fields while the timer still runs.
                 Invoke(home, "KryptonButton8_Click")
                 Answer("Ano")
                 Invoke(home, "HbtnZrušitUpravy_Click")
                 For tik = 1 To 20
                     If home.timNašeptávání.Enabled Then Invoke(home, "timNašeptávání_Tick")
                 Next
                 Assert.False(home.timNašeptávání.Enabled)
                 ' The run still ends and leaves the clipboard empty.
                 Assert.Equal("", Clipboard.GetText())
             End Sub)
    End Sub

    <Fact>
    Public Sub FiltrKategorieATlačítkaRychléhoVýběru()
        OnUi(Sub()
                 Dim home = OdemčenýHome(Heslo, Záznamy)
                 ' The category filter keeps only Osobní and its records.
                 home.cbKategorieFilter.SelectedItem = "Osobní"
                 Assert.Equal({"Osobní", " > Banka", " > Pošta"}, Seznam(home))
                 ' Quick-select button 1 reads its category from key "001" of the "Rychlý výběr"
                 ' section, so writing it here makes chbRV01 filter to Práce.
                 home.ini.Write("Rychlý výběr", "001", "Práce")
                 Invoke(home, "chbRV01_Click")
                 Assert.Equal({"Práce", " > Git"}, Seznam(home))
                 Assert.True(home.chbRV01.Checked)
                 ' chbRV06_Click brings back every category and leaves that button checked.
                 Invoke(home, "chbRV06_Click")
                 Assert.Equal({"Osobní", " > Banka", " > Pošta", "Práce", " > Git"}, Seznam(home))
                 Assert.True(home.chbRV06.Checked)
             End Sub)
    End Sub

    <Fact>
    Public Sub NabídkaOtevíráSekceAKontextováNabídkaJenSeZáznamy()
        OnUi(Sub()
                 Dim home = OdemčenýHome(Heslo, Záznamy)
                 ' The non-public myGoldMenuButton property is read through reflection and
                 ' unchecked, so the head-menu click opens the menu panel to height 203.
                 Dim tlačítko = CType(GetType(Home).GetProperty("myGoldMenuButton", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(home), ButtonSpecAny)
                 tlačítko.Checked = ButtonCheckState.Unchecked
                 Invoke(home, "myGoldHeadMenu_Click")
                 Assert.Equal(203, home.myGoldMenuPanel.Height)
                 Answer("×")
                 ' KryptonButton16_Click closes the menu panel and expands bgSlot1 on form2.
                 ' KryptonButton1_Click does the same on ProgramForm.
                 Invoke(home, "KryptonButton16_Click")
                 Assert.Equal(0, home.myGoldMenuPanel.Height)
                 Assert.Equal(Aplikace.Forms.form2.bgSlot1.MaximumSize, Aplikace.Forms.form2.bgSlot1.Size)
                 Answer("×")
                 Invoke(home, "KryptonButton1_Click")
                 Assert.Equal(Aplikace.Forms.ProgramForm.bgSlot1.MaximumSize, Aplikace.Forms.ProgramForm.bgSlot1.Size)

                 Invoke(home, "cmiZměnitHlHeslo_Click")
                 Assert.True(home.panZměnaHesla.Visible)
                 Answer("OK")
                 ' While the change-password panel is open, opening the context menu shows a
                 ' message and disables the menu.
                 Invoke(home, "myGoldKontextMenu_Opening", New CancelEventArgs)
                 Assert.Contains("nelze použít nabídku", Shown.Single())
                 Assert.False(home.myGoldKontextMenu.Enabled)
                 ' Cancelling the change lets the next opening enable the menu again.
                 Invoke(home, "HbtnZměnaHeslaZrušit_Click")
                 Invoke(home, "myGoldKontextMenu_Opening", New CancelEventArgs)
                 Assert.True(home.myGoldKontextMenu.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub ZavřeníSmažePassDllUložíOknoAZálohuje()
        OnUi(Sub()
                 Dim home = OdemčenýHome(Heslo, Záznamy)
                 ' While unlocked, pass.dll sits in apppath.
                 Assert.True(File.Exists(home.apppath & "pass.dll"))
                 home.Location = New Drawing.Point(50, 40)
                 home.Size = New Drawing.Size(500, 400)
                 ' Closing deletes pass.dll and writes the window position and size to General.
                 home.Close()
                 Assert.False(File.Exists(home.apppath & "pass.dll"))
                 Assert.Equal({50, 40, 500, 400}, {"LocX", "LocY", "SizX", "SizY"}.Select(Function(k) home.ini.ReadInteger("General", k, 0)).ToArray())
                 Dim zálohy = Directory.GetFiles(DatováSložka(home) & "\Backup")
                 ' Closing also backs up the encrypted file. Exactly one backup must exist, byte
                 ' for byte equal to the current file.
                 Assert.Equal(File.ReadAllBytes(home.CestaKHeslům), File.ReadAllBytes(zálohy.Single()))

                 ' The close that form2's data path move asks for with Application.Exit removes the records too.
                 home = OdemčenýHome(Heslo, Záznamy)
                 ' The close requested with InternCommand "Application.Exit" also deletes
                 ' pass.dll.
                 home.InternCommand = "Application.Exit"
                 home.Close()
                 Assert.False(File.Exists(home.apppath & "pass.dll"))
             End Sub)
    End Sub

    <Fact>
    Public Sub KontrolaAktualizaceUkážeNovouVerziNeboNelzeOvěřit()
        OnUi(Sub()
                 Dim home = NovýHome()
                 ' One completion event is reused for each simulated run of the update check, with
                 ' no error and not cancelled.
                 Dim hotovo As New RunWorkerCompletedEventArgs(Nothing, Nothing, False)
                 home.HbtnAktualizace.Visible = False
                 home.netverze = "2.5"
                 ' With netverze "2.5" the completion shows the update button and writes the
                 ' newest version to ProgramForm.
                 Invoke(home, "bgwAktualizaceAktivac_RunWorkerCompleted", hotovo)
                 Assert.True(home.HbtnAktualizace.Visible)
                 Assert.Equal("Nejnovější verze: 2.5", Aplikace.Forms.ProgramForm.lblNejnovějšíVerze.Text)
                 Answer("Ne")
                 Invoke(home, "HbtnAktualizace_Click")
                 Assert.Contains("Novější verze je k dispozici", Shown.Single())

                 ' A tiny version and an HTML error page both count as a failed check. Each shows
                 ' the cannot-check button and leaves netverze as "0.01".
                 For Each selhání In {"0.01", "<html><body>404</body></html>"}
                     home.HbtnAktualNelze.Visible = False
                     home.netverze = selhání
                     Invoke(home, "bgwAktualizaceAktivac_RunWorkerCompleted", hotovo)
                     Assert.True(home.HbtnAktualNelze.Visible)
                     Assert.Equal("0.01", home.netverze)
                 Next
                 Answer("Ne")
                 Invoke(home, "HbtnAktualNelze_Click")
                 Assert.Contains("Nepodařilo se zkontrolovat aktualizaci", Shown.Single())
             End Sub)
    End Sub

    <Fact>
    Public Sub NeaktivovanýStartOdpočítáváAMezitímNepustíZavřeníAniChráněnýRežim()
        OnUi(Sub()
                 ' doběhnout:=False starts Home with the not-activated countdown still running.
                 Dim home = NovýHome(doběhnout:=False)
                 Assert.False(home.aktivováno)
                 Assert.True(home.timNeaktivováno.Enabled)
                 ' The files leave the delay at 0, which ends the countdown on its first tick; a longer one is played here.
                 home.neaktivovanéZdržení = 3
                 ' With a delay of 3, a tick shows the not-activated button and panel.
                 Invoke(home, "timNeaktivováno_Tick")
                 Assert.True(home.HbtnNeaktivováno.Visible)
                 Assert.True(home.panNeaktivováno.Visible)

                 Answer("OK")
                 home.Close()
                 ' While the countdown runs, Close is refused with a message and the form is not
                 ' disposed.
                 Assert.False(home.IsDisposed)
                 Assert.Contains("Program je neaktivován", Shown.Single())
                 Answer("OK")
                 home.HbtnChráněnýRežim.Checked = ButtonCheckState.Checked
                 Invoke(home, "HbtnChráněnýRežim_Click")
                 Assert.Contains("Program je neaktivován", Shown.Single())
                 ' Protected mode is refused the same way and unchecked again.
                 Assert.Equal(ButtonCheckState.Unchecked, home.HbtnChráněnýRežim.Checked)

                 ' The loop ends once the countdown stops its timer. Afterwards the activation
                 ' button replaces the not-activated one.
                 While home.timNeaktivováno.Enabled
                     Invoke(home, "timNeaktivováno_Tick")
                 End While
                 Assert.False(home.HbtnNeaktivováno.Visible)
                 Assert.True(home.HbtnAktivace.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub VíceNež50ZálohZčervenáANabídneOdstranění()
        OnUi(Sub()
                 Dim home = NovýHome(Sub(h)
                                         SouborHesel(h, Heslo, Záznamy)
                                         ' 51 empty .gpc files put the backup count above 50.
                                         For i = 1 To 51
                                             File.WriteAllText(DatováSložka(h) & "\Backup\" & i & ".gpc", "")
                                         Next
                                     End Sub)
                 home.tbHesloProVstup.Text = Heslo
                 Invoke(home, "hbtnPassIncoming_Click")
                 Assert.Equal("51", home.lblPočetZáloh.Text)
                 ' After unlocking, a count of 51 turns the label red and shows the remove button.
                 ' That button only asks the user to remove backups.
                 Assert.Equal(Drawing.Color.Red, home.lblPočetZáloh.StateCommon.ShortText.Color1)
                 Assert.True(home.btnOdstraňteZálohy.Visible)
                 Answer("OK")
                 Invoke(home, "btnOdstraňteZálohy_Click")
                 Assert.Contains("Odstraňte prosím nepotřebné zálohy", Shown.Single())
             End Sub)
    End Sub

End Class
