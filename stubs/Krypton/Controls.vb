' Replacement for Krypton Toolkit (ComponentFactory.Krypton.Toolkit), which no registry here serves.
' Each type is built on the standard Windows Forms control it stands for; Krypton's own drawing
' (palettes, renderers) is not rebuilt.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace ComponentFactory.Krypton.Toolkit

    Public Enum PaletteMode
        [Global]
        ProfessionalSystem
        Office2007Blue
        Office2007Silver
        Office2007Black
        Office2010Blue
        Office2010Silver
        Office2010Black
        SparkleBlue
    End Enum

    Public Enum PaletteButtonStyle
        Standalone
        Command
    End Enum

    Public Enum PaletteButtonSpecStyle
        Generic
        RibbonExpand
        RibbonMinimize
    End Enum

    ''' <summary>Unchecked and Checked share CheckState's values.</summary>
    Public Enum ButtonCheckState
        Unchecked = 0
        Checked = 1
        NotCheckButton = 2
    End Enum

    ''' <summary>
    ''' KryptonManager is empty in this stub, so placing it on a form changes nothing. In Krypton,
    ''' the manager sets the global palette that every Krypton control draws with.
    ''' </summary>
    Public Class KryptonManager
        Inherits Component
    End Class

    Public Class KryptonPalette
        Inherits Component
        ''' <summary>
        ''' This only stores the mode, and nothing in this stub reads it. A Krypton palette supplies
        ''' the colours and metrics that the controls draw with.
        ''' </summary>
        Public Property BasePaletteMode As PaletteMode = PaletteMode.Office2010Blue
    End Class

    ''' <summary>A button shown in the header strip of a form or header group.</summary>
    Public Class ButtonSpecAny
        Inherits Component
        Private _text As String = ""
        Private _visible As Boolean = True
        Private _enabled As Boolean = True
        Private _checked As ButtonCheckState = ButtonCheckState.NotCheckButton
        Private _type As PaletteButtonSpecStyle = PaletteButtonSpecStyle.Generic
        Public Property Style As PaletteButtonStyle
        Public Event Click As EventHandler
        Friend Event Changed As EventHandler

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Checked As ButtonCheckState
            Get
                Return _checked
            End Get
            Set(value As ButtonCheckState)
                _checked = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Type As PaletteButtonSpecStyle
            Get
                Return _type
            End Get
            Set(value As PaletteButtonSpecStyle)
                _type = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>A check button flips its state before its Click handlers run.</summary>
        Friend Sub PerformClick()
            If _checked = ButtonCheckState.Checked Then
                Checked = ButtonCheckState.Unchecked
            ElseIf _checked = ButtonCheckState.Unchecked Then
                Checked = ButtonCheckState.Checked
            End If
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ButtonSpecHeaderGroup
        Inherits ButtonSpecAny
    End Class

    ''' <summary>The on-screen button of one ButtonSpecAny; it follows every change of its spec.</summary>
    Friend Class SpecButton
        Inherits CheckBox
        Private ReadOnly spec As ButtonSpecAny

        Sub New(owner As ButtonSpecAny)
            spec = owner
            Appearance = Windows.Forms.Appearance.Button
            AutoCheck = False
            AutoSize = True
            Margin = New Padding(1)
            AddHandler spec.Changed, Sub() ShowSpec()
            ShowSpec()
        End Sub

        Private Sub ShowSpec()
            Text = If(spec.Text <> "", spec.Text, If(spec.Type = PaletteButtonSpecStyle.RibbonExpand, "▼", If(spec.Type = PaletteButtonSpecStyle.RibbonMinimize, "▲", "•")))
            Visible = spec.Visible
            Enabled = spec.Enabled
            Checked = (spec.Checked = ButtonCheckState.Checked)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            spec.PerformClick()
        End Sub
    End Class

    ''' <summary>Specs added here appear as buttons in the given strip.</summary>
    Public Class ButtonSpecCollection
        Inherits Collection(Of ButtonSpecAny)
        Private ReadOnly strip As Control

        Friend Sub New(strip As Control)
            Me.strip = strip
        End Sub

        Public Sub AddRange(specs As ButtonSpecAny())
            For Each spec In specs
                Add(spec)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As ButtonSpecAny)
            MyBase.InsertItem(index, item)
            strip.Controls.Add(New SpecButton(item))
        End Sub
    End Class

    ''' <summary>
    ''' In this stub, ButtonSpecs go into a strip docked at the top of the client area. Krypton
    ''' draws them in the window's caption bar instead.
    ''' </summary>
    Public Class KryptonForm
        Inherits Form
        Private ReadOnly strip As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 30, .FlowDirection = FlowDirection.RightToLeft}
        Public ReadOnly Property ButtonSpecs As New ButtonSpecCollection(strip)
        Public Property KryptonContextMenu As KryptonContextMenu

        Sub New()
            Controls.Add(strip)
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            strip.SendToBack()
            HookRightClick(Me)
            MyBase.OnLoad(e)
        End Sub

        ''' <summary>A right-click anywhere in the window, outside text boxes, opens the context menu.</summary>
        Private Sub HookRightClick(parent As Control)
            For Each c As Control In parent.Controls
                If Not TypeOf c Is TextBoxBase Then
                    AddHandler c.MouseUp, AddressOf ShowMenu
                    HookRightClick(c)
                End If
            Next
            If parent Is Me Then AddHandler MouseUp, AddressOf ShowMenu
        End Sub

        Private Sub ShowMenu(sender As Object, e As MouseEventArgs)
            If e.Button = MouseButtons.Right AndAlso KryptonContextMenu IsNot Nothing Then
                KryptonContextMenu.Show(sender, CType(sender, Control).PointToScreen(e.Location))
            End If
        End Sub
    End Class

    Public Class KryptonPanel
        Inherits Panel
    End Class

    Public Class KryptonGroup
        Inherits Panel
        Sub New()
            BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        End Sub
    End Class

    Public Class KryptonGroupBox
        Inherits GroupBox
    End Class

    ''' <summary>A header (its Text and ButtonSpecs) above the content Panel.</summary>
    Public Class KryptonHeaderGroup
        Inherits Panel
        Private ReadOnly header As New Panel With {.Dock = DockStyle.Top, .Height = 28, .BackColor = SystemColors.ActiveCaption}
        Private ReadOnly heading As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft, .ForeColor = SystemColors.ActiveCaptionText}
        Private ReadOnly strip As New FlowLayoutPanel With {.Dock = DockStyle.Right, .AutoSize = True, .WrapContents = False}
        Public ReadOnly Property Panel As New KryptonPanel With {.Dock = DockStyle.Fill}
        Public ReadOnly Property ButtonSpecs As New ButtonSpecCollection(strip)

        Sub New()
            BorderStyle = Windows.Forms.BorderStyle.FixedSingle
            heading.Font = New Font(heading.Font, FontStyle.Bold)
            header.Controls.Add(heading)
            header.Controls.Add(strip)
            Controls.Add(Panel)
            Controls.Add(header)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            heading.Text = Text
            MyBase.OnTextChanged(e)
        End Sub
    End Class

    Public Class KryptonButton
        Inherits Button
    End Class

    Public Class KryptonLabel
        Inherits Label
        Public ReadOnly Property StateCommon As New LabelState(Me)

        Sub New()
            AutoSize = True
        End Sub
    End Class

    Public Class LabelState
        Public ReadOnly Property ShortText As LabelText
        Friend Sub New(owner As Label)
            ShortText = New LabelText(owner)
        End Sub
    End Class

    ''' <summary>Color1 is the text colour; Color.Empty gives the default colour back.</summary>
    Public Class LabelText
        Private ReadOnly owner As Label
        Friend Sub New(owner As Label)
            Me.owner = owner
        End Sub
        Public Property Color1 As Color
            Get
                Return owner.ForeColor
            End Get
            Set(value As Color)
                owner.ForeColor = value
            End Set
        End Property
    End Class

    Public Class KryptonTextBox
        Inherits TextBox
    End Class

    Public Class KryptonListBox
        Inherits ListBox
    End Class

    Public Class KryptonComboBox
        Inherits ComboBox
    End Class

    Public Class KryptonCheckBox
        Inherits CheckBox
    End Class

    Public Class KryptonRadioButton
        Inherits RadioButton
    End Class

    Public Class KryptonTrackBar
        Inherits TrackBar

        ''' <summary>Raising the minimum raises the value with it, as Windows does.</summary>
        Public Shadows Property Minimum As Integer
            Get
                Return MyBase.Minimum
            End Get
            Set(value As Integer)
                MyBase.Minimum = value
                If Me.Value < value Then Me.Value = value
            End Set
        End Property
    End Class

    Public Class KryptonDomainUpDown
        Inherits DomainUpDown
    End Class

    Public Class KryptonBorderEdge
        Inherits Label
        Sub New()
            BackColor = SystemColors.ControlDark
        End Sub
    End Class

    Public Class KryptonColorButton
        Inherits Button
        Public Property SelectedColor As Color = Color.Black

        Protected Overrides Sub OnClick(e As EventArgs)
            Using dialog As New ColorDialog With {.Color = SelectedColor}
                If dialog.ShowDialog() = DialogResult.OK Then SelectedColor = dialog.Color
            End Using
            MyBase.OnClick(e)
        End Sub
    End Class

    ''' <summary>A button that stays pressed while Checked; inside a check set a click only checks it.</summary>
    Public Class KryptonCheckButton
        Inherits CheckBox
        Friend CheckSet As KryptonCheckSet
        Public ReadOnly Property Values As New CheckButtonValues(Me)

        Sub New()
            Appearance = Windows.Forms.Appearance.Button
            AutoCheck = False
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            Checked = CheckSet IsNot Nothing OrElse Not Checked
            MyBase.OnClick(e)
        End Sub
    End Class

    Public Class CheckButtonValues
        Private ReadOnly owner As ButtonBase
        Friend Sub New(owner As ButtonBase)
            Me.owner = owner
        End Sub
        Public Property Image As Image
            Get
                Return owner.Image
            End Get
            Set(value As Image)
                owner.Image = value
            End Set
        End Property
    End Class

    ''' <summary>Keeps one of its check buttons checked at a time.</summary>
    Public Class KryptonCheckSet
        Inherits Component
        Public ReadOnly Property CheckButtons As New CheckButtonCollection(Me)

        Friend Sub ButtonChanged(sender As Object, e As EventArgs)
            If Not CType(sender, KryptonCheckButton).Checked Then Exit Sub
            For Each other In CheckButtons
                If other IsNot sender Then other.Checked = False
            Next
        End Sub
    End Class

    Public Class CheckButtonCollection
        Inherits Collection(Of KryptonCheckButton)
        Private ReadOnly owner As KryptonCheckSet

        Friend Sub New(owner As KryptonCheckSet)
            Me.owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As KryptonCheckButton)
            MyBase.InsertItem(index, item)
            item.CheckSet = owner
            AddHandler item.CheckedChanged, AddressOf owner.ButtonChanged
        End Sub
    End Class

End Namespace
