' Stand-in for the Windows Shell's automation object ("Shell.Application"), which has no COM here.
' The open windows are read, each time Windows is asked for, from the text file that the
' environment variable SHELL_WINDOWS names: one window a line. A line that starts with http is a
' web page; any other line is a folder window whose selected paths are separated by |, an empty
' line one with nothing selected.
<System.Runtime.InteropServices.ProgId("Shell.Application")>
Public Class Shell

    Public ReadOnly Property Windows As List(Of ShellWindow)
        Get
            Dim result As New List(Of ShellWindow)
            For Each line As String In IO.File.ReadAllLines(Environment.GetEnvironmentVariable("SHELL_WINDOWS"))
                result.Add(New ShellWindow(line))
            Next
            Return result
        End Get
    End Property

End Class

Public Class ShellWindow

    Public ReadOnly Document As Object

    Public Sub New(ByVal line As String)
        If line.StartsWith("http") Then
            Document = New HTMLDocument
        Else
            Document = New IShellFolderViewDual3(line)
        End If
    End Sub

End Class

' A web page's document: its class name holds no "ShellFolder".
Public Class HTMLDocument
End Class

' A folder view's document, named as TypeName names Explorer's.
Public Class IShellFolderViewDual3

    Public ReadOnly SelectedItems As New List(Of FolderItem)

    Public Sub New(ByVal line As String)
        For Each path As String In line.Split({"|"c}, StringSplitOptions.RemoveEmptyEntries)
            SelectedItems.Add(New FolderItem(path))
        Next
    End Sub

End Class

Public Class FolderItem

    Public ReadOnly Path As String

    Public Sub New(ByVal path As String)
        Me.Path = path
    End Sub

End Class
