' Replacement for Krypton Toolkit (ComponentFactory.Krypton.Toolkit): context menu, task dialog,
' message box and input box, built on Windows Forms menus and modal forms.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace ComponentFactory.Krypton.Toolkit

    Public MustInherit Class KryptonContextMenuItemBase
        Inherits Component
        Friend MustOverride Sub AddTo(items As ToolStripItemCollection)
    End Class

    Public Class KryptonContextMenuCollection
        Inherits Collection(Of KryptonContextMenuItemBase)
        Public Sub AddRange(items As KryptonContextMenuItemBase())
            For Each entry In items
                Add(entry)
            Next
        End Sub
    End Class

    ''' <summary>Opening is raised first; the menu doesn't show when it is cancelled or Enabled is False.</summary>
    Public Class KryptonContextMenu
        Inherits Component
        Public ReadOnly Property Items As New KryptonContextMenuCollection
        Public Property Enabled As Boolean = True
        Public Event Opening As CancelEventHandler

        Public Sub Show(owner As Object, screenPoint As Point)
            Dim e As New CancelEventArgs
            RaiseEvent Opening(Me, e)
            If e.Cancel OrElse Not Enabled Then Exit Sub
            Dim strip As New ContextMenuStrip
            For Each item In Items
                item.AddTo(strip.Items)
            Next
            strip.Show(screenPoint)
        End Sub
    End Class

    Public Class KryptonContextMenuItems
        Inherits KryptonContextMenuItemBase
        Public ReadOnly Property Items As New KryptonContextMenuCollection

        Friend Overrides Sub AddTo(items As ToolStripItemCollection)
            For Each item In Me.Items
                item.AddTo(items)
            Next
        End Sub
    End Class

    Public Class KryptonContextMenuItem
        Inherits KryptonContextMenuItemBase
        Public Property Text As String = ""
        Public Event Click As EventHandler

        Friend Overrides Sub AddTo(items As ToolStripItemCollection)
            items.Add(Text, Nothing, Sub() RaiseEvent Click(Me, EventArgs.Empty))
        End Sub
    End Class

    Public Class KryptonContextMenuHeading
        Inherits KryptonContextMenuItemBase
        Public Property Text As String = ""

        Friend Overrides Sub AddTo(items As ToolStripItemCollection)
            Dim label As New ToolStripLabel(Text)
            label.Font = New Font(label.Font, FontStyle.Bold)
            items.Add(label)
        End Sub
    End Class

    Public Class KryptonContextMenuSeparator
        Inherits KryptonContextMenuItemBase

        Friend Overrides Sub AddTo(items As ToolStripItemCollection)
            items.Add(New ToolStripSeparator)
        End Sub
    End Class

    Public Class KryptonTaskDialogCommand
        Inherits Component
        Public Property Text As String = ""
        Public Event Execute As EventHandler

        Friend Sub PerformExecute()
            RaiseEvent Execute(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A modal window with a button per command; choosing one closes it and raises its Execute.</summary>
    Public Class KryptonTaskDialog
        Inherits Component
        Public Property WindowTitle As String = ""
        Public Property MainInstructions As String = ""
        Public ReadOnly Property CommandButtons As New Collection(Of KryptonTaskDialogCommand)

        Public Function ShowDialog() As DialogResult
            Dim chosen As KryptonTaskDialogCommand = Nothing
            Using box As New SimpleDialog(WindowTitle, MainInstructions)
                For Each cmd In CommandButtons
                    Dim c = cmd
                    box.AddButton(c.Text, DialogResult.OK, Sub() chosen = c)
                Next
                box.AddButton("Zavřít", DialogResult.Cancel, Nothing)
                box.ShowDialog()
            End Using
            If chosen Is Nothing Then Return DialogResult.Cancel
            chosen.PerformExecute()
            Return DialogResult.OK
        End Function
    End Class

    Public Class KryptonMessageBox
        ''' <summary>
        ''' The icon argument is ignored in this stub and the buttons carry fixed Czech labels.
        ''' Krypton's message box shows the icon.
        ''' </summary>
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Using box As New SimpleDialog(caption, text)
                Select Case buttons
                    Case MessageBoxButtons.YesNo
                        box.AddButton("Ano", DialogResult.Yes, Nothing)
                        box.AddButton("Ne", DialogResult.No, Nothing)
                    Case MessageBoxButtons.YesNoCancel
                        box.AddButton("Ano", DialogResult.Yes, Nothing)
                        box.AddButton("Ne", DialogResult.No, Nothing)
                        box.AddButton("Storno", DialogResult.Cancel, Nothing)
                    Case MessageBoxButtons.OKCancel
                        box.AddButton("OK", DialogResult.OK, Nothing)
                        box.AddButton("Storno", DialogResult.Cancel, Nothing)
                    Case Else
                        box.AddButton("OK", DialogResult.OK, Nothing)
                End Select
                Return box.ShowDialog()
            End Using
        End Function
    End Class

    Public Class KryptonInputBox
        ''' <summary>Returns the typed text, or "" when cancelled.</summary>
        Public Shared Function Show(prompt As String, caption As String) As String
            Using box As New SimpleDialog(caption, prompt)
                Dim input As New TextBox With {.Dock = DockStyle.Bottom}
                box.Controls.Add(input)
                box.Controls.SetChildIndex(input, 1)
                box.AddButton("OK", DialogResult.OK, Nothing)
                box.AddButton("Storno", DialogResult.Cancel, Nothing)
                If box.ShowDialog() = DialogResult.OK Then Return input.Text
                Return ""
            End Using
        End Function
    End Class

    ''' <summary>The modal window behind the message box, input box and task dialog.</summary>
    Friend Class SimpleDialog
        Inherits Form
        Private ReadOnly buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}

        Sub New(caption As String, text As String)
            Me.Text = caption
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            MinimizeBox = False
            MaximizeBox = False
            ShowInTaskbar = False
            ClientSize = New Size(380, 120)
            Controls.Add(New Label With {.Text = text, .Dock = DockStyle.Fill, .Padding = New Padding(10)})
            Controls.Add(buttons)
        End Sub

        Friend Sub AddButton(text As String, result As DialogResult, chosen As Action)
            Dim button As New Button With {.Text = text, .DialogResult = result, .AutoSize = True}
            If chosen IsNot Nothing Then AddHandler button.Click, Sub() chosen()
            buttons.Controls.Add(button)
            If result = DialogResult.Cancel OrElse result = DialogResult.No OrElse buttons.Controls.Count = 1 Then CancelButton = button
            If buttons.Controls.Count = 1 Then AcceptButton = button
        End Sub
    End Class

End Namespace
