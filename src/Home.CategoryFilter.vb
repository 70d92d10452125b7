' Drives the home form's record list from a category filter, where the filter combo's text decides
' which stored entries appear and which quick-select checkbox is ticked. Entries are kept as
' "category > record" strings. The unfiltered branch rebuilds them from the sections of inipass
' into lbTempZáznamy. The filtered branch only narrows that cached list into lbTempKategorie, so
' it shows what an earlier unfiltered pass loaded. Either branch then writes a grouped view into
' lbZáznamy. The quick-select boxes and their icons come from the "Rychlý výběr" section of ini,
' and the remaining buttons set InternCommand before opening a modal dialog.
Imports Gold__PassCage_2.workIni
Imports ComponentFactory.Krypton.Toolkit
Partial Public Class Home
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub cbKategorieFilter_TextChanged(sender As Object, e As EventArgs) Handles cbKategorieFilter.TextChanged
        ' Keys 001 to 005 hold the quick-select category names, and the first matching key wins.
        ' Any text matching none of them, including "-bez filtru-", ticks the sixth box.
        If cbKategorieFilter.Text = ini.ReadString("Rychlý výběr", "001", "N/A") Then : chbRV01.Checked = True
        ElseIf cbKategorieFilter.Text = ini.ReadString("Rychlý výběr", "002", "N/A") Then : chbRV02.Checked = True
        ElseIf cbKategorieFilter.Text = ini.ReadString("Rychlý výběr", "003", "N/A") Then : chbRV03.Checked = True
        ElseIf cbKategorieFilter.Text = ini.ReadString("Rychlý výběr", "004", "N/A") Then : chbRV04.Checked = True
        ElseIf cbKategorieFilter.Text = ini.ReadString("Rychlý výběr", "005", "N/A") Then : chbRV05.Checked = True
        Else : chbRV06.Checked = True
        End If

        lbTempKategorie.Items.Clear()
        lbZáznamy.Items.Clear()
        Dim I, I6 As Integer
        Dim sTemp, sLastList, sCheck As String
        ' Or evaluates both sides. The filtered branch runs for any text other than "-bez filtru-"
        ' and also when nothing is selected, so only the no-filter entry picked from the list
        ' reaches the rebuild below.
        If cbKategorieFilter.SelectedIndex = -1 Or cbKategorieFilter.Text <> "-bez filtru-" Then
            '-----------------------------------------------------------READ VALUES
            For I = 0 To lbTempZáznamy.Items.Count - 1

                Try
                    ' Entries are "category > record" strings matched by the category and its
                    ' separator. If SelectedItem is Nothing because the typed text is not in the
                    ' list, every entry throws, the empty Catch skips it and the view stays empty.
                    If lbTempZáznamy.Items(I).ToString.StartsWith(cbKategorieFilter.SelectedItem.ToString & " > ") Then
                        lbTempKategorie.Items.Add(lbTempZáznamy.Items(I))
                    End If
                Catch ex As Exception

                End Try
            Next
            ' lbZáznamy was cleared above, so this switches the view to the no-items state
            ' whenever inipass has exactly one section.
            If inipass.GetSectionNames.Count = 1 And lbZáznamy.Items.Count = 0 Then
                InternCommand = "noItems"
                ZměnaZobrazení(True)
            End If
            '-----------------------------------------------------------FILL LISTBOX
            sLastList = ""
            lbZáznamy.Items.Clear()
            sCheck = ""
            ' Entries are grouped by runs. For "Web > mail", "Web > bank", "Home > wifi" the list
            ' becomes "Web", " > mail", " > bank", "Home", " > wifi". A category that returns
            ' after another gets a second header, and an entry without the separator adds nothing.
            For I = 0 To lbTempKategorie.Items.Count - 1
                sTemp = lbTempKategorie.Items(I)
                ' The upper bound Length - 3 keeps Substring(I6, 3) inside the string, and strings
                ' shorter than three characters skip the loop. Only the first " > " splits the
                ' entry, so the record part keeps any later ones.
                For I6 = 0 To lbTempKategorie.Items(I).ToString.Length - 3

                    If sTemp.Substring(I6, 3) = " > " Then
                        If sLastList = sTemp.Substring(0, I6) Then
                            lbZáznamy.Items.Add(sTemp.Substring(I6, sTemp.Length - I6))
                            Exit For
                        Else
                            lbZáznamy.Items.Add(sTemp.Substring(0, I6))
                            lbZáznamy.Items.Add(sTemp.Substring(I6, sTemp.Length - I6))
                            sLastList = sTemp.Substring(0, I6)
                            Exit For


                        End If
                    End If
                Next
            Next
        Else
            lbTempZáznamy.Items.Clear()
            lbZáznamy.Items.Clear()
            sCheck = ""
            ' Each section becomes "category > section name", with the category read from its
            ' Section key, or "N/A" when that key is absent.
            For I = 0 To inipass.GetSectionNames.Count() - 1
                sCheck = inipass.GetSectionNames(I)

                sCheck = inipass.ReadString(sCheck, "Section", "N/A") & " > " & sCheck
                If sCheck <> "no7 > _crt" Then lbTempZáznamy.Items.Add(sCheck)
            Next
            Try
                ' And does not short-circuit, so on an empty list Items(0) throws and the Catch
                ' absorbs it. A lone "N/A > " entry comes from a section with an empty name and no
                ' Section key. It is deleted and replaced by the _crt placeholder, which the loop
                ' above skips, and the list is left empty.
                If lbTempZáznamy.Items.Count = 1 And lbTempZáznamy.Items(0) = "N/A > " Then
                    inipass.DeleteSection("")
                    inipass.Write("_crt", "Section", "no7")
                    lbTempZáznamy.Items.Clear()

                End If
            Catch ex As Exception
            End Try

            If inipass.GetSectionNames.Count = 1 And lbZáznamy.Items.Count = 0 Then
                InternCommand = "noItems"
                ZměnaZobrazení(True)
            End If
            '-----------------------------------------------------------FILL LISTBOX
            cbSection.Items.Clear()
            ' Same run grouping as the filtered branch, but each header is also offered in
            ' cbSection, so a category split across non-adjacent sections is added there more than
            ' once.
            sLastList = ""
            sCheck = ""
            For I = 0 To lbTempZáznamy.Items.Count - 1
                sTemp = lbTempZáznamy.Items(I)
                For I6 = 0 To lbTempZáznamy.Items(I).ToString.Length - 3

                    If sTemp.Substring(I6, 3) = " > " Then
                        If sLastList = sTemp.Substring(0, I6) Then
                            lbZáznamy.Items.Add(sTemp.Substring(I6, sTemp.Length - I6))
                            Exit For
                        Else
                            lbZáznamy.Items.Add(sTemp.Substring(0, I6))
                            lbZáznamy.Items.Add(sTemp.Substring(I6, sTemp.Length - I6))
                            cbSection.Items.Add(sTemp.Substring(0, I6))
                            sLastList = sTemp.Substring(0, I6)
                            Exit For
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    Private Sub cbKategorieFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbKategorieFilter.SelectedIndexChanged
        ' A selection change reruns the whole rebuild through the text handler.
        cbKategorieFilter_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub cbKategorieFilter_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbKategorieFilter.SelectedValueChanged

    End Sub


    ''' <summary>
    ''' The menu button is checked and its click handler run before the modal form2 opens, with
    ''' InternCommand already set for that dialog. The next three buttons follow the same order.
    ''' </summary>
    Private Sub KryptonContextMenuItem2_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem2.Click
        InternCommand = "Výpis"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        Call myGoldHeadMenu_Click(Nothing, Nothing)

        form2.ShowDialog()
    End Sub

    Private Sub KryptonButton3_Click_2(sender As Object, e As EventArgs) Handles KryptonButton3.Click
        InternCommand = "PassGen"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        Call myGoldHeadMenu_Click(Nothing, Nothing)
        form2.ShowDialog()
    End Sub

    Private Sub KryptonButton17_Click(sender As Object, e As EventArgs) Handles KryptonButton17.Click
        InternCommand = "Výpis"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        Call myGoldHeadMenu_Click(Nothing, Nothing)
        form2.ShowDialog()
    End Sub

    Private Sub KryptonButton18_Click(sender As Object, e As EventArgs) Handles KryptonButton18.Click
        InternCommand = "Ex\Im-port"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        Call myGoldHeadMenu_Click(Nothing, Nothing)
        form2.ShowDialog()
    End Sub

    Private Sub KryptonButton19_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub chbRV01_Click(sender As Object, e As EventArgs) Handles chbRV01.Click
        ' Setting the filter text raises cbKategorieFilter_TextChanged, which ticks this box again
        ' and refilters the list. A missing key gives the text "N/A".
        cbKategorieFilter.Text = ini.ReadString("Rychlý výběr", "001", "N/A")
    End Sub
    Private Sub chbRV02_Click(sender As Object, e As EventArgs) Handles chbRV02.Click
        cbKategorieFilter.Text = ini.ReadString("Rychlý výběr", "002", "N/A")
    End Sub
    Private Sub chbRV03_Click(sender As Object, e As EventArgs) Handles chbRV03.Click
        cbKategorieFilter.Text = ini.ReadString("Rychlý výběr", "003", "N/A")
    End Sub
    Private Sub chbRV04_Click(sender As Object, e As EventArgs) Handles chbRV04.Click
        cbKategorieFilter.Text = ini.ReadString("Rychlý výběr", "004", "N/A")
    End Sub
    Private Sub chbRV05_Click(sender As Object, e As EventArgs) Handles chbRV05.Click
        cbKategorieFilter.Text = ini.ReadString("Rychlý výběr", "005", "N/A")
    End Sub
    Private Sub chbRV06_Click(sender As Object, e As EventArgs) Handles chbRV06.Click
        ' This reaches the unfiltered branch of the text handler only once this text is also the
        ' selected list item.
        cbKategorieFilter.Text = "-bez filtru-"
    End Sub
    ''' <summary>
    ''' Each of the six boxes loads its icon from the icons folder under apppath, named by keys 001i
    ''' to 006i. A missing key or unreadable file leaves only that box without an image, and the
    ''' rest still load.
    ''' </summary>
    Public Sub LoadIconsRychléhoVýběru()
        Try
            chbRV01.Values.Image = Image.FromFile(apppath & "icons\" & ini.ReadString("Rychlý výběr", "001i", Nothing))
        Catch ex As Exception
            chbRV01.Values.Image = Nothing
        End Try
        Try
            chbRV02.Values.Image = Image.FromFile(apppath & "icons\" & ini.ReadString("Rychlý výběr", "002i", Nothing))
        Catch ex As Exception
            chbRV02.Values.Image = Nothing
        End Try
        Try
            chbRV03.Values.Image = Image.FromFile(apppath & "icons\" & ini.ReadString("Rychlý výběr", "003i", Nothing))
        Catch ex As Exception
            chbRV03.Values.Image = Nothing
        End Try
        Try
            chbRV04.Values.Image = Image.FromFile(apppath & "icons\" & ini.ReadString("Rychlý výběr", "004i", Nothing))
        Catch ex As Exception
            chbRV04.Values.Image = Nothing
        End Try
        Try
            chbRV05.Values.Image = Image.FromFile(apppath & "icons\" & ini.ReadString("Rychlý výběr", "005i", Nothing))
        Catch ex As Exception
            chbRV05.Values.Image = Nothing
        End Try
        Try
            chbRV06.Values.Image = Image.FromFile(apppath & "icons\" & ini.ReadString("Rychlý výběr", "006i", Nothing))
        Catch ex As Exception
            chbRV06.Values.Image = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Any text assigned to the sixth box is cleared and the icons are reloaded. Clearing raises
    ''' this event again, but with empty text, so it stops there.
    ''' </summary>
    Private Sub chbRV06_TextChanged(sender As Object, e As EventArgs) Handles chbRV06.TextChanged
        If chbRV06.Text <> "" Then
            chbRV06.Text = ""
            Call LoadIconsRychléhoVýběru()
        End If

    End Sub

    ''' <summary>
    ''' Unlike the buttons above, this opens form2 without checking the menu button or running the
    ''' head menu click.
    ''' </summary>
    Private Sub KryptonContextMenuItem3_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem3.Click
        InternCommand = "Ikony"

        form2.ShowDialog()
    End Sub

    Private Sub btnOdstraňteZálohy_Click(sender As Object, e As EventArgs) Handles btnOdstraňteZálohy.Click
        ' Only shows a warning; nothing is deleted here.
        KryptonMessageBox.Show("Odstraňte prosím nepotřebné zálohy", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
    Private Sub ButtonSpecAny1_Click(sender As Object, e As EventArgs) Handles ButtonSpecAny1.Click
        ' Opens the online help page with the system's default handler for the address.
        Process.Start("http://help.example/onlinehelp/gpc24.html")
    End Sub

    Private Sub KryptonLabel19_Paint(sender As Object, e As PaintEventArgs) Handles KryptonLabel19.Paint

    End Sub

    ''' <summary>
    ''' Opens ProgramForm modally instead of form2, after setting the command.
    ''' </summary>
    Private Sub KryptonButton19_Click_1(sender As Object, e As EventArgs) Handles KryptonButton19.Click
        InternCommand = "Aktivace"

        ProgramForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Sets the data-path command and opens form2 modally, like the other menu items.
    ''' </summary>
    Private Sub KryptonContextMenuItem4_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem4.Click
        InternCommand = "DataPath"
        If InternCommand = "Application.Exit" Then Exit Sub
        form2.ShowDialog()
    End Sub
End Class
