Partial Public Class Wartescreen

    Public Sub Wartescreen_Load() Handles MyBase.Load
        Me.lbl_Staus.Text = My.Settings.nummer1.ToString + " von " + My.Settings.nummer2
        ProgressBar2.Style = ProgressBarStyle.Blocks
        ProgressBar2.Minimum = 1
        ProgressBar2.Step = 1
        ' Math.Max keeps Maximum at least Minimum; with nummer3 = 5 the bar goes 1 to 5 and the
        ' form hides on the fourth tick, with nummer3 of 1 or less on the first.
        ProgressBar2.Maximum = Math.Max(1, My.Settings.nummer3)
        ProgressBar2.Value = 1
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProgressBar2.Increment(1)
        Me.Refresh()
        ' The label is rebuilt on each tick so new values of nummer1 and nummer2 show up.
        Me.lbl_Staus.Text = My.Settings.nummer1.ToString + " von " + My.Settings.nummer2
        If ProgressBar2.Value = ProgressBar2.Maximum Then
            Me.Hide()

        End If
    End Sub

End Class
