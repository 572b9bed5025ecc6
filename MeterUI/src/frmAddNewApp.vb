' Registers a new application in tblRegisteredApps or edits an existing one, and the form's Tag
' selects the mode: "-1" or empty means a new record, and any other value is the AppNo being
' edited. On load the form fills the inventory and suite combo boxes from the database and, when
' editing, fills the fields from the stored row. Clicking OK refuses names listed in
' MeterIgnore.in, saves the row and may write a denial entry to Denial.ini. It then moves matching
' rows from tblUnregisteredUsage into tblRegisteredUsage under the AppNo returned by the save.
' Each database call opens its own SqlConnection from the connection string read from the
' registry.
Imports System.Data.SqlClient


Public Class frmAddNewApp

    ''' <summary>
    ''' The DataSource registry value is used unchanged as the whole connection string for every
    ''' query on this form.
    ''' </summary>
    Dim Datasource As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "")

    Dim ConnectionString As String = Datasource


    ''' <summary>
    ''' Inserts when Tag is empty and updates the row whose appno equals Tag otherwise. The returned
    ''' number is the chosen suite's AppNo when a suite is picked, so the usage moved afterwards is
    ''' recorded against the suite. Only when no suite is chosen is the saved row's own AppNo looked
    ''' up through GetAppNo. The String AppNo is converted implicitly to the Long result.
    ''' </summary>
    Private Function SaveRegisteredApp() As Long
        Dim AppNo As String = ""
        If Me.Tag = "" Then
            ' Suite items read "AppNo - Description Ver", so this takes the text before the first
            ' "-". For "12 - Office 2010" it gives "12 " with its trailing space kept. If the text
            ' has no "-", InStr returns 0, the Mid length is -1 and Mid throws, which the OK
            ' handler's Try reports.
            AppNo = Mid(cmbSuite.Text, 1, InStr(cmbSuite.Text, "-") - 1)
            ' The sentinel item "99999 - ..." means no suite, so the parent number is stored as an
            ' empty string.
            If Trim(AppNo) = "99999" Then
                AppNo = ""
            End If
            ' Stored as "1" or "0" in UseOriginal, and LoadAppDetails reads it back to choose the
            ' radio button.
            Dim usingorig As Integer
            If rdoOrig.Checked = True Then
                usingorig = 1
            Else
                usingorig = 0
            End If

            Dim savestring As String
            savestring = "insert into tblRegisteredApps (Description, Manufacturer,EXE,Lang,Ver,OriginalFilename, InvName, parentappno, UseOriginal) Values (@Description, @Manufacturer, @Exe, @Lang, @Ver, @OriginalFilename, @InvName, @ParentAppNo, @UseOriginal)"
            Dim conn As New SqlConnection(ConnectionString)
            Dim comm As New SqlCommand(savestring, conn)
            comm.Parameters.AddWithValue("@Description", Trim(Me.txtAppName.Text))
            comm.Parameters.AddWithValue("@Manufacturer", Trim(Me.txtMan.Text))
            comm.Parameters.AddWithValue("@Exe", Trim(Me.txtProcName.Text))
            comm.Parameters.AddWithValue("@Lang", Trim(Me.txtLang.Text))
            comm.Parameters.AddWithValue("@Ver", Trim(Me.txtVer.Text))
            comm.Parameters.AddWithValue("@OriginalFilename", Trim(Me.txtOrig.Text))
            comm.Parameters.AddWithValue("@InvName", Trim(Me.cmbInv.Text))
            comm.Parameters.AddWithValue("@ParentAppNo", AppNo)
            comm.Parameters.AddWithValue("@UseOriginal", CStr(usingorig))
            conn.Open()
            comm.ExecuteNonQuery()
            conn.Close()

            'insert denial if nessecary
            If lblHours.Text <> "" Then
                ' Denial entries go to FilePath\data\ToClient\Denial.ini under section "Denial",
                ' and an empty lblHours skips this step. The key joins name, version and language
                ' with "¦". For example, process "excel.exe", version "14.0" and language "EN"
                ' give "excel.exe¦14.0¦EN". When the original filename identifies the app, the key
                ' is prefixed with "¬". The value written is the text of lblHours.
                Dim Path As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "FilePath", "") & "\data"
                Dim DenialFile As INI = New INI(Path + "\ToClient\Denial.ini")
                If rdoProcName.Checked = True Then
                    DenialFile.WriteString("Denial", Trim(txtProcName.Text) + "¦" + Trim(txtVer.Text) + "¦" + Trim(txtLang.Text), lblHours.Text)
                Else
                    DenialFile.WriteString("Denial", "¬" + Trim(txtOrig.Text) + "¦" + Trim(txtVer.Text) + "¦" + Trim(txtLang.Text), lblHours.Text)
                End If
            End If
        Else
            'updating the application Details
            'get appno from combo box
            If Trim(cmbSuite.Text) <> "" Then
                ' Editing allows an empty suite box, and in that case AppNo stays empty and is
                ' later looked up by GetAppNo.
                AppNo = Trim(Mid(cmbSuite.Text, 1, InStr(cmbSuite.Text, "-") - 1))
            End If
            If Trim(AppNo) = "99999" Then
                AppNo = ""
            End If
            Dim savestring As String
            savestring = "update tblRegisteredApps set Description=@Description, Manufacturer=@Manufacturer, Exe=@Exe, Lang=@Lang, ver=@Ver, OriginalFileName=@OriginalFileName, InvName=@InvName, ParentAppNo=@ParentAppNo, UseOriginal=@UseOriginal where appno=@AppNo"
            Dim conn As New SqlConnection(ConnectionString)
            Dim comm As New SqlCommand(savestring, conn)
            comm.Parameters.AddWithValue("@Description", Trim(txtAppName.Text))
            comm.Parameters.AddWithValue("@Manufacturer", Trim(txtMan.Text))
            comm.Parameters.AddWithValue("@Exe", Trim(txtProcName.Text))
            comm.Parameters.AddWithValue("@Lang", Trim(txtLang.Text))
            comm.Parameters.AddWithValue("@Ver", Trim(txtVer.Text))
            comm.Parameters.AddWithValue("@OriginalFileName", Trim(txtOrig.Text))
            comm.Parameters.AddWithValue("@InvName", Trim(cmbInv.Text))
            comm.Parameters.AddWithValue("@ParentAppNo", Trim(AppNo))
            comm.Parameters.AddWithValue("@UseOriginal", IIf(rdoOrig.Checked, "1", "0"))
            ' Tag holds the AppNo of the record being edited, so it selects the row to update.
            comm.Parameters.AddWithValue("@AppNo", Trim(Me.Tag))
            conn.Open()
            ' The UPDATE returns no result set, so the value from ExecuteScalar is not used.
            comm.ExecuteScalar()
            conn.Close()

            If lblHours.Text <> "" Then
                Dim Path As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "FilePath", "") & "\data"
                Dim DenialFile As INI = New INI(Path + "\ToClient\Denial.ini")
                If rdoProcName.Checked = True Then

                    ' Each write is paired with a Nothing write for the key built from the
                    ' identifier that is not selected. After switching between process name and
                    ' original filename, only the selected key is given the hours value.
                    DenialFile.WriteString("Denial", Trim(txtProcName.Text) + "¦" + Trim(txtVer.Text) + "¦" + Trim(txtLang.Text), lblHours.Text)
                    DenialFile.WriteString("Denial", "¬" + Trim(txtOrig.Text) + "¦" + Trim(txtVer.Text) + "¦" + Trim(txtLang.Text), Nothing)
                Else
                    DenialFile.WriteString("Denial", "¬" + Trim(txtOrig.Text) + "¦" + Trim(txtVer.Text) + "¦" + Trim(txtLang.Text), lblHours.Text)
                    DenialFile.WriteString("Denial", Trim(txtProcName.Text) + "¦" + Trim(txtVer.Text) + "¦" + Trim(txtLang.Text), Nothing)

                End If

            End If

            ' Clearing Tag returns the form to new-record mode once the update has been written.
            Me.Tag = ""
        End If
        If AppNo = "" Then
            ' The same trimmed exe, language, version and original filename that were just saved
            ' are used here, so the lookup finds the saved row.
            AppNo = GetAppNo(Trim(txtProcName.Text), Trim(txtLang.Text), Trim(txtVer.Text), Trim(txtOrig.Text))
        End If
        SaveRegisteredApp = AppNo



    End Function
    ''' <summary>
    ''' ExecuteScalar returns the appno of the first matching row. When no row matches it returns
    ''' Nothing, which converts to 0 in the Integer, so 0 is returned.
    ''' </summary>
    Private Function GetAppNo(ByVal procname, ByVal lang, ByVal ver, ByVal orig) As Object

        Dim Sql As String = "Select appno from tblRegisteredApps where exe=@Exe and Lang=@Lang and Ver=@Ver and OriginalFilename=@OriginalFilename"
        Dim conn As New SqlConnection(ConnectionString)
        Dim comm As New SqlCommand(Sql, conn)
        comm.Parameters.AddWithValue("@Exe", CStr(procname))
        comm.Parameters.AddWithValue("@Lang", CStr(lang))
        comm.Parameters.AddWithValue("@Ver", CStr(ver))
        comm.Parameters.AddWithValue("@OriginalFilename", CStr(orig))
        Dim intresult As Integer
        conn.Open()
        intresult = comm.ExecuteScalar
        conn.Close()
        GetAppNo = intresult

    End Function
    ''' <summary>
    ''' Reads every line of MeterIgnore.in and compares whole lines without case, with no trimming.
    ''' " excel.exe" therefore does not match "excel.exe". ReadAllLines throws if the file is
    ''' missing, and the caller has no Try around this call.
    ''' </summary>
    Private Function checkignoreexists(ByVal procname) As Boolean
        'check if this app is in the meterignore.in
        ' get the file path
        Dim Path As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\server", "FilePath", "") & "\data"
        Dim contents As Object = System.IO.File.ReadAllLines(Path + "\toClient\MeterIgnore.in")
        Dim line As String
        checkignoreexists = False
        For Each line In contents
            If UCase(line) = UCase(procname) Then
                checkignoreexists = True
                Exit For
            End If
        Next
    End Function
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Checks whichever field the selected radio button uses as the identifier, passing the
        ' text untrimmed.
        Dim saveresult As Boolean
        If rdoProcName.Checked Then
            saveresult = checkignoreexists(txtProcName.Text)
        Else
            saveresult = checkignoreexists(txtOrig.Text)
        End If

        If saveresult Then
            MsgBox("Cannot save this application as it is currently registered as an ignored process", MsgBoxStyle.Exclamation, "Ignored process")
            Exit Sub
        End If

        ' This is set before saving. On a modal dialog the form closes once this handler returns,
        ' unless the save fails: the dialog then stays open with the error shown.
        Me.DialogResult = Windows.Forms.DialogResult.OK

        'call save function
        Dim appno As String
        Try
            appno = SaveRegisteredApp()
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End Try


        If rdoProcName.Checked Then
            ' Passes the same identifier the radio button chose, with the AppNo returned by the
            ' save as the owner of the moved usage.
            MoveUsage(Trim(txtProcName.Text), Trim(txtLang.Text), Trim(txtVer.Text), appno)
        Else
            MoveUsage(Trim(txtOrig.Text), Trim(txtLang.Text), Trim(txtVer.Text), appno)
        End If
        ' Clears the edit key and pending hours so that the next showing of this form instance
        ' starts in new-record mode.
        Me.Tag = ""
        lblHours.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs three statements, each on its own connection and with no transaction. It copies the
    ''' matching unregistered usage into tblRegisteredUsage, gives that table's null appno rows the
    ''' supplied number, and then deletes the matched source rows. Because the copy runs before the
    ''' delete, no rows leave the unregistered table until they exist in the registered one.
    ''' </summary>
    Private Sub MoveUsage(ByVal procname As String, ByVal Lang As String, ByVal ver As String, ByVal parentappno As String)
        Dim Sql As String = ""
        If rdoProcName.Checked Then
            ' The radio button decides whether rows are matched on procname or on OriginalExeName,
            ' the same choice the delete at the end makes.
            Sql = "Insert into tblRegisteredUsage (StartTime, EndTime, PID, Filename, workstationname, username) Select StartTime, EndTime, PID, Filename, workstationname, username from tblUnregisteredUsage where procname=@ProcName and lang =@Lang and ver = @Ver"
        Else
            Sql = "Insert into tblRegisteredUsage (StartTime, EndTime, PID, Filename, workstationname, username) Select StartTime, EndTime, PID, Filename, workstationname, username from tblUnregisteredUsage where OriginalExeName=@ProcName and lang =@Lang and ver = @Ver"
        End If
        Dim conn As New SqlConnection(ConnectionString)
        Dim comm As New SqlCommand(Sql, conn)
        comm.Parameters.AddWithValue("@ProcName", procname)
        comm.Parameters.AddWithValue("@Lang", Lang)
        comm.Parameters.AddWithValue("@Ver", ver)
        conn.Open()
        comm.ExecuteNonQuery()
        conn.Close()

        ' Every row with a null appno is updated, including any that were not copied in this call.
        Sql = "Update tblregisteredUsage set appno=@AppNo where appno is null"
        Dim conn2 As New SqlConnection(ConnectionString)
        Dim comm2 As New SqlCommand(Sql, conn2)
        comm2.Parameters.AddWithValue("@AppNo", parentappno)
        conn2.Open()
        comm2.ExecuteNonQuery()
        conn2.Close()


        ' Uses the same filter as the copy, so exactly the rows matched there are removed.
        If rdoProcName.Checked Then
            Sql = "Delete from tblUnregisteredUsage where ProcName=@ProcName and lang=@Lang and ver =@Ver"
        Else
            Sql = "Delete from tblUnregisteredUsage where OriginalExeName=@ProcName and lang=@Lang and ver =@Ver"
        End If
        Dim conn3 As New SqlConnection(ConnectionString)
        Dim comm3 As New SqlCommand(Sql, conn3)
        comm3.Parameters.AddWithValue("@ProcName", procname)
        comm3.Parameters.AddWithValue("@Lang", Lang)
        comm3.Parameters.AddWithValue("@Ver", ver)
        conn3.Open()
        comm3.ExecuteNonQuery()
        conn3.Close()

    End Sub

    ''' <summary>
    ''' Resets Tag and lblHours in the same way OK does, so a cancelled edit does not carry over
    ''' into the next showing.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Tag = ""
        lblHours.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills cmbInv with each distinct AppName in tblAudit. Any error, including CStr on a null
    ''' AppName, ends the loop silently and leaves whatever was already added.
    ''' </summary>
    Private Sub refresh_AuditList()
        'This function reads the tblAudit table from the database 
        cmbInv.Items.Clear()
        Dim Sql As String = "select Distinct AppName from tblAudit"
        Dim conn As New SqlConnection(ConnectionString)
        Dim comm As New SqlCommand(Sql, conn)
        Dim Appname As String
        Try
            'Open Database connection
            conn.Open()
            Dim dr As SqlDataReader = comm.ExecuteReader()
            While dr.Read
                Appname = Trim(CStr(dr.GetValue(0)))
                cmbInv.Items.Add(Appname)
            End While

        Catch ex As Exception

        Finally
            conn.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Lists in frmSuiteMembers the Description of every app whose ParentAppNo equals the given
    ''' number. btnShowSuite passes the AppNo being edited. Errors are swallowed, so the list may be
    ''' empty or partial.
    ''' </summary>
    Private Sub EnumSuiteMembers(ByVal ParentAppNo As String)

        frmSuiteMembers.lstSuiteMembers.Items.Clear()
        Dim Sql As String = "select Description from tblregisteredApps where ParentAppNo=@ParentAppNo"
        Dim conn As New SqlConnection(ConnectionString)
        Dim comm As New SqlCommand(Sql, conn)
        comm.Parameters.AddWithValue("@ParentAppNo", ParentAppNo)
        Dim Description As String
        Try
            'Open Database connection
            conn.Open()
            Dim dr As SqlDataReader = comm.ExecuteReader()
            While dr.Read
                Description = Trim(CStr(dr.GetValue(0)))
                frmSuiteMembers.lstSuiteMembers.Items.Add(Description)
            End While

        Catch ex As Exception

        Finally
            conn.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Fills cmbSuite with the sentinel item followed by each app that has no parent, in the form
    ''' "AppNo - Description Ver". For example, a row with Appno 12, Description "Office" and Ver
    ''' "2010" appears as "12 - Office 2010". SelectedAppNo is selected when it appears in the list,
    ''' and callers pass 99999, which becomes "99999".
    ''' </summary>
    Private Sub refresh_SuiteList(ByVal SelectedAppNo As String)

        cmbSuite.Items.Clear()
        Dim Sql As String = "select Description, Appno, Ver from tblRegisteredApps where (parentappno='' or parentappno is null)"
        Dim conn As New SqlConnection(ConnectionString)
        Dim comm As New SqlCommand(Sql, conn)

        cmbSuite.Items.Add("99999 - This app is not part of a suite")

        Dim appname As String
        Dim appno As String
        Dim appver As String
        Dim Selected As Boolean

        Try
            'Open Database connection
            conn.Open()

            Dim dr As SqlDataReader = comm.ExecuteReader()
            While dr.Read
                appname = Trim(CStr(dr.GetValue(0)))
                appno = Trim(CStr(dr.GetValue(1)))
                appver = Trim(CStr(dr.GetValue(2)))
                ' The app being edited is left out, so it can't be chosen as its own suite.
                If appno <> Me.Tag Then
                    cmbSuite.Items.Add(appno + " - " + appname + " " + appver)
                    If SelectedAppNo = appno Then
                        cmbSuite.SelectedItem = appno + " - " + appname + " " + appver
                        Selected = True
                    End If
                End If
            End While

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            conn.Close()
        End Try
        ' Falls back to the sentinel when no listed app matched, for example when the stored
        ' parent is empty.
        If SelectedAppNo = "99999" Or Selected = False Then
            cmbSuite.SelectedItem = "99999 - This app is not part of a suite"
        End If

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub
    ''' <summary>
    ''' Fills the fields by column position, so the ordinals depend on the column order of
    ''' tblRegisteredApps: 1 Description, 2 Exe, 3 Lang, 4 Ver, 5 OriginalFilename, 6 Manufacturer,
    ''' 7 InvName, 8 ParentAppNo and 9 UseOriginal. Column 8 is returned as the parent AppNo. A null
    ''' in any column makes CStr throw, and the Catch swallows it, leaving the later fields
    ''' unchanged.
    ''' </summary>
    Private Function LoadAppDetails(ByVal AppNo As String) As String
        Dim ppath As String = ""
        Dim Sql As String = "Select * from tblRegisteredApps where AppNo=@AppNo"
        Dim conn As New SqlConnection(ConnectionString)
        Dim comm As New SqlCommand(Sql, conn)
        comm.Parameters.AddWithValue("@AppNo", Trim(AppNo))

        Try
            'Open Database connection
            conn.Open()

            Dim dr As SqlDataReader = comm.ExecuteReader()
            While dr.Read
                Me.txtAppName.Text = Trim(CStr(dr.GetValue(1)))
                Me.txtMan.Text = Trim(CStr(dr.GetValue(6)))
                Me.txtLang.Text = Trim(CStr(dr.GetValue(3)))
                Me.txtVer.Text = Trim(CStr(dr.GetValue(4)))
                Me.txtProcName.Text = Trim(CStr(dr.GetValue(2)))
                Me.txtOrig.Text = Trim(CStr(dr.GetValue(5)))
                Me.cmbInv.Text = Trim(CStr(dr.GetValue(7)))
                ' The trimmed text is compared to the number 1 through late-bound conversion, so
                ' "1" selects the original-filename radio button.
                If Trim(CStr(dr.GetValue(9))) = 1 Then
                    rdoOrig.Checked = True
                Else
                    rdoProcName.Checked = True
                End If
                ppath = Trim(CStr(dr.GetValue(8)))
            End While

        Catch ex As Exception

        Finally
            conn.Close()
            'get the total licenses
            Dim Sql2 = "Select  sum(NoOfLicenses) from tblLicenses where RegisteredAppNo=@RegisteredAppNo"
            Dim conn2 As New SqlConnection(ConnectionString)
            Dim comm2 As New SqlCommand(Sql2, conn2)
            comm2.Parameters.AddWithValue("@RegisteredAppNo", Trim(Me.Tag))
            Try
                conn2.Open()
                Dim lic As Long
                lic = comm2.ExecuteScalar()
                conn2.Close()
                lblLic.Text = lic
            Catch ex2 As Exception
                lblLic.Text = 0
            End Try

        End Try
        LoadAppDetails = ppath

    End Function

    ''' <summary>
    ''' Tag "-1" and an empty Tag both start a new registration. Only the empty branch clears the
    ''' text fields and lblLic, while only the "-1" branch clears lblHours. Any other Tag is an
    ''' AppNo to edit.
    ''' </summary>
    Private Sub frmAddNewApp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        refresh_AuditList()
        If Me.Tag = "-1" Then 'new App
            Me.Tag = ""
            Me.Text = "Register Application"
            refresh_SuiteList(99999)
            btnShowSuite.Visible = False
            cmbSuite.Enabled = True
            lblHours.Text = ""
            rdoProcName.Checked = True
            txtAppName.Select()
        ElseIf Me.Tag <> "" Then
            Me.Text = "Edit Registered Application"
            'disable suite box if children are present
            'refreshing suitelist;
            Dim ParentAppNo As String
            ParentAppNo = LoadAppDetails(Me.Tag)
            refresh_SuiteList(ParentAppNo)
            ' An app that already has child apps keeps its suite box disabled, so it can't be
            ' placed under another suite, and its members can be viewed instead.
            Dim intchildren = GetSuiteChildren(Me.Tag)

            If intchildren > 0 Then
                btnShowSuite.Visible = True
                cmbSuite.Enabled = False
            Else
                btnShowSuite.Visible = False
                cmbSuite.Enabled = True
            End If

        Else ' new app
            Me.Text = "Register Application"
            'allow this entity to be in a suite
            Me.txtAppName.Text = ""
            Me.txtMan.Text = ""
            Me.txtLang.Text = ""
            Me.txtVer.Text = ""
            Me.txtProcName.Text = ""
            Me.txtOrig.Text = ""
            Me.cmbInv.Text = ""
            Me.lblLic.Text = ""

            refresh_SuiteList(99999)
            btnShowSuite.Visible = False
            cmbSuite.Enabled = True
            rdoProcName.Checked = True
            txtAppName.Select()

        End If
    End Sub

    ''' <summary>
    ''' Counts the distinct apps whose ParentAppNo equals the given number and returns 0 on any
    ''' error.
    ''' </summary>
    Private Function GetSuiteChildren(ByVal ParentAppNo As String) As Integer
        Dim children As Long
        Dim SQLString As String = "SELECT count(distinct Appno) FROM tblRegisteredApps WHERE ParentAppNo =@ParentAppNo"

        Dim conn As New SqlConnection(ConnectionString)
        Dim comm As New SqlCommand(SQLString, conn)
        comm.Parameters.AddWithValue("@ParentAppNo", Trim(ParentAppNo))
        Try
            conn.Open()
            children = comm.ExecuteScalar()
            conn.Close()
            GetSuiteChildren = children
        Catch ex As Exception
            GetSuiteChildren = 0
        End Try
    End Function
    Private Sub fmeApp_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fmeApp.Enter

    End Sub

    ''' <summary>
    ''' Licenses can only be maintained for a saved record. Its AppNo is handed to frmMaintainLic
    ''' through that form's Tag.
    ''' </summary>
    Private Sub btnMaintain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaintain.Click
        If Me.Tag = "" Then
            MsgBox("You can only maintain licenses when your product has been created and you are editing a product")
            Exit Sub
        End If

        frmMaintainLic.Tag = (Me.Tag)
        frmMaintainLic.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows one message box for each distinct tblAudit row with the selected inventory name. No
    ''' box appears when nothing matches or the query fails.
    ''' </summary>
    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click

        Dim appname As String
        Dim language As String
        Dim version As String
        Dim uninstall As String
        Dim location As String

        Dim Sql As String = "Select distinct AppName, Lang, Ver, UninstallString, InstallLocation from tblAudit where AppName=@AppName"
        Dim conn As New SqlConnection(ConnectionString)
        Dim comm As New SqlCommand(Sql, conn)
        comm.Parameters.AddWithValue("@AppName", Trim(cmbInv.Text))
        Try
            'Open Database connection
            conn.Open()
            Dim dr As SqlDataReader = comm.ExecuteReader()
            While dr.Read
                appname = Trim(CStr(dr.GetValue(0)))
                language = Trim(CStr(dr.GetValue(1)))
                version = Trim(CStr(dr.GetValue(2)))
                uninstall = Trim(CStr(dr.GetValue(3)))
                location = Trim(CStr(dr.GetValue(4)))

                MsgBox("Application Name = " + appname + vbCr + "Language = " + language + vbCr + "Version = " + version + vbCr + "Uninstall String = " + uninstall + vbCr + "Install Location = " + location + vbCr, MsgBoxStyle.Information, "Inventory Further Details")

            End While

        Catch ex As Exception

        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub btnShowSuite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSuite.Click
        ' The label is set before the list is filled and the dialog is shown, so both are ready
        ' before frmSuiteMembers appears.
        frmSuiteMembers.lblSuite.Text = "Suite Members for " + txtAppName.Text + " :"
        EnumSuiteMembers(Me.Tag)
        frmSuiteMembers.ShowDialog()

    End Sub


    Private Sub cmbSuite_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSuite.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Passes the Denial.ini key for this app to frmDenial through its Tag, in the same format
    ''' SaveRegisteredApp writes. When lblHours holds a value the key is prefixed with "*", as in
    ''' "*excel.exe¦14.0¦EN". An empty Tag here means no saved record, and frmDenial.Tag is cleared
    ''' before leaving.
    ''' </summary>
    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettings.Click
        If Me.Tag = "" Then
            MsgBox("You can only maintain Denial settings when your product has been created and you are editing a product")
            frmDenial.Tag = ""
            Exit Sub
        End If


        If lblHours.Text <> "" Then
            If rdoProcName.Checked = True Then
                frmDenial.Tag = "*" + Trim(txtProcName.Text) + "¦" + Trim(txtVer.Text) + "¦" + Trim(txtLang.Text)
            Else
                frmDenial.Tag = "*¬" + Trim(txtOrig.Text) + "¦" + Trim(txtVer.Text) + "¦" + Trim(txtLang.Text)
            End If
        Else
            If rdoProcName.Checked = True Then
                frmDenial.Tag = Trim(txtProcName.Text) + "¦" + Trim(txtVer.Text) + "¦" + Trim(txtLang.Text)
            Else
                frmDenial.Tag = "¬" + Trim(txtOrig.Text) + "¦" + Trim(txtVer.Text) + "¦" + Trim(txtLang.Text)
            End If

        End If
        frmDenial.ShowDialog()
    End Sub


    ''' <summary>
    ''' Enables only the text box the selected identifier uses, so the user edits the field that
    ''' save and usage matching will read.
    ''' </summary>
    Private Sub rdoProcName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoProcName.CheckedChanged
        txtProcName.Enabled = True
        txtOrig.Enabled = False
    End Sub

    Private Sub rdoOrig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoOrig.CheckedChanged
        txtProcName.Enabled = False
        txtOrig.Enabled = True
    End Sub


End Class
