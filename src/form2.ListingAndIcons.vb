' Builds a text listing of the records shown in Home's record list, prints it, and manages
' quick-selection slots and their icons. Both listing routines read each record's Username,
' Password and (in one variant) Url values from inipass, using the list item's text without " > "
' as the section name. They pad the values into fixed-width columns in rtbBox, then restyle the
' title and heading lines through the RichTextBox selection. The print handlers share
' PrintDocument1 and margins kept in the "PrintSet" section of ini. The quick-selection slots
' store a category and an icon file name under "Rychlý výběr", which LoadIconsRychléhoVýběru
' resolves against the icons folder.
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class form2
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub GenerovatVýpis_V2()
        ' Resets Home's category filter to its first entry before the record list is read, so the
        ' listing is built from whatever that entry shows.
        Home.cbKategorieFilter.SelectedIndex = 0
        If Home.lbZáznamy.Items.Count = 0 Then
            KryptonMessageBox.Show("Nelze vygenerovat výpis, když neexistují žádné záznamy", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        rtbBox.Text = ""
        ' Sets the insertion-point font to 9 points in the box's font family and black, as the
        ' base style for the text built below.
        rtbBox.SelectionFont = New Font(rtbBox.Font.FontFamily, 9)
        rtbBox.SelectionColor = Color.Black

        For i = 0 To Home.lbZáznamy.Items.Count - 1
            rtbBox.Text += vbCrLf
            Dim line As String = ""
            Dim str = Home.lbZáznamy.Items(i).ToString
            ' Pads the record name with spaces up to 30 characters so the username starts in a
            ' fixed column; a name of 30 or more characters gets no padding, and the username
            ' follows it directly.
            For ii = 0 To 30
                If str.Length < 30 Then str = str + " "
            Next

            ' Rows beginning with " > " are placed directly on the new line. Any other row gets an
            ' extra blank line before it.
            If Home.lbZáznamy.Items(i).ToString.StartsWith(" > ") Then
                line = line + str + inipass.ReadString(Home.lbZáznamy.Items(i).ToString.Replace(" > ", ""), "Username", " ")
            Else
                line = line + vbCrLf + str + inipass.ReadString(Home.lbZáznamy.Items(i).ToString.Replace(" > ", ""), "Username", " ")
            End If

            str = ""
            ' Pads the whole line up to 60 characters before the password is appended, so the
            ' password column starts at 60 unless the line is already longer.
            For ii = 0 To 60
                If line.Length + str.Length < 60 Then str = str + " "
            Next

            line = line + str + inipass.ReadString(Home.lbZáznamy.Items(i).ToString.Replace(" > ", ""), "Password", " ")

            rtbBox.Text = rtbBox.Text + line
        Next

        ' Adds the 29-character title in front of the built text; the Select(0, 29) below covers
        ' exactly that title.
        rtbBox.Text = "Gold! PassCage 2: Výpis hesel" + rtbBox.Text
        rtbBox.Select(0, 29)

        Try
            If Not rtbBox.SelectionFont Is Nothing Then
                Dim currentFont As System.Drawing.Font = rtbBox.SelectionFont
                Dim newFontStyle As System.Drawing.FontStyle
                ' When the selection is already bold, newFontStyle keeps its default Regular
                ' value, so a bold selection becomes regular and any other becomes bold.
                If rtbBox.SelectionFont.Bold Then
                Else
                    newFontStyle = FontStyle.Bold
                End If
                rtbBox.SelectionFont = New Font(currentFont.FontFamily,
                                                   currentFont.Size + 3,
                                                   newFontStyle)
                rtbBox.SelectionColor = KryptonColorButton1.SelectedColor
            End If
        Catch

        End Try

        ' Starts at index 1 to skip the filter's first entry, and styles the first occurrence of
        ' each remaining category name in the text as a heading one point larger in the chosen
        ' colour.
        For i = 1 To Home.cbKategorieFilter.Items.Count - 1

            rtbBox.Select(rtbBox.Text.IndexOf(Home.cbKategorieFilter.Items(i)), Home.cbKategorieFilter.Items(i).ToString.Length)
            Try
                If Not rtbBox.SelectionFont Is Nothing Then
                    Dim currentFont As System.Drawing.Font = rtbBox.SelectionFont
                    Dim newFontStyle As System.Drawing.FontStyle
                    If rtbBox.SelectionFont.Bold Then
                    Else
                        newFontStyle = FontStyle.Bold
                    End If
                    rtbBox.SelectionFont = New Font(currentFont.FontFamily,
                                                       currentFont.Size + 1,
                                                       newFontStyle)
                    rtbBox.SelectionColor = KryptonColorButton1.SelectedColor
                End If
            Catch

            End Try
        Next


    End Sub

    Public Sub GenerovatVýpis()
        Home.cbKategorieFilter.SelectedIndex = 0
        If Home.lbZáznamy.Items.Count = 0 Then
            KryptonMessageBox.Show("Nelze vygenerovat výpis, když neexistují žádné záznamy", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        rtbBox.Text = ""
        rtbBox.SelectionFont = New Font(rtbBox.Font.FontFamily, 9)
        rtbBox.SelectionColor = Color.Black

        For i = 0 To Home.lbZáznamy.Items.Count - 1
            rtbBox.Text += vbCrLf
            Dim line As String = ""
            Dim str = Home.lbZáznamy.Items(i).ToString
            ' Uses narrower columns than the variant above: name padded to 22, username up to 44,
            ' password up to 66, then the Url.
            For ii = 0 To 22
                If str.Length < 22 Then str = str + " "
            Next

            line = line + str + inipass.ReadString(Home.lbZáznamy.Items(i).ToString.Replace(" > ", ""), "Username", " ")


            str = ""
            For ii = 0 To 44
                If line.Length + str.Length < 44 Then str = str + " "
            Next

            line = line + str + inipass.ReadString(Home.lbZáznamy.Items(i).ToString.Replace(" > ", ""), "Password", " ")

            str = ""
            For ii = 0 To 66
                If line.Length + str.Length < 66 Then str = str + " "
            Next


            Dim web = inipass.ReadString(Home.lbZáznamy.Items(i).ToString.Replace(" > ", ""), "Url", " ")
            ' Shortens a long Url to 24 characters plus "...": a 30-character Url becomes 27
            ' characters, while one of exactly 25 is kept whole.
            If web.Length > 25 Then web = web.Substring(0, 24) + "..."

            line = line + str + web


            ' A line of exactly 66 characters, for example when the Url value is empty and the
            ' earlier columns fit within 66, gets a blank line before it and is later styled as a
            ' heading.
            If line.Length = 66 Then
                rtbBox.Text = rtbBox.Text + vbCrLf + line
            Else
                rtbBox.Text = rtbBox.Text + line
            End If
        Next

        rtbBox.Text = "Gold! PassCage 2: Výpis hesel" + rtbBox.Text
        ' Selects the 29-character title so it can be enlarged by three points and coloured
        ' RoyalBlue.
        rtbBox.Select(0, 29)

        Try
            If Not rtbBox.SelectionFont Is Nothing Then
                Dim currentFont As System.Drawing.Font = rtbBox.SelectionFont
                Dim newFontStyle As System.Drawing.FontStyle
                If rtbBox.SelectionFont.Bold Then
                Else
                    newFontStyle = FontStyle.Bold
                End If
                rtbBox.SelectionFont = New Font(currentFont.FontFamily,
                                                   currentFont.Size + 3,
                                                   newFontStyle)
                rtbBox.SelectionColor = Color.RoyalBlue
            End If
        Catch

        End Try

        ' Finds the 66-character lines marked above and styles their first 35 characters (66 - 31)
        ' in RoyalBlue, bolding them or clearing bold as in the title step.
        For ii = 0 To rtbBox.Lines.Length - 1
            If rtbBox.Lines(ii).Length = 66 Then
                rtbBox.Select(rtbBox.GetFirstCharIndexFromLine(ii), 66 - 31)
                Try
                    If Not rtbBox.SelectionFont Is Nothing Then
                        Dim currentFont As System.Drawing.Font = rtbBox.SelectionFont
                        Dim newFontStyle As System.Drawing.FontStyle
                        If rtbBox.SelectionFont.Bold Then
                        Else
                            newFontStyle = FontStyle.Bold
                        End If
                        rtbBox.SelectionFont = New Font(currentFont.FontFamily,
                                                           currentFont.Size,
                                                           newFontStyle)
                        rtbBox.SelectionColor = Color.RoyalBlue
                    End If
                Catch

                End Try
            End If
        Next

    End Sub

    Private Sub KryptonButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton19.Click
        Try
            ' Loads the stored margins into the page settings before the dialog opens, so the
            ' dialog starts from the saved values.
            PageSetupDialog1.Document = PrintDocument1
            PrintLoadMargin()


            If PageSetupDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Divides each margin by 0.394 before saving; for example, a margin of 100 is
                ' written as about 253.8.
                ini.Write("PrintSet", "L", PageSetupDialog1.PageSettings.Margins.Left / 0.394)
                ini.Write("PrintSet", "R", PageSetupDialog1.PageSettings.Margins.Right / 0.394)
                ini.Write("PrintSet", "T", PageSetupDialog1.PageSettings.Margins.Top / 0.394)
                ini.Write("PrintSet", "B", PageSetupDialog1.PageSettings.Margins.Bottom / 0.394)
            End If
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Public Sub PrintLoadMargin()
        PageSetupDialog1.Document = PrintDocument1
        ' Reads the saved margins as they are stored, with 20 as the default for any missing key.
        PageSetupDialog1.PageSettings.Margins.Left = ini.ReadInteger("PrintSet", "L", 20)
        PageSetupDialog1.PageSettings.Margins.Right = ini.ReadInteger("PrintSet", "R", 20)
        PageSetupDialog1.PageSettings.Margins.Top = ini.ReadInteger("PrintSet", "T", 20)
        PageSetupDialog1.PageSettings.Margins.Bottom = ini.ReadInteger("PrintSet", "B", 20)
    End Sub

    Private Sub KryptonButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton18.Click
        Try
            PrintPreviewDialog1.Document = PrintDocument1
            PageSetupDialog1.Document = PrintDocument1
            ' Divides each saved margin by 2.666 before use; the default 20 gives about 7.5, which
            ' is rounded to 8 when it is assigned to the integer margin.
            PageSetupDialog1.PageSettings.Margins.Left = ini.ReadInteger("PrintSet", "L", 20) / 2.666
            PageSetupDialog1.PageSettings.Margins.Right = ini.ReadInteger("PrintSet", "R", 20) / 2.666
            PageSetupDialog1.PageSettings.Margins.Top = ini.ReadInteger("PrintSet", "T", 20) / 2.666
            PageSetupDialog1.PageSettings.Margins.Bottom = ini.ReadInteger("PrintSet", "B", 20) / 2.666
            PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController ' Mono's preview leaves its own controller behind
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub KryptonButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton17.Click
        Try
            PrintDialog1.Document = PrintDocument1
            PageSetupDialog1.Document = PrintDocument1
            ' Applies the same margin scaling as the preview handler, so the preview and the
            ' printed page use the same margins.
            PageSetupDialog1.PageSettings.Margins.Left = ini.ReadInteger("PrintSet", "L", 20) / 2.666
            PageSetupDialog1.PageSettings.Margins.Right = ini.ReadInteger("PrintSet", "R", 20) / 2.666
            PageSetupDialog1.PageSettings.Margins.Top = ini.ReadInteger("PrintSet", "T", 20) / 2.666
            PageSetupDialog1.PageSettings.Margins.Bottom = ini.ReadInteger("PrintSet", "B", 20) / 2.666
            PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController ' Mono's preview leaves its own controller behind
            ' Prints only when the print dialog is confirmed; any failure during setup or printing
            ' is shown in a message box.
            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.Print()
            End If
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub chbRV01_Click(sender As Object, e As EventArgs) Handles chbRV01.Click
        ' Shows slot 001's stored category (or "-není zadáno-" when it has none) and icon file
        ' name, and records "001" as the slot that the save button will write to.
        cbKategorieFilter.Text = ini.ReadString("Rychlý výběr", "001", "-není zadáno-")
        cdomObrázky.Text = ini.ReadString("Rychlý výběr", "001i", Nothing)
        RychlýVýběr = "001"
        cbKategorieFilter.Enabled = True
    End Sub

    Private Sub chbRV02_Click(sender As Object, e As EventArgs) Handles chbRV02.Click
        cbKategorieFilter.Text = ini.ReadString("Rychlý výběr", "002", "-není zadáno-")
        cdomObrázky.Text = ini.ReadString("Rychlý výběr", "002i", Nothing)
        RychlýVýběr = "002"
        cbKategorieFilter.Enabled = True
    End Sub

    Private Sub chbRV03_Click(sender As Object, e As EventArgs) Handles chbRV03.Click
        cbKategorieFilter.Text = ini.ReadString("Rychlý výběr", "003", "-není zadáno-")
        cdomObrázky.Text = ini.ReadString("Rychlý výběr", "003i", Nothing)
        RychlýVýběr = "003"
        cbKategorieFilter.Enabled = True
    End Sub

    Private Sub chbRV04_Click(sender As Object, e As EventArgs) Handles chbRV04.Click
        cbKategorieFilter.Text = ini.ReadString("Rychlý výběr", "004", "-není zadáno-")
        cdomObrázky.Text = ini.ReadString("Rychlý výběr", "004i", Nothing)
        RychlýVýběr = "004"
        cbKategorieFilter.Enabled = True
    End Sub

    Private Sub chbRV05_Click(sender As Object, e As EventArgs) Handles chbRV05.Click
        cbKategorieFilter.Text = ini.ReadString("Rychlý výběr", "005", "-není zadáno-")
        cdomObrázky.Text = ini.ReadString("Rychlý výběr", "005i", Nothing)
        RychlýVýběr = "005"
        cbKategorieFilter.Enabled = True
    End Sub

    Private Sub chbRV06_Click(sender As Object, e As EventArgs) Handles chbRV06.Click
        ' Unlike slots 001–005, slot 006 always shows "-bez filtru-" and disables the category
        ' box, so only its icon can be chosen and saved.
        cbKategorieFilter.Text = "-bez filtru-"
        cdomObrázky.Text = ini.ReadString("Rychlý výběr", "006i", Nothing)
        cbKategorieFilter.Enabled = False
        RychlýVýběr = "006"
    End Sub

    Private Sub KryptonButton9_Click(sender As Object, e As EventArgs) Handles KryptonButton9.Click
        ' Refuses to save when no category is selected, leaving the slot's stored values
        ' unchanged.
        If cbKategorieFilter.SelectedItem = "" Then
            KryptonMessageBox.Show("Není vybrána kategorie pro přidělení", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Writes the category under the current slot key and the icon under the same key with an
        ' "i" suffix, which is the key LoadIconsRychléhoVýběru reads.
        ini.Write("Rychlý výběr", RychlýVýběr, cbKategorieFilter.SelectedItem)
        ini.Write("Rychlý výběr", RychlýVýběr + "i", cdomObrázky.SelectedItem)
        Home.chbRV06.Text = "."
        ' Reloads the slot images at once so the newly saved icon appears on its button.
        LoadIconsRychléhoVýběru()
        KryptonMessageBox.Show("Uloženo", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub KryptonButton10_Click(sender As Object, e As EventArgs) Handles KryptonButton10.Click
        If My.Computer.Clipboard.ContainsImage Then
            pbtest.Image = My.Computer.Clipboard.GetImage
            Try
                ' Names the file from the current minute followed by the millisecond, so minute 5
                ' and millisecond 12 give "512.png"; if saving fails, the preview is cleared.
                pbtest.Image.Save(apppath + "icons\" + CStr(Now.Minute) + CStr(Now.Millisecond) + ".png", Drawing.Imaging.ImageFormat.Png)
            Catch ex As Exception
                pbtest.Image = Nothing
                KryptonMessageBox.Show("Problém při získávání obrázku ze schránky", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            KryptonMessageBox.Show("Schránka neobsahije obrázek", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Refreshes the icon list whether or not an image was added.
        LoadIcons()
    End Sub

    Public Sub LoadIcons()
        cdomObrázky.Items.Clear()
        ' Lists only the file names, without paths, because the other routines build full paths by
        ' putting the icons folder in front of the stored name.
        For I = 1 To My.Computer.FileSystem.GetFiles(apppath + "icons\").Count
            cdomObrázky.Items.Add(My.Computer.FileSystem.GetFileInfo(My.Computer.FileSystem.GetFiles(apppath + "icons\")(I - 1)).Name)
        Next
    End Sub

    Private Sub cdomObrázky_SelectedItemChanged(sender As Object, e As EventArgs) Handles cdomObrázky.SelectedItemChanged

    End Sub

    Public Sub LoadIconsRychléhoVýběru()
        Try
            ' Any failure to load a slot's image leaves that button without an image; this
            ' includes a missing key, which leaves only the folder path, or a missing file.
            chbRV01.Values.Image = Image.FromFile(apppath + "icons\" + ini.ReadString("Rychlý výběr", "001i", Nothing))
        Catch ex As Exception
            chbRV01.Values.Image = Nothing
        End Try

        Try
            chbRV02.Values.Image = Image.FromFile(apppath + "icons\" + ini.ReadString("Rychlý výběr", "002i", Nothing))
        Catch ex As Exception
            chbRV02.Values.Image = Nothing
        End Try

        Try
            chbRV03.Values.Image = Image.FromFile(apppath + "icons\" + ini.ReadString("Rychlý výběr", "003i", Nothing))
        Catch ex As Exception
            chbRV03.Values.Image = Nothing
        End Try

        Try
            chbRV04.Values.Image = Image.FromFile(apppath + "icons\" + ini.ReadString("Rychlý výběr", "004i", Nothing))
        Catch ex As Exception
            chbRV04.Values.Image = Nothing
        End Try

        Try
            chbRV05.Values.Image = Image.FromFile(apppath + "icons\" + ini.ReadString("Rychlý výběr", "005i", Nothing))
        Catch ex As Exception
            chbRV05.Values.Image = Nothing
        End Try

        Try
            chbRV06.Values.Image = Image.FromFile(apppath + "icons\" + ini.ReadString("Rychlý výběr", "006i", Nothing))
        Catch ex As Exception
            chbRV06.Values.Image = Nothing
        End Try
    End Sub

    Private Sub KryptonButton12_Click(sender As Object, e As EventArgs) Handles KryptonButton12.Click
        ' Builds the new name from the minute and millisecond, in the same way as the clipboard
        ' import, and keeps the last four characters of the chosen path as the extension.
        Dim filename As String = CStr(Now.Minute) + CStr(Now.Millisecond)
        If OpenFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Computer.FileSystem.CopyFile(OpenFileDialog2.FileName, apppath + "icons\" + filename + OpenFileDialog2.FileName.Substring(OpenFileDialog2.FileName.Length - 4, 4))
            LoadIcons()
            ' Selects the copied file in the icon list and previews it; a failure in the preview
            ' is ignored, so the confirmation message is still shown.
            cdomObrázky.Text = filename + OpenFileDialog2.FileName.Substring(OpenFileDialog2.FileName.Length - 4, 4)
            Try
                pbtest.Image = Image.FromFile(apppath + "icons\" + cdomObrázky.Text)
            Catch ex As Exception

            End Try

            KryptonMessageBox.Show("Obrázek přidán do programu", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
End Class
