''' <summary>
''' Schedules a chosen program to start at the time in DateTimePicker1 and, optionally, to be killed
''' at a stop time, logging each step with a timestamp to txtStatus. btnStart_Click locks the inputs
''' and arms Timer1, whose tick calls StartProgram once the time arrives; StartProgram launches
''' Process1 and either arms tmrStop or unlocks the inputs. tmrStop's tick calls KillTheProgram,
''' which may arm tmrShutdown. The stop-time flags are shared state read here but set through the
''' stop-time dialog.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Holds the path read from the registry at load, so that closing writes the setting only when
    ''' txtFilename differs from it.
    ''' </summary>
    Dim strProgramName As String

    Private Sub btnSelectFile_Click(sender As System.Object, e As System.EventArgs) Handles btnSelectFile.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Select Program"
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        txtFilename.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub btnStart_Click(sender As System.Object, e As System.EventArgs) Handles btnStart.Click

        If txtFilename.Text = "" Then Exit Sub

        txtStatus.Text &= Now() & "  Waiting for Set Time " & Chr(151) & Chr(187) & " " & DateTimePicker1.Value & vbNewLine

        ' The inputs stay locked until StartProgram ends without a stop time or KillTheProgram
        ' runs, so the path and time cannot change while a launch is pending.
        btnStart.Enabled = False
        btnSelectFile.Enabled = False
        DateTimePicker1.Enabled = False
        Timer1.Enabled = True

        ' Moving the caret to the end keeps the newest log line in view; the same steps follow the
        ' later log writes.
        txtStatus.SelectionStart = txtStatus.TextLength
        txtStatus.SelectionLength = 0
        txtStatus.ScrollToCaret()
        txtStatus.Focus()

    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

        ' A time already in the past fires on the first tick, and disabling Timer1 first makes the
        ' launch happen once.
        If Now() >= DateTimePicker1.Value Then

            Timer1.Enabled = False
            StartProgram()

        End If

    End Sub

    Private Sub StartProgram()

        Dim blnStarted As Boolean

        Try

            Process1.StartInfo.FileName = txtFilename.Text

            If txtCommandLineArguments.Text <> "" Then
                Process1.StartInfo.Arguments = txtCommandLineArguments.Text
            Else
                ' The arguments are cleared explicitly so that a later start with Process1 does
                ' not reuse the earlier ones.
                Process1.StartInfo.Arguments = ""
            End If

            Process1.StartInfo.UseShellExecute = False
            Process1.Start()

            txtStatus.Text &= Now() & "  Started " & txtFilename.Text & vbNewLine
            txtStatus.Text &= Now() & "  Pid " & Process1.Id & vbNewLine

            blnStarted = True

        Catch ex As Exception
            txtStatus.Text &= Now() & "  Error: " & ex.Message & vbNewLine
            blnStarted = False
        End Try

        ' The stop timer is armed only after a successful launch; otherwise the inputs unlock at
        ' once, and the form closes only if the launch succeeded and exit after launch is checked.
        If blnStopTimeSelected And blnStarted Then
            txtStatus.Text &= Now() & "  Waiting for Stop Time " & Chr(151) & Chr(187) & " " & dteStopTime & vbNewLine
            tmrStop.Enabled = True
        Else
            btnStart.Enabled = True
            btnSelectFile.Enabled = True
            DateTimePicker1.Enabled = True
            If chkExitAfterLaunch.Checked And blnStarted Then
                Me.Close()
            End If
        End If

        txtStatus.SelectionStart = txtStatus.TextLength
        txtStatus.SelectionLength = 0
        txtStatus.ScrollToCaret()
        txtStatus.Focus()

    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Registry errors are swallowed so that they cannot stop the form from closing.
            If strProgramName <> txtFilename.Text Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\vendor.example\Launcher\Settings", "Program Name", txtFilename.Text)
            End If
        Catch ex As Exception
            'ok
        End Try
        PowerManagement.EnablePowerSaving()
    End Sub

    Private Sub frmMain_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Both flags start cleared, so nothing is stopped or shut down until the stop-time dialog
        ' sets them.
        blnShutdownComputer = False
        blnStopTimeSelected = False
        strProgramName = ""
        Try
            strProgramName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\vendor.example\Launcher\Settings", "Program Name", "")
        Catch ex As Exception
            'OK
        End Try
        If strProgramName <> "" Then txtFilename.Text = strProgramName
        txtStatus.Text = ""
        PowerManagement.DisablePowerSaving()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub StopTimeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StopTimeToolStripMenuItem.Click

        frmSetStopTime.ShowDialog()

        If blnStopTimeSelected Then
            txtStatus.Text &= Now() & "  Stop time selected " & Chr(151) & Chr(187) & " " & dteStopTime & vbNewLine
            If blnShutdownComputer Then
                txtStatus.Text &= Now() & "  Shutdown computer after stop selected." & vbNewLine
            End If
            txtStatus.SelectionStart = txtStatus.TextLength
            txtStatus.SelectionLength = 0
            txtStatus.ScrollToCaret()
            txtStatus.Focus()
        End If

    End Sub

    Private Sub tmrStop_Tick(sender As System.Object, e As System.EventArgs) Handles tmrStop.Tick

        If Now() >= dteStopTime Then
            tmrStop.Enabled = False
            ' Clearing the flag means a later start waits for a newly chosen stop time instead of
            ' reusing this one.
            blnStopTimeSelected = False
            KillTheProgram()
        End If

    End Sub

    Private Sub KillTheProgram()

        Try
            txtStatus.Text &= Now() & "  Attempting to stop program." & vbNewLine
            ' If Kill throws, the error is logged and both the shutdown timer and the close are
            ' skipped.
            Process1.Kill()
            If blnShutdownComputer Then
                tmrShutdown.Enabled = True
            End If
            If chkExitAfterLaunch.Checked Then
                Me.Close()
            End If
        Catch ex As Exception
            txtStatus.Text &= Now() & "  Error: " & ex.Message & vbNewLine
        End Try

        txtStatus.SelectionStart = txtStatus.TextLength
        txtStatus.SelectionLength = 0
        txtStatus.ScrollToCaret()
        txtStatus.Focus()

        ' The inputs are unlocked whether or not the kill succeeded.
        btnStart.Enabled = True
        btnSelectFile.Enabled = True
        DateTimePicker1.Enabled = True

    End Sub

    Private Sub tmrShutdown_Tick(sender As System.Object, e As System.EventArgs) Handles tmrShutdown.Tick

        ' Disabling the timer first means the dialog opens once, not again on every tick.
        tmrShutdown.Enabled = False
        frmShutdown.ShowDialog()

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

End Class
