''' <summary>The updater, run as the console's folder runs it.</summary>
Public Class UpdateTests
    <Fact>
    Public Sub UpdaterSwapsInTheNewConsoleAndStartsItFromItsFolder()
        ' the registry as after setup, so the started console goes on to its licence check and main window
        EmptyDatabase()
        ' Mono writes registry changes to its files some seconds later; the console must read them now
        Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Welvelia\SoftMeter\Server").Flush()
        Dim repository As String = Path.Combine(Path.GetDirectoryName(GetType(UpdateTests).Assembly.Location), "..", "..", "..", "..", "..")
        Dim build As String = Path.Combine(repository, "MeterUI", "src", "bin", "Debug", "net48")
        Dim folder As String = Path.Combine(Path.GetTempPath(), "update-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        For Each f In Directory.GetFiles(build, "*.dll").Concat(Directory.GetFiles(build, "*.config"))
            File.Copy(f, Path.Combine(folder, Path.GetFileName(f)))
        Next
        Dim updater As String = Path.Combine(repository, "Update", "src", "bin", "Debug", "net48", "Update.exe")
        File.Copy(updater, Path.Combine(folder, "Update.exe"))
        File.Copy(updater, Path.Combine(folder, "Welvelia Enterprise Meter.exe"))
        File.Copy(Path.Combine(build, "Welvelia Enterprise Meter.exe"), Path.Combine(folder, "New_Welvelia Enterprise Meter.exe"))

        Dim run As New ProcessStartInfo("mono", """" & Path.Combine(folder, "Update.exe") & """") With {.UseShellExecute = False, .WorkingDirectory = folder}
        Using updating As Process = Process.Start(run)
            Assert.True(updating.WaitForExit(60000))
        End Using
        Assert.False(File.Exists(Path.Combine(folder, "New_Welvelia Enterprise Meter.exe")))
        Assert.Equal(File.ReadAllBytes(Path.Combine(build, "Welvelia Enterprise Meter.exe")), File.ReadAllBytes(Path.Combine(folder, "Welvelia Enterprise Meter.exe")))
        ' Mono names another mono process "mono-sgen", so the console is found by its command line;
        ' started from the folder above, it would end at once for want of Activation.dll
        Dim isConsole As Func(Of String, Boolean) = Function(d) File.Exists(d & "/cmdline") AndAlso File.ReadAllText(d & "/cmdline") Like "*" & folder & "?Welvelia Enterprise Meter.exe*"
        Dim started As String() = {}
        For wait = 1 To 40
            started = Directory.GetDirectories("/proc").Where(Function(d) Char.IsDigit(Path.GetFileName(d)(0)) AndAlso isConsole(d)).ToArray()
            If started.Length > 0 Then Exit For
            Threading.Thread.Sleep(250)
        Next
        Assert.NotEmpty(started)
        Threading.Thread.Sleep(8000)
        Assert.True(started.All(isConsole))
        For Each console In started
            Using running As Process = Process.GetProcessById(CInt(Path.GetFileName(console)))
                running.Kill()
                running.WaitForExit()
            End Using
        Next
    End Sub
End Class
