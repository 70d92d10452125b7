Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Gold__PassCage_2
Imports Ionic.Zip

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shared by the tests: one thread owns the program's forms (My.Forms keeps a set per thread),
''' modal boxes are answered from the test, and handlers are called as the program joins them.
''' </summary>
Public Module TestSupport
    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = StartUiThread()
    Private answers As New Queue(Of String)
    Private answerTimer As Windows.Forms.Timer
    ''' <summary>The texts of the modal boxes answered since the last Answer call.</summary>
    Public ReadOnly Shown As New List(Of String)

    Private Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                For Each job In work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>Runs a test body on the forms' thread; fails instead of hanging after a minute.</summary>
    Public Sub OnUi(body As Action)
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim
        work.Add(Sub()
                     Try
                         body()
                         Application.DoEvents()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        If Not done.Wait(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("test body did not finish")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Answers the next modal windows in turn: "=text" types into the window's first text box,
    ''' "×" closes the window, any other entry clicks the button with that text.
    ''' </summary>
    Public Sub Answer(ParamArray steps As String())
        answers = New Queue(Of String)(steps)
        Shown.Clear()
        If answerTimer IsNot Nothing Then answerTimer.Dispose()
        answerTimer = New Windows.Forms.Timer With {.Interval = 50}
        AddHandler answerTimer.Tick, AddressOf AnswerTick
        answerTimer.Start()
    End Sub

    Private Sub AnswerTick(sender As Object, e As EventArgs)
        If answers.Count = 0 Then Exit Sub
        For Each f As Form In Application.OpenForms
            If Not f.Modal Then Continue For
            Dim all = Descendants(f)
            If answers.Peek = "×" Then
                answers.Dequeue()
                f.Close()
                Exit Sub
            End If
            If answers.Peek.StartsWith("=") Then
                all.OfType(Of TextBox)().First().Text = answers.Dequeue().Substring(1)
                Exit Sub
            End If
            Dim button = all.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = answers.Peek)
            If button Is Nothing Then Continue For
            answers.Dequeue()
            Shown.Add(String.Join(" ", all.OfType(Of Label)().Select(Function(l) l.Text)))
            button.PerformClick()
            Exit Sub
        Next
    End Sub

    Private Function Descendants(parent As Control) As List(Of Control)
        Dim all As New List(Of Control)
        For Each c As Control In parent.Controls
            all.Add(c)
            all.AddRange(Descendants(c))
        Next
        Return all
    End Function

    ''' <summary>Calls a handler of the form, private or not, with empty arguments.</summary>
    Public Sub Invoke(target As Object, handler As String, Optional e As EventArgs = Nothing)
        target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(target, {Nothing, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Starts the program anew: the old windows are disposed; set.ini, pass.dll and the default data
    ''' folder leave the program's folder; předStartem may lay down files; then Home is made and shown
    ''' as the program shows it, and returned once the start's background check has finished and,
    ''' with doběhnout, its unactivated countdown has run out through Home's own timer handler.
    ''' </summary>
    Public Function NovýHome(Optional předStartem As Action(Of Home) = Nothing, Optional doběhnout As Boolean = True) As Home
        Dim okna = Gold__PassCage_2.My.MyProject.Forms
        Dim složka = okna.Home.apppath
        okna.Home.InternCommand = "Close"
        okna.Home = Nothing
        okna.form2 = Nothing
        okna.ProgramForm = Nothing
        File.Delete(složka & "set.ini")
        File.Delete(složka & "pass.dll")
        Dim home = okna.Home
        If Directory.Exists(DatováSložka(home)) Then Directory.Delete(DatováSložka(home), True)
        If předStartem IsNot Nothing Then předStartem(home)
        home.Show()
        Dim konec = Now.AddSeconds(30)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While home.bgwAktualizaceAktivac.IsBusy And Now < konec
        Application.DoEvents()
        While doběhnout And home.timNeaktivováno.Enabled
            Invoke(home, "timNeaktivováno_Tick")
        End While
        Return home
    End Function

    ''' <summary>The data folder that holds passfile.gpc: Home's CestaKHeslům without the file name.</summary>
    Public Function DatováSložka(home As Home) As String
        Return home.CestaKHeslům.Substring(0, home.CestaKHeslům.LastIndexOf("\"))
    End Function

    ''' <summary>
    ''' Lays down a password file as the program makes one: pass.dll with the _crt section and the given
    ''' records (INI text) put into an AES archive at Home's CestaKHeslům; pass.dll is removed again,
    ''' as after a close. The Backup folder beside it is made too.
    ''' </summary>
    Public Sub SouborHesel(home As Home, heslo As String, záznamy As String)
        Directory.CreateDirectory(DatováSložka(home) & "\Backup")
        File.WriteAllText(home.apppath & "pass.dll", "[_crt]" & vbCrLf & "Section=no7" & vbCrLf & záznamy)
        Using zip As New ZipFile
            zip.Password = heslo
            zip.Encryption = EncryptionAlgorithm.WinZipAes128
            zip.AddFile(home.apppath & "pass.dll", "")
            zip.Save(home.CestaKHeslům)
        End Using
        File.Delete(home.apppath & "pass.dll")
    End Sub

    ''' <summary>A new start with a password file of these records, unlocked with the master password.</summary>
    Public Function OdemčenýHome(heslo As String, záznamy As String) As Home
        Dim home = NovýHome(Sub(h) SouborHesel(h, heslo, záznamy))
        home.tbHesloProVstup.Text = heslo
        Invoke(home, "hbtnPassIncoming_Click")
        Return home
    End Function

End Module
