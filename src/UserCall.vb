''' <summary>
''' A per-client row control for a phoning list: it shows the client's contact flag and comment,
''' writes edits back to the client object and asks the owning list to save. Clicking any of its
''' parts makes this client the list's active one. A timer repaints the row from that shared active
''' ID and gives the comment box focus once per activation. obj_Client must be set before Load runs.
''' </summary>
Public Class UserCall
    Friend phoningL As PhoningList
    Friend ID_Nt As String
    Friend obj_Client As Cclient
    ''' <summary>
    ''' 0 lets the next tick on the active row focus the comment box; the tick sets it to 1 so focus
    ''' is taken only once until a click resets it.
    ''' </summary>
    Dim focusVar As Integer = 0
    Sub New(ByVal t As PhoningList)
        InitializeComponent()
        phoningL = t
    End Sub

    Private Sub UserCall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NomPrenom.BackColor = Color.White
        Tel.BackColor = Color.White
        chargeintouch()
        TextCommentaire.Text = obj_Client.commentaire
    End Sub
    Private Sub chargeintouch()
        ' Any intouch value other than 1 shows the RA image.
        If obj_Client.intouch = 1 Then
            RecentTouch.Image = FoP.RB.Image
        Else
            RecentTouch.Image = FoP.RA.Image
        End If
        phoningL.ActivePhoning = obj_Client.ID
    End Sub

    Private Sub RecentTouch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecentTouch.Click
        If obj_Client.intouch = 1 Then
            obj_Client.intouch = 0

        Else
            obj_Client.intouch = 1

        End If
        focusVar = 0
        chargeintouch()
        ' Saves through the owning list after the flag flips and the image updates.
        phoningL.saveBasePhoning()

    End Sub

    Private Sub TextCommentaire_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextCommentaire.KeyUp
        ' Runs on every key release, so each keystroke triggers a full save.
        obj_Client.commentaire = TextCommentaire.Text
        phoningL.saveBasePhoning()
        phoningL.ActivePhoning = obj_Client.ID
    End Sub
    Private Sub FondCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FondCall.Click
        phoningL.ActivePhoning = obj_Client.ID
        focusVar = 0
    End Sub

    Private Sub NomPrenom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NomPrenom.Click
        phoningL.ActivePhoning = obj_Client.ID
        focusVar = 0
    End Sub

    Private Sub TimerSelect_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSelect.Tick

        ' Rows whose ID differs from the list's active ID are grayed and hide the marker.
        If obj_Client.ID = phoningL.ActivePhoning Then
            NomPrenom.ForeColor = Color.Black
            Tel.ForeColor = Color.Blue
            ishere.Visible = True
            If Not TextCommentaire.Focused And focusVar = 0 Then
                TextCommentaire.Focus()
                focusVar = 1
            End If
        Else
            NomPrenom.ForeColor = Color.Gray
            Tel.ForeColor = Color.Gray
            ishere.Visible = False
        End If
    End Sub

    Private Sub TextCommentaire_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextCommentaire.MouseClick
        phoningL.ActivePhoning = obj_Client.ID
    End Sub

    Private Sub Tel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tel.Click
        phoningL.ActivePhoning = obj_Client.ID
        focusVar = 0
    End Sub
End Class
