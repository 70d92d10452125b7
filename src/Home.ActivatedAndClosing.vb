' Handles the form's activation and closing. When the form is activated after being restored from
' minimized while protected mode is unchecked, it calls ZměnaZobrazení(False) and shows the
' password entry panel. On closing, it cancels the close while HbtnNeaktivováno is visible.
' Otherwise it deletes pass.dll, saves the window geometry and protected-mode state to ini, and,
' if AutoBackUp is on, runs a silent backup through Form2.
Partial Public Class Home
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub Home_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

        If HbtnChráněnýRežim.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked And obnovaZMinimalizace = True Then

            ' Clearing the flag keeps later activations from showing the password panel again
            ' until the flag is set once more.
            obnovaZMinimalizace = False
            ZměnaZobrazení(False)

            panHesloVstup.Visible = True
            panHesloVstup.Location = New Point(340, 199)

        End If

    End Sub

    Private Sub Home_Deactivate(sender As Object, e As EventArgs)

    End Sub

    Private Sub Home_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' "Close" skips all closing work; "Application.Exit" skips the ini writes and the backup,
        ' but still removes the unlocked records.
        If InternCommand = "Application.Exit" Then
            Try
                ' Deletion errors, such as the file being absent, are swallowed so closing
                ' continues.
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\pass.dll")
            Catch ex As Exception
            End Try
            GoTo konec
        End If
        If InternCommand = "Close" Then Exit Sub


        If HbtnNeaktivováno.Visible = True Then
            ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show("Program je neaktivován, počkejte prosím", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            HbtnChráněnýRežim.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked

            ' Cancelling keeps the form open, after protected mode has been unchecked.
            e.Cancel = True

        ElseIf HbtnNeaktivováno.Visible = False Then

            Try

                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\pass.dll")

            Catch ex As Exception

            End Try

            If Me.Size.Width = My.Computer.Screen.WorkingArea.Width And Me.Size.Height = My.Computer.Screen.WorkingArea.Height Then

            ElseIf Me.WindowState = FormWindowState.Maximized OrElse Me.WindowState = FormWindowState.Minimized Then

            Else
                ' Width / 2 is a Double, so a 1920-wide working area skips saving only for a
                ' 960-wide form, and a 1921-wide area (960.5) never skips.
                If Not Me.Size.Width = (My.Computer.Screen.WorkingArea.Width / 2) Then

                    ini.Write("General", "LocX", Me.Location.X)
                    ini.Write("General", "LocY", Me.Location.Y)

                    ini.Write("General", "SizX", Me.Size.Width)
                    ini.Write("General", "SizY", Me.Size.Height)


                End If

            End If


            If HbtnChráněnýRežim.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked Then

                ini.Write("General", "SCRmode", False)

            Else

                ini.Write("General", "SCRmode", True)

            End If


            ' A missing AutoBackUp key counts as True.
            If ini.ReadBoolean("General", "AutoBackUp", True) = True Then

                If InternCommand = "Restart" Then GoTo konec

                Me.Hide()
                InternCommand = "BackUpNowSilent"
                ' ShowDialog blocks, so closing waits until Form2 returns.
                Form2.ShowDialog()

            End If


        End If


konec:

    End Sub

#Region "Header Menu"

#End Region


End Class
