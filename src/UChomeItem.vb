''' <summary>
''' One row of the dashboard's recent activity. A click on any of its labels is raised as the
''' item's own Click.
''' </summary>
Public Class UChomeItem
    Private Sub Label_Click(sender As Object, e As EventArgs) Handles LblTitle.Click, LblDescription.Click, lblTime.Click, lblAmount.Click
        OnClick(e)
    End Sub
End Class
