Imports System.Net.Http
Imports System.Text
Imports Newtonsoft.Json

''' <summary>
''' The start form. A successful sign-in sets AccountModule.CurrentUser, shows FrmMain and hides
''' this form; a refusal is said in LblMessage and the form stays.
''' </summary>
Public Class FrmLogin
    Private Async Sub BtnSignIn_Click(sender As Object, e As EventArgs) Handles BtnSignIn.Click
        ' The user name may not be blank or only spaces, while the password is checked only for
        ' being empty and is sent untrimmed.
        If String.IsNullOrWhiteSpace(TxtUserName.Text) OrElse String.IsNullOrEmpty(TxtPassword.Text) Then
            LblMessage.Text = "Please enter your user name and password."
            Return
        End If

        ' The button stays off until the Finally, so a second click cannot post a second login
        ' while one is pending.
        BtnSignIn.Enabled = False
        LblMessage.Text = "Signing in..."
        Try
            Using client As New HttpClient()
                client.DefaultRequestHeaders.Add("Authorization", $"Bearer {config.APIKey}")

                Dim payload As String = JsonConvert.SerializeObject(New With {.username = TxtUserName.Text.Trim(), .password = TxtPassword.Text})
                Dim content As New StringContent(payload, Encoding.UTF8, "application/json")
                Dim response As HttpResponseMessage = Await client.PostAsync($"{config.BaseURL}Login.ashx", content)
                ' The body is read whatever the status, so a refusal's message shows even on an
                ' error status. A body that deserializes to Nothing falls to the HTTP status
                ' branch.
                Dim result = JsonConvert.DeserializeObject(Of LoginApiResponse)(Await response.Content.ReadAsStringAsync())

                If result IsNot Nothing AndAlso result.success AndAlso result.data IsNot Nothing Then
                    AccountModule.CurrentUser = result.data
                    LblMessage.Text = ""
                    TxtPassword.Text = ""
                    ' FrmMain is the default instance, and this form only hides, so the
                    ' application keeps running.
                    FrmMain.Show()
                    Hide()
                ElseIf result IsNot Nothing Then
                    LblMessage.Text = result.message
                Else
                    LblMessage.Text = $"HTTP Error: {response.StatusCode}"
                End If
            End Using
        Catch ex As Exception
            LblMessage.Text = $"Error: {ex.Message}"
        Finally
            BtnSignIn.Enabled = True
        End Try
    End Sub
End Class
