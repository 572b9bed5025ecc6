''' <summary>The updater, run as the console's folder runs it.</summary>
Public Class UpdateTests
    <Fact>
    Public Sub UpdaterSwapsInTheNewConsoleAndStartsIt()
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
        ' Mono names another mono process "mono-sgen", so the console is found by its command line
        Dim started As String() = {}
        For wait = 1 To 40
            started = Directory.GetDirectories("/proc").Where(Function(d) File.Exists(d & "/cmdline") AndAlso Char.IsDigit(Path.GetFileName(d)(0))) _
                .Where(Function(d) File.ReadAllText(d & "/cmdline").Contains(folder & "\Welvelia Enterprise Meter.exe")).ToArray()
            If started.Length > 0 Then Exit For
            Threading.Thread.Sleep(250)
        Next
        Assert.NotEmpty(started)
        For Each console In started
            Process.GetProcessById(CInt(Path.GetFileName(console))).Kill()
        Next
    End Sub
End Class
