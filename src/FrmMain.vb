Imports System.Runtime.InteropServices

Public Class FrmMain
    <DllImport("user32.dll")>
    Private Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll")>
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Sent with HTCAPTION, this makes Windows treat a press as one on the title bar, so the
    ''' borderless window can still be dragged.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTCAPTION As Integer = 2

    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Appeler ApplyShadows pour appliquer l'ombre au formulaire
        DropShadowHelper.ApplyShadows(Me)


        ' Charger le formulaire FrmHome dans PnlForms
        ShowForm(FrmHome)
    End Sub

    ''' <summary>
    ''' Paint the form background in its base colour
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        ' Fills the whole client area with the same colour as BackColor, covering whatever the
        ' base painting drew.
        e.Graphics.Clear(Color.FromArgb(46, 51, 73))
    End Sub

    Private isMouseDown As Boolean = False
    Private mouseOffset As Point

    ''' <summary>
    ''' ReleaseCapture must come first because the picture box holds the mouse capture after the
    ''' press; Windows then runs its own move loop until the button is released.
    ''' </summary>
    Private Sub PictureBoxLogo_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBoxLogo.MouseDown
        ' Si le bouton gauche de la souris est enfoncé
        If e.Button = MouseButtons.Left Then
            ' Relâcher la capture de la souris pour éviter la manipulation du déplacement
            ReleaseCapture()

            ' Envoyer un message pour déplacer la fenêtre
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If
    End Sub

    ''' <summary>
    ''' Every button in PanelSidebar goes back to the panel colour, then the pressed one takes the
    ''' form background colour so it looks joined to the content area.
    ''' </summary>
    Private Sub Button_MouseDown(sender As Object, e As EventArgs) Handles BtnDashBoard.MouseDown, BtnInvoiceReport.MouseDown, BtnSingleInvoice.MouseDown, BtnPaymentRequest.MouseDown
        ' Réinitialiser la couleur de fond de tous les boutons
        For Each ctrl As Control In PanelSidebar.Controls
            If TypeOf ctrl Is Button Then
                ctrl.BackColor = Color.FromArgb(24, 30, 54)
            End If
        Next

        ' Changer la couleur de fond du bouton sur lequel on a cliqué
        sender.BackColor = Color.FromArgb(46, 51, 73)
    End Sub


    Private Sub BtnSignOut_Click(sender As Object, e As EventArgs) Handles BtnSignOut.Click
        FrmLogin.Show()
        Close()
    End Sub

    Private Sub BtnSingleInvoice_Click(sender As Object, e As EventArgs) Handles BtnSingleInvoice.Click


        ' Afficher le formulaire FrmSingleInvoice dans PnlForms
        ShowForm(FrmSingleInvoice)
    End Sub

    Private Sub BtnPaymentRequest_Click(sender As Object, e As EventArgs) Handles BtnPaymentRequest.Click

        ' Afficher le formulaire FrmPaymentRequest dans PnlForms
        ShowForm(FrmPaymentRequest)

    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        ' Afficher le MessageBox de confirmation
        Dim result As DialogResult = MsgBox("Are you sure you want to exit?", vbYesNo + vbQuestion, "Exit Confirmation")

        ' Si l'utilisateur choisit Oui, fermer l'application
        If result = vbYes Then
            ' Ends the whole application, closing every open form, not just this window.
            Application.Exit()
        End If
    End Sub

    Private Sub BtnContacts_Click(sender As Object, e As EventArgs) Handles BtnContacts.Click
        ' Afficher le formulaire FrmContacts dans PnlForms
        ShowForm(FrmContacts)
    End Sub

    Private Sub BtnDashBoard_Click(sender As Object, e As EventArgs) Handles BtnDashBoard.Click
        ' Afficher le formulaire FrmHome dans PnlForms
        ShowForm(FrmHome)

    End Sub

    Private Sub BtnPaymentRequestReport_Click(sender As Object, e As EventArgs) Handles BtnPaymentRequestReport.Click
        ' Afficher le formulaire FrmPaymentRequests dans PnlForms
        ShowForm(FrmPaymentRequests)
    End Sub

    Private Sub BtnInvoiceReport_Click(sender As Object, e As EventArgs) Handles BtnInvoiceReport.Click
        ' Afficher le formulaire FrmInvoices dans PnlForms
        ShowForm(FrmInvoices)
    End Sub

    Private Sub BtnMinimize_Click(sender As Object, e As EventArgs) Handles BtnMinimize.Click
        ' The window has no system caption, so this button stands in for its minimize box.
        Me.WindowState = FormWindowState.Minimized

    End Sub
End Class
