''' <summary>
''' Dialog for editing a weekly denial schedule: for each day, Sunday first, a start and end hour
''' marks a block of hours 0 to 23, or the whole week is set to always or never. BuildBitmask turns
''' the choices into seven tab-separated integers, each a marker 1 followed by 24 hour bits read as
''' binary, and OK writes them plus the trimmed message into frmAddNewApp.lblHours. On load, Tag
''' picks the source: a leading "*" reads that same label back, otherwise Tag is a key into
''' Denial.ini under the registry-configured FilePath. Load decodes each integer with Bin back into
''' spinner values, and the three radio handlers enable or disable the fourteen spinners.
''' </summary>
Public Class frmDenial
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim Mask As String

        ' Each day's end spinner is compared with its start through Val, so 9 to 17 passes while
        ' 17 to 9 stops here and leaves the dialog open with nothing written.
        If Val(Sun2.Value) < Val(sun1.Value) Or Val(Mon2.Value) < Val(Mon1.Value) Or Val(tue2.Value) < Val(Tue1.Value) Or Val(Wed2.Value) < Val(Wed1.Value) Or Val(Thu2.Value) < Val(Thu1.Value) Or Val(Fri2.Value) < Val(Fri1.Value) Or Val(Sat2.Value) < Val(Sat1.Value) Then
            MsgBox("End time cannot be before the start time")
            Exit Sub
        End If

        If Val(sun1.Value) > Val(Sun2.Value) Or Val(Mon1.Value) > Val(Mon2.Value) Or Val(Tue1.Value) > Val(tue2.Value) Or Val(Wed1.Value) > Val(Wed2.Value) Or Val(Thu1.Value) > Val(Thu2.Value) Or Val(Fri1.Value) > Val(Fri2.Value) Or Val(Sat1.Value) > Val(Sat2.Value) Then
            MsgBox("Start time cannot be after the end time")
            Exit Sub
        End If

        ' The mask is built only after both range checks pass.
        Mask = BuildBitmask()
        ' The label holds seven tab-separated day values, then a tab and the message; Load parses
        ' this same layout back when Tag starts with "*", taking the message from the eighth
        ' field.
        frmAddNewApp.lblHours.Text = Mask & vbTab & Trim(txtMessage.Text)
        ' Setting DialogResult before Close lets the caller of ShowDialog tell an accepted edit
        ' from a cancelled one.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' In timed mode each day starts as "1" and gains one character per hour 0 to 23, "1" when the
    ''' hour lies within start..end inclusive, so every day string is 25 characters with the marker
    ''' set and Load can rely on a fixed width. Example: 9 to 17 gives "1", nine 0s, nine 1s and six
    ''' 0s, which is 16809920.
    ''' </summary>
    Private Function BuildBitmask() As String
        Dim sunday As String = "1" ' set first bit to 1 - this should never change
        Dim monday As String = "1"
        Dim tuesday As String = "1"
        Dim wednesday As String = "1"
        Dim thursday As String = "1"
        Dim friday As String = "1"
        Dim saturday As String = "1"
        Dim i As Int16
        Dim inIt As Boolean

        If rdoAlways.Checked = True Then
            ' Always and Never are written as fixed literals rather than computed; Load compares
            ' against these exact strings to restore the radio choice, so both places must change
            ' together.
            BuildBitmask = "33554430" & vbTab & "33554430" & vbTab & "33554430" & vbTab & "33554430" & vbTab & "33554430" & vbTab & "33554430" & vbTab & "33554430"
        Else
            If rdoNever.Checked = True Then
                BuildBitmask = "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0"
            Else
                inIt = False
                For i = 0 To 23
                    ' The hour is compared with the spinner value itself, so a fractional bound
                    ' covers only the whole hours inside it: 8.5 to 17 marks hours 9 through 17.
                    If i >= sun1.Value And i <= Sun2.Value Then
                        inIt = True
                    Else
                        inIt = False
                    End If

                    If inIt = True Then
                        sunday = sunday & "1"
                    Else
                        sunday = sunday & "0"
                    End If
                Next

                inIt = False
                For i = 0 To 23
                    If i >= Mon1.Value And i <= Mon2.Value Then
                        inIt = True
                    Else
                        inIt = False
                    End If

                    If inIt = True Then
                        monday = monday & "1"
                    Else
                        monday = monday & "0"
                    End If
                Next

                inIt = False
                For i = 0 To 23
                    If i >= Tue1.Value And i <= tue2.Value Then
                        inIt = True
                    Else
                        inIt = False
                    End If

                    If inIt = True Then
                        tuesday = tuesday & "1"
                    Else
                        tuesday = tuesday & "0"
                    End If
                Next

                inIt = False
                For i = 0 To 23
                    If i >= Wed1.Value And i <= Wed2.Value Then
                        inIt = True
                    Else
                        inIt = False
                    End If

                    If inIt = True Then
                        wednesday = wednesday & "1"
                    Else
                        wednesday = wednesday & "0"
                    End If
                Next

                inIt = False
                For i = 0 To 23
                    If i >= Thu1.Value And i <= Thu2.Value Then
                        inIt = True
                    Else
                        inIt = False
                    End If

                    If inIt = True Then
                        thursday = thursday & "1"
                    Else
                        thursday = thursday & "0"
                    End If
                Next

                inIt = False
                For i = 0 To 23
                    If i >= Fri1.Value And i <= Fri2.Value Then
                        inIt = True
                    Else
                        inIt = False
                    End If

                    If inIt = True Then
                        friday = friday & "1"
                    Else
                        friday = friday & "0"
                    End If
                Next

                inIt = False
                For i = 0 To 23
                    If i >= Sat1.Value And i <= Sat2.Value Then
                        inIt = True
                    Else
                        inIt = False
                    End If

                    If inIt = True Then
                        saturday = saturday & "1"

                    Else
                        saturday = saturday & "0"
                    End If
                Next
                ' Convert.ToInt32 with base 2 reads each 25-digit string. Str puts a leading space
                ' before each number, so timed-mode fields never match the unspaced Always and
                ' Never literals on load.
                BuildBitmask = Str(Convert.ToInt32(sunday, 2)) & vbTab & Str(Convert.ToInt32(monday, 2)) & vbTab & Str(Convert.ToInt32(tuesday, 2)) & vbTab & Str(Convert.ToInt32(wednesday, 2)) & vbTab & Str(Convert.ToInt32(thursday, 2)) & vbTab & Str(Convert.ToInt32(friday, 2)) & vbTab & Str(Convert.ToInt32(saturday, 2))


            End If
        End If

    End Function


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel leaves frmAddNewApp.lblHours as it was, so reopening with a "*" Tag shows the
        ' previous schedule.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Label7_Click(sender As System.Object, e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub Sun2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sun2.Click

    End Sub

    Private Sub Sun2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sun2.LostFocus

    End Sub

    Private Sub Sun2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sun2.ValueChanged

    End Sub

    Private Sub Tue1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tue1.ValueChanged

    End Sub

    Private Sub Fri1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fri1.ValueChanged

    End Sub

    Private Sub Sat2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sat2.ValueChanged

    End Sub

    Private Sub txtMessage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMessage.TextChanged

    End Sub

    Private Sub rdoNever_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNever.CheckedChanged
        ' Acts only when this button becomes checked, so a CheckedChanged raised when it is
        ' cleared changes nothing.
        If rdoNever.Checked = True Then
            sun1.Enabled = False
            Sun2.Enabled = False
            Mon1.Enabled = False
            Mon2.Enabled = False
            Tue1.Enabled = False
            tue2.Enabled = False
            Wed1.Enabled = False
            Wed2.Enabled = False
            Thu1.Enabled = False
            Thu2.Enabled = False
            Fri1.Enabled = False
            Fri2.Enabled = False
            Sat1.Enabled = False
            Sat2.Enabled = False
        End If

    End Sub

    Private Sub rdoAlways_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAlways.CheckedChanged
        ' BuildBitmask ignores the spinners for Always, so they are disabled just as for Never.
        If rdoAlways.Checked = True Then
            sun1.Enabled = False
            Sun2.Enabled = False
            Mon1.Enabled = False
            Mon2.Enabled = False
            Tue1.Enabled = False
            tue2.Enabled = False
            Wed1.Enabled = False
            Wed2.Enabled = False
            Thu1.Enabled = False
            Thu2.Enabled = False
            Fri1.Enabled = False
            Fri2.Enabled = False
            Sat1.Enabled = False
            Sat2.Enabled = False
        End If
    End Sub

    Private Sub rdoTimes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTimes.CheckedChanged
        ' Timed mode is the only one whose spinner values BuildBitmask reads, so all fourteen are
        ' re-enabled here.
        If rdoTimes.Checked = True Then
            sun1.Enabled = True
            Sun2.Enabled = True
            Mon1.Enabled = True
            Mon2.Enabled = True
            Tue1.Enabled = True
            tue2.Enabled = True
            Wed1.Enabled = True
            Wed2.Enabled = True
            Thu1.Enabled = True
            Thu2.Enabled = True
            Fri1.Enabled = True
            Fri2.Enabled = True
            Sat1.Enabled = True
            Sat2.Enabled = True
        End If
    End Sub

    Private Sub sun1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sun1.Click

    End Sub

    Private Sub sun1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sun1.LostFocus

    End Sub

    Private Sub sun1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sun1.MouseUp

    End Sub

    Private Sub sun1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sun1.ValueChanged

    End Sub

    Private Sub frmDenial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim hours() As String
        Dim sundayHrs As String = ""
        Dim mondayHrs As String = ""
        Dim tuesdayhrs As String = ""
        Dim wednesdayHrs As String = ""
        Dim thursdayHrs As String = ""
        Dim fridayHrs As String = ""
        Dim saturdayHrs As String = ""

        Dim tmp As String = ""
        Dim Dinte As Integer = 0
        Dim iNte As Integer = 0
        ' Checking Never first runs its handler and disables the spinners; a later radio check in
        ' this method overrides it.
        rdoNever.Checked = True
        Dim mask As String = ""

        ' A leading "*" in Tag means the schedule comes from frmAddNewApp.lblHours as written by
        ' OK; the marker is stripped so Tag keeps only the key.
        If Mid(Me.Tag, 1, 1) = "*" Then
            mask = frmAddNewApp.lblHours.Text
            Me.Tag = Mid(Me.Tag, 2)
        Else
            Dim path As String
            Dim iniFile As INI
            ' Otherwise Tag is the key in the Denial section of Denial.ini, in the data\ToClient
            ' folder beneath the registry FilePath; an empty result takes the Else branch at the
            ' end.
            path = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "FilePath", "") & "\data"
            iniFile = New INI(path + "\ToClient\Denial.ini")
            mask = iniFile.GetString("Denial", Me.Tag, "")
        End If


        hours = mask.Split(vbTab)

        ' A non-empty mask is read as seven day fields; the eighth, the message, may be absent,
        ' and the Try treats the out-of-range index as no message.
        If mask <> "" Then
            sundayHrs = hours(0)
            mondayHrs = hours(1)
            tuesdayhrs = hours(2)
            wednesdayHrs = hours(3)
            thursdayHrs = hours(4)
            fridayHrs = hours(5)
            saturdayHrs = hours(6)
            Try
                txtMessage.Text = hours(7)
            Catch ex As Exception
                txtMessage.Text = ""
            End Try

            ' An exact match with BuildBitmask's literals selects Always; the spinners get a 9 to
            ' 17 default so switching to timed mode shows a usable range.
            If sundayHrs = "33554430" And mondayHrs = "33554430" And tuesdayhrs = "33554430" And wednesdayHrs = "33554430" And thursdayHrs = "33554430" And fridayHrs = "33554430" And saturdayHrs = "33554430" Then
                'access is always denied
                rdoAlways.Checked = True
                sun1.Value = 9
                Sun2.Value = 17
                Mon1.Value = 9
                Mon2.Value = 17
                Tue1.Value = 9
                tue2.Value = 17
                Wed1.Value = 9
                Wed2.Value = 17
                Thu1.Value = 9
                Thu2.Value = 17
                Fri1.Value = 9
                Fri2.Value = 17
                Sat1.Value = 9
                Sat2.Value = 17
                Exit Sub
            End If

            ' The same literal match and 9 to 17 default apply for Never.
            If sundayHrs = "0" And mondayHrs = "0" And tuesdayhrs = "0" And wednesdayHrs = "0" And thursdayHrs = "0" And fridayHrs = "0" And saturdayHrs = "0" Then
                'access is never denied
                rdoNever.Checked = True
                sun1.Value = 9
                Sun2.Value = 17
                Mon1.Value = 9
                Mon2.Value = 17
                Tue1.Value = 9
                tue2.Value = 17
                Wed1.Value = 9
                Wed2.Value = 17
                Thu1.Value = 9
                Thu2.Value = 17
                Fri1.Value = 9
                Fri2.Value = 17
                Sat1.Value = 9
                Sat2.Value = 17
                Exit Sub
            End If

            'access denied at a certain time

            rdoTimes.Checked = True

            'SUNDAY
            tmp = Bin(CType(sundayHrs, Long))
            ' Bin of a timed-mode value has 25 digits because of the marker bit; dropping it
            ' leaves 24 characters where position p stands for hour p - 1, so the first 1 at
            ' position Dinte gives start Dinte - 1.
            tmp = Mid(tmp, 2)
            ' For 16809920 the first 1 is at position 10, giving a start of 9. A day with no 1, saved
            ' from a fractional start and end that enclose no whole hour, loads as 0.5 to 0.5, which
            ' saves the same.
            Dinte = InStr(tmp, "1")
            sun1.Value = IIf(Dinte = 0, 0.5, Dinte - 1)
            ' The end comes from the first 0 at or after the start: the run's last 1 sits one
            ' place earlier, so end = iNte - 2. For 16809920 the 1s fill positions 10 to 18, iNte
            ' is 19 and the end is 17. No 0 means the run reaches hour 23, hence 25. Math.Max
            ' keeps InStr's start at 1 when no 1 exists, and that result is then unused. Only the
            ' first run of 1s is recovered, which is all BuildBitmask writes.
            iNte = InStr(Math.Max(Dinte, 1), tmp, "0")
            If iNte = 0 Then
                iNte = 25
            End If
            Sun2.Value = IIf(Dinte = 0, 0.5, iNte - 2)

            'MONDAY
            tmp = Bin(CType(mondayHrs, Long))
            ' Monday through Saturday repeat the Sunday decoding with their own spinner pair.
            tmp = Mid(tmp, 2)
            Dinte = InStr(tmp, "1")
            Mon1.Value = IIf(Dinte = 0, 0.5, Dinte - 1)
            iNte = InStr(Math.Max(Dinte, 1), tmp, "0")
            If iNte = 0 Then
                iNte = 25
            End If
            Mon2.Value = IIf(Dinte = 0, 0.5, iNte - 2)

            'TUESDAY
            tmp = Bin(CType(tuesdayhrs, Long))
            tmp = Mid(tmp, 2)
            Dinte = InStr(tmp, "1")
            Tue1.Value = IIf(Dinte = 0, 0.5, Dinte - 1)
            iNte = InStr(Math.Max(Dinte, 1), tmp, "0")
            If iNte = 0 Then
                iNte = 25
            End If
            tue2.Value = IIf(Dinte = 0, 0.5, iNte - 2)

            'WEDNEDSDAY
            tmp = Bin(CType(wednesdayHrs, Long))
            tmp = Mid(tmp, 2)
            Dinte = InStr(tmp, "1")
            Wed1.Value = IIf(Dinte = 0, 0.5, Dinte - 1)
            iNte = InStr(Math.Max(Dinte, 1), tmp, "0")
            If iNte = 0 Then
                iNte = 25
            End If
            Wed2.Value = IIf(Dinte = 0, 0.5, iNte - 2)

            'THURSDAY
            tmp = Bin(CType(thursdayHrs, Long))
            tmp = Mid(tmp, 2)
            Dinte = InStr(tmp, "1")
            Thu1.Value = IIf(Dinte = 0, 0.5, Dinte - 1)
            iNte = InStr(Math.Max(Dinte, 1), tmp, "0")
            If iNte = 0 Then
                iNte = 25
            End If
            Thu2.Value = IIf(Dinte = 0, 0.5, iNte - 2)

            'FRIDAY
            tmp = Bin(CType(fridayHrs, Long))
            tmp = Mid(tmp, 2)
            Dinte = InStr(tmp, "1")
            Fri1.Value = IIf(Dinte = 0, 0.5, Dinte - 1)
            iNte = InStr(Math.Max(Dinte, 1), tmp, "0")
            If iNte = 0 Then
                iNte = 25
            End If
            Fri2.Value = IIf(Dinte = 0, 0.5, iNte - 2)

            'SATURDAY
            tmp = Bin(CType(saturdayHrs, Long))
            tmp = Mid(tmp, 2)
            Dinte = InStr(tmp, "1")
            Sat1.Value = IIf(Dinte = 0, 0.5, Dinte - 1)
            iNte = InStr(Math.Max(Dinte, 1), tmp, "0")
            If iNte = 0 Then
                iNte = 25
            End If
            Sat2.Value = IIf(Dinte = 0, 0.5, iNte - 2)

        Else
            ' An empty mask shows Never with no message and keeps the spinners' existing values.
            txtMessage.Text = ""
            rdoNever.Checked = True
        End If
    End Sub


    'return binary string
    Private Function Bin(ByVal x As Long) As String
        Dim tmp As String = ""
        ' Digits come least significant first by repeated division by 2, each prepended; the Do
        ' loop runs at least once, so 0 yields "0".
        Do
            If (x Mod 2) <> 0 Then tmp = "1" & tmp Else tmp = "0" & tmp
            x = x \ 2
        Loop While x >= 1
        Bin = tmp

    End Function

    Private Sub Mon2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Mon2.ValueChanged

    End Sub
End Class
