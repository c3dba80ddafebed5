' Shows a modal dialog that lists contacts read from a JSON file in the user's application data
' folder and lets the user pick one, filtering the list as they type. The shared ShowContactPicker
' creates the form, can pre-fill the search box, shows the dialog and returns the chosen Contact
' or Nothing. On load the file is read into a full list and a filtered copy. Each search rebuilds
' the filtered list from the full one, and RefreshContactsList redraws the rows from it, storing
' each Contact in its row's Tag. Double-click, Enter and the Select button all go through
' SelectCurrentContact, which reads that Tag and closes with OK, while Escape and Cancel clear the
' choice and close with Cancel.
Imports System.IO
Imports Newtonsoft.Json
Public Class FrmContactPicker
    ' Properties
    Private contacts As List(Of Contact)
    ''' <summary>
    ''' Rows currently shown; RefreshContactsList draws from this list and the status label counts
    ''' it.
    ''' </summary>
    Private filteredContacts As List(Of Contact)
    ''' <summary>
    ''' Set by SelectCurrentContact and cleared by Cancel; ShowContactPicker reads it once the
    ''' dialog has closed with OK.
    ''' </summary>
    Public selectedContact As Contact = Nothing
    Private contactsFilePath As String
    Public ReadOnly Property SelectedContactValue As Contact
        Get
            Return selectedContact
        End Get
    End Property
    ' Constructor
    Public Sub New()
        InitializeComponent()
    End Sub
    ' Form Load Event
    Private Sub FrmContactPicker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set form properties
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ShowInTaskbar = False
        ' Apply theme background
        Me.BackColor = Color.FromArgb(46, 51, 73)
        ' Initialize file path
        contactsFilePath = ContactsFile()
        ' Load contacts
        LoadContacts()
        ' Setup ListView columns
        SetupListView()
        ' Attached before the first row is preselected, so Select is enabled along with it
        AddHandler ListContacts.SelectedIndexChanged, AddressOf ListContacts_SelectedIndexChanged
        ' Initial refresh
        RefreshContactsList()
        ' Focus on search textbox
        TxtSearch.Focus()
        ' Handle search text changed
        AddHandler TxtSearch.TextChanged, AddressOf TxtSearch_TextChanged
        ' Handle ListView events
        AddHandler ListContacts.DoubleClick, AddressOf ListContacts_DoubleClick
        AddHandler ListContacts.KeyDown, AddressOf ListContacts_KeyDown
    End Sub

    ''' <summary>
    ''' The address book that FrmContacts writes and this picker reads.
    ''' </summary>
    Friend Shared Function ContactsFile() As String
        Dim appDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        Dim appFolder As String = Path.Combine(appDataPath, "SelmevelExpress")
        Return Path.Combine(appFolder, "contacts.json")
    End Function

    Private Sub LoadContacts()
        Try
            ' A missing file and an empty file both give an empty list rather than an error.
            If File.Exists(contactsFilePath) Then
                Dim jsonData As String = File.ReadAllText(contactsFilePath)
                If Not String.IsNullOrEmpty(jsonData) Then
                    contacts = JsonConvert.DeserializeObject(Of List(Of Contact))(jsonData)
                Else
                    contacts = New List(Of Contact)()
                End If
            Else
                contacts = New List(Of Contact)()
            End If
            ' A separate copy, so the search can replace the filtered list without touching
            ' contacts.
            filteredContacts = New List(Of Contact)(contacts)
        Catch ex As Exception
            ' Any read or parse failure is reported and leaves both lists empty, so the dialog
            ' still opens, with no rows.
            MessageBox.Show("Error loading contacts: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            contacts = New List(Of Contact)()
            filteredContacts = New List(Of Contact)()
        End Try
    End Sub

    Private Sub SetupListView()
        With ListContacts
            .View = View.Details
            .FullRowSelect = True
            .GridLines = True
            .MultiSelect = False
            .BackColor = Color.White
            .ForeColor = Color.FromArgb(51, 58, 83)
            .HeaderStyle = ColumnHeaderStyle.Nonclickable
            .HideSelection = False

            ' Clear existing columns and add new ones with proper sizing
            .Columns.Clear()
            ' Column order must match the order in which RefreshContactsList adds subitems: Name,
            ' Mobile, Email, then Address.
            .Columns.Add("Name", 180, HorizontalAlignment.Left)
            .Columns.Add("Mobile", 120, HorizontalAlignment.Left)
            .Columns.Add("Email", 200, HorizontalAlignment.Left)
            .Columns.Add("Address", 150, HorizontalAlignment.Left)
        End With
    End Sub

    Private Sub RefreshContactsList()
        ' The rows are rebuilt from scratch on every call.
        ListContacts.Items.Clear()
        For Each contact As Contact In filteredContacts
            Dim item As New ListViewItem(contact.Name)
            item.SubItems.Add(contact.Mobile)
            item.SubItems.Add(contact.Email)
            item.SubItems.Add(If(String.IsNullOrEmpty(contact.Address), "", contact.Address))
            ' SelectCurrentContact reads the Contact back from here, so each row points at its own
            ' object whatever the filter is.
            item.Tag = contact ' Store the contact object in the item's Tag
            ListContacts.Items.Add(item)
        Next
        ' Update status
        LblStatus.Text = $"Found {filteredContacts.Count} contact(s)"
        ' Select first item if available
        If ListContacts.Items.Count > 0 Then
            ' With no rows nothing is selected, so Enter and Select do nothing until a search
            ' matches.
            ListContacts.Items(0).Selected = True
            ListContacts.Items(0).Focused = True
        End If
    End Sub
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs)
        ' For example, "  ANN " becomes "ann", which matches a Name such as "Joanna" or an Email
        ' containing "ann"; text of only spaces becomes empty and shows every contact.
        Dim searchText As String = TxtSearch.Text.Trim().ToLower()
        If String.IsNullOrEmpty(searchText) Then
            filteredContacts = New List(Of Contact)(contacts)
        Else
            filteredContacts = contacts.Where(Function(c)
                                                  ' Both sides are lower-cased because Contains is
                                                  ' case-sensitive. Name must not be Nothing or this
                                                  ' throws; Mobile, Email and Address are checked.
                                                  Return c.Name.ToLower().Contains(searchText) OrElse
                                           (c.Mobile IsNot Nothing AndAlso c.Mobile.ToLower().Contains(searchText)) OrElse
                                           (c.Email IsNot Nothing AndAlso c.Email.ToLower().Contains(searchText)) OrElse
                                           (c.Address IsNot Nothing AndAlso c.Address.ToLower().Contains(searchText))
                                              End Function).ToList()
        End If
        RefreshContactsList()
    End Sub
    Private Sub ListContacts_DoubleClick(sender As Object, e As EventArgs)
        SelectCurrentContact()
    End Sub
    Private Sub ListContacts_SelectedIndexChanged(sender As Object, e As EventArgs)
        BtnSelect.Enabled = ListContacts.SelectedItems.Count > 0
    End Sub
    Private Sub ListContacts_KeyDown(sender As Object, e As KeyEventArgs)
        ' Both this handler and ProcessDialogKey send Enter to SelectCurrentContact, which does
        ' nothing while no row is selected.
        If e.KeyCode = Keys.Enter Then
            SelectCurrentContact()
            e.Handled = True
        End If
    End Sub
    Private Sub BtnSelect_Click(sender As Object, e As EventArgs) Handles BtnSelect.Click
        SelectCurrentContact()
    End Sub
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' Cleared so ShowContactPicker and SelectedContactValue see Nothing after a cancel.
        selectedContact = Nothing
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub BtnClearSearch_Click(sender As Object, e As EventArgs) Handles BtnClearSearch.Click
        TxtSearch.Text = ""
        TxtSearch.Focus()
    End Sub
    Private Sub SelectCurrentContact()
        If ListContacts.SelectedItems.Count > 0 Then
            ' The cast holds because RefreshContactsList stores a Contact in every row's Tag.
            selectedContact = DirectCast(ListContacts.SelectedItems(0).Tag, Contact)
            ' Setting DialogResult on a modal form ends ShowDialog with OK, which is the result
            ' ShowContactPicker checks.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub
    Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            ' Escape goes through the Cancel handler, which ignores its arguments, so Nothing is
            ' passed for both.
            BtnCancel_Click(Nothing, Nothing)
            Return True
        ElseIf keyData = Keys.Enter AndAlso ListContacts.SelectedItems.Count > 0 Then
            SelectCurrentContact()
            Return True
        ElseIf keyData = Keys.F3 OrElse keyData = (Keys.F Or Keys.Control) Then
            ' Focus search box
            TxtSearch.Focus()
            ' F3 and Ctrl+F (Keys.F combined with the Control modifier) both move focus to the
            ' search box, and the key is consumed.
            Return True
        End If
        ' Every other key keeps the default dialog handling.
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Private Sub FrmContactPicker_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Apply the initial search filter if one was given
        If Not String.IsNullOrEmpty(TxtSearch.Text) Then
            ' Needed because a filter that ShowContactPicker puts in TxtSearch is set before Load
            ' attaches the TextChanged handler, so setting it never ran the search.
            TxtSearch_TextChanged(Nothing, Nothing)
        End If
    End Sub

    Private Sub PanelFooter_Paint(sender As Object, e As PaintEventArgs) Handles PanelFooter.Paint

    End Sub

    ' Public method to show the dialog and return selected contact
    Public Shared Function ShowContactPicker(Optional owner As Form = Nothing, Optional searchFilter As String = "") As Contact
        ' Using disposes the form only after its selectedContact has been read.
        Using picker As New FrmContactPicker()
            If Not String.IsNullOrEmpty(searchFilter) Then
                ' This text does not filter yet; the Shown handler applies it once the form is on
                ' screen.
                picker.TxtSearch.Text = searchFilter
            End If
            Dim result As DialogResult
            If owner IsNot Nothing Then
                result = picker.ShowDialog(owner)
            Else
                result = picker.ShowDialog()
            End If
            If result = DialogResult.OK Then
                Return picker.selectedContact
            End If
            ' Cancel, Escape or closing the window in any other way yields Nothing.
            Return Nothing
        End Using
    End Function

    Private Sub ListContacts_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ListContacts.SelectedIndexChanged

    End Sub
End Class
