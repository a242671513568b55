Public Class Form2

    ''' <summary>
    ''' A closed window is made anew when AYARLAR opens it again, so it shows the interval in force.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TrackBar1.Value = Form1.TextBox1.Text
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        Form1.TextBox1.Text = TrackBar1.Value
        Form1.Timer2.Interval = TrackBar1.Value
        My.Settings.sett1 = TrackBar1.Value
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' AYARLAR paused the cycle; Form1.durbas resumes it shortly after the window closes.
    ''' </summary>
    Private Sub Form2_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form1.durbas.Start()
    End Sub
End Class
