''' <summary>
''' Counts down from 20 on Timer1 and, at zero, runs Windows' "shutdown /s" to power off the
''' computer; Cancel or closing the form disables the timer, so no shutdown is started.
''' </summary>
Public Class frmShutdown

    Dim intCountdown As Integer

    Private Sub frmShutdown_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Enabled = False
    End Sub

    Private Sub frmShutdown_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        intCountdown = 20
        Timer1.Enabled = True
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The count drops before the label is updated, so the first tick already shows 19.
        intCountdown = intCountdown - 1
        lblShutdown.Text = "Shutting the computer down in " & intCountdown.ToString & " seconds"

        If intCountdown = 0 Then
            ' The timer stops first so later ticks cannot start the process again or count below
            ' zero.
            Timer1.Enabled = False
            Process1.StartInfo.FileName = "shutdown"
            Process1.StartInfo.Arguments = "/s"
            Process1.StartInfo.UseShellExecute = True
            Process1.Start()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Timer1.Enabled = False

    End Sub
End Class
