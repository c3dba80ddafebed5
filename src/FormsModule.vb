''' <summary>
''' Hosts a screen inside FrmMain's PnlForms, in place of the one shown before.
''' </summary>
Public Module FormsModule
    Public Sub ShowForm(form As Form)
        FrmMain.PnlForms.Controls.Clear()
        form.TopLevel = False
        form.FormBorderStyle = FormBorderStyle.None
        form.Dock = DockStyle.Fill
        FrmMain.PnlForms.Controls.Add(form)
        form.Show()
    End Sub
End Module
