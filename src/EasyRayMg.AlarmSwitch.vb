' Clicking CheckBox1 switches threshold alarms on or off by setting FlagAllarmiSoglia and enabling
' or disabling TrackBar2 and the three trigger-range boxes; the other handlers are empty, and
' Dispose releases the component container before the base form cleanup.
Partial Public Class EasyRayMg
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub


    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub TextDbaseZone_TextChanged(sender As Object, e As EventArgs) Handles TextDbaseZone.TextChanged

    End Sub

    Private Sub TextDbaseTime_TextChanged(sender As Object, e As EventArgs) Handles TextDbaseTime.TextChanged

    End Sub

    ''' <summary>
    ''' This handles Click rather than CheckedChanged, so the CheckState read below already reflects
    ''' the toggle the click made.
    ''' </summary>
    Private Sub CheckBox1_Click(sender As Object, e As EventArgs) Handles CheckBox1.Click

        ' An Indeterminate state matches neither branch and leaves every control and the flag
        ' unchanged.
        If CheckBox1.CheckState = CheckState.Checked Then
            CheckBox1.Text = "Alarm ON"
            TrackBar2.Enabled = True
            FlagAllarmiSoglia = True
            CheckBoxTriggerRange1.Enabled = True
            CheckBoxTriggerRange2.Enabled = True
            CheckBoxTriggerRange3.Enabled = True
        ElseIf CheckBox1.CheckState = CheckState.Unchecked Then
            CheckBox1.Text = "Alarm OFF"
            ' Disabling the timer keeps its Tick handler from running while alarms are off.
            TimerAttuatoreTonoAllarmi.Enabled = False
            TrackBar2.Enabled = False
            FlagAllarmiSoglia = False
            TimerAttuatoreTonoAllarmi.Enabled = False
            CheckBoxTriggerRange1.Enabled = False
            CheckBoxTriggerRange2.Enabled = False
            CheckBoxTriggerRange3.Enabled = False
        End If

    End Sub


    Private Sub EasyRayMg_Click(sender As Object, e As EventArgs) Handles MyBase.Click

    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, as on the finalizer path, managed components are left
            ' alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so base cleanup still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
