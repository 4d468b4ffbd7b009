''' <summary>
''' Starts Updatepruefung when the form loads and lets ButtonX1 start Updatepruefung_manuell on
''' demand.
''' </summary>
Public Class Form1
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Updatepruefung()
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Updatepruefung_manuell()
    End Sub
End Class
