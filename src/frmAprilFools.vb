''' <summary>
''' Plays a ding on each timer tick until three have played; the next tick stops the timer, shows
''' btnOK, copies Label2's text into Label1 and sets vp.URL to a video file under videoUrl. Closing
''' the form, whether through btnOK or any other way, logs an entry through logScan.
''' </summary>
Public Class frmAprilFools
    Private videoUrl As String = "http://video-host.example/Help/Video/"
    Dim lbl As String, cnt As Integer

    Private Sub frmAprilFools_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl = Label1.Text
        Timer1.Start()
        vp.Visible = False
    End Sub

    Private Sub Ding()
        Dim p As New System.Media.SoundPlayer(My.Resources.ding_126626)
        p.Play()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' cnt starts at 0, so Ding runs on ticks one to three and the fourth tick ends the
        ' sequence.
        If cnt = 3 Then
            btnOK.Visible = True
            pb.Visible = False
            vp.Visible = True
            vp.URL = String.Format("{0}April_Fools_Goat.mp4", videoUrl)
            Label1.Text = Label2.Text
            Timer1.Stop()
        Else
            cnt += 1
            Ding()
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmAprilFools_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        logScan(10, "GoatScream", "Gotcha")
    End Sub
End Class
