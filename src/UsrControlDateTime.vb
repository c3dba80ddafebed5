''' <summary>
''' A date picker with UsrCrtlTextBox's underline look. SelectedDate = Nothing (Date.MinValue)
''' means no date: the PlaceHolder covers the picker until the user clicks it.
''' </summary>
Public Class UsrControlDateTime
    Private _selectedDate As Date

    Public Property PlaceHolder As String
        Get
            Return LblPlaceHolder.Text
        End Get
        Set(value As String)
            LblPlaceHolder.Text = value
        End Set
    End Property

    Public Property SelectedDate As Date
        Get
            Return _selectedDate
        End Get
        Set(value As Date)
            _selectedDate = value
            LblPlaceHolder.Visible = value = Nothing
            If value <> Nothing Then DatePicker.Value = value
        End Set
    End Property

    Private Sub DatePicker_ValueChanged(sender As Object, e As EventArgs) Handles DatePicker.ValueChanged
        If _selectedDate <> Nothing Then _selectedDate = DatePicker.Value
    End Sub

    Private Sub LblPlaceHolder_Click(sender As Object, e As EventArgs) Handles LblPlaceHolder.Click
        SelectedDate = Date.Today
        DatePicker.Focus()
    End Sub
End Class
