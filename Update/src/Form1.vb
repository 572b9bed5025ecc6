''' <summary>
''' On load, waits until no process named like the meter is running, swaps in a "New_"-prefixed copy
''' of its executable when one exists, launches the executable and ends the program.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim localname As String
        localname = "Welvelia Enterprise Meter.exe"

        Dim running As Boolean = CheckRunning()
        ' Checks every five seconds on the UI thread, so the form stays unresponsive while
        ' waiting.
        While running
            running = CheckRunning()
            Threading.Thread.Sleep(5000)
        End While


        Try
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & "New" & "_" & localname) Then
                ' The old file must go first, because File.Move fails when the destination exists.
                System.IO.File.Delete(My.Application.Info.DirectoryPath & "\" & localname)
                System.IO.File.Move(My.Application.Info.DirectoryPath & "\" & "New" & "_" & localname, My.Application.Info.DirectoryPath & "\" & localname)
            End If

            ' Runs whether or not a replacement was found.
            Call Shell(System.IO.Path.Combine(My.Application.Info.DirectoryPath, localname), AppWinStyle.NormalFocus)
        Catch ex As Exception
            MsgBox("Unable to perform upgrade. " & ex.Message)
        End Try

        End
    End Sub


    Private Function CheckRunning()

        Dim p() As Process = Process.GetProcessesByName("Welvelia Enterprise Meter")

        ' GetProcessesByName takes the name without ".exe".
        Return p.Length > 0
    End Function
End Class
