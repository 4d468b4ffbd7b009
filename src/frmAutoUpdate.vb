''' <summary>
''' Lets ButtonX1 open frmChangelog as a modal dialog over the update window.
''' </summary>
Public Class frmAutoUpdate
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        frmChangelog.ShowDialog()
    End Sub
End Class
