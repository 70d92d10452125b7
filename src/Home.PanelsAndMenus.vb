' Switches the main form between overlay panels and the record list and detail panels, edits
' records, and handles menu actions. ZměnaZobrazení hides every overlay panel, then either hides
' the list and detail panels or shows them, falling back to the password-entry panel when the list
' is empty. Each overlay panel repositions itself and resets or focuses its fields in its
' VisibleChanged handler. Creating or editing a record makes the detail boxes writable, and
' switching tbUrl back to read-only empties them. A timer sequence started by KryptonButton8 opens
' the record's address, then puts the username, the password and finally an empty clipboard in
' place, while menu items set InternCommand before opening Form2 or ProgramForm as modal dialogs.
Imports Ionic.Zip
Imports ComponentFactory.Krypton.Toolkit
Partial Public Class Home
    Inherits KryptonForm


    ''' <summary>
    ''' False gives the overlay state and True gives the standard list-and-detail state. Every
    ''' overlay panel is hidden first, so a caller such as cmiZměnitHlHeslo_Click can call this with
    ''' False and then show exactly one panel.
    ''' </summary>
    Sub ZměnaZobrazení(ByVal zobrazitStandard As Boolean)

        panHesloVstup.Visible = False
        panHesloProUložení.Visible = False
        panZměnaHesla.Visible = False
        panPassOdemknutí.Visible = False
        panVytvořeníHesla.Visible = False
        panDalšíFunkce.Visible = False


        If zobrazitStandard = False Then
            panSeznamZáznamů.Visible = False
            PanZobrazeníZáznamu.Visible = False
            panHesloVstup.Visible = False
        Else
            panSeznamZáznamů.Visible = True
            PanZobrazeníZáznamu.Visible = True
            panDalšíFunkce.Visible = True
            If lbZáznamy.Items.Count = 0 Then

                ' When tbNewPassFile still holds text and InternCommand is "noItems", the new
                ' password is copied into tbHesloProVstup and hbtnPassIncoming_Click is called
                ' directly, as if its button had been pressed. InternCommand is reset in either
                ' case, so the command acts only once.
                If Not tbNewPassFile.Text = "" Then
                    If InternCommand = "noItems" Then
                        tbHesloProVstup.Text = tbNewPassFile.Text
                        hbtnPassIncoming_Click(Nothing, Nothing)
                    End If

                    InternCommand = ""
                Else
                    ' With exactly one inipass section the standard view stays as shown. Any other
                    ' count hides everything through the False branch and shows the password-entry
                    ' panel. The recursive call cannot loop, because the False branch never calls
                    ' back.
                    If inipass.GetSectionNames.Count = 1 Then
                        Exit Sub
                    End If

                    ZměnaZobrazení(False)
                    panHesloVstup.Visible = True
                End If
            End If

        End If
    End Sub

    Private Sub panHesloVstup_VisibleChanged(sender As Object, e As System.EventArgs) Handles panHesloVstup.VisibleChanged
        ' Centers the panel horizontally and places it above the vertical center by dividing the
        ' free height by 2.5 instead of 2. For a 600-pixel form and a 200-pixel panel, Y is 400 /
        ' 2.5 = 160 rather than 200. This handler runs when the panel is hidden as well as when it
        ' is shown.
        panHesloVstup.Location = New Point((Me.Width - panHesloVstup.Width) / 2, (Me.Height - panHesloVstup.Height) / 2.5)
        ' When HbtnChráněnýRežim is checked, previously typed text is kept; otherwise the box
        ' starts empty.
        If HbtnChráněnýRežim.Checked = ButtonCheckState.Unchecked Then tbHesloProVstup.Text = ""
        tbHesloProVstup.Focus()

    End Sub

    Private Sub panHesloProUložení_VisibleChanged(sender As Object, e As System.EventArgs) Handles panHesloProUložení.VisibleChanged
        panHesloProUložení.Location = New Point((Me.Width - panHesloProUložení.Width) / 2, (Me.Height - panHesloProUložení.Height) / 2.5)
        tbPassSave.Focus()
    End Sub

    Private Sub panZměnaHesla_VisibleChanged(sender As Object, e As System.EventArgs) Handles panZměnaHesla.VisibleChanged
        panZměnaHesla.Location = New Point((Me.Width - panZměnaHesla.Width) / 2, (Me.Height - panZměnaHesla.Height) / 2.5)
        ' All three boxes are cleared on every visibility change, so a reopened panel never shows
        ' the last attempt.
        tbOldPass.Text = ""
        tbNewPass.Text = ""
        tbNewPass2.Text = ""
        tbOldPass.Focus()
    End Sub

    Private Sub panPassOdemknutí_VisibleChanged(sender As Object, e As System.EventArgs) Handles panPassOdemknutí.VisibleChanged
        panPassOdemknutí.Location = New Point((Me.Width - panPassOdemknutí.Width) / 2, (Me.Height - panPassOdemknutí.Height) / 2.5)
        tbPassOdemknutí.Focus()
    End Sub

    Private Sub HbtnZrušitUpravy_Click(sender As Object, e As System.EventArgs) Handles HbtnZrušitUpravy.Click
        Dim ButtonOdpoved As DialogResult
        ButtonOdpoved = KryptonMessageBox.Show("Opravdu zrušit úpravy?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If ButtonOdpoved = Windows.Forms.DialogResult.Yes Then
            ' Setting tbUrl.ReadOnly to True fires tbUrl_ReadOnlyChanged, which empties every
            ' detail field, so cancelled edits are discarded rather than left on screen. The list
            ' is re-enabled and the buttons return to their view-mode layout. Answering No changes
            ' nothing.
            tbComment.ReadOnly = True
            tbUrl.ReadOnly = True
            tbPassword.ReadOnly = True
            tbUsername.ReadOnly = True
            lblKategorie.Visible = False
            cbSection.Visible = False
            lblHesloZnovu.Visible = False
            tbPassword2.Visible = False
            lbZáznamy.Enabled = True

            hbtnUložit.Visible = False
            HbtnZrušitUpravy.Visible = False
            HbtnUpravitVytvořit.Visible = True

            btnKopírovatGenerovat.Text = "Kopírovat"
        End If


    End Sub

    Private Sub HbtnZměnaHeslaZrušit_Click(sender As Object, e As System.EventArgs) Handles HbtnZměnaHeslaZrušit.Click
        ZměnaZobrazení(True)
    End Sub

    Private Sub HbtnMaskovat_Click(sender As Object, e As System.EventArgs) Handles HbtnMaskovat.Click
        ' The checked state means plain text. Unchecked puts the bullet on every password box, and
        ' Checked removes it. tbTitle_TextChanged applies the same rule to tbPassword whenever a
        ' record loads.
        If HbtnMaskovat.Checked = ButtonCheckState.Unchecked Then
            tbPassword.PasswordChar = "•"
            tbPassword2.PasswordChar = "•"
            tbHesloProVstup.PasswordChar = "•"
            tbPassSave.PasswordChar = "•"
            tbOldPass.PasswordChar = "•"
            tbNewPass.PasswordChar = "•"
            tbNewPass2.PasswordChar = "•"
            tbPassOdemknutí.PasswordChar = "•"
            tbNewPassFile.PasswordChar = "•"
            tbNewPass2File.PasswordChar = "•"
            tbOldPass.PasswordChar = "•"
            tbNewPass.PasswordChar = "•"
            tbNewPass2.PasswordChar = "•"
        Else
            tbPassword.PasswordChar = ""
            tbPassword2.PasswordChar = ""
            tbHesloProVstup.PasswordChar = ""
            tbPassSave.PasswordChar = ""
            tbOldPass.PasswordChar = ""
            tbNewPass.PasswordChar = ""
            tbNewPass2.PasswordChar = ""
            tbPassOdemknutí.PasswordChar = ""
            tbNewPassFile.PasswordChar = ""
            tbNewPass2File.PasswordChar = ""
            tbOldPass.PasswordChar = ""
            tbNewPass.PasswordChar = ""
            tbNewPass2.PasswordChar = ""

        End If
    End Sub

    Private Sub tbOldPass_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbOldPass.KeyDown
        ' Enter moves from the old password to the new one, then to the confirmation, and then
        ' submits.
        If e.KeyCode = Keys.Enter Then
            tbNewPass.Focus()
        End If
    End Sub

    Private Sub tbNewPass_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbNewPass.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbNewPass2.Focus()
        End If
    End Sub

    Private Sub tbNewPass2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbNewPass2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the confirmation box runs ButtonSpecHeaderGroup6_Click directly, with
            ' Nothing for both sender and arguments.
            ButtonSpecHeaderGroup6_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub tbHesloProVstup_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbHesloProVstup.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter submits the entered password through the same handler as the panel's button.
            hbtnPassIncoming_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub tbPassSave_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbPassSave.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter calls ButtonSpecHeaderGroup8_Click directly, with no sender or arguments.
            ButtonSpecHeaderGroup8_Click(Nothing, Nothing)

        End If
    End Sub

    Private Sub tbPassOdemknutí_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbPassOdemknutí.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter calls ButtonSpecHeaderGroup9_Click directly, with no sender or arguments.
            ButtonSpecHeaderGroup9_Click(Nothing, Nothing)
        End If
    End Sub


    Private Sub hbtnNovéHeslo_Click(sender As Object, e As System.EventArgs) Handles hbtnNovéHeslo.Click
        Dim cestaMOK As Boolean = True


        ' A password shorter than four characters is refused; "abcd" passes. The two entries must
        ' then match exactly before anything is written.
        If tbNewPassFile.Text.Length < 4 Then
            KryptonMessageBox.Show("Heslo je příloš krátké", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        ElseIf tbNewPassFile.Text = tbNewPass2File.Text Then

            Try
                ' The _crt entry is written before the archive is built. A failure here is
                ' swallowed, and the archive is still created.
                inipass.Write("_crt", "Section", "no7")
            Catch ex As Exception
            End Try


            If cestaMOK = True Then
                Try

                    ' Builds a new archive that holds pass.dll from the application folder at the
                    ' archive root (empty folder name). It is encrypted with WinZip AES-128 under
                    ' the new password, compressed for speed, and saved to CestaKHeslům. The Using
                    ' block disposes the archive even when Save throws.
                    Using zipFile As ZipFile = New ZipFile

                        zipFile.CompressionLevel = Ionic.Zlib.CompressionLevel.BestSpeed
                        zipFile.Password = tbNewPassFile.Text
                        zipFile.Encryption = EncryptionAlgorithm.WinZipAes128
                        zipFile.AddFile(My.Application.Info.DirectoryPath & "\pass.dll", "")
                        zipFile.Save(CestaKHeslům)
                    End Using

                    ' These lines run only after a successful save. The new password goes into
                    ' both the entry box and the save box, and the standard view is restored. Any
                    ' failure while building or saving goes to the Catch, which reports the
                    ' exception message and leaves the panel open.
                    tbHesloProVstup.Text = tbNewPassFile.Text
                    tbPassSave.Text = tbNewPassFile.Text
                    ZměnaZobrazení(True)

                Catch ex As Exception
                    KryptonMessageBox.Show("Problém při vytváření zaheslovaného souboru: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            End If


        Else
            KryptonMessageBox.Show("Nová hesla se neshodují", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If
    End Sub

    Private Sub panVytvořeníHesla_VisibleChanged(sender As Object, e As System.EventArgs) Handles panVytvořeníHesla.VisibleChanged
        ' Uses the same placement rule as the other overlay panels; focus goes to the first
        ' new-password box.
        panVytvořeníHesla.Location = New Point((Me.Width - panVytvořeníHesla.Width) / 2, (Me.Height - panVytvořeníHesla.Height) / 2.5)
        tbNewPassFile.Focus()
    End Sub

    Private Sub tbNewPassFile_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbNewPassFile.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbNewPass2File.Focus()
        End If
    End Sub

    Private Sub tbNewPass2File_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbNewPass2File.KeyDown
        If e.KeyCode = Keys.Enter Then
            hbtnNovéHeslo_Click(Nothing, Nothing)
        End If
    End Sub


    Private Sub timNašeptávání_Tick(sender As Object, e As System.EventArgs) Handles timNašeptávání.Tick

        ' This check reads the live text boxes, while the clipboard steps use the copies stored in
        ' NotifyJmenoAHeslo when the sequence started. The clear step runs even when the boxes are
        ' empty, so the sequence always ends.
        If našeptávacíHodnota = ini.ReadInteger("General", "SecClear", 9) Or Not tbUsername.Text = "" And Not tbPassword.Text = "" Then
            ' The tray icon appears on every qualifying tick and is hidden only by the clear step.
            niNotify.Visible = True

            ' Each step is matched by an exact counter value read from settings on every tick.
            ' With the defaults 3, 6 and 9 and the counter starting at 0, the username is copied
            ' on the fourth tick (value 3), the password on the seventh (6), and the clipboard is
            ' cleared on the tenth (9).
            If našeptávacíHodnota = ini.ReadInteger("General", "SecUsername", 3) Then

                Try
                    ' A clipboard failure is ignored, and the balloon is still shown.
                    My.Computer.Clipboard.SetText(NotifyJmenoAHeslo(0))
                Catch ex As Exception

                End Try

                If ini.ReadBoolean("General", "ShowInWhisper", False) = True Then

                    ' When ShowInWhisper is True, the stored copy is replaced with one asterisk
                    ' per character after it has already gone to the clipboard. A five-character
                    ' name therefore shows as "*****" in the balloon, while the clipboard keeps
                    ' the real text. An empty value skips the loop.
                    For o = 1 To NotifyJmenoAHeslo(0).Length
                        If o = 1 Then
                            NotifyJmenoAHeslo(0) = ""
                        End If
                        NotifyJmenoAHeslo(0) &= "*"
                    Next
                End If

                niNotify.ShowBalloonTip(5, "Uživatelské jméno připraveno ve schránce", NotifyJmenoAHeslo(0), ToolTipIcon.Info)

            ElseIf našeptávacíHodnota = ini.ReadInteger("General", "SecPassword", 6) Then
                Try
                    ' Element 1 holds the password snapshot; it is masked the same way as the
                    ' username below.
                    My.Computer.Clipboard.SetText(NotifyJmenoAHeslo(1))
                Catch ex As Exception

                End Try

                If ini.ReadBoolean("General", "ShowInWhisper", False) = True Then
                    For o = 1 To NotifyJmenoAHeslo(1).Length
                        If o = 1 Then
                            NotifyJmenoAHeslo(1) = ""
                        End If
                        NotifyJmenoAHeslo(1) &= "*"
                    Next
                End If
                niNotify.ShowBalloonTip(5, "Heslo připraveno ve schránce", NotifyJmenoAHeslo(1), ToolTipIcon.Info)
            ElseIf našeptávacíHodnota = ini.ReadInteger("General", "SecClear", 9) Then
                Try
                    My.Computer.Clipboard.Clear()
                Catch ex As Exception

                End Try
                ' Disabling the timer ends the sequence, which lets KryptonButton8_Click start a
                ' new one.
                timNašeptávání.Enabled = False
                niNotify.Visible = False
            End If


        End If



        ' The counter advances on every tick, including ticks skipped because the boxes were
        ' empty, so a missed step is never retried.
        našeptávacíHodnota = našeptávacíHodnota + 1
    End Sub

    Private Sub KryptonButton8_Click(sender As Object, e As System.EventArgs) Handles KryptonButton8.Click
        ' tbTitle holds the loaded record's name, so an empty title means nothing is loaded.
        If tbTitle.Text = "" Then
            KryptonMessageBox.Show("Nejprve vyberte záznam", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' An enabled timer means a sequence is in progress. Starting another would reset the
        ' shared counter and overwrite the stored values partway through.
        If timNašeptávání.Enabled = True Then
            KryptonMessageBox.Show("Je již spuštěno jiné našeptávání. Počkejte, než bude dokončeno.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Element 0 is the username and element 1 is the password, the indices the timer steps
        ' read.
        NotifyJmenoAHeslo(0) = tbUsername.Text
        NotifyJmenoAHeslo(1) = tbPassword.Text

        Try
            ' The address text is handed to the shell as it is. If it cannot be started, a tray
            ' balloon reports this and the clipboard sequence still starts.
            System.Diagnostics.Process.Start(tbUrl.Text)
        Catch ex As Exception
            niNotify.ShowBalloonTip(5, "Chyba adresy", "Adresu nebylo možné spustit", ToolTipIcon.Error)
        End Try



        ' The counter is reset to 0 before the timer is enabled, so the step values count from
        ' this start.
        našeptávacíHodnota = 0
        timNašeptávání.Enabled = True
    End Sub

    Private Sub KryptonButton9_Click(sender As Object, e As System.EventArgs) Handles KryptonButton9.Click
        InternCommand = "Našeptávání"
        Form2.ShowDialog()
    End Sub

    Private Sub KryptonButton10_Click(sender As Object, e As System.EventArgs) Handles KryptonButton10.Click
        InternCommand = "BackUp"
        Form2.ShowDialog()
    End Sub


    Private Sub KryptonButton11_Click(sender As Object, e As System.EventArgs) Handles KryptonButton11.Click
        InternCommand = "BackUpNow"
        Form2.ShowDialog()
    End Sub

    Private Sub KryptonButton12_Click(sender As Object, e As System.EventArgs) Handles KryptonButton12.Click
        ' Sends keystrokes to the window that Alt+Tab brings forward: text, Tab, more text, Tab,
        ' two Down arrows, Tab and Enter. The True argument makes each call wait until its keys
        ' are processed before the next one is sent.
        My.Computer.Keyboard.SendKeys("%{TAB}", True)
        My.Computer.Keyboard.SendKeys("aaa", True)
        My.Computer.Keyboard.SendKeys("{TAB}", True)
        My.Computer.Keyboard.SendKeys("bbb", True)
        My.Computer.Keyboard.SendKeys("{TAB}", True)
        My.Computer.Keyboard.SendKeys("{DOWN}", True)
        My.Computer.Keyboard.SendKeys("{DOWN}", True)
        My.Computer.Keyboard.SendKeys("{TAB}", True)
        My.Computer.Keyboard.SendKeys("{ENTER}", True)

    End Sub

    Private Sub KryptonButton13_Click(sender As Object, e As System.EventArgs) Handles KryptonButton13.Click
        ' InternCommand is set before ShowDialog, so it is already in place when the dialog opens.
        ' The menu button is checked and myGoldHeadMenu_Click is called first, in the same order
        ' as the context-menu items below.
        InternCommand = "Ex\Im-port"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)
        Form2.ShowDialog()
    End Sub

    Private Sub lbZáznamy_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles lbZáznamy.SelectedValueChanged
        ' Forwards to the SelectedIndexChanged handler, so the same loading code runs for either
        ' event.
        lbZáznamy_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub KryptonButton14_Click(sender As Object, e As System.EventArgs) Handles KryptonButton14.Click
        InternCommand = "PassGen"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)
        Form2.ShowDialog()
    End Sub

    Private Sub TaskButtonVytvořit_Execute(sender As Object, e As EventArgs) Handles TaskButtonVytvořit.Execute
        Dim Nazev As String

        Nazev = KryptonInputBox.Show("Zadejte název nového záznamu", Me.Text)

        ' Names of three or fewer characters are refused: "Mail" (4) passes and "Web" (3) does
        ' not.
        If Nazev.Length < 4 Then
            KryptonMessageBox.Show("Název záznamu musí mít více jak 3 znaky.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        For i = 0 To lbZáznamy.Items.Count - 1
            ' The name is compared with each list item both as it is and with the " > " prefix, so
            ' it cannot match an existing entry in either form.
            If Nazev = lbZáznamy.Items.Item(i) Or " > " & Nazev = lbZáznamy.Items.Item(i) Then
                KryptonMessageBox.Show("Záznam nebo kategorie s tímto názvem již existuje." & vbCrLf & "Ve vytváření záznamu nelze dále pokračovat", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Next

        ' Setting the title fires tbTitle_TextChanged, which fills the detail boxes from the
        ' inipass section with this name, using its defaults ("" and "N/A") where nothing is read.
        tbTitle.Text = Nazev

        ' Enters edit mode: the boxes become writable, the category and confirmation controls
        ' appear, and the list is disabled so the selection cannot change mid-edit.
        tbComment.ReadOnly = False
        tbUrl.ReadOnly = False
        tbPassword.ReadOnly = False
        tbUsername.ReadOnly = False
        lblKategorie.Visible = True
        cbSection.Visible = True
        lblHesloZnovu.Visible = True
        tbPassword2.Visible = True
        lbZáznamy.Enabled = False

        btnKopírovatGenerovat.Text = "Generovat"


        HbtnUpravitVytvořit.Visible = False
        hbtnUložit.Visible = True
        HbtnZrušitUpravy.Visible = True

    End Sub


    Private Sub TaskButtonUpravit_Execute(sender As Object, e As EventArgs) Handles TaskButtonUpravit.Execute
        ' An index of -1 means no list item is selected.
        If lbZáznamy.SelectedIndex = -1 Then
            KryptonMessageBox.Show("Nejprve vyberte záznam, který chcete editovat", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The confirmation box is prefilled with the current password, so both password boxes
        ' start out equal.
        tbPassword2.Text = tbPassword.Text

        tbComment.ReadOnly = False
        tbUrl.ReadOnly = False
        tbPassword.ReadOnly = False
        tbUsername.ReadOnly = False
        lblKategorie.Visible = True
        cbSection.Visible = True
        lblHesloZnovu.Visible = True
        tbPassword2.Visible = True
        lbZáznamy.Enabled = False

        btnKopírovatGenerovat.Text = "Generovat"


        HbtnUpravitVytvořit.Visible = False
        hbtnUložit.Visible = True
        HbtnZrušitUpravy.Visible = True
    End Sub

    Private Sub tbUrl_ReadOnlyChanged(sender As Object, e As EventArgs) Handles tbUrl.ReadOnlyChanged
        ' Acts only when read-only is switched on, which happens when an edit or create ends.
        ' Every detail field is emptied, the title included.
        If tbUrl.ReadOnly = True Then
            tbTitle.Text = ""
            tbUrl.Text = ""
            tbUsername.Text = ""
            tbPassword.Text = ""
            tbComment.Text = ""
            tbPassword2.Text = ""
        End If
    End Sub

    Private Sub KryptonButton7_Click(sender As Object, e As EventArgs) Handles KryptonButton7.Click
        Me.Close()
    End Sub

    Private Sub KryptonButton15_Click(sender As Object, e As EventArgs) Handles KryptonButton15.Click
        InternCommand = "BackUp"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)
        Form2.ShowDialog()
    End Sub

    Private Sub KryptonButton16_Click(sender As Object, e As EventArgs) Handles KryptonButton16.Click
        InternCommand = "Našeptávání"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)

        Form2.ShowDialog()
    End Sub

    Private Sub KryptonButton3_Click_1(sender As Object, e As EventArgs)
        Try
            ' Opens the address through the shell; a failure is reported with the exception
            ' message.
            System.Diagnostics.Process.Start("http://app.example/feedback.aspx")
        Catch ex As Exception
            KryptonMessageBox.Show("Nelze otevřít webovou stránku: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cmiAktivace_Click(sender As Object, e As EventArgs) Handles cmiAktivace.Click
        InternCommand = "Aktivace"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)
        ' This item and the other program-level items below open ProgramForm instead of Form2.
        ProgramForm.ShowDialog()
    End Sub

    Private Sub cmiNašeptávání_Click(sender As Object, e As EventArgs) Handles cmiNašeptávání.Click
        InternCommand = "Našeptávání"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)
        Form2.ShowDialog()
    End Sub

    Private Sub cmiZálohování_Click(sender As Object, e As EventArgs) Handles cmiZálohování.Click
        InternCommand = "BackUp"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)
        Form2.ShowDialog()
    End Sub

    Private Sub cmiGenerátorHesel_Click(sender As Object, e As EventArgs) Handles cmiGenerátorHesel.Click
        InternCommand = "PassGen"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)
        Form2.ShowDialog()

    End Sub

    Private Sub cmiExportAImport_Click(sender As Object, e As EventArgs) Handles cmiExportAImport.Click
        InternCommand = "Ex\Im-port"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)
        Form2.ShowDialog()
    End Sub

    Private Sub cmiZměnitHlHeslo_Click(sender As Object, e As EventArgs) Handles cmiZměnitHlHeslo.Click
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)

        ' Opens no dialog. It hides the standard view and shows the password-change panel, whose
        ' VisibleChanged handler clears its three boxes.
        ZměnaZobrazení(False)
        panZměnaHesla.Visible = True
    End Sub

    Private Sub cmiMožnostiOkna_Click(sender As Object, e As EventArgs) Handles cmiMožnostiOkna.Click
        InternCommand = "Možnosti okna"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)
        ProgramForm.ShowDialog()

    End Sub

    Private Sub cmiOProgramu_Click(sender As Object, e As EventArgs) Handles cmiOProgramu.Click
        InternCommand = "O programu"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)

        ProgramForm.ShowDialog()
    End Sub

    Private Sub cmiZavřítProgram_Click(sender As Object, e As EventArgs) Handles cmiZavřítProgram.Click
        Me.Close()
    End Sub

    Private Sub cmiAktualizace_Click(sender As Object, e As EventArgs) Handles cmiAktualizace.Click
        InternCommand = "Aktualizace"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)
        ProgramForm.ShowDialog()
    End Sub

    Private Sub myGoldKontextMenu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles myGoldKontextMenu.Opening
        ' While PanZobrazeníZáznamu is hidden, the menu is disabled, and the warning is skipped
        ' when InternCommand is "1stRun". Once the panel is visible again, the next opening
        ' re-enables the menu.
        If PanZobrazeníZáznamu.Visible = False Then
            If Not InternCommand = "1stRun" Then
                KryptonMessageBox.Show("V tuto chvíli nelze použít nabídku.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            myGoldKontextMenu.Enabled = False
            Exit Sub
        End If
        myGoldKontextMenu.Enabled = True
    End Sub

    Private Sub KryptonHeaderGroup1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub


    Private Sub tbTitle_TextChanged(sender As Object, e As System.EventArgs) Handles tbTitle.TextChanged
        With inipass
            ' Each field is read from the inipass section named by the title, with "" as the
            ' default and "N/A" for the category.
            tbUrl.Text = .ReadString(tbTitle.Text, "Url", "")
            tbUsername.Text = .ReadString(tbTitle.Text, "Username", "")
            tbPassword.Text = .ReadString(tbTitle.Text, "Password", "")
            tbComment.Text = .ReadString(tbTitle.Text, "Comment", "")
            tbComment.Text = .ReadString(tbTitle.Text, "Comment", "")

            cbSection.Text = .ReadString(tbTitle.Text, "Section", "N/A")

        End With
        ' The loaded password follows the current mask state, the same rule HbtnMaskovat_Click
        ' applies.
        If HbtnMaskovat.Checked = ButtonCheckState.Unchecked Then
            tbPassword.PasswordChar = "•"
        Else
            tbPassword.PasswordChar = ""
        End If
    End Sub

 End Class
