' With no arguments it shows the options form; otherwise it copies the paths selected in open
' folder windows to the clipboard, one per line.
Imports System.Windows.Forms

Module GetFilePath
    Sub Main(ByVal args() As String)
        If args.Length = 0 Then
            Application.Run(New frmOption)
            Return
        End If

        Try
            Dim objShellWindow As Object
            Dim objItem As Object
            Dim strFile As String = ""

            For Each objShellWindow In CreateObject("Shell.Application").Windows
                ' Only windows whose document type name holds ShellFolder past its first character
                ' are read.
                If InStr(TypeName(objShellWindow.Document), "ShellFolder") > 1 Then
                    For Each objItem In objShellWindow.Document.SelectedItems
                        strFile &= objItem.Path & vbCrLf
                    Next
                End If
            Next

            Clipboard.SetText(strFile)
        Catch ex As Exception

        End Try


    End Sub

End Module
