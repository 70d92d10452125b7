' Stand-in for the Windows API Code Pack taskbar (jump list) classes, written from the calls in
' Home.zápsiJumplistu. It plays a Windows 7 taskbar: it keeps the categories and links it is given,
' but there is no real taskbar to hand them to.

Namespace Microsoft.WindowsAPICodePack.Taskbar

    Public Class TaskbarManager
        ''' <summary>The stand-in plays a Windows 7 taskbar, so jump lists are supported.</summary>
        Public Shared ReadOnly Property IsPlatformSupported As Boolean
            Get
                Return True
            End Get
        End Property
    End Class

    Public Class JumpList
        Public ReadOnly Property Categories As New List(Of JumpListCustomCategory)

        Public Shared Function CreateJumpList() As JumpList
            Return New JumpList
        End Function

        ''' <summary>Nothing adds user tasks to the stand-in, so there are none to clear.</summary>
        Public Sub ClearAllUserTasks()
        End Sub

        Public Sub AddCustomCategories(ParamArray categories As JumpListCustomCategory())
            Me.Categories.AddRange(categories)
        End Sub

        ''' <summary>Would hand the categories to the taskbar; the stand-in has no taskbar.</summary>
        Public Sub Refresh()
        End Sub
    End Class

    Public Class JumpListCustomCategory
        Public ReadOnly Property Name As String
        Public ReadOnly Property Items As New List(Of JumpListLink)

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Sub AddJumpListItems(ParamArray items As JumpListLink())
            Me.Items.AddRange(items)
        End Sub
    End Class

    Public Class JumpListLink
        Public ReadOnly Property Path As String
        Public Property Title As String
        Public Property Arguments As String

        Public Sub New(path As String, title As String)
            Me.Path = path
            Me.Title = title
        End Sub
    End Class

End Namespace
