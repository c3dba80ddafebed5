Imports System.IO
Imports Newtonsoft.Json

Public Class ContactsTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own StubServer built from Seed(). Dispose closes all forms first and then
    ''' disposes that server.
    ''' </summary>
    Private ReadOnly server As New StubServer(Seed())

    ''' <summary>
    ''' Opens the address book from the sidebar (posted: a message box in Load must not block).
    ''' </summary>
    Private Shared Function OpenContacts() As SyvoNia.FrmContacts
        Ui.Post(Sub() Forms.FrmMain.BtnContacts.PerformClick())
        Ui.WaitFor(Function() Forms.FrmContacts.Visible)
        Return Ui.Run(Function() Forms.FrmContacts)
    End Function

    Private Shared Sub Fill(f As SyvoNia.FrmContacts, name As String, mobile As String, email As String, address As String)
        f.TxtName.Text = name
        f.TxtMobile.Text = mobile
        f.TxtEmail.Text = email
        f.TxtAddress.Text = address
    End Sub

    Private Shared Function Rows(list As ListView) As String
        Return String.Join("|", list.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join(",", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))))
    End Function

    ''' <summary>
    ''' Reads the saved file as a list of SyvoNia.Contact and flattens it the same way as Rows, so
    ''' the screen and the file can be checked against one string.
    ''' </summary>
    Private Shared Function Saved(file As String) As String
        Return String.Join("|", JsonConvert.DeserializeObject(Of List(Of SyvoNia.Contact))(IO.File.ReadAllText(file)).Select(Function(c) String.Join(",", c.Name, c.Mobile, c.Email, c.Address)))
    End Function

    <Fact>
    Public Sub AddEditAndDeleteAreSavedAndThePickerShowsWhatIsLeft()
        Dim file = AddressBook.Use()
        SignIn()
        Dim f = OpenContacts()
        Ui.Run(Sub()
                   Fill(f, "Ann Lee", "111", "ann@x.com", "1 Road")
                   f.BtnAdd.PerformClick()
                   Fill(f, "Bob Ray", "222", "", "")
                   f.BtnAdd.PerformClick()
                   Fill(f, "Cy Dunn", "333", "cy@x.com", "")
                   f.BtnAdd.PerformClick()
                   f.ListContacts.Items(1).Selected = True
               End Sub)
        ' Selecting row 1 (Bob Ray, the second one added) must load that contact into the text
        ' boxes.
        Assert.Equal("Bob Ray,222", Ui.Run(Function() f.TxtName.Text & "," & f.TxtMobile.Text))
        Ui.Run(Sub()
                   f.TxtMobile.Text = "229"
                   f.BtnUpdate.PerformClick()
                   ' Row 0 is still Ann Lee after the update, so the delete prompt that follows
                   ' names her.
                   f.ListContacts.Items(0).Selected = True
               End Sub)
        ' No keeps the contact; Yes deletes it.
        Ui.Post(Sub() f.BtnDelete.PerformClick())
        Assert.Equal("Delete Ann Lee?", Ui.AnswerMessageBox(DialogResult.No))
        Assert.Equal(3, Ui.Run(Function() f.ListContacts.Items.Count))
        Ui.Run(Sub() f.ListContacts.Items(0).Selected = True)
        Ui.Post(Sub() f.BtnDelete.PerformClick())
        Ui.AnswerMessageBox(DialogResult.Yes)
        ' Waiting on the count gives the posted delete time to finish before the rows are read.
        Ui.WaitFor(Function() f.ListContacts.Items.Count = 2)

        ' Bob was added with an empty Email and Address, so his row ends in two empty fields. Cy
        ' has no Address, so his row ends in one.
        Const left = "Bob Ray,229,,|Cy Dunn,333,cy@x.com,"
        Assert.Equal(left, Ui.Run(Function() Rows(f.ListContacts)))
        Assert.Equal(left, Saved(file))
        ' Saved alone cannot tell an empty field from a null one, because String.Join writes both
        ' as nothing, so the raw file text is also checked.
        Assert.DoesNotContain("null", IO.File.ReadAllText(file))

        Ui.Post(Sub() SyvoNia.FrmContactPicker.ShowContactPicker())
        Dim picker = Ui.WaitForForm(Of SyvoNia.FrmContactPicker)()
        Assert.Equal(left, Ui.Run(Function() Rows(picker.ListContacts)))
        ' The search reads Bob's empty Email, which must not be null.
        Assert.Equal("Cy Dunn", Ui.Run(Function()
                                           picker.TxtSearch.Text = "@"
                                           ' Only Cy Dunn has an @ in any field, so the first
                                           ' field of the filtered rows is his name.
                                           Return Rows(picker.ListContacts).Split(","c)(0)
                                       End Function))
        Ui.Run(Sub() picker.BtnCancel.PerformClick())
    End Sub

    <Fact>
    Public Sub AContactWithoutNameOrMobileIsRefusedAndNothingIsSaved()
        ' The exact file text is kept so the last assert can show that neither refused attempt
        ' rewrote the file.
        Const json = "[{""Name"":""Ann Lee"",""Mobile"":""111"",""Email"":"""",""Address"":""""}]"
        Dim file = AddressBook.Use(json)
        SignIn()
        Dim f = OpenContacts()
        Ui.Run(Sub() Fill(f, "", "222", "bob@x.com", ""))
        Ui.Post(Sub() f.BtnAdd.PerformClick())
        Assert.Equal("Name and Mobile are required.", Ui.AnswerMessageBox())
        ' An update that empties the Mobile is refused too.
        Ui.Run(Sub()
                   f.ListContacts.Items(0).Selected = True
                   f.TxtMobile.Text = ""
               End Sub)
        Ui.Post(Sub() f.BtnUpdate.PerformClick())
        Assert.Equal("Name and Mobile are required.", Ui.AnswerMessageBox())
        ' Ann's row must still show Mobile 111 after the refused update.
        Assert.Equal("Ann Lee,111,,", Ui.Run(Function() Rows(f.ListContacts)))
        Assert.Equal(json, IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub NoFileOrAnEmptyFileGivesAnEmptyList()
        AddressBook.Use()
        SignIn()
        Dim f = OpenContacts()
        Assert.Equal(0, Ui.Run(Function() f.ListContacts.Items.Count))
        ' Loading with no contacts must leave no message box open.
        Assert.False(Ui.MessageBoxOpen())
        ' The first pass uses Use() with no argument. This pass gives empty file text.
        AddressBook.Use("")
        ' A new screen reads the file again.
        Ui.Run(Sub() f.Dispose())
        f = OpenContacts()
        Assert.Equal(0, Ui.Run(Function() f.ListContacts.Items.Count))
        Assert.False(Ui.MessageBoxOpen())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
        server.Dispose()
    End Sub
End Class
