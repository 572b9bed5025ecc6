Imports MeterUI

Public Class IniTests
    <Fact>
    Public Sub WritesReplacesAndRemovesKeysKeepingTheOthers()
        Dim file As String = Path.GetTempFileName()
        ' Deleting the temp file leaves a path that does not exist, so the first GetString falls
        ' back to its default.
        IO.File.Delete(file)
        Dim denial As New INI(file)
        Assert.Equal("none", denial.GetString("Denial", "calc.exe¦1.0¦EN", "none"))
        denial.WriteString("Other", "keep", "1")
        denial.WriteString("Denial", "calc.exe¦1.0¦EN", "a" & vbTab & "b")
        denial.WriteString("Denial", "¬orig.exe¦¦", "x")
        ' The later read sees "c" even though this line uses different case from the first write,
        ' so this write replaced the key instead of adding a second one.
        denial.WriteString("DENIAL", "CALC.EXE¦1.0¦EN", "c")
        Assert.Equal("c", New INI(file).GetString("denial", "calc.exe¦1.0¦EN", ""))
        ' Writing Nothing removes the key, and the other key and section stay.
        denial.WriteString("Denial", "calc.exe¦1.0¦EN", Nothing)
        Assert.Equal("", denial.GetString("Denial", "calc.exe¦1.0¦EN", ""))
        Assert.Equal("x", denial.GetString("Denial", "¬orig.exe¦¦", ""))
        Assert.Equal("1", denial.GetString("Other", "keep", ""))
        Dim bytes As Byte() = IO.File.ReadAllBytes(file)
        ' Byte AC with no C2 lead byte shows that ¬ was written as one byte, not as UTF-8.
        Assert.Contains(CByte(&HAC), bytes)
        Assert.DoesNotContain(CByte(&HC2), bytes)
    End Sub
End Class
