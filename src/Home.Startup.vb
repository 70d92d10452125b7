' Startup and header-menu logic for the main window. Home_Load applies window placement, size,
' opacity, skin and flags read from the ini settings, then shows either the password-creation
' panel or the password-entry panel. Home_Shown checks that the program folder is writable and
' relaunches a helper executable if it is not. It then starts bgwAktualizaceAktivac, whose DoWork
' runs KontrolaAktualizace and KontrolaAktivace off the UI thread. RunWorkerCompleted reads the
' shared netverze and aktivováno results back on the UI thread and updates buttons here and on
' ProgramForm.
Imports ComponentFactory.Krypton.Toolkit
Imports Microsoft.WindowsAPICodePack
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports System.Resources
Imports System.Media
Imports rtbPrint
Imports System.ComponentModel

Partial Public Class Home
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Drop-down panel under the header button: height 0 means closed and 203 means open, always at
    ''' width 202.
    ''' </summary>
    Friend WithEvents myGoldMenuPanel As ComponentFactory.Krypton.Toolkit.KryptonGroup
    ''' <summary>
    ''' Header button that toggles myGoldMenuPanel; its Checked state decides whether a click closes
    ''' or opens the panel.
    ''' </summary>
    Private WithEvents myGoldMenuButton As Global.ComponentFactory.Krypton.Toolkit.ButtonSpecAny

    ''' <summary>
    ''' Each setting passes a fallback value to ini, so a missing key leaves a usable default, such
    ''' as position 150,150 or opacity 100.
    ''' </summary>
    Private Sub Home_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'umístnění
        Me.Location = New Point(ini.ReadInteger("General", "LocX", 150), ini.ReadInteger("General", "LocY", 150))
        'pojistka proti neviditelnosti okna..
        If Me.Location.X < 0 Or Me.Location.X > My.Computer.Screen.WorkingArea.Width Or
           Me.Location.Y < 0 Or Me.Location.Y > My.Computer.Screen.WorkingArea.Height Then
            ' Only the top-left corner is tested, against the working-area size, so a window
            ' partly off screen is still accepted.
            KryptonMessageBox.Show("Pravděpodobně došlo k chybnému umístění okna. Jeho pozice byla resetována", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Location = New Point(0, 0)
        End If
        'resetování zavření grop
        myGoldMenuPanel.Size = New Size(202, 0)
        'naplnění velikostí formulaře
        Me.Size = New Drawing.Size(ini.ReadInteger("General", "SizX", Me.Size.Width), ini.ReadInteger("General", "SizY", Me.Size.Height))
        'trans
        Me.Opacity = ini.ReadInteger("General", "Opac", 100) / 100
        'navrstvení
        Me.TopMost = ini.ReadBoolean("General", "OnTop", False)
        'zobrazit v hlavním panelu
        Me.ShowInTaskbar = ini.ReadBoolean("General", "OnTask", True)
        'grafické efekty
        setGraphicsEffects = ini.ReadBoolean("General", "GrEff", False)
        'režim obrazovky
        If ini.ReadBoolean("General", "SCRmode", False) = True Then HbtnChráněnýRežim.Checked = ButtonCheckState.Checked
        'Skin
        Dim IniSkins As String = ini.ReadString("General", "GrStyle", "2010 Blue")
        ' Any GrStyle value not listed here leaves the palette mode as the designer set it.
        Select Case IniSkins
            Case "2007 Blue" : KryptonPalette1.BasePaletteMode = PaletteMode.Office2007Blue
            Case "2007 Silver" : KryptonPalette1.BasePaletteMode = PaletteMode.Office2007Silver
            Case "2007 Black" : KryptonPalette1.BasePaletteMode = PaletteMode.Office2007Black
            Case "2010 Blue" : KryptonPalette1.BasePaletteMode = PaletteMode.Office2010Blue
            Case "2010 Silver" : KryptonPalette1.BasePaletteMode = PaletteMode.Office2010Silver
            Case "2010 Black" : KryptonPalette1.BasePaletteMode = PaletteMode.Office2010Black
            Case "2003 Office" : KryptonPalette1.BasePaletteMode = PaletteMode.ProfessionalSystem
            Case "SparkleBlue" : KryptonPalette1.BasePaletteMode = PaletteMode.SparkleBlue
            Case "System" : KryptonPalette1.BasePaletteMode = PaletteMode.Global
        End Select


        'CommandLine Argument
        'GetCommandLineArgs
        Dim argumentCMDs As String = ""
        ' Keeps the last argument that starts with argumentCMDs, with that prefix removed, so
        ' later matches overwrite earlier ones; with no arguments CommandInputArg becomes an empty
        ' string.
        Dim LastCMD As String = ""
        For Each CMD As String In My.Application.CommandLineArgs
            If CMD.ToLower.StartsWith(argumentCMDs) Then
                LastCMD = CMD.Remove(0, argumentCMDs.Length)
            End If
        Next
        CommandInputArg = LastCMD


        'test na root
        If My.Computer.FileSystem.FileExists(CestaKHeslům) = False Then
            ' No password file means first use, so the per-user Backup folder is prepared; a
            ' failure to create it is ignored here, because Home_Shown creates the same folder
            ' again.
            Try
                My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & "\" & My.User.Name & "\" & "Backup")
            Catch ex As Exception
            End Try
            ' ZměnaZobrazení(False) is called on both branches before exactly one of the two start
            ' panels is made visible.
            ZměnaZobrazení(False)
            panVytvořeníHesla.Visible = True
            tbNewPassFile.Focus()
        Else
            ZměnaZobrazení(False)
            panHesloVstup.Visible = True
        End If

        'nahrání - vytvoření ikon rychlého výběru...
        My.Computer.FileSystem.CreateDirectory(apppath & "icons\")
        ' The icons folder is created first so LoadIconsRychléhoVýběru finds it, even on first
        ' start.
        LoadIconsRychléhoVýběru()
    End Sub

    ''' <summary>
    ''' Runs after the form is first displayed, so message boxes and the restart can appear over a
    ''' visible window.
    ''' </summary>
    Private Sub Home_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'vyváření měsíční složky
        Try
            ' Creates and immediately deletes a folder named after the current month number (e.g.
            ' "7" in July), only to test write access to the program folder; any exception means
            ' no write permission.
            My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & "\" & Now.Month)
            My.Computer.FileSystem.DeleteDirectory(My.Application.Info.DirectoryPath & "\" & Now.Month, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception
            KryptonMessageBox.Show("Program bude restartován s příslušným oprávněním", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Try
                ' Starts the helper executable and then ends this instance, so two copies do not
                ' run with different rights.
                System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\" & "Gold! PassCage_UAC.exe")
            Catch ex2 As Exception
                KryptonMessageBox.Show("Chyba: " & ex2.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' InternCommand is set before Application.Exit, and Exit Sub stops the rest of the
            ' start-up work from running in the closing instance.
            InternCommand = "Application.Exit"
            Application.Exit()
            Exit Sub
        End Try

        ' Shows the three whisper timings from settings, falling back to 3, 6 and 9 when they are
        ' missing.
        lblNašeptČasy.Text = "Časy pro našeptávání: " & ini.ReadInteger("General", "SecUsername", 3) & "; " & ini.ReadInteger("General", "SecPassword", 6) & "; " & ini.ReadInteger("General", "SecClear", 9)
        If ini.ReadBoolean("General", "ShowInWhisper", False) = False Then
            lblNašepMasko.Text = "Maskování přihlašovacích údajů vypnuto"
        Else
            lblNašepMasko.Text = "Maskování přihlašovacích údajů zapnuto"
        End If
        ' The update download and the activation check run on the worker thread, so a slow network
        ' does not freeze the window.
        bgwAktualizaceAktivac.RunWorkerAsync()
        If TaskbarManager.IsPlatformSupported Then zápsiJumplistu()
        tbHesloProVstup.Focus()
        ' GetFiles throws if the Backup folder does not exist, so it is made first.
        My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & "\" & My.User.Name & "\Backup")
        ' Counts the files in the per-user Backup folder and writes the count into the label text.
        lblPočetZáloh.Text = My.Computer.FileSystem.GetFiles(My.Application.Info.DirectoryPath & "\" & My.User.Name & "\Backup\").Count
        ' The label text is converted to a number for the comparison; 51 or more backups turn the
        ' count red and offer the delete button.
        If lblPočetZáloh.Text > 50 Then
            lblPočetZáloh.StateCommon.ShortText.Color1 = Color.Red
            btnOdstraňteZálohy.Visible = True
        Else
            ' Setting Color1 to Nothing clears the red override, so the palette colour is used
            ' again.
            lblPočetZáloh.StateCommon.ShortText.Color1 = Nothing
            btnOdstraňteZálohy.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' When the button is checked the panel collapses to height 0; otherwise it opens to 203.
    ''' </summary>
    Private Sub myGoldHeadMenu_Click(sender As Object, e As EventArgs) Handles myGoldMenuButton.Click
        If myGoldMenuButton.Checked = ButtonCheckState.Checked Then
            myGoldMenuPanel.Size = New Size(202, 0)
        Else
            myGoldMenuPanel.Size = New Size(202, 203)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. On any failure it leaves netverze as "0.01", which
    ''' RunWorkerCompleted treats as "check failed".
    ''' </summary>
    Public Sub KontrolaAktualizace()
        Try

            ' Removes the previous result so an old dwn.txt cannot be read as the current version.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\dwn.txt") Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\dwn.txt")
            End If
            ' Downloads with no credentials, no progress UI, a 99999 ms timeout and overwrite on,
            ' into a file named "dwn" that is renamed to dwn.txt afterwards.
            My.Computer.Network.DownloadFile("http://vendor.example/aktual/vergpc.txt", My.Application.Info.DirectoryPath & "\dwn", Nothing, Nothing, False, 99999, True)
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\dwn") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\dwn", "dwn.txt")
            End If
            Try
                ' Only the first line of the downloaded file is read, as the version string.
                FileOpen(1, My.Application.Info.DirectoryPath & "\dwn.txt", OpenMode.Input)
                netverze = LineInput(1)
                FileClose(1)
            Catch ex As Exception
                netverze = "0.01"
                FileClose(1)
                ' Me.Invoke is needed because this code runs on the worker thread and the button
                ' belongs to the UI thread.
                Me.Invoke(Sub() HbtnAktualNelze.Visible = True)
            End Try
        Catch ex As Exception
            netverze = "0.01"
            Try

                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\dwn.txt")
            Catch ex22 As Exception

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Removes the dashes from the stored key and divides the digits after the first two by the
    ''' number formed from the first two. The quotient is left-padded with zeros to 12 characters
    ''' when it is 9 to 11 long, for example 10 characters plus "00". The four characters at index 8
    ''' are then compared with oznaceniprogramu or "9999".
    ''' </summary>
    Public Sub KontrolaAktivace()
        Dim IniKey As String = ini.ReadString("Activate", "Key", "0100-1000-0000-1111")
        Try
            IniKey = IniKey.Replace("-", "")
            IniKey = Int(IniKey.Remove(0, 2)) / Int(IniKey.Substring(0, 2))
            If IniKey.Length = 11 Then
                IniKey = "0" & IniKey
            ElseIf IniKey.Length = 10 Then
                IniKey = "00" & IniKey
            ElseIf IniKey.Length = 9 Then
                IniKey = "000" & IniKey
            End If
            ' A quotient shorter than 12 characters makes Substring throw, and the catch below
            ' turns that into aktivováno = False.
            IniKey = IniKey.Substring(8, 4)
            If IniKey = oznaceniprogramu Or IniKey = "9999" Then
                aktivováno = True
            Else
                aktivováno = False 'pojistka proti zvláštním věcem...
            End If
        Catch ex As Exception
            aktivováno = False
        End Try
    End Sub

    ''' <summary>
    ''' Switches the activation button to the Command style.
    ''' </summary>
    Private Sub KryptonButton2_Click(sender As Object, e As EventArgs)
        HbtnAktivace.Style = PaletteButtonStyle.Command
    End Sub

    Private Sub KryptonButton5_Click(sender As Object, e As EventArgs)
        ProgramForm.ShowDialog()
    End Sub

    Private Sub HbtnAktualizace_Click(sender As Object, e As EventArgs) Handles HbtnAktualizace.Click
        If KryptonMessageBox.Show("Novější verze je k dispozici. Chcete ji stáhnout?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim wb As New WebBrowser
            wb.Url = New Uri("http://vendor.example/download/gpc.exe")

        End If
    End Sub

    ''' <summary>
    ''' The two checks run in this order on the worker thread and only set the shared fields; all UI
    ''' changes wait for RunWorkerCompleted.
    ''' </summary>
    Private Sub bgwAktualizaceAktivac_DoWork(sender As Object, e As DoWorkEventArgs) Handles bgwAktualizaceAktivac.DoWork
        KontrolaAktualizace()
        KontrolaAktivace()

    End Sub


    ''' <summary>
    ''' Runs after DoWork finishes and reads netverze and aktivováno, which the worker set.
    ''' </summary>
    Private Sub bgwAktualizaceAktivac_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bgwAktualizaceAktivac.RunWorkerCompleted
        ' A result longer than 10 characters is not taken as a version string; it is replaced by
        ' "0.01" and reported as a failed check.
        If netverze.Length > 10 Then
            netverze = "0.01"
            HbtnAktualNelze.Visible = True
        ElseIf netverze > pcverze Then
            HbtnAktualizace.Visible = True

        ElseIf netverze = "0.01" Then
            HbtnAktualNelze.Visible = True
        End If
        ProgramForm.lblNejnovějšíVerze.Text = "Nejnovější verze: " & netverze

        ' When not activated, the countdown timer starts and both activation groups on ProgramForm
        ' are enabled; when activated, they are disabled and the activated label is shown.
        If aktivováno = False Then
            timNeaktivováno.Enabled = True
            ProgramForm.HbtnAktivaceOnline.Visible = True
            ProgramForm.gbOnlineAktivace.Enabled = True
            ProgramForm.gbOfflineAktivace.Enabled = True
            ProgramForm.lblAktivováno.Visible = False
        Else
            HbtnAktivace.Visible = False
            ProgramForm.gbOnlineAktivace.Enabled = False
            ProgramForm.gbOfflineAktivace.Enabled = False
            ProgramForm.lblAktivováno.Visible = True

        End If
    End Sub

    Private Sub HbtnAktivace_Click(sender As Object, e As EventArgs) Handles HbtnAktivace.Click
        ' The menu is refused unless the record-view panel is visible.
        If PanZobrazeníZáznamu.Visible = False Then KryptonMessageBox.Show("V tuto chvíli nelze vyvolat nabídku.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
        ' Sets InternCommand before opening the modal dialog.
        InternCommand = "Aktivace"
        ProgramForm.ShowDialog()
    End Sub

    Private Sub HbtnAktualNelze_Click(sender As Object, e As EventArgs) Handles HbtnAktualNelze.Click
        If KryptonMessageBox.Show("Nepodařilo se zkontrolovat aktualizaci." & vbCrLf &
                    "Chcete přejít na web a ověřit aktuálnost tohoto programu?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                System.Diagnostics.Process.Start("http:\\vendor.example")
            Catch ex As Exception

            End Try
        End If
    End Sub


    ''' <summary>
    ''' Sets InternCommand, closes the header panel through the same handler a click would use, then
    ''' opens ProgramForm modally.
    ''' </summary>
    Private Sub KryptonButton1_Click(sender As Object, e As EventArgs) Handles KryptonButton1.Click
        InternCommand = "Možnosti okna"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)
        ProgramForm.ShowDialog()
    End Sub


    ''' <summary>
    ''' Restores the window from the tray icon; the stored OnTask string is converted to Boolean to
    ''' decide whether the taskbar button returns.
    ''' </summary>
    Private Sub niNotify_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles niNotify.MouseDoubleClick
        niNotify.Visible = False
        Me.Show()
        If ini.ReadString("General", "OnTask", "True") Then
            Me.ShowInTaskbar = True
        End If
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub niNotify_Click(sender As Object, e As EventArgs) Handles niNotify.Click
        niNotify.Visible = False
        Me.Show()
        If ini.ReadString("General", "OnTask", "True") Then
            Me.ShowInTaskbar = True
        End If
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Rebuilds the taskbar jump list from scratch each time it is called, after clearing existing
    ''' user tasks. Any exception, such as a missing setting file or shell failure, is swallowed, so
    ''' the list may simply not be updated.
    ''' </summary>
    Public Sub zápsiJumplistu()
        Try
            MYjumplist = JumpList.CreateJumpList()
            MYjumplist.ClearAllUserTasks()

            'oblíbení uživatelé

            Dim jumplistOblíbených As New JumpListCustomCategory("Úkoly")

            Dim NejoblíbenějšíPo As New JumpListCustomCategory("Nejoblíbenější poznámka")
            Dim jl As JumpListLink

            ' The favourite-note entry is added only when it has a name and its stored path still
            ' points to an existing file.
            If ini.ReadString("JumpList", "Item1Name", "") <> "" And My.Computer.FileSystem.FileExists(ini.ReadString("JumpList", "Item1Path", "")) = True Then
                jl = New JumpListLink(Reflection.Assembly.GetExecutingAssembly().Location, Me.Text)
                jl.Title = ini.ReadString("JumpList", "Item1Name", "")
                ' The path is wrapped in quotes so a path containing spaces arrives as a single
                ' argument.
                jl.Arguments = """" & ini.ReadString("JumpList", "Item1Path", "") & """"
                NejoblíbenějšíPo.AddJumpListItems(jl)
                MYjumplist.AddCustomCategories(NejoblíbenějšíPo)

            End If

            ' Each task relaunches this same executable with a fixed argument: actme, backup or
            ' manager.
            Dim jlIKonyUkol1 As JumpListLink
            jlIKonyUkol1 = New JumpListLink(Reflection.Assembly.GetExecutingAssembly().Location, Me.Text)
            jlIKonyUkol1.Title = "Aktivovat program"
            jlIKonyUkol1.Arguments = "actme"
            jumplistOblíbených.AddJumpListItems(jlIKonyUkol1)

            Dim jlIKonyUkol2 As JumpListLink
            jlIKonyUkol2 = New JumpListLink(Reflection.Assembly.GetExecutingAssembly().Location, Me.Text)
            jlIKonyUkol2.Title = "Zálohování poznámek"
            jlIKonyUkol2.Arguments = "backup"
            jumplistOblíbených.AddJumpListItems(jlIKonyUkol2)

            Dim jlIKonyUkol3 As JumpListLink
            jlIKonyUkol3 = New JumpListLink(Reflection.Assembly.GetExecutingAssembly().Location, Me.Text)
            jlIKonyUkol3.Title = "Manažer poznámek"
            jlIKonyUkol3.Arguments = "manager"
            jumplistOblíbených.AddJumpListItems(jlIKonyUkol3)

            MYjumplist.AddCustomCategories(jumplistOblíbených)

            Dim jumplistOnline As New JumpListCustomCategory("Online")
            jumplistOnline.AddJumpListItems(New JumpListLink("http:\\vendor.example", "Navštívit web programu"))
            MYjumplist.AddCustomCategories(jumplistOnline)


            ' Refresh applies the built categories; without it the new entries are not shown.
            MYjumplist.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the remaining wait, then decrements it; once it drops below zero the timer stops and
    ''' the activation button replaces the notice. Starting at 3, the notice shows 3, 2, 1, and on
    ''' the fourth tick it shows 0 and is hidden in the same call.
    ''' </summary>
    Private Sub timNeaktivováno_Tick(sender As Object, e As EventArgs) Handles timNeaktivováno.Tick
        HbtnNeaktivováno.Text = "Neaktivováno, počkejte prosím..." & neaktivovanéZdržení
        neaktivovanéZdržení -= 1
        If neaktivovanéZdržení < 0 Then
            timNeaktivováno.Enabled = False
            HbtnNeaktivováno.Visible = False
            HbtnAktivace.Visible = True
            panNeaktivováno.Visible = False
        Else
            HbtnNeaktivováno.Visible = True
            panNeaktivováno.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as KryptonButton1_Click, with InternCommand set to the About section.
    ''' </summary>
    Private Sub KryptonButton2_Click_2(sender As Object, e As EventArgs) Handles KryptonButton2.Click
        InternCommand = "O programu"
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        myGoldHeadMenu_Click(Nothing, Nothing)
        ProgramForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Closes the header panel state before showing form2 modally.
    ''' </summary>
    Private Sub KryptonButton3_Click(sender As Object, e As EventArgs)
        myGoldMenuButton.Checked = ButtonCheckState.Checked
        form2.ShowDialog()
    End Sub


End Class
