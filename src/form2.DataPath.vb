' Settings-form handlers that expand and collapse two header groups, open the user's backup
' folder, preview an icon chosen from a list, and move the user's password data file to another
' folder. Changing the location works in steps: the radio buttons or the path box reveal the save
' button, and the save handler then checks the target and moves passfile.gpc if needed. It then
' stores the new path in the ini file under DataPath, keyed by user name, and closes the
' application. lblAktualPath holds the current folder and tbNewPath the target.
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class form2
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub hbtnSlot7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles hbtnSlot7.Click
        ' The button's current style is the state: RibbonExpand means collapsed, so the group
        ' grows to MaximumSize and the button switches to minimize, and the reverse on the next
        ' click.
        If hbtnSlot7.Type = PaletteButtonSpecStyle.RibbonExpand Then
            bgSlot7.Size = bgSlot7.MaximumSize
            hbtnSlot7.Type = PaletteButtonSpecStyle.RibbonMinimize
        Else
            bgSlot7.Size = bgSlot7.MinimumSize
            hbtnSlot7.Type = PaletteButtonSpecStyle.RibbonExpand
        End If
        AutoScrollBar()
    End Sub

    Private Sub KryptonButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton13.Click
        Try
            ' Opens a folder under the application directory named after the user. Process.Start
            ' on a folder path opens it in the shell, and a missing folder ends in the message
            ' below.
            System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\" & My.User.Name & "\Backup\")
        Catch ex As Exception
            KryptonMessageBox.Show("Složku se nepodařilo otevřít: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

    Private Sub cdomObrázky_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdomObrázky.TextChanged
        Try
            ' apppath has "icons\" appended directly, so it must end with a backslash. A missing
            ' or unreadable file is ignored and the previous preview stays; a replaced one is
            ' disposed, which releases its file.
            Dim předchozí As Image = pbtest.Image
            pbtest.Image = Image.FromFile(apppath & "icons\" & cdomObrázky.Text)
            If předchozí IsNot Nothing Then předchozí.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub hBtnUmístěníUložit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hBtnUmístěníUložit.Click
        ' While the unactivated countdown indicator on Home is visible, saving is refused
        ' outright.
        If Home.HbtnNeaktivováno.Visible Then
            KryptonMessageBox.Show("Právě probíhá odpočet neaktivovaného programu. Počkejte prosím", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

        ' Choosing the default location overwrites tbNewPath with the application directory plus
        ' the user name, so everything below validates that path.
        If rbVýchozí.Checked = True Then
            tbNewPath.Text = My.Application.Info.DirectoryPath & "\" & My.User.Name
        End If

        Dim newpath As String = tbNewPath.Text 'Nové umístění

        Dim staus As String
        Dim fvalid As Boolean = True
        Dim fcontinue As Boolean = True

        ' This is an exact string match, so a trailing backslash or a different letter case counts
        ' as a new location.
        If lblAktualPath.Text = newpath Then
            KryptonMessageBox.Show("Aktuálně používané umístění je shodné s novým. Zadejte prosím jiné", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            fvalid = False
        End If

        If (fvalid = True) And (My.Computer.FileSystem.DirectoryExists(tbNewPath.Text) = False) Then
            KryptonMessageBox.Show("Zadaná složka neexistuje", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            fvalid = False
        End If

        If (fvalid = True) And (My.Computer.FileSystem.DirectoryExists(tbNewPath.Text) = False) Then
            KryptonMessageBox.Show("Zadaná složka neexistuje", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            fvalid = False
        End If

        ' fcontinue starts True, so with no file at the target the old file is moved. If the
        ' target already has one, Yes overwrites it and No keeps it and only points to it.
        If (fvalid = True) And (My.Computer.FileSystem.FileExists(tbNewPath.Text & "\passfile.gpc") = True) Then
            If KryptonMessageBox.Show("Soubor hesel v novém umístění již existují. Zvolte ""ANO"" pro přepsání souboru, ""NE"" pro napojení na tento soubor.", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                fcontinue = True
            Else
                fcontinue = False
            End If

        End If

        If fvalid = True Then
            If fcontinue = True Then
                Try
                    ' Overwrite is True. If the old file is missing or locked, the move throws and
                    ' staus becomes Error, so the ini file is left unchanged.
                    My.Computer.FileSystem.MoveFile(lblAktualPath.Text & "\passfile.gpc", tbNewPath.Text & "\passfile.gpc", True)
                    staus = "OK"
                Catch ex As Exception
                    staus = "Error"
                    KryptonMessageBox.Show("Přesun datového souboru ""passfile.gpc"" selhal: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' The No answer skips the move, and the old passfile.gpc stays in the old folder.
                staus = "OK"
            End If


            If staus = "OK" Then
                ' After the path is written, it is read back with the same default, so the label
                ' shows what the ini file now holds.
                ini.Write("DataPath", My.User.Name, tbNewPath.Text)
                hBtnUmístěníUložit.Visible = False
                ButtonSpecHeaderGroup4.Text = " "
                ButtonSpecHeaderGroup4.Text = ""
                lblAktualPath.Text = ini.ReadString("DataPath", My.User.Name, My.Application.Info.DirectoryPath & "\" & My.User.Name)

                'Uživatel si nevyplní rb a nové umístění. Na vše provede v budoucnu reset => Bude docházet k problémům s nenastřelením
                tbNewPath.Text = ""
                KryptonMessageBox.Show("Změna umístění uložena. Program musí být nyní ukončen", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                ' The flag on Home is set before Application.Exit is called.
                Home.InternCommand = "Application.Exit"
                Application.Exit()
            Else
                KryptonMessageBox.Show("Proces nebyl dokončen", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End If
    End Sub

    Private Sub KryptonButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton14.Click
        ' The path changes only when the dialog returns OK. The change then raises
        ' tbNewPath_TextChanged, which shows the save button.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbNewPath.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub hbtnSlot8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles hbtnSlot8.Click
        If hbtnSlot8.Type = PaletteButtonSpecStyle.RibbonExpand Then
            bgSlot8.Size = bgSlot8.MaximumSize
            hbtnSlot8.Type = PaletteButtonSpecStyle.RibbonMinimize
        Else
            bgSlot8.Size = bgSlot8.MinimumSize
            hbtnSlot8.Type = PaletteButtonSpecStyle.RibbonExpand
        End If
        AutoScrollBar()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both checking and unchecking. Either radio shows the save button,
    ''' and browsing is enabled only while the custom option is checked.
    ''' </summary>
    Private Sub rbVýchozí_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVýchozí.CheckedChanged
        hBtnUmístěníUložit.Visible = True
        KryptonButton14.Enabled = False
    End Sub

    Private Sub KryptonRadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonRadioButton2.CheckedChanged
        hBtnUmístěníUložit.Visible = True
        KryptonButton14.Enabled = True
    End Sub

    Private Sub tbNewPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewPath.TextChanged
        ' Any edit, including ones made by code such as the default-path assignment, shows the
        ' save button again.
        hBtnUmístěníUložit.Visible = True
    End Sub
End Class
