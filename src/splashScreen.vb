''' <summary>
''' Keeps a reference to itself in FoSplash when loaded. When the launch timer fires, it shows a
''' loading message, opens a new FormP, swaps in Label1 and stays topmost until the message timer
''' hides it.
''' </summary>
Public Class splashScreen

    Private Sub splashScreen_Load(sender As Object, e As EventArgs) Handles Me.Load

        FoSplash = Me
    End Sub

    Private Sub TimerLaunch_Tick(sender As Object, e As EventArgs) Handles TimerLaunch.Tick

        TimerLaunch.Enabled = False
        MarketTitle.Text = "Load data ..."
        ' Repaints now so the loading text appears before FormP is created and shown on the same
        ' thread.
        Me.Refresh()
        Dim fresh As New FormP
        fresh.Show()
        MarketTitle.Visible = False
        Label1.Visible = True
        Me.BringToFront()
        Me.TopMost = True
        TimerMessage.Enabled = True

    End Sub

    Private Sub TimerMessage_Tick(sender As Object, e As EventArgs) Handles TimerMessage.Tick
        Me.Visible = False
    End Sub
End Class
