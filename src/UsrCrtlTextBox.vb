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
            Return TextBox1.UseSystemPasswordChar
        End Get
        Set(value As Boolean)
            TextBox1.UseSystemPasswordChar = value
        End Set
    End Property

    ''' <summary>
    ''' The inner box's text; TextChanged is raised whenever it changes.
    ''' </summary>
    <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return TextBox1.Text
        End Get
        Set(value As String)
            TextBox1.Text = value
        End Set
    End Property

    Public Shadows Function Focus() As Boolean
        Return TextBox1.Focus()
    End Function

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        LblPlaceHolder.Visible = TextBox1.Text.Length = 0
        OnTextChanged(e)
    End Sub

    Private Sub LblPlaceHolder_Click(sender As Object, e As EventArgs) Handles LblPlaceHolder.Click
        TextBox1.Focus()
    End Sub
End Class
