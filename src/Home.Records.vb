Imports System.IO
Imports System.IO.Directory
Imports System.IO.File
Imports System.Security.AccessControl
Imports ComponentFactory.Krypton.Toolkit
Imports Gold__PassCage_2.workIni
Imports rtbPrint
Imports Ionic.Zip
Partial Public Class Home
    Inherits KryptonForm

    Private Sub hbtnPassIncoming_Click(sender As Object, e As EventArgs) Handles hbtnPassIncoming.Click
        Try
            ' The per-user folder is created next to the executable, and any failure here is
            ' ignored so that opening the archive still goes ahead.
            My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & "\" & My.User.Name)
        Catch ex As Exception

        End Try
        ' The archive at CestaKHeslům is opened with the entry password when one was typed, and
        ' otherwise with tbPassSave, which the save and delete paths fill before they call this
        ' handler again.
        Using zip1 As ZipFile = ZipFile.Read(CestaKHeslům)
            If tbHesloProVstup.Text <> "" Then
                zip1.Password = tbHesloProVstup.Text
            Else
                zip1.Password = tbPassSave.Text
            End If
            Dim entry As ZipEntry
            For Each entry In zip1
                Try
                    ' Each entry is extracted next to the executable, overwriting older copies,
                    ' and pass.dll is then read from there as an INI file, so the loaded records
                    ' always come from the freshest extraction.
                    entry.Extract(My.Application.Info.DirectoryPath, ExtractExistingFileAction.OverwriteSilently)
                    inipass = New IniReader(My.Application.Info.DirectoryPath & "\pass.dll")
                    ' tbPassSave now takes the entry password, and the later save and password
                    ' checks use it.
                    tbPassSave.Text = tbHesloProVstup.Text
                Catch ex As Exception
                    ' A wrong password is told apart from other errors only by the exception text
                    ' "bad password". Either way the handler returns before the lists are cleared,
                    ' so the previous view stays.
                    If ex.Message = "bad password" Then
                        KryptonMessageBox.Show("Chybné heslo", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    Else
                        KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End Try
            Next
        End Using
        lbTempZáznamy.Items.Clear()
        lbZáznamy.Items.Clear()
        Dim Tempsekce As String = ""
        Dim i As Integer
        Dim j As Integer
        ' Each INI section becomes "<Section value> > <section name>". A section without a Section
        ' key shows as "N/A > name".
        For i = 0 To inipass.GetSectionNames.Count - 1
            Tempsekce = inipass.GetSectionNames.Item(i)
            Tempsekce = inipass.ReadString(Tempsekce, "Section", "N/A") & " > " & Tempsekce
            ' The "_crt" section with Section "no7" is the placeholder written below, and it is
            ' never listed as a record.
            If Tempsekce <> "no7 > _crt" Then
                lbTempZáznamy.Items.Add(Tempsekce)
            End If
        Next
        Try
            ' A file whose only section has an empty name and no Section key gives the single item
            ' "N/A > ". That section is replaced by the placeholder and the list is emptied. With
            ' an empty list the index access throws and the empty Catch skips this step.
            If lbTempZáznamy.Items.Count = 1 And lbTempZáznamy.Items.Item(0) = "N/A > " Then
                inipass.DeleteSection("")
                inipass.Write("_crt", "Section", "no7")
                lbTempZáznamy.Items.Clear()
            End If
        Catch ex As Exception

        End Try
        ' lbZáznamy was cleared above, so this depends only on the INI holding exactly one
        ' section, for example just the placeholder.
        If inipass.GetSectionNames.Count = 1 And lbZáznamy.Items.Count = 0 Then
            InternCommand = "noItems"
            Call ZměnaZobrazení(True)
        End If
        cbKategorieFilter.Items.Clear()
        cbSection.Items.Clear()
        ' The filter always starts with "-bez filtru-", so real categories begin at index 1, while
        ' cbSection holds the categories alone.
        cbKategorieFilter.Items.Add("-bez filtru-")
        Dim tempNazev As String
        Dim oldNazev As String = ""
        Dim jtemp As Integer
        ' Items are split at their first " > ". A new category adds a header row plus the " >
        ' name" row, and the same category as the previous item adds only the row. Example: "Mail
        ' > A", "Mail > B", "Bank > C" give "Mail", " > A", " > B", "Bank", " > C". Equal
        ' categories that are not next to each other get a second header.
        For j = 0 To lbTempZáznamy.Items.Count - 1
            tempNazev = lbTempZáznamy.Items.Item(j)
            ' The loop stops at Length - 3 so that Substring(jtemp, 3) stays inside the string.
            For jtemp = 0 To lbTempZáznamy.Items.Item(j).ToString.Length - 3
                If tempNazev.Substring(jtemp, 3) = " > " Then
                    If oldNazev = tempNazev.Substring(0, jtemp) Then
                        lbZáznamy.Items.Add(tempNazev.Substring(jtemp, tempNazev.Length - jtemp))
                        Exit For
                    Else
                        lbZáznamy.Items.Add(tempNazev.Substring(0, jtemp))
                        lbZáznamy.Items.Add(tempNazev.Substring(jtemp, tempNazev.Length - jtemp))
                        cbSection.Items.Add(tempNazev.Substring(0, jtemp))
                        cbKategorieFilter.Items.Add(tempNazev.Substring(0, jtemp))
                        oldNazev = tempNazev.Substring(0, jtemp)
                        Exit For
                    End If
                End If
            Next
        Next
        ' After the lists are rebuilt, the editor fields are blanked so that no previously shown
        ' record stays visible.
        Call ZměnaZobrazení(True)
        HbtnUpravitVytvořit.Visible = True
        tbTitle.Text = ""
        tbUrl.Text = ""
        tbUsername.Text = ""
        tbPassword.Text = ""
        tbComment.Text = ""
        tbPassword2.Text = ""
        panUpozornění.Visible = False
    End Sub


    Private Sub lbZáznamy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbZáznamy.SelectedIndexChanged
        Try
            Dim item As String
            ' Header rows have no " > " prefix, while record rows start with it.
            item = lbZáznamy.Items.Item(lbZáznamy.SelectedIndex)

            If Not item.StartsWith(" > ") Then
                Try
                    ' Selecting a header moves the selection to the row below, which raises this
                    ' event again for that record. On the last row the index is out of range and
                    ' the exception is swallowed.
                    lbZáznamy.SelectedIndex = lbZáznamy.SelectedIndex + 1
                Catch ex As Exception

                End Try
            Else
                ' The record's title is the section name, so removing " > " gives the key used for
                ' INI writes and deletes.
                tbTitle.Text = item.Replace(" > ", "")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonSpecHeaderGroup8_Click(sender As Object, e As EventArgs) Handles ButtonSpecHeaderGroup8.Click

        Dim chláníHesla As Boolean
        chláníHesla = True
        ' The stored password is checked by test-extracting into a "test" folder that is deleted
        ' afterwards. The flag is cleared before Extract and set again only if Extract returns, so
        ' a throw leaves it False.
        Using zip1 As ZipFile = ZipFile.Read(CestaKHeslům)
            zip1.Password = tbPassSave.Text
            Dim entry As ZipEntry
            For Each entry In zip1
                Try
                    Try
                        chláníHesla = False
                        entry.Extract(My.Application.Info.DirectoryPath & "\test", ExtractExistingFileAction.OverwriteSilently)
                        chláníHesla = True
                        My.Computer.FileSystem.DeleteDirectory(My.Application.Info.DirectoryPath & "\test", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch ex As Exception
                        KryptonMessageBox.Show("Chybné hlavní heslo", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Catch ex As Exception

                End Try
            Next
        End Using
        ' The record is written or removed only after the password check passed.
        If chláníHesla = True Then
            Try
                ' HbtnSmazat sets "Smazat", so this click deletes the section named in tbTitle
                ' instead of writing it. The command is reset so that the next save writes again.
                If InternCommand = "Smazat" Then
                    inipass.DeleteSection(tbTitle.Text)
                    InternCommand = ""
                Else
                    ' All five keys go into the section named by the title, so saving under an
                    ' existing title overwrites that record.
                    inipass.Write(tbTitle.Text, "Url", tbUrl.Text)
                    inipass.Write(tbTitle.Text, "Username", tbUsername.Text)
                    inipass.Write(tbTitle.Text, "Password", tbPassword.Text)
                    inipass.Write(tbTitle.Text, "Comment", tbComment.Text)
                    inipass.Write(tbTitle.Text, "Section", cbSection.Text)
                End If
                ' A new archive replaces the old one at CestaKHeslům, holding only pass.dll at the
                ' root, encrypted with AES-128 and the password from tbPassSave.
                Using zip As New ZipFile
                    zip.CompressionLevel = Ionic.Zlib.CompressionLevel.BestSpeed
                    zip.Password = tbPassSave.Text
                    zip.Encryption = EncryptionAlgorithm.WinZipAes128
                    zip.AddFile(My.Application.Info.DirectoryPath & "\pass.dll", "")
                    zip.Save(CestaKHeslům)
                End Using
                tbComment.ReadOnly = True
                tbUrl.ReadOnly = True
                tbPassword.ReadOnly = True
                tbUsername.ReadOnly = True
                lblKategorie.Visible = False
                cbSection.Visible = False
                lblHesloZnovu.Visible = False
                tbPassword2.Visible = False
                lbZáznamy.Enabled = True
                Call ZměnaZobrazení(True)
                cbSection.Items.Clear()
                hbtnUložit.Visible = False
                HbtnZrušitUpravy.Visible = False
                ' Calling the entry handler re-extracts the archive just saved and rebuilds the
                ' lists from it.
                hbtnPassIncoming_Click(Nothing, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub hbtnUložit_Click(sender As Object, e As EventArgs) Handles hbtnUložit.Click
        ' The checks run in order and the first failure stops the save: title at least 4
        ' characters, username at least 4, both password fields equal, password not empty,
        ' category at least 3.
        If tbTitle.Text.Length < 4 Then
            KryptonMessageBox.Show("Název záznamu je příliš krátký (min. 4 znaky)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If tbUsername.Text.Length < 4 Then
            KryptonMessageBox.Show("Uživatelské jméno je příliš krátké", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If tbPassword.Text <> tbPassword2.Text Then
            KryptonMessageBox.Show("Heslo a kontrolní heslo se neshodují", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If tbPassword.Text = "" Then
            KryptonMessageBox.Show("Heslo nesmí být prázdné", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If cbSection.Text.Length < 3 Then
            KryptonMessageBox.Show("Název kategorie je příliš krátký (min. 3 znaky)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The category list splits items at their first " > ", so the separator is replaced. For
        ' example "Web > Mail" is stored as "Web - Mail".
        cbSection.Text = cbSection.Text.Replace(" > ", " - ")
        btnKopírovatGenerovat.Text = "Kopírovat"
        ' Without protected mode, the password is asked for on panHesloProUložení. With it, the
        ' password kept from unlocking or entry is reused and the save runs at once.
        If HbtnChráněnýRežim.Checked = ButtonCheckState.Unchecked Then
            Call ZměnaZobrazení(False)
            tbPassSave.Text = ""
            panHesloProUložení.Visible = True
        Else
            tbPassSave.Text = tbHesloProVstup.Text
            ButtonSpecHeaderGroup8_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub HbtnUpravitVytvořit_Click(sender As Object, e As EventArgs) Handles HbtnUpravitVytvořit.Click
        TaskUpravitVytvořit.ShowDialog()
        cbSection.Focus()
    End Sub

    Private Sub HbtnSmazat_Click(sender As Object, e As EventArgs) Handles HbtnSmazat.Click
        ' The delete itself uses tbTitle, and this only checks that some row is selected.
        If lbZáznamy.SelectedIndex = -1 Then
            KryptonMessageBox.Show("Nejprve vyberte záznam, který chcete smazat", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If KryptonMessageBox.Show("Opravdu chcete smazat otevřený záznam?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            InternCommand = "Smazat"
            If HbtnChráněnýRežim.Checked = ButtonCheckState.Unchecked Then
                Call ZměnaZobrazení(False)
                tbPassSave.Text = ""
                panHesloProUložení.Visible = True
            Else
                tbPassSave.Text = tbHesloProVstup.Text
                ButtonSpecHeaderGroup8_Click(Nothing, Nothing)
            End If
            HbtnUpravitVytvořit.Visible = True
        End If
    End Sub

    Private Sub ButtonSpecHeaderGroup6_Click(sender As Object, e As EventArgs) Handles ButtonSpecHeaderGroup6.Click
        Dim chláníHesla As Boolean
        chláníHesla = True

        ' Unlike the save path, a wrong old password leaves the handler at once, before the new
        ' password is checked.
        Using zip1 As ZipFile = ZipFile.Read(CestaKHeslům)
            zip1.Password = tbOldPass.Text
            Dim entry As ZipEntry
            For Each entry In zip1
                Try
                    Try
                        chláníHesla = False
                        entry.Extract(My.Application.Info.DirectoryPath & "\test", ExtractExistingFileAction.OverwriteSilently)
                        chláníHesla = True
                        My.Computer.FileSystem.DeleteDirectory(My.Application.Info.DirectoryPath & "\test", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch ex As Exception
                        KryptonMessageBox.Show("Chybné hlavní heslo", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                Catch ex As Exception

                End Try
            Next
        End Using
        ' The new password must match its repeat, differ from the old one and have at least 4
        ' characters.
        If tbNewPass.Text <> tbNewPass2.Text Then
            KryptonMessageBox.Show("Nová hesla se neshodují", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If tbNewPass.Text = tbOldPass.Text Then
            KryptonMessageBox.Show("Staré heslo se shoduje s novým. Zadejte prosím jiné", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If tbNewPass.Text.Length < 4 Then
            KryptonMessageBox.Show("Hlavní heslo je příliš krátké", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If chláníHesla = True Then
            Try
                ' The pass.dll already extracted next to the executable is re-encrypted under the
                ' new password. The records are not read from the archive again first.
                Using zip As New ZipFile
                    zip.CompressionLevel = Ionic.Zlib.CompressionLevel.BestSpeed
                    zip.Password = tbNewPass.Text
                    zip.Encryption = EncryptionAlgorithm.WinZipAes128
                    zip.AddFile(My.Application.Info.DirectoryPath & "\pass.dll", "")
                    zip.Save(CestaKHeslům)
                End Using
                KryptonMessageBox.Show("Hlavní heslo změněno", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The entry field takes the new password so that the reload below opens the
                ' archive just written.
                tbHesloProVstup.Text = tbNewPass.Text
                hbtnPassIncoming_Click(Nothing, Nothing)
                tbOldPass.Text = ""
                tbNewPass.Text = ""
                tbNewPass2.Text = ""
                Call ZměnaZobrazení(True)
            Catch ex As Exception
                KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub KryptonButton4_Click(sender As Object, e As EventArgs) Handles KryptonButton4.Click
        ' The menu handler collapses the panel when the button is Checked, so this closes the menu
        ' before the password-change panel is shown.
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)
        Call ZměnaZobrazení(False)
        panZměnaHesla.Visible = True
    End Sub

    Private Sub KryptonButton5_Click_1(sender As Object, e As EventArgs) Handles KryptonButton5.Click
        Try
            If tbUrl.Text = "" Then
                KryptonMessageBox.Show("Nejprve vyberte záznam", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                ' The URL text is passed to the shell, which opens it with the system's default
                ' handler.
                Process.Start(tbUrl.Text)
            End If
        Catch ex As Exception
            KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub KryptonButton6_Click(sender As Object, e As EventArgs) Handles KryptonButton6.Click
        Try
            If tbUsername.Text = "" Then
                KryptonMessageBox.Show("Nejprve vyberte záznam", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                My.Computer.Clipboard.SetText(tbUsername.Text)
            End If
        Catch ex As Exception
            KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnKopírovatGenerovat_Click(sender As Object, e As EventArgs) Handles btnKopírovatGenerovat.Click
        ' The button caption picks the mode. hbtnUložit resets it to "Kopírovat", and any other
        ' caption opens the generator with InternCommand "PassGen".
        If btnKopírovatGenerovat.Text = "Kopírovat" Then
            Try
                If tbPassword.Text = "" Then
                    KryptonMessageBox.Show("Nejprve vyberte záznam", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                Else
                    My.Computer.Clipboard.SetText(tbPassword.Text)
                End If
            Catch ex As Exception
                KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            InternCommand = "PassGen"
            form2.ShowDialog()
        End If
    End Sub

    Private Sub HbtnChráněnýRežim_Click(sender As Object, e As EventArgs) Handles HbtnChráněnýRežim.Click
        ' While the countdown button is visible, protected mode cannot be switched on and the
        ' button is forced back to Unchecked.
        If HbtnNeaktivováno.Visible = True Then
            KryptonMessageBox.Show("Program je neaktivován, počkejte prosím", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            HbtnChráněnýRežim.Checked = ButtonCheckState.Unchecked
            Exit Sub
        End If
        ' Protected mode can only be left while the record panel is visible.
        If PanZobrazeníZáznamu.Visible = False And HbtnChráněnýRežim.Checked = ButtonCheckState.Checked Then
            KryptonMessageBox.Show("V tuto chvíli nelze vypnout chráněný režim", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            HbtnChráněnýRežim.Checked = ButtonCheckState.Unchecked
            Exit Sub
        Else
            ' Leaving protected mode needs the master password. The unlock panel is shown, and the
            ' state is set back to Checked only by ButtonSpecHeaderGroup9 after a correct
            ' password.
            If HbtnChráněnýRežim.Checked <> ButtonCheckState.Unchecked Then
                Call ZměnaZobrazení(False)
                panPassOdemknutí.Visible = True
                tbPassOdemknutí.Text = ""
                HbtnChráněnýRežim.Checked = ButtonCheckState.Unchecked
            End If
        End If
    End Sub

    Private Sub ButtonSpecHeaderGroup9_Click(sender As Object, e As EventArgs) Handles ButtonSpecHeaderGroup9.Click

        Dim chláníHesla As Boolean
        chláníHesla = True
        ' The typed password is checked by the same test extraction into "test".
        Using zip1 As ZipFile = ZipFile.Read(CestaKHeslům)
            zip1.Password = tbPassOdemknutí.Text
            Dim entry As ZipEntry
            For Each entry In zip1
                Try
                    Try
                        chláníHesla = False
                        entry.Extract(My.Application.Info.DirectoryPath & "\test", ExtractExistingFileAction.OverwriteSilently)
                        chláníHesla = True
                        My.Computer.FileSystem.DeleteDirectory(My.Application.Info.DirectoryPath & "\test", FileIO.DeleteDirectoryOption.DeleteAllContents)
                        Call ZměnaZobrazení(True)
                        ' On success, protected mode is restored and tbHesloProVstup takes this
                        ' password, which hbtnUložit and HbtnSmazat copy into tbPassSave.
                        HbtnChráněnýRežim.Checked = ButtonCheckState.Checked
                        tbHesloProVstup.Text = tbPassOdemknutí.Text
                    Catch ex As Exception
                        ' On failure the unlock panel stays open and protected mode stays off.
                        KryptonMessageBox.Show("Chybné hlavní heslo", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        panPassOdemknutí.Visible = True
                        HbtnChráněnýRežim.Checked = ButtonCheckState.Unchecked
                    End Try
                Catch ex As Exception

                End Try
            Next
        End Using
        ' The typed password is cleared whether or not it was accepted.
        tbPassOdemknutí.Text = ""
    End Sub
End Class
