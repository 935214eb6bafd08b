Public NotInheritable Class SplashScreen1
    Public Trial As Boolean

    Private timers As Integer


    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Set up the dialog text at runtime according to the application's assembly information.  

        lblVersion.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        lblCopyRight.Text = My.Application.Info.Copyright
        If Trial Then
            lblTrial.Visible = True
        Else
            lblTrial.Visible = False
        End If
    End Sub

    Private Sub MainLayoutPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub SplashScreen1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If Trial Then
            ' In trial mode the timer keeps its designer Interval; otherwise it is forced to 1000
            ' ms.
            Timer1.Enabled = True
        Else
            lblTrial.Visible = False
            Timer1.Interval = 1000
            Timer1.Enabled = True
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The first tick closes the form, so the timer acts as a one-shot delay.
        Me.Close()

    End Sub

End Class
