Imports System.Data.SqlClient

''' <summary>
''' Picks what an individual usage report covers. With Tag "Application" one registered application,
''' with Tag "Detailed" one user, workstation or cost centre; both take a From and To date. OK fills
''' tblTempDetailedReport with the matching tblRegisteredUsage rows and shows frmrptDetailedCCNew.
''' </summary>
Public Class frmrptselectoverusage
    ''' <summary>
    ''' Read once when the form is created, from the machine registry; the value falls back to an
    ''' empty string when it is missing under that key.
    ''' </summary>
    Dim ConnectionString As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "")

    ''' <summary>
    ''' The caller sets Tag before showing the form, and Tag decides the mode: "Detailed" picks a
    ''' user, workstation or cost centre, and any other value picks an application with the three
    ''' radio buttons hidden.
    ''' </summary>
    Private Sub frmrptselectoverusage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Detailed As Boolean = (Me.Tag = "Detailed")
        rdoUser.Visible = Detailed
        rdoWkstn.Visible = Detailed
        rdoCost.Visible = Detailed
        If Detailed Then
            Me.Text = "Individual User / Workstation / Cost Centre Usage"
            ' If rdoUser was already checked, this raises no CheckedChanged, so the explicit
            ' refresh_list call below is still needed to fill the list.
            rdoUser.Checked = True
            refresh_list()
        Else
            Me.Text = "Individual Application Usage"
            Label1.Text = "Application"
            ' Numbered, so each entry reads "AppNo - Description"; OK_Button_Click later cuts it
            ' back to the number.
            fill_list("select AppNo, Description from tblRegisteredApps order by Description", True)
        End If
    End Sub

    'fills the pick list; with Numbered the first column is the record number shown before a "-"
    Private Sub fill_list(ByVal strSQL As String, ByVal Numbered As Boolean)
        ' Clearing first means a failed query leaves an empty list rather than entries left over
        ' from the previous radio choice.
        cmbSelect.Items.Clear()
        cmbSelect.Text = ""
        Dim conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand(strSQL, conn)
        Try
            conn.Open()
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            Do While dr.Read()
                If Numbered Then
                    ' A record 12 named Sales becomes "12 - Sales"; OK recovers "12" by taking the
                    ' trimmed text before the first "-".
                    cmbSelect.Items.Add(Trim(dr.GetValue(0)) & " - " & Trim(dr.GetValue(1)))
                ElseIf Not IsDBNull(dr.GetValue(0)) Then
                    cmbSelect.Items.Add(Trim(dr.GetValue(0)))
                End If
            Loop
        Catch ex As Exception
            MsgBox("Unable to fill the selection list. " & ex.Message)
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub refresh_list()
        If rdoUser.Checked Then
            Label1.Text = "User"
            ' Names come from unregistered usage as well, so a user can be listed who has no
            ' tblRegisteredUsage rows for OK to copy.
            fill_list("select username from tblRegisteredUsage union select username from tblUnregisteredUsage", False)
        ElseIf rdoWkstn.Checked Then
            Label1.Text = "Workstation"
            fill_list("select workstationname from tblRegisteredUsage union select workstationname from tblUnregisteredUsage", False)
        Else
            Label1.Text = "Cost Centre"
            fill_list("select RecordNo, CostCentreName from tblSysCostCentre", True)
        End If
    End Sub

    ''' <summary>
    ''' A change raises CheckedChanged on both the button turned off and the one turned on; acting
    ''' only for the checked sender reloads the list once.
    ''' </summary>
    Private Sub rdo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoUser.CheckedChanged, rdoWkstn.CheckedChanged, rdoCost.CheckedChanged
        If CType(sender, RadioButton).Checked And Me.Tag = "Detailed" Then refresh_list()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Trim(cmbSelect.Text) = "" Then
            MsgBox("Nothing Selected")
            Exit Sub
        End If
        Dim Item As String = Trim(cmbSelect.Text)
        Dim strWhere As String
        ' In application mode the AppNo is the text before the first "-", so a description that
        ' itself contains hyphens still yields the number.
        If Me.Tag <> "Detailed" Then
            strWhere = "AppNo=@Item"
            Item = Trim(Mid(Item, 1, InStr(Item, "-") - 1))
        ElseIf rdoUser.Checked Then
            strWhere = "UserName=@Item"
        ElseIf rdoWkstn.Checked Then
            strWhere = "WorkstationName=@Item"
        Else
            ' Matches usage by every user linked to the chosen cost centre record.
            strWhere = "UserName in (select UserName from tblSysUserCostCentreLink where CostCentreRecordNo=@Item)"
            Item = Trim(Mid(Item, 1, InStr(Item, "-") - 1))
        End If

        Dim conn As New SqlConnection(ConnectionString)
        Dim cmdDel As New SqlCommand("Delete from tblTempDetailedReport", conn)
        ' strWhere is only ever one of the fixed texts above; the chosen value reaches SQL as the
        ' @Item parameter.
        Dim cmdIns As New SqlCommand("insert into tblTempDetailedReport (AppNo, startTime, EndTime, FileName, WorkstationName, UserName) " & _
            "select AppNo, startTime, EndTime, FileName, WorkstationName, UserName from tblRegisteredUsage " & _
            "where startTime >= @From and startTime < @To and " & strWhere, conn)
        cmdIns.Parameters.AddWithValue("@From", dtFrom.Value.Date)
        ' @To is midnight after the chosen day and the test is "<", so the whole To day is
        ' included; the same From and To cover that one day's 24 hours.
        cmdIns.Parameters.AddWithValue("@To", dtTo.Value.Date.AddDays(1))
        cmdIns.Parameters.AddWithValue("@Item", Item)
        conn.Open()
        ' The delete runs first so the shared table holds only this selection when the report
        ' reads it.
        cmdDel.ExecuteNonQuery()
        cmdIns.ExecuteNonQuery()
        conn.Close()

        ' The selector is closed before the report opens modally, after both commands have run.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
        frmrptDetailedCCNew.ShowDialog()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
