' Handles the buttons and controls of a tools form. It deletes backups from a per-user Backup
' folder and exports or imports the password file at Home.CestaKHeslům. An import resets several
' Home controls and then restarts the application. It also builds random passwords from
' checkbox-selected character groups, sized by the tbDélkaHesla track bar, and copies the result
' to the clipboard or into Home.tbPassword. Printing keeps its position in the shared checkPrint
' field, which BeginPrint resets to zero and each PrintPage call advances.
Imports Ionic.Zip
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class form2
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Deletes the selected backup file after a Yes answer. NačteníZáloh runs on every path past
    ''' the selection check, so the list is reloaded even when the user answers No or the delete
    ''' fails.
    ''' </summary>
    Private Sub KryptonButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton2.Click
        Dim HledejZálohu As String
        Try
            ' With nothing selected, SelectedIndex is -1 and indexing Items throws, so the Catch
            ' shows the warning and leaves before any dialog or refresh.
            HledejZálohu = lbListZáloh.Items(lbListZáloh.SelectedIndex)
        Catch ex As Exception    'Při chybě výběru 
            KryptonMessageBox.Show("Nejprve vyberte zálohu, kterou chcete smazat", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

        If KryptonMessageBox.Show("Opravdu chcete odstranit zvolenou zálohu?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                ' The item text is used directly as a file name under <app
                ' folder>\<My.User.Name>\Backup, so list items must be bare file names in that
                ' folder.
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\" & My.User.Name & "\Backup\" & HledejZálohu)
            Catch ex As Exception
                KryptonMessageBox.Show("Vyskytla se chyba při mazání zálohy: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
        NačteníZáloh()
    End Sub

    ''' <summary>
    ''' Copies the password file to the chosen path with overwrite enabled. If the file is missing,
    ''' the save dialog is never shown.
    ''' </summary>
    Private Sub KryptonButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton3.Click
        If My.Computer.FileSystem.FileExists(Home.CestaKHeslům) = False Then
            KryptonMessageBox.Show("Soubor s hesly nelze exportovat, protože neexistuje", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' vbOK has the same value as DialogResult.OK, so this is true only when the user confirms
        ' the dialog.
        If SaveFileDialog1.ShowDialog = vbOK Then
            My.Computer.FileSystem.CopyFile(Home.CestaKHeslům, SaveFileDialog1.FileName, True)
            KryptonMessageBox.Show("Soubor hesel exportován", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the password file with a user-chosen file. Any current file is first kept as
    ''' backup-passfile.gpc in the same folder, then the chosen file is copied over the original
    ''' path. Several Home controls are reset and the application restarts. Only an existing file
    ''' triggers the overwrite confirmation; the Else branch imports without asking.
    ''' </summary>
    Private Sub KryptonButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton4.Click
        If OpenFileDialog1.ShowDialog = vbOK Then

            If My.Computer.FileSystem.FileExists(Home.CestaKHeslům) Then
                ' Any answer other than Yes, including closing the box, cancels the whole import.
                If KryptonMessageBox.Show("Soubor s hesly bude nahrazen vybraným souborem hesel. Pokračovat?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
                Try
                    Try
                        ' RenameFile fails when the target name already exists, so the older
                        ' backup is deleted first. The path is built by replacing "\passfile.gpc",
                        ' which assumes the password file carries that name. Failures are ignored
                        ' so the import can go on.
                        My.Computer.FileSystem.DeleteFile(Home.CestaKHeslům.Replace("\passfile.gpc", "\backup-passfile.gpc"))
                    Catch ex As Exception

                    End Try
                    Try
                        ' RenameFile takes only a new file name, so the backup stays in the
                        ' password file's folder. A failure here is ignored and the copy below
                        ' still overwrites the original.
                        My.Computer.FileSystem.RenameFile(Home.CestaKHeslům, "backup-passfile.gpc")
                    Catch ex As Exception

                    End Try
                    ' Overwrite is True, so the copy also succeeds when the rename above failed
                    ' and the original is still present.
                    My.Computer.FileSystem.CopyFile(OpenFileDialog1.FileName, Home.CestaKHeslům, True)
                    KryptonMessageBox.Show("Soubor s hesly importován. Program musí být restarován", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ' These assignments set Home's fields and controls to the listed values just
                    ' before Application.Restart closes the forms and starts a new instance.
                    Home.InternCommand = "Restart"
                    Home.neaktivovanéZdržení -= 1
                    Home.timNeaktivováno.Enabled = False
                    Home.HbtnNeaktivováno.Visible = False
                    Home.HbtnAktivace.Visible = True
                    Home.panSeznamZáznamů.Cursor = Cursors.Default
                    Home.lbZáznamy.Enabled = True
                    Home.lbZáznamy.Cursor = Cursors.Default
                    Home.myGoldMenuPanel.Enabled = True
                    Application.Restart()
                Catch ex As Exception
                    ' Any failure in the copy or Home updates lands here. No restart happens, and
                    ' the backup rename may already have taken place.
                    KryptonMessageBox.Show("Problém při importu: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                End Try
            Else
                ' No current password file exists on this path, so there is nothing to confirm.
                ' The rename attempt throws on the missing file and is ignored.
                Try
                    Try
                        My.Computer.FileSystem.RenameFile(Home.CestaKHeslům, "backup-passfile.gpc")
                    Catch ex As Exception

                    End Try
                    ' The chosen file becomes the new password file, followed by the same Home
                    ' updates and restart as the branch above.
                    My.Computer.FileSystem.CopyFile(OpenFileDialog1.FileName, Home.CestaKHeslům, True)
                    KryptonMessageBox.Show("Soubor s hesly importován. Program musí být restarován", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Home.InternCommand = "Restart"
                    Home.neaktivovanéZdržení -= 1
                    Home.timNeaktivováno.Enabled = False
                    Home.HbtnNeaktivováno.Visible = False
                    Home.HbtnAktivace.Visible = True
                    Home.panSeznamZáznamů.Cursor = Cursors.Default
                    Home.lbZáznamy.Enabled = True
                    Home.lbZáznamy.Cursor = Cursors.Default
                    Home.myGoldMenuPanel.Enabled = True
                    Application.Restart()
                Catch ex As Exception
                    KryptonMessageBox.Show("Problém při importu: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a random password. Each draw maps a number from 0 to 999 to at most one character of
    ''' an enabled group, and draws repeat until the length equals tbDélkaHesla.Value. Group blocks
    ''' are 101–126 a–z, 201–226 A–Z, 301–310 digits 1 to 0, and 401–448 "0" or 451–498 "1" for
    ''' binary. The others are 501–511 Czech lowercase, 601–611 Czech uppercase, 701–711 basic
    ''' symbols and 801–811 special symbols. Any other value adds nothing and simply forces another
    ''' draw.
    ''' </summary>
    Private Sub KryptonButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton5.Click
        If chbBinarky.Checked = True And chbCisla.Checked = True Then chbBinarky.Checked = False
        ' An empty Then with an Else: the warning runs only when no group is checked, because with
        ' no group every draw would add nothing.
        If chbMalaPismena.Checked Or chbVelkaPismena.Checked Or chbCisla.Checked Or chbBinarky.Checked Or chbSpecMalPis.Checked Or chbSpecVelPis.Checked Or chbZaklZnaky.Checked Or chbSpecZnaky.Checked Then
        Else
            KryptonMessageBox.Show("Vyberte alesoň jednu skupinu znaků, ze kterých má být heslo vytvořeno", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim generátor As New System.Security.Cryptography.RNGCryptoServiceProvider()
        ' Upper bound 3 gives four bytes, exactly what ToUInt32 reads from offset 0.
        Dim náhodnéBajty(3) As Byte
        Dim VybranýZnak As Integer = 0
        Dim výslednéHeslo As String = ""
        Dim proměnná As Integer = 0
        Do
            generátor.GetBytes(náhodnéBajty)
            ' Example: bytes forming 3,000,000,205 give 205 after Mod 1000, which appends "E" if
            ' upper-case letters are checked. The result always lies in 0 to 999, so CInt cannot
            ' overflow.
            VybranýZnak = CInt(BitConverter.ToUInt32(náhodnéBajty, 0) Mod 1000UI)

            ' Each line is one chain of single-line If/Else If, so it appends at most one
            ' character. The blocks do not overlap, so a whole draw adds at most one character.
            If VybranýZnak = 101 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "a" Else If VybranýZnak = 102 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "b" Else If VybranýZnak = 103 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "c" Else If VybranýZnak = 104 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "d" Else If VybranýZnak = 105 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "e" Else If VybranýZnak = 106 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "f" Else If VybranýZnak = 107 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "g" Else If VybranýZnak = 108 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "h" Else If VybranýZnak = 109 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "i" Else If VybranýZnak = 110 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "j" Else If VybranýZnak = 111 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "k" Else If VybranýZnak = 112 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "l" Else If VybranýZnak = 113 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "m" Else If VybranýZnak = 114 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "n" Else If VybranýZnak = 115 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "o" Else If VybranýZnak = 116 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "p" Else If VybranýZnak = 117 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "q" Else If VybranýZnak = 118 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "r" Else If VybranýZnak = 119 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "s" Else If VybranýZnak = 120 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "t" Else If VybranýZnak = 121 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "u" Else If VybranýZnak = 122 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "v" Else If VybranýZnak = 123 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "w" Else If VybranýZnak = 124 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "x" Else If VybranýZnak = 125 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "y" Else If VybranýZnak = 126 And chbMalaPismena.Checked Then výslednéHeslo = výslednéHeslo & "z"
            If VybranýZnak = 201 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "A" Else If VybranýZnak = 202 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "B" Else If VybranýZnak = 203 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "C" Else If VybranýZnak = 204 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "D" Else If VybranýZnak = 205 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "E" Else If VybranýZnak = 206 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "F" Else If VybranýZnak = 207 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "G" Else If VybranýZnak = 208 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "H" Else If VybranýZnak = 209 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "I" Else If VybranýZnak = 210 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "J" Else If VybranýZnak = 211 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "K" Else If VybranýZnak = 212 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "L" Else If VybranýZnak = 213 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "M" Else If VybranýZnak = 214 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "N" Else If VybranýZnak = 215 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "O" Else If VybranýZnak = 216 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "P" Else If VybranýZnak = 217 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "Q" Else If VybranýZnak = 218 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "R" Else If VybranýZnak = 219 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "S" Else If VybranýZnak = 220 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "T" Else If VybranýZnak = 221 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "U" Else If VybranýZnak = 222 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "V" Else If VybranýZnak = 223 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "W" Else If VybranýZnak = 224 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "X" Else If VybranýZnak = 225 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "Y" Else If VybranýZnak = 226 And chbVelkaPismena.Checked Then výslednéHeslo = výslednéHeslo & "Z"
            If VybranýZnak = 301 And chbCisla.Checked Then výslednéHeslo = výslednéHeslo & "1" Else If VybranýZnak = 302 And chbCisla.Checked Then výslednéHeslo = výslednéHeslo & "2" Else If VybranýZnak = 303 And chbCisla.Checked Then výslednéHeslo = výslednéHeslo & "3" Else If VybranýZnak = 304 And chbCisla.Checked Then výslednéHeslo = výslednéHeslo & "4" Else If VybranýZnak = 305 And chbCisla.Checked Then výslednéHeslo = výslednéHeslo & "5" Else If VybranýZnak = 306 And chbCisla.Checked Then výslednéHeslo = výslednéHeslo & "6" Else If VybranýZnak = 307 And chbCisla.Checked Then výslednéHeslo = výslednéHeslo & "7" Else If VybranýZnak = 308 And chbCisla.Checked Then výslednéHeslo = výslednéHeslo & "8" Else If VybranýZnak = 309 And chbCisla.Checked Then výslednéHeslo = výslednéHeslo & "9" Else If VybranýZnak = 310 And chbCisla.Checked Then výslednéHeslo = výslednéHeslo & "0"
            ' The comparisons are strict, so 400, 449, 450 and 499 add nothing. Each binary digit
            ' gets 48 of the 1000 values, so with binary alone about one draw in ten adds a
            ' character.
            If VybranýZnak > 400 And VybranýZnak < 449 And chbBinarky.Checked And chbCisla.Checked = False Then výslednéHeslo = výslednéHeslo & "0" Else If VybranýZnak > 450 And VybranýZnak < 499 And chbBinarky.Checked And chbCisla.Checked = False Then výslednéHeslo = výslednéHeslo & "1"

            If VybranýZnak = 501 And chbSpecMalPis.Checked Then výslednéHeslo = výslednéHeslo & "ě" Else If VybranýZnak = 502 And chbSpecMalPis.Checked Then výslednéHeslo = výslednéHeslo & "š" Else If VybranýZnak = 503 And chbSpecMalPis.Checked Then výslednéHeslo = výslednéHeslo & "č" Else If VybranýZnak = 504 And chbSpecMalPis.Checked Then výslednéHeslo = výslednéHeslo & "ř" Else If VybranýZnak = 505 And chbSpecMalPis.Checked Then výslednéHeslo = výslednéHeslo & "ž" Else If VybranýZnak = 506 And chbSpecMalPis.Checked Then výslednéHeslo = výslednéHeslo & "ý" Else If VybranýZnak = 507 And chbSpecMalPis.Checked Then výslednéHeslo = výslednéHeslo & "á" Else If VybranýZnak = 508 And chbSpecMalPis.Checked Then výslednéHeslo = výslednéHeslo & "í" Else If VybranýZnak = 509 And chbSpecMalPis.Checked Then výslednéHeslo = výslednéHeslo & "é" Else If VybranýZnak = 510 And chbSpecMalPis.Checked Then výslednéHeslo = výslednéHeslo & "ú" Else If VybranýZnak = 511 And chbSpecMalPis.Checked Then výslednéHeslo = výslednéHeslo & "ů"
            If VybranýZnak = 601 And chbSpecVelPis.Checked Then výslednéHeslo = výslednéHeslo & "Ě" Else If VybranýZnak = 602 And chbSpecVelPis.Checked Then výslednéHeslo = výslednéHeslo & "Š" Else If VybranýZnak = 603 And chbSpecVelPis.Checked Then výslednéHeslo = výslednéHeslo & "Č" Else If VybranýZnak = 604 And chbSpecVelPis.Checked Then výslednéHeslo = výslednéHeslo & "Ř" Else If VybranýZnak = 605 And chbSpecVelPis.Checked Then výslednéHeslo = výslednéHeslo & "Ž" Else If VybranýZnak = 606 And chbSpecVelPis.Checked Then výslednéHeslo = výslednéHeslo & "Ý" Else If VybranýZnak = 607 And chbSpecVelPis.Checked Then výslednéHeslo = výslednéHeslo & "Á" Else If VybranýZnak = 608 And chbSpecVelPis.Checked Then výslednéHeslo = výslednéHeslo & "Í" Else If VybranýZnak = 609 And chbSpecVelPis.Checked Then výslednéHeslo = výslednéHeslo & "É" Else If VybranýZnak = 610 And chbSpecVelPis.Checked Then výslednéHeslo = výslednéHeslo & "Ú" Else If VybranýZnak = 611 And chbSpecVelPis.Checked Then výslednéHeslo = výslednéHeslo & "Ů"
            If VybranýZnak = 701 And chbZaklZnaky.Checked Then výslednéHeslo = výslednéHeslo & "_" Else If VybranýZnak = 702 And chbZaklZnaky.Checked Then výslednéHeslo = výslednéHeslo & "*" Else If VybranýZnak = 703 And chbZaklZnaky.Checked Then výslednéHeslo = výslednéHeslo & "-" Else If VybranýZnak = 704 And chbZaklZnaky.Checked Then výslednéHeslo = výslednéHeslo & "+" Else If VybranýZnak = 705 And chbZaklZnaky.Checked Then výslednéHeslo = výslednéHeslo & "?" Else If VybranýZnak = 706 And chbZaklZnaky.Checked Then výslednéHeslo = výslednéHeslo & ":" Else If VybranýZnak = 707 And chbZaklZnaky.Checked Then výslednéHeslo = výslednéHeslo & "!" Else If VybranýZnak = 708 And chbZaklZnaky.Checked Then výslednéHeslo = výslednéHeslo & "," Else If VybranýZnak = 709 And chbZaklZnaky.Checked Then výslednéHeslo = výslednéHeslo & "@" Else If VybranýZnak = 710 And chbZaklZnaky.Checked Then výslednéHeslo = výslednéHeslo & "=" Else If VybranýZnak = 711 And chbZaklZnaky.Checked Then výslednéHeslo = výslednéHeslo & "."
            ' Only the listed codes from 801 to 811 produce a character; the remaining code 808 is
            ' redrawn like any unmapped value.
            If VybranýZnak = 801 And chbSpecZnaky.Checked Then výslednéHeslo = výslednéHeslo & "<" Else If VybranýZnak = 802 And chbSpecZnaky.Checked Then výslednéHeslo = výslednéHeslo & ">" Else If VybranýZnak = 803 And chbSpecZnaky.Checked Then výslednéHeslo = výslednéHeslo & "&" Else If VybranýZnak = 804 And chbSpecZnaky.Checked Then výslednéHeslo = výslednéHeslo & "/" Else If VybranýZnak = 805 And chbSpecZnaky.Checked Then výslednéHeslo = výslednéHeslo & "\" Else If VybranýZnak = 806 And chbSpecZnaky.Checked Then výslednéHeslo = výslednéHeslo & "(" Else If VybranýZnak = 807 And chbSpecZnaky.Checked Then výslednéHeslo = výslednéHeslo & ")" Else If VybranýZnak = 809 And chbSpecZnaky.Checked Then výslednéHeslo = výslednéHeslo & "§" Else If VybranýZnak = 810 And chbSpecZnaky.Checked Then výslednéHeslo = výslednéHeslo & ";" Else If VybranýZnak = 811 And chbSpecZnaky.Checked Then výslednéHeslo = výslednéHeslo & """"
            ' Caps the work at 10000 draws. With only digits enabled, 10 of 1000 values hit, so
            ' each character needs about 100 draws on average. A length near 100 can therefore
            ' reach the cap.
            proměnná += 1
            If proměnná = 10000 Then
                KryptonMessageBox.Show("Nepodařilo se vygenerovat heslo v zadaném intervalu", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                ' On leaving here the shorter, partial password is still shown in the label below.
                Exit Do
            End If
        Loop Until výslednéHeslo.Length = tbDélkaHesla.Value
        lblGenerovanéHeslo.Text = výslednéHeslo
    End Sub

    ''' <summary>
    ''' Mirrors the chosen length into the label; the Integer is converted to text implicitly.
    ''' </summary>
    Private Sub tbDélkaHesla_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDélkaHesla.ValueChanged
        lblPočetZnaků.Text = tbDélkaHesla.Value
    End Sub

    ''' <summary>
    ''' Clipboard.SetText rejects an empty string and can fail while another program holds the
    ''' clipboard. Both cases end in the error message.
    ''' </summary>
    Private Sub KryptonButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton6.Click
        Try
            My.Computer.Clipboard.SetText(lblGenerovanéHeslo.Text)
            KryptonMessageBox.Show("Nové heslo připraveno ve schránce", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            KryptonMessageBox.Show("Nové heslo nelze zkopírovat do schránky", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Home.tbPassword being ReadOnly is taken to mean that no record is being edited or created,
    ''' so the password is inserted only when the box is editable.
    ''' </summary>
    Private Sub KryptonButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton7.Click
        If Home.tbPassword.ReadOnly Then
            KryptonMessageBox.Show("Heslo lze přidat pouze pokud je záznam upravován nebo vytvářen", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Home.tbPassword.Text = lblGenerovanéHeslo.Text
            KryptonMessageBox.Show("Heslo přidáno", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Shows a description for each strength level from 1 to 9. Any other value leaves the previous
    ''' text in place.
    ''' </summary>
    Private Sub KryptonTrackBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonTrackBar1.ValueChanged
        Select Case KryptonTrackBar1.Value
            Case 1 : lblSilaPopisek.Text = "Heslo složenou pouze čísly (např. 12559, 95623)"
            Case 2 : lblSilaPopisek.Text = "Heslo tvořeno celými slovníkovými slovy (např. kytka, email)"
            Case 3 : lblSilaPopisek.Text = "Kombinace slova s čísly (např. kytka17, 8email)"
            Case 4 : lblSilaPopisek.Text = "Kombinace malých a velkých písmen (např. kYtka, eMail)"
            Case 5 : lblSilaPopisek.Text = "Mix čísel, velkých a malých písmen (např. kYtka17, 8eMail)"
            Case 6 : lblSilaPopisek.Text = "Délka slova alespoň 8 znaků  (např. moJeKytKa17, Net8eMail)"
            Case 7 : lblSilaPopisek.Text = "Přidání českých znaků (např. kYtiČka17, 8sCHRánkA)"
            Case 8 : lblSilaPopisek.Text = "Namíchání speciálních znaků (např. kY-ti_Čk@17, 10-2sCHRánk&&*)"
            Case 9 : lblSilaPopisek.Text = "Náhodně generované znaky (např. 3í<čR:éeŠN, @MBé9\8Š-3)"
        End Select
    End Sub

    ''' <summary>
    ''' The button's Type doubles as the expanded or collapsed state. RibbonExpand means collapsed,
    ''' so a click grows bgSlot6 to its MaximumSize and switches the icon, and the next click
    ''' reverses both.
    ''' </summary>
    Private Sub hbtnSlot6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles hbtnSlot6.Click
        If hbtnSlot6.Type = PaletteButtonSpecStyle.RibbonExpand Then
            bgSlot6.Size = bgSlot6.MaximumSize
            hbtnSlot6.Type = PaletteButtonSpecStyle.RibbonMinimize
        Else
            bgSlot6.Size = bgSlot6.MinimumSize
            hbtnSlot6.Type = PaletteButtonSpecStyle.RibbonExpand
        End If
        ' Runs after each toggle, once bgSlot6 already has its new size.
        AutoScrollBar()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Without this reset a second print job would start from the character where the previous
        ' job stopped.
        checkPrint = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The returned value is treated as the index of the first character not yet printed and
        ' becomes the start of the next page.
        checkPrint = rtbBox.Print(checkPrint, rtbBox.TextLength, e)        ' Print the contents of a RichTextBox
        If (checkPrint < rtbBox.TextLength) Then   ' Check for more pages
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    ''' <summary>
    ''' Any exception from GenerovatVýpis_V2 is shown as a warning with its message instead of
    ''' escaping the click handler.
    ''' </summary>
    Private Sub KryptonButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton8.Click
        Try
            GenerovatVýpis_V2()
        Catch ex As Exception
            KryptonMessageBox.Show("Chyba při tvorbě výpisu (" & ex.Message & ")", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
