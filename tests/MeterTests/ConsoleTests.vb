Imports MeterUI

''' <summary>The console's start: the first-run setup, the licence check and the settings it reads.</summary>
Public Class StartTests
    <Fact>
    Public Sub SetupCreatesTheDatabaseAndAWrongPasswordGetsTheLoginFailure()
        ' Only each message's first line is compared; a failed login leaves dbCreated unset.
        Assert.Equal({"Login failed for user 'sa'."}, SetupDatabase(Env("TEST_SQL_SERVER"), "wrong").Select(Function(m) m.Split(vbLf)(0)))
        Assert.Equal("", Registry.GetValue(ServerKey, "dbCreated", ""))
        ' A successful setup returns no messages and marks dbCreated "1".
        Assert.Empty(SetupDatabase(Env("TEST_SQL_SERVER"), Env("TEST_SQL_PASSWORD")))
        Assert.Equal("1", Registry.GetValue(ServerKey, "dbCreated", ""))
        Assert.Contains("Initial Catalog=Welvelia;", ConnectionString())
        For Each table In {"tblSysUser", "tblInvUsage", "tblSysWorkstation", "tblSysSettings", "tblUnregisteredUsage", "tblRegisteredApps", "tblLicenses", "tblAudit", "tblRegisteredUsage", "tblSysCostCentre", "tblSysUserCostCentreLink", "tblTempOverReport", "tblDenial", "tblTempDetailedReport"}
            Assert.Equal(0, CInt(Sql("select count(*) from " & table)))
        Next
    End Sub

    <Fact>
    Public Sub LicenceCheckPassesWithinTheLicenceAndShowsTheExceptionBeyondIt()
        EmptyDatabase()
        ' With no usage there are no active workstations, so the limit is not passed.
        Assert.False(MeterUI.My.MyApplication.OverLimit())
        Sql("insert into tblRegisteredUsage (AppNo, WorkstationName, UserName) values (1, 'PC1', 'bob')")
        Using answer As New Dialogs(DialogResult.Cancel)
            ' One workstation with registered usage is already over the limit; Cancel answers the
            ' single dialog shown.
            Assert.True(MeterUI.My.MyApplication.OverLimit())
            Assert.Single(answer.Seen)
        End Using
        ' The over-limit form reports the active workstation count.
        Assert.Equal("Active Workstations :1", Forms.frmOverLimit.lblwkstn.Text)
    End Sub
End Class
