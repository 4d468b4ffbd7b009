''' <summary>
''' Shows a busy cursor while the embedded browser loads its page, and closes when the button is
''' clicked.
''' </summary>
Public Class frmChangelog
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Me.Close()
    End Sub
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmChangelog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only DocumentCompleted resets this, so the wait cursor stays until a page finishes
        ' loading.
        Me.Cursor = Cursors.WaitCursor
    End Sub
End Class
