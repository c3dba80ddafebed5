''' <summary>
''' Hosts a screen inside FrmMain's PnlForms, in place of the one shown before. The one before is
''' closed, so its default instance is made anew, and loads afresh, when it is shown again.
''' </summary>
Public Module FormsModule
    Public Sub ShowForm(form As Form)
        For Each previous In FrmMain.PnlForms.Controls.OfType(Of Form)().ToList()
            If previous IsNot form Then previous.Close()
        Next
        form.TopLevel = False
        form.FormBorderStyle = FormBorderStyle.None
        form.Dock = DockStyle.Fill
        FrmMain.PnlForms.Controls.Add(form)
        form.Show()
    End Sub
End Module
