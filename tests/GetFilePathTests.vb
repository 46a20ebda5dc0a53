Public Class GetFilePathTests

    ''' <summary>
    ''' Keys under the all-files "*" key of HKEY_CLASSES_ROOT add a context menu entry for every
    ''' file type.
    ''' </summary>
    Private Const MenuKey As String = "*\shell\MyApplicationで開く"

    ' Starts the program as Windows does: through its entry point, Sub Main.
    Private Shared Sub StartProgram(ByVal ParamArray args() As String)
        ' Wrapping args in an outer array passes it to Main as one argument; passed bare, each
        ' string would become its own argument.
        GetType(GetFilePath.frmOption).Assembly.EntryPoint.Invoke(Nothing, {args})
    End Sub

    <Fact>
    Public Sub StartWithoutArgumentOpensOptionWindowWhoseButtonsRegisterAndUnregisterTheMenu()
        Dim opened As Form = Nothing
        Dim command As Object = Nothing
        Dim menuAfterUnregister As RegistryKey = Nothing
        Dim unregisterAgainError As Exception = Nothing
        Dim onIdle As EventHandler =
            Sub()
                ' The handler removes itself first, so it runs only once even though Idle fires
                ' repeatedly.
                RemoveHandler Application.Idle, onIdle
                opened = Application.OpenForms(0)
                CType(opened.Controls("btnRegister"), Button).PerformClick()
                command = Registry.ClassesRoot.OpenSubKey(MenuKey & "\command").GetValue("")
                CType(opened.Controls("btnUnregister"), Button).PerformClick()
                menuAfterUnregister = Registry.ClassesRoot.OpenSubKey(MenuKey)
                ' Unregister with no entry left is no error.
                unregisterAgainError = Record.Exception(Sub() CType(opened.Controls("btnUnregister"), Button).PerformClick())
                opened.Close()
            End Sub
        AddHandler Application.Idle, onIdle

        StartProgram()

        Assert.IsType(Of GetFilePath.frmOption)(opened)
        Assert.Equal("""" & Application.ExecutablePath & """ %1", command)
        Assert.Null(menuAfterUnregister)
        Assert.Null(unregisterAgainError)
    End Sub

    <Fact>
    Public Sub StartWithFileArgumentCopiesSelectedPathsOfFolderWindowsOnly()
        Dim windows As String = IO.Path.GetTempFileName()
        Environment.SetEnvironmentVariable("SHELL_WINDOWS", windows)
        IO.File.WriteAllLines(windows, {"/tmp/a b.txt|/tmp/c.txt", "https://example.com/", "/tmp/d.txt"})
        ' Expected text: lines one and three are folder windows, the web page line is skipped, and
        ' each path ends with CRLF.
        Dim copied As String = "/tmp/a b.txt" & vbCrLf & "/tmp/c.txt" & vbCrLf & "/tmp/d.txt" & vbCrLf

        StartProgram("/tmp/a b.txt")
        Assert.Equal(copied, Clipboard.GetText())

        ' An empty selection leaves the clipboard as it was.
        IO.File.WriteAllLines(windows, {""})
        StartProgram("/tmp/a b.txt")
        Assert.Equal(copied, Clipboard.GetText())
    End Sub

End Class
