Imports System.ComponentModel

''' <summary>
''' A borderless text box underlined by the control's BackColor, which shows through the 1-px
''' bottom Padding. The PlaceHolder shows while the box is empty and is never part of Text.
''' </summary>
Public Class UsrCrtlTextBox
    Public Property PlaceHolder As String
        Get
            Return LblPlaceHolder.Text
        End Get
        Set(value As String)
            LblPlaceHolder.Text = value
        End Set
    End Property

    Public Property IsPassword As Boolean
        Get
            Return TxtInput.UseSystemPasswordChar
        End Get
        Set(value As Boolean)
            TxtInput.UseSystemPasswordChar = value
        End Set
    End Property

    ''' <summary>
    ''' The inner box's text; TextChanged is raised whenever it changes.
    ''' </summary>
    <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return TxtInput.Text
        End Get
        Set(value As String)
            TxtInput.Text = value
        End Set
    End Property

    Public Shadows Function Focus() As Boolean
        Return TxtInput.Focus()
    End Function

    Private Sub TxtInput_TextChanged(sender As Object, e As EventArgs) Handles TxtInput.TextChanged
        LblPlaceHolder.Visible = TxtInput.Text.Length = 0
        OnTextChanged(e)
    End Sub

    Private Sub LblPlaceHolder_Click(sender As Object, e As EventArgs) Handles LblPlaceHolder.Click
        TxtInput.Focus()
    End Sub
End Class
