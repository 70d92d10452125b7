Imports System.IO
Imports Gold__PassCage_2
Imports Gold__PassCage_2.workIni
Imports Aplikace = Gold__PassCage_2.My.MyProject

''' <summary>
''' Tests ProgramForm's handlers against the real set.ini in the program's folder. Each test runs
''' through SeSetIni, which runs the body on the forms' thread and afterwards puts set.ini back or
''' deletes it. The first test sets the window options, calls the save handler and reads the keys
''' back. The second test enters a key and queues an OK answer for the message box. It then calls
''' the activate handler and checks that the key is stored while activation stays off.
''' </summary>
Public Class ProgramFormTests

    ''' <summary>Runs the body on the forms' thread and gives set.ini its old content back.</summary>
    Private Shared Sub SeSetIni(body As Action(Of String))
        ' The program's folder (My.Application.Info read from the tests names the tests' own folder).
        Dim cesta = Path.GetDirectoryName(GetType(ProgramForm).Assembly.Location) & "\set.ini"
        ' Nothing records that no file existed, so the Finally deletes set.ini instead of writing
        ' it back.
        Dim dřív = If(File.Exists(cesta), File.ReadAllText(cesta), Nothing)
        Try
            OnUi(Sub() body(cesta))
        Finally
            If dřív Is Nothing Then File.Delete(cesta) Else File.WriteAllText(cesta, dřív)
        End Try
    End Sub

    <Fact>
    Public Sub UloženíMožnostíOknaZapíšeKlíčeProDalšíStart()
        SeSetIni(Sub(cesta)
                     Aplikace.Forms.Home.InternCommand = "Možnosti okna"
                     Dim okno = Aplikace.Forms.ProgramForm
                     okno.Show()
                     okno.tbPrůhlednost.Value = 70
                     okno.chbOnTop.Checked = True
                     okno.chbOnTask.Checked = False
                     okno.cbSkin.Text = "2007 Black"
                     okno.chbGrEff.Checked = True
                     ' The handler is called by reflection with a Nothing sender and
                     ' EventArgs.Empty, so no button is clicked.
                     Invoke(okno, "HbtnUložitMožnosti_Click")
                     okno.Close()

                     Dim ini As New IniReader(cesta)
                     ' Each default differs from the value set (100 against 70 here), so a missing
                     ' key makes the assert fail.
                     Assert.Equal(70, ini.ReadInteger("General", "Opac", 100))
                     Assert.True(ini.ReadBoolean("General", "OnTop", False))
                     Assert.False(ini.ReadBoolean("General", "OnTask", True))
                     Assert.Equal("2007 Black", ini.ReadString("General", "GrStyle", "2010 Blue"))
                     Assert.True(ini.ReadBoolean("General", "GrEff", False))
                 End Sub)
    End Sub

    <Fact>
    Public Sub NeplatnýKlíčProgramNeaktivuje()
        SeSetIni(Sub(cesta)
                     Dim okno = Aplikace.Forms.ProgramForm
                     okno.tbKlíč.Text = "ABCD-EFGH-IJKL-MNOP"
                     ' The answer is queued before the handler runs because the modal box blocks
                     ' the call. The timer ticks inside the box's message loop, clicks OK and
                     ' records the labels' text in Shown.
                     Answer("OK")
                     Invoke(okno, "btnAktivovat_Click")

                     Assert.Equal("ABCD-EFGH-IJKL-MNOP", New IniReader(cesta).ReadString("Activate", "Key", ""))
                     Assert.False(Aplikace.Forms.Home.aktivováno)
                     Assert.False(okno.lblAktivováno.Visible)
                     ' Single also checks that exactly one box was answered.
                     Assert.Contains("není platný", Shown.Single())
                 End Sub)
    End Sub

End Class
