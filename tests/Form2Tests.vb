Imports System.IO
Imports Ionic.Zip
Imports Gold__PassCage_2
Imports Gold__PassCage_2.workIni
Imports Aplikace = Gold__PassCage_2.My.MyProject

''' <summary>Jobs 25 to 32: form2 opened as Home opens it, with InternCommand naming the section.</summary>
Public Class Form2Tests
    ' The program folder as the program's own code sees it (the runner may shadow-copy it apart).
    Private Shared ReadOnly složka As String = Path.GetDirectoryName(GetType(form2).Assembly.Location)
    ''' <summary>The data folder as the program's code sees it; read on the forms' thread.</summary>
    Private Shared Function Data() As String
        Return složka & "\" & Aplikace.User.Name
    End Function

    ''' <summary>
    ''' A password file with two records in the data folder, unlocked in Home as the master password
    ''' does it; the body gets form2 opened on the section; set.ini gets its old content back.
    ''' </summary>
    Private Shared Sub SeSekcí(sekce As String, body As Action(Of form2))
        ' set.ini is captured first, or Nothing when absent, so the outer Finally can put it back
        ' exactly, deleting it if the test created it. Tests such as the DataPath one write
        ' entries that must not reach the next test.
        Dim setIni = složka & "\set.ini"
        Dim dřív = If(File.Exists(setIni), File.ReadAllText(setIni), Nothing)
        Try
            ' All setup and form work runs inside the delegate given to OnUi. Data() is called
            ' only in there, because it needs the user that making Home sets.
            OnUi(Sub()
                     ' Home first: making it starts My.Application, which sets the user that My.User.Name reads.
                     Dim home = Aplikace.Forms.Home
                     ' CreateDirectory leaves existing folders alone, so repeating it for every
                     ' test is harmless. The Ikony and BackUp tests rely on these two folders.
                     Directory.CreateDirectory(složka & "\icons")
                     Directory.CreateDirectory(Data() & "\Backup")
                     ' pass.dll is INI text with a [_crt] section and three record sections: Pošta
                     ' and Banka under Osobní, and Wifi under IT. The Výpis test looks for all
                     ' three records and the Ikony test filters on Osobní. The file is rewritten
                     ' for every test, so a test that moves the password file leaves the next one
                     ' unaffected.
                     File.WriteAllText(složka & "\pass.dll", "[_crt]" & vbCrLf & "Section=no7" & vbCrLf &
                         "[Pošta]" & vbCrLf & "Section=Osobní" & vbCrLf & "Username=jan.novak" & vbCrLf & "Password=Tajne123" & vbCrLf &
                         "[Banka]" & vbCrLf & "Section=Osobní" & vbCrLf & "Username=petr99" & vbCrLf & "Password=Heslo456" & vbCrLf &
                         "[Wifi]" & vbCrLf & "Section=IT" & vbCrLf & "Username=host1" & vbCrLf & "Password=Wifi2024" & vbCrLf)
                     ' The INI text goes to the archive root (empty folder name) in a WinZip
                     ' AES-128 archive protected by heslo123. It is saved as Data()\passfile.gpc,
                     ' the file the backup and export tests compare against.
                     Using zip As New ZipFile
                         zip.Password = "heslo123"
                         zip.Encryption = EncryptionAlgorithm.WinZipAes128
                         zip.AddFile(složka & "\pass.dll", "")
                         zip.Save(Data() & "\passfile.gpc")
                     End Using
                     ' Typing the archive's password and invoking the unlock handler by name
                     ' stands in for the user entering the master password in Home.
                     home.tbHesloProVstup.Text = "heslo123"
                     Invoke(home, "hbtnPassIncoming_Click")

                     ' InternCommand must be set before Aplikace.Forms.form2 is first read, since
                     ' that read creates the form that opens on the named section.
                     home.InternCommand = sekce
                     Dim okno = Aplikace.Forms.form2
                     okno.Show()
                     Try
                         body(okno)
                     Finally
                         ' ToList takes a copy because closing a form removes it from
                         ' Application.OpenForms during the loop. Closing every form2, including
                         ' one a body reopened, lets the next test get a freshly built default
                         ' instance.
                         For Each otevřené In Application.OpenForms.OfType(Of form2)().ToList()
                             otevřené.Close()
                         Next
                     End Try
                 End Sub)
        Finally
            If dřív Is Nothing Then File.Delete(setIni) Else File.WriteAllText(setIni, dřív)
        End Try
    End Sub

    ''' <summary>
    ''' A new reader is made per call, so each assertion sees set.ini as the handler just left it.
    ''' </summary>
    Private Shared Function Ini() As IniReader
        Return New IniReader(složka & "\set.ini")
    End Function

    <Fact>
    Public Sub ČasyNašeptáváníSeUložíVPořadíAPřečtouZpět()
        SeSekcí("Našeptávání", Sub(okno)
                                   ' bgSlot1 at its MaximumSize shows that the Našeptávání section
                                   ' opened expanded.
                                   Assert.Equal(okno.bgSlot1.MaximumSize, okno.bgSlot1.Size)
                                   okno.pbJméno.Value = 4
                                   okno.pbHeslo.Value = 8
                                   okno.pbExit.Value = 12
                                   okno.chbMaskovatNašeptávání.Checked = True
                                   Invoke(okno, "hbtnUložitNašept_Click")

                                   ' Saving reports the three times on Home, joined with "; " in
                                   ' the order name, password, exit.
                                   Assert.Equal("Časy pro našeptávání: 4; 8; 12", Aplikace.Forms.Home.lblNašeptČasy.Text)
                                   Assert.Equal("Maskování přihlašovacích údajů zapnuto", Aplikace.Forms.Home.lblNašepMasko.Text)
                                   ' Closing disposes the default instance, so the next
                                   ' Aplikace.Forms.form2 is a new form that has to load the saved
                                   ' values back. InternCommand still names Našeptávání.
                                   okno.Close()
                                   okno = Aplikace.Forms.form2
                                   okno.Show()
                                   Assert.Equal({4, 8, 12}, {okno.pbJméno.Value, okno.pbHeslo.Value, okno.pbExit.Value})
                                   ' Each later time's minimum is the earlier time plus one:
                                   ' pbJméno at 4 gives pbHeslo a minimum of 5, and pbHeslo at 8
                                   ' gives pbExit 9.
                                   Assert.Equal({5, 9}, {okno.pbHeslo.Minimum, okno.pbExit.Minimum})
                                   Assert.True(okno.chbMaskovatNašeptávání.Checked)
                               End Sub)
    End Sub

    <Fact>
    Public Sub ZálohaNyníPřidáSouborASmazáníHoOdebere()
        SeSekcí("BackUp", Sub(okno)
                              ' The list is copied first so Except can isolate the new entry.
                              ' Single fails if no entry or more than one appeared.
                              Dim před = okno.lbListZáloh.Items.Cast(Of String).ToList()
                              Answer("OK")
                              Invoke(okno, "KryptonButton11_Click")
                              Dim nová = okno.lbListZáloh.Items.Cast(Of String).Except(před).Single()
                              ' The backup must be a byte-for-byte copy of the current password
                              ' file.
                              Assert.Equal(File.ReadAllBytes(Data() & "\passfile.gpc"), File.ReadAllBytes(Data() & "\Backup\" & nová))

                              okno.lbListZáloh.SelectedItem = nová
                              ' Ano answers the delete confirmation. Afterwards both the file and
                              ' its list entry are gone, leaving the list as it was.
                              Answer("Ano")
                              Invoke(okno, "KryptonButton2_Click")
                              Assert.False(File.Exists(Data() & "\Backup\" & nová))
                              Assert.Equal(před, okno.lbListZáloh.Items.Cast(Of String).ToList())
                          End Sub)
    End Sub

    <Fact>
    Public Sub TicháZálohaProběhneBezZprávyAOknoSeZavře()
        SeSekcí("BackUpNowSilent", Sub(okno)
                                       ' By the time the body runs, showing form2 with
                                       ' BackUpNowSilent has already made the backup and disposed
                                       ' the form, with no answer prepared. Contains is used
                                       ' instead of Single because earlier tests may have left
                                       ' backups in the same folder.
                                       Dim soubor = File.ReadAllBytes(Data() & "\passfile.gpc")
                                       Assert.True(okno.IsDisposed)
                                       Assert.Contains(Directory.GetFiles(Data() & "\Backup"), Function(z) File.ReadAllBytes(z).SequenceEqual(soubor))
                                   End Sub)
    End Sub

    <Fact>
    Public Sub ExportZkopírujeSouborHesel()
        ' A GUID name in the temp folder keeps the target unique. It is deleted after SeSekcí
        ' returns.
        Dim cíl = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".gpc")
        SeSekcí("Ex\Im-port", Sub(okno)
                                  okno.SaveFileDialog1.FileName = cíl
                                  ' The dialog's FileName is preset to the target, and two answers
                                  ' are given in order, Save and then OK, for the prompts the
                                  ' export raises.
                                  Answer("Save", "OK")
                                  Invoke(okno, "KryptonButton3_Click")
                                  Assert.Equal(File.ReadAllBytes(Data() & "\passfile.gpc"), File.ReadAllBytes(cíl))
                              End Sub)
        File.Delete(cíl)
    End Sub

    <Fact>
    Public Sub GenerátorDáDélkuZeZvolenýchSkupinABezSkupinyOdmítne()
        SeSekcí("PassGen", Sub(okno)
                               ' All eight groups are cleared first so that only the two chosen
                               ' ones feed the generator. The pattern then allows exactly 20
                               ' characters from A-Z and _*-+?:!,@=.
                               For Each skupina In {okno.chbMalaPismena, okno.chbVelkaPismena, okno.chbCisla, okno.chbBinarky, okno.chbSpecMalPis, okno.chbSpecVelPis, okno.chbZaklZnaky, okno.chbSpecZnaky}
                                   skupina.Checked = False
                               Next
                               okno.chbVelkaPismena.Checked = True
                               okno.chbZaklZnaky.Checked = True
                               okno.tbDélkaHesla.Value = 20
                               Invoke(okno, "KryptonButton5_Click")
                               Assert.Matches("^[A-Z_*\-+?:!,@=.]{20}$", okno.lblGenerovanéHeslo.Text)

                               ' With every group off the generator refuses. Shown.Single requires
                               ' exactly one message, carrying the warning text as the form spells
                               ' it.
                               okno.chbVelkaPismena.Checked = False
                               okno.chbZaklZnaky.Checked = False
                               Answer("OK")
                               Invoke(okno, "KryptonButton5_Click")
                               Assert.Contains("Vyberte alesoň jednu skupinu znaků", Shown.Single())
                           End Sub)
    End Sub

    <Fact>
    Public Sub PrůvodceSilouPopíšeÚroveň()
        SeSekcí("PassGen", Sub(okno)
                               Invoke(okno, "hbtnSlot5_Click")
                               ' bgSlot5 is not reachable the way bgSlot1 is, so it is read
                               ' through a non-public instance property by reflection.
                               Dim slot5 = CType(okno.GetType().GetProperty("bgSlot5", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(okno), Control)
                               Assert.Equal(slot5.MaximumSize, slot5.Size)
                               ' Setting the track bar to 9 must update the description by itself,
                               ' without any click.
                               okno.KryptonTrackBar1.Value = 9
                               Assert.StartsWith("Náhodně generované znaky", okno.lblSilaPopisek.Text)
                           End Sub)
    End Sub

    <Fact>
    Public Sub VýpisObsahujeJménoAHesloKaždéhoZáznamu()
        SeSekcí("Výpis", Sub(okno)
                             ' An OK answer is prepared, yet Assert.Empty(Shown) requires that the
                             ' listing shows no message at all.
                             Answer("OK")
                             Invoke(okno, "KryptonButton8_Click")
                             Assert.Empty(Shown)
                             Dim řádky = okno.rtbBox.Lines
                             ' Each record must sit on one line that holds " > " with its section
                             ' name and its user name, and that ends with its password.
                             Assert.Contains(řádky, Function(r) r.Contains(" > Pošta") AndAlso r.Contains("jan.novak") AndAlso r.EndsWith("Tajne123"))
                             Assert.Contains(řádky, Function(r) r.Contains(" > Banka") AndAlso r.Contains("petr99") AndAlso r.EndsWith("Heslo456"))
                             Assert.Contains(řádky, Function(r) r.Contains(" > Wifi") AndAlso r.Contains("host1") AndAlso r.EndsWith("Wifi2024"))
                         End Sub)
    End Sub

    <Fact>
    Public Sub RychlýVýběrSeUložíDoSetIni()
        ' A blank 16×16 PNG is put in icons before form2 opens, so banka.png can be chosen in
        ' cdomObrázky. It is removed after SeSekcí returns.
        Dim bmp As New Drawing.Bitmap(16, 16)
        Directory.CreateDirectory(Path.Combine(složka, "icons"))
        bmp.Save(Path.Combine(složka, "icons", "banka.png"), Drawing.Imaging.ImageFormat.Png)
        SeSekcí("Ikony", Sub(okno)
                             ' Clicking chbRV02 picks slot 002, which sets the keys written under
                             ' Rychlý výběr: 002 for the category and 002i for the image.
                             Invoke(okno, "chbRV02_Click")
                             okno.cbKategorieFilter.SelectedItem = "Osobní"
                             okno.cdomObrázky.SelectedItem = "banka.png"
                             Answer("OK")
                             Invoke(okno, "KryptonButton9_Click")
                             Assert.Equal("Osobní", Ini.ReadString("Rychlý výběr", "002", ""))
                             Assert.Equal("banka.png", Ini.ReadString("Rychlý výběr", "002i", ""))
                         End Sub)
        File.Delete(Path.Combine(složka, "icons", "banka.png"))
    End Sub

    <Fact>
    Public Sub DataPathPřesuneSouborHeselDoNovéSložky()
        ' The target folder has to exist before the move. It is deleted with its contents
        ' afterwards.
        Dim nová = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(nová)
        SeSekcí("DataPath", Sub(okno)
                                ' Before the change, the form shows Data() as the current path.
                                Assert.Equal(Data(), okno.lblAktualPath.Text)
                                okno.KryptonRadioButton2.Checked = True
                                okno.tbNewPath.Text = nová
                                Answer("OK")
                                Invoke(okno, "hBtnUmístěníUložit_Click")
                                ' The file is moved, not copied: it is present in the new folder
                                ' and gone from the old one.
                                Assert.True(File.Exists(nová & "\passfile.gpc"))
                                Assert.False(File.Exists(Data() & "\passfile.gpc"))
                                ' The new path is stored in set.ini under DataPath, keyed by the
                                ' user name, and Home is told to exit. SeSekcí's Finally restores
                                ' set.ini and the next test rewrites passfile.gpc, so neither
                                ' change outlasts this test.
                                Assert.Equal(nová, Ini.ReadString("DataPath", Aplikace.User.Name, ""))
                                Assert.Equal("Application.Exit", Aplikace.Forms.Home.InternCommand)
                            End Sub)
        Directory.Delete(nová, True)
    End Sub

End Class
