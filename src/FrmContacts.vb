Imports System.IO
Imports Newtonsoft.Json

''' <summary>
''' The address book: adds, updates and deletes contacts, saving each change to the file that
''' FrmContactPicker reads (FrmContactPicker.ContactsFile).
''' </summary>
Public Class FrmContacts
    ''' <summary>
    ''' The list rows follow this list's order; each row's Tag is its contact.
    ''' </summary>
    Private contacts As List(Of Contact)

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' LoadContacts must run first, because RefreshContactsList loops over contacts, which stays
    ''' Nothing until LoadContacts sets it.
    ''' </summary>
    Private Sub FrmContacts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadContacts()
        RefreshContactsList()
    End Sub

    ''' <summary>
    ''' A missing file, an empty file or a JSON null gives an empty list.
    ''' </summary>
    Private Sub LoadContacts()
        contacts = Nothing
        Try
            If File.Exists(FrmContactPicker.ContactsFile()) Then
                contacts = JsonConvert.DeserializeObject(Of List(Of Contact))(File.ReadAllText(FrmContactPicker.ContactsFile()))
            End If
        Catch ex As Exception
            ' After this message the list starts empty, and the next Add, Update or Delete writes
            ' that list, plus its one change, over the file.
            MessageBox.Show("Error loading contacts: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        If contacts Is Nothing Then contacts = New List(Of Contact)()
    End Sub

    Private Sub SaveContacts()
        Dim contactsFile As String = FrmContactPicker.ContactsFile()
        ' CreateDirectory makes the folder on the first save and does nothing when it already
        ' exists.
        Directory.CreateDirectory(Path.GetDirectoryName(contactsFile))
        ' Each save rewrites the whole file from the in-memory list, in list order.
        File.WriteAllText(contactsFile, JsonConvert.SerializeObject(contacts, Formatting.Indented))
    End Sub

    Private Sub RefreshContactsList()
        ListContacts.Items.Clear()
        ' Each row keeps its Contact in Tag, so selection handlers get back the same object that
        ' sits in contacts.
        For Each contact As Contact In contacts
            Dim item As New ListViewItem(contact.Name)
            item.SubItems.Add(contact.Mobile)
            item.SubItems.Add(contact.Email)
            item.SubItems.Add(contact.Address)
            item.Tag = contact
            ListContacts.Items.Add(item)
        Next
        LblTotal.Text = $"Total: {contacts.Count} contacts"
    End Sub

    ''' <summary>
    ''' The contact in the fields, or Nothing (after a message) when Name or Mobile is empty. Empty
    ''' fields stay "", never Nothing: the picker's search calls ToLower on Name, Mobile and Email.
    ''' </summary>
    Private Function ContactFromFields() As Contact
        Dim contact As New Contact With {
            .Name = TxtName.Text.Trim(),
            .Mobile = TxtMobile.Text.Trim(),
            .Email = TxtEmail.Text.Trim(),
            .Address = TxtAddress.Text.Trim()}
        If contact.Name = "" OrElse contact.Mobile = "" Then
            MessageBox.Show("Name and Mobile are required.", "Contacts", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return Nothing
        End If
        Return contact
    End Function

    Private Function SelectedContact() As Contact
        If ListContacts.SelectedItems.Count = 0 Then
            MessageBox.Show("Select a contact first.", "Contacts", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return Nothing
        End If
        Return DirectCast(ListContacts.SelectedItems(0).Tag, Contact)
    End Function

    Private Sub ListContacts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListContacts.SelectedIndexChanged
        ' The event also fires when the selection is cleared (ClearFields does this), and then the
        ' fields are left alone.
        If ListContacts.SelectedItems.Count = 0 Then Return
        Dim contact = DirectCast(ListContacts.SelectedItems(0).Tag, Contact)
        TxtName.Text = contact.Name
        TxtMobile.Text = contact.Mobile
        TxtEmail.Text = contact.Email
        TxtAddress.Text = contact.Address
    End Sub

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        Dim contact = ContactFromFields()
        If contact Is Nothing Then Return
        contacts.Add(contact)
        SaveContacts()
        RefreshContactsList()
        ClearFields()
    End Sub

    Private Sub BtnUpdate_Click(sender As Object, e As EventArgs) Handles BtnUpdate.Click
        Dim selected = SelectedContact()
        If selected Is Nothing Then Return
        Dim contact = ContactFromFields()
        If contact Is Nothing Then Return
        ' The selected row's Tag is the very object held in contacts, so IndexOf finds its slot.
        ' The new contact replaces it in place, keeping its position in the file.
        contacts(contacts.IndexOf(selected)) = contact
        SaveContacts()
        RefreshContactsList()
        ClearFields()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim selected = SelectedContact()
        If selected Is Nothing Then Return
        If MessageBox.Show($"Delete {selected.Name}?", "Delete Contact", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return
        contacts.Remove(selected)
        SaveContacts()
        RefreshContactsList()
        ClearFields()
    End Sub

    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles BtnClear.Click
        ClearFields()
    End Sub

    Private Sub ClearFields()
        ' Clearing the selection first means the SelectedIndexChanged handler sees nothing
        ' selected and does not refill the fields being emptied.
        ListContacts.SelectedItems.Clear()
        TxtName.Text = ""
        TxtMobile.Text = ""
        TxtEmail.Text = ""
        TxtAddress.Text = ""
        TxtName.Focus()
    End Sub
End Class
