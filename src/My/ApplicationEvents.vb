Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Under Mono, Application.Exit called from a dialog (form2's data path, a restart after
        ''' restore or import) ends only the dialog's message loop; the main loop, left with no
        ''' open form, ends the program when it next runs idle.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            AddHandler System.Windows.Forms.Application.Idle, AddressOf UkončitSmyčku
        End Sub

        Private Sub UkončitSmyčku(sender As Object, e As EventArgs)
            If System.Windows.Forms.Application.OpenForms.Count = 0 Then End
        End Sub
    End Class
End Namespace
