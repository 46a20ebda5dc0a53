' Adds or removes a right-click verb for every file type, whose command reruns this executable
' with the file path, so Main takes its clipboard branch.
Imports Microsoft.Win32

Public Class frmOption

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        ' Quotes keep an executable path with spaces as one argument; Explorer substitutes the
        ' clicked file for %1.
        Dim cmdtext As String = """" & Application.ExecutablePath & """" & " %1"

        Dim name As String = "MyApplicationで開く"

        'システムのバージョンによってはエラー
        Try
            Dim cKey As RegistryKey = _
            Registry.ClassesRoot.CreateSubKey("*\shell\" _
                & name & "\command")
            ' 既定値を設定
            cKey.SetValue("", cmdtext)
            ' 閉じる
            cKey.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnUnregister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnregister.Click
        Dim name As String = "MyApplicationで開く"
        'システムのバージョンによってはエラー
        Try
            ' False skips the error when the verb is absent.
            Registry.ClassesRoot.DeleteSubKeyTree("*\shell\" & name, False)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
