''' <summary>
''' Stores the date and time chosen in DateTimePicker1 as the stop time, marks it as selected, and
''' shows it in the label; the shutdown choice is kept in a separate shared flag.
''' </summary>
Public Class frmSetStopTime
    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        lblStopTime.Text = DateTimePicker1.Value
        dteStopTime = DateTimePicker1.Value
        blnStopTimeSelected = True
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The flag follows the checkbox on every change, even if Set is never pressed.
    ''' </summary>
    Private Sub chkShutdown_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShutdown.CheckedChanged
        If chkShutdown.Checked = True Then
            blnShutdownComputer = True
        Else
            blnShutdownComputer = False
        End If
    End Sub


End Class
