' The Windows host as the tests need it, beside what stubs/host gives (cupsd, a display, stubs/ on
' PATH): a registry folder of the tests' own, the print server's install key, and CUPS queues with
' their ports. All tests share it, one at a time.
Public Class TestHost
    Implements IDisposable

    Friend Const InstallKey As String = "SOFTWARE\Wow6432Node\Eisfeld Datentechnik"
    Friend Const PrintersKey As String = "SYSTEM\CurrentControlSet\Control\Print\Printers\"
    Friend ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "pj-tests-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        ' Mono reads MONO_REGISTRY_PATH at the registry's first use; the rundll32 stand-in inherits it.
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Folder, "registry"))
    End Sub

    ' A stand-in install: InstallPath ends in the part Form1_Load strips; returns the folder it leads to.
    Friend Function Install() As String
        Dim dir As String = Path.Combine(Folder, "PosterJet V8") & "/"
        Directory.CreateDirectory(dir)
        Registry.LocalMachine.CreateSubKey(InstallKey & "\PosterJet V8\Server").SetValue("InstallPath", dir & "PosterJet V8 Admin Tool\wwwroot\PJServer80")
        Return dir
    End Function

    Friend Sub Uninstall()
        If Registry.LocalMachine.OpenSubKey(InstallKey) IsNot Nothing Then Registry.LocalMachine.DeleteSubKeyTree(InstallKey)
    End Sub

    Friend Sub AddQueue(name As String, port As String)
        Run("lpadmin", "-p " & name & " -E -v ipp://localhost/ipp/print -m raw")
        Registry.LocalMachine.CreateSubKey(PrintersKey & name).SetValue("Port", port)
    End Sub

    Friend Sub RemoveQueue(name As String)
        Run("lpadmin", "-x " & name)
        If Registry.LocalMachine.OpenSubKey(PrintersKey & name) IsNot Nothing Then Registry.LocalMachine.DeleteSubKeyTree(PrintersKey & name)
    End Sub

    Friend Shared Function Run(program As String, arguments As String) As Integer
        Dim p As New Process
        p.StartInfo = New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardError = True}
        p.Start()
        p.StandardError.ReadToEnd()
        p.WaitForExit()
        Return p.ExitCode
    End Function

    ' A Form1 shown as the program shows it, its Load run.
    Friend Shared Function ShowForm1() As Form1
        Dim f As New Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub

End Class

<CollectionDefinition("host", DisableParallelization:=True)>
Public Class HostCollection
    Implements ICollectionFixture(Of TestHost)
End Class
