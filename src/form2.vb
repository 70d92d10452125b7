' Designer partial class for a Krypton form whose constructor builds its controls and whose
' Dispose releases the component container before the base form, with fields holding the
' application folder and IniReader instances over set.ini and pass.dll there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form2
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed when disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim apppath As String = My.Application.Info.DirectoryPath + "\"
    ''' <summary>
    ''' Field initializers run before the constructor body, so both readers already exist when
    ''' InitializeComponent runs.
    ''' </summary>
    Dim ini As New workIni.IniReader(My.Application.Info.DirectoryPath + "\set.ini")
    Dim loadFinish As Boolean = False
    Dim inipass As New workIni.IniReader(My.Application.Info.DirectoryPath + "\pass.dll")
    Dim checkPrint As Integer
    Dim RychlýVýběr As String
End Class
