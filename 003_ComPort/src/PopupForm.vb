''' <summary>
''' Small popup form whose close menu item, Label3 and two call buttons each close it; the call
''' buttons then re-raise their click as StartCallClick or EndCallClick for the owner to handle.
''' </summary>
Public Class PopupForm

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub btnStartCAll2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartCAll2.Click
        Me.Close()
        ' The form closes before the event is raised, so handlers run with the popup already
        ' closed.
        RaiseEvent StartCallClick(sender, e)
    End Sub

    Private Sub btnEndCall2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEndCall2.Click
        Me.Close()
        RaiseEvent EndCallClick(sender, e)
    End Sub

    Public Event StartCallClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event EndCallClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        Me.Close()
    End Sub
End Class
