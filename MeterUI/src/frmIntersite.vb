''' <summary>
''' A dialog that edits two settings stored as values under the same server key in
''' HKEY_LOCAL_MACHINE: a parent name from txtParent and a row of 24 on/off flags from CheckBox0
''' through CheckBox23. On load, the stored values fill the text box and the check boxes. OK writes
''' them back and returns DialogResult.OK. Cancel returns DialogResult.Cancel and writes nothing.
''' Both the load and save paths rely on the same position rule: CheckBoxN maps to character N+1 of
''' the IntersiteHours string.
''' </summary>
Public Class frmIntersite

     ''' <summary>
     ''' Builds the flag string one character at a time, in fixed check box order, so the result is
     ''' always exactly 24 characters of "0" or "1".
     ''' </summary>
     Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim perms As String = ""
        ' Surrounding spaces are removed before saving. The load handler reads the value back
        ' without trimming, so the saved form is what reappears.
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "IntersiteParent", Trim(txtParent.Text))

        ' Each block appends to the right, so CheckBox0 becomes the first character. For example,
        ' with only CheckBox0 and CheckBox23 checked, the string is "100000000000000000000001".
        If CheckBox0.Checked Then
            perms = perms & "1"
        Else
            perms = perms & "0"
        End If

         If CheckBox1.Checked Then
            perms = perms & "1"
        Else
            perms = perms & "0"
        End If
        If CheckBox2.Checked Then
            perms = perms & "1"
       Else
          perms = perms & "0"
       End If

      If CheckBox3.Checked Then
         perms = perms & "1"
      Else
            perms = perms & "0"
      End If

      If CheckBox4.Checked Then
         perms = perms & "1"
      Else
         perms = perms & "0"
      End If

      If CheckBox5.Checked Then
         perms = perms & "1"
      Else
         perms = perms & "0"
      End If

      If CheckBox6.Checked Then
         perms = perms & "1"
      Else
         perms = perms & "0"
      End If

      If CheckBox7.Checked Then
         perms = perms & "1"
      Else
         perms = perms & "0"
      End If

      If CheckBox8.Checked Then
         perms = perms & "1"
      Else
         perms = perms & "0"
      End If
      If CheckBox9.Checked Then
         perms = perms & "1"
      Else
            perms = perms & "0"
      End If
      If CheckBox10.Checked Then
         perms = perms & "1"
      Else
         perms = perms & "0"
      End If
      If CheckBox11.Checked Then
         perms = perms & "1"
      Else
            perms = perms & "0"
      End If
      If CheckBox12.Checked Then
         perms = perms & "1"
      Else
         perms = perms & "0"
      End If
      If CheckBox13.Checked Then
         perms = perms & "1"
      Else
            perms = perms & "0"
      End If

      If CheckBox14.Checked Then
         perms = perms & "1"
      Else
            perms = perms & "0"
      End If

      If CheckBox15.Checked Then
         perms = perms & "1"
      Else
         perms = perms & "0"
      End If

        If CheckBox16.Checked Then
            perms = perms & "1"
      Else
         perms = perms & "0"
      End If

      If CheckBox17.Checked Then
         perms = perms & "1"
      Else
         perms = perms & "0"
      End If

        If CheckBox18.Checked Then
            perms = perms & "1"
      Else
         perms = perms & "0"
      End If

      If CheckBox19.Checked Then
         perms = perms & "1"
      Else
            perms = perms & "0"
      End If
      If CheckBox20.Checked Then
         perms = perms & "1"
      Else
            perms = perms & "0"
      End If
      If CheckBox21.Checked Then
         perms = perms & "1"
      Else
            perms = perms & "0"
      End If

      If CheckBox22.Checked Then
         perms = perms & "1"
      Else
         perms = perms & "0"
      End If
      If CheckBox23.Checked Then
         perms = perms & "1"
      Else
         perms = perms & "0"
      End If
        ' The flags are written as a single string value that frmIntersite_Load parses by
        ' position. If this SetValue or the earlier one throws, the dialog result is not set and
        ' the form stays open.
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "IntersiteHours", perms)
        ' The result is set before Close so that a caller using ShowDialog sees OK only after both
        ' values were written.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
   End Sub

    ''' <summary>
    ''' Leaves both registry values untouched, so any check box edits made in the dialog are
    ''' discarded.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
   End Sub

   ''' <summary>
   ''' Restores the dialog from the registry. The check boxes are set only when a non-empty flag
   ''' string is found; otherwise they keep their designer state.
   ''' </summary>
   Private Sub frmIntersite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      txtParent.Text = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "IntersiteParent", "")
      ' The all-ones default applies only when the key exists but has no IntersiteHours value. If
      ' the key itself is absent, GetValue returns Nothing instead.
      Dim perms As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "IntersiteHours", "111111111111111111111111")

      ' Nothing compares equal to "" in Visual Basic string comparison, so both a missing key and
      ' an empty stored value skip the parsing.
      If Not perms = "" Then
         ' Mid is one-based, so position 1 feeds CheckBox0. Val turns the single character into a
         ' number: "0", a non-digit, or a position past the end of the string all give 0 and leave
         ' the box unchecked. Any digit from 1 to 9 checks it.
         If Val(Mid(perms, 1, 1)) = 0 Then
            CheckBox0.Checked = False
         Else
            CheckBox0.Checked = True
         End If

         If Val(Mid(perms, 2, 1)) = 0 Then
            CheckBox1.Checked = False
         Else
            CheckBox1.Checked = True
         End If
         If Val(Mid(perms, 3, 1)) = 0 Then
            CheckBox2.Checked = False
         Else
            CheckBox2.Checked = True
         End If

         If Val(Mid(perms, 4, 1)) = 0 Then
            CheckBox3.Checked = False
         Else
            CheckBox3.Checked = True
         End If

         If Val(Mid(perms, 5, 1)) = 0 Then
            CheckBox4.Checked = False
         Else
            CheckBox4.Checked = True
         End If

         If Val(Mid(perms, 6, 1)) = 0 Then
            CheckBox5.Checked = False
         Else
            CheckBox5.Checked = True
         End If

         If Val(Mid(perms, 7, 1)) = 0 Then
            CheckBox6.Checked = False
         Else
            CheckBox6.Checked = True
         End If

         If Val(Mid(perms, 8, 1)) = 0 Then
            CheckBox7.Checked = False
         Else
            CheckBox7.Checked = True
         End If
         If Val(Mid(perms, 9, 1)) = 0 Then
            CheckBox8.Checked = False
         Else
            CheckBox8.Checked = True
         End If
         If Val(Mid(perms, 10, 1)) = 0 Then
            CheckBox9.Checked = False
         Else
            CheckBox9.Checked = True
         End If
         If Val(Mid(perms, 11, 1)) = 0 Then
            CheckBox10.Checked = False
         Else
            CheckBox10.Checked = True
         End If
         If Val(Mid(perms, 12, 1)) = 0 Then
            CheckBox11.Checked = False
         Else
            CheckBox11.Checked = True
         End If

         If Val(Mid(perms, 13, 1)) = 0 Then
            CheckBox12.Checked = False
         Else
            CheckBox12.Checked = True
         End If
         If Val(Mid(perms, 14, 1)) = 0 Then
            CheckBox13.Checked = False
         Else
            CheckBox13.Checked = True
         End If

         If Val(Mid(perms, 15, 1)) = 0 Then
            CheckBox14.Checked = False
         Else
            CheckBox14.Checked = True
         End If

         If Val(Mid(perms, 16, 1)) = 0 Then
            CheckBox15.Checked = False
         Else
            CheckBox15.Checked = True
         End If

         If Val(Mid(perms, 17, 1)) = 0 Then
            CheckBox16.Checked = False
         Else
            CheckBox16.Checked = True
         End If

         If Val(Mid(perms, 18, 1)) = 0 Then
            CheckBox17.Checked = False
         Else
            CheckBox17.Checked = True
         End If

         If Val(Mid(perms, 19, 1)) = 0 Then
            CheckBox18.Checked = False
         Else
            CheckBox18.Checked = True
         End If

         If Val(Mid(perms, 20, 1)) = 0 Then
            CheckBox19.Checked = False
         Else
            CheckBox19.Checked = True
         End If
         If Val(Mid(perms, 21, 1)) = 0 Then
            CheckBox20.Checked = False
         Else
            CheckBox20.Checked = True
         End If
         If Val(Mid(perms, 22, 1)) = 0 Then
            CheckBox21.Checked = False
         Else
            CheckBox21.Checked = True
         End If
         If Val(Mid(perms, 23, 1)) = 0 Then
            CheckBox22.Checked = False
         Else
            CheckBox22.Checked = True
         End If
         ' The last position maps to CheckBox23. For example, a stored value of "11" checks
         ' CheckBox0 and CheckBox1, and every later Mid returns "", which unchecks CheckBox2
         ' through CheckBox23. Characters beyond position 24 are ignored.
         If Val(Mid(perms, 24, 1)) = 0 Then
            CheckBox23.Checked = False
         Else
            CheckBox23.Checked = True
         End If


      End If
   End Sub
End Class
