''' <summary>
''' A modal dialog that adds a user row to the shared users table or edits the row selected in
''' MainForm, then saves the table and refreshes MainForm's tree and labels. MainForm.EditRequested
''' picks the mode: on load, edit mode fills the editors from the row found by
''' MainForm.SelectedDataKey and remembers the original names, and on save SaveUser sends edit mode
''' to UpdateUser and add mode to AddUser. Both save buttons and the Enter key in any editor lead to
''' SaveUser. The dialog holds MainForm.InputLocked true while open, and on close it resets
''' InputLocked, EditRequested and the remembered id so the next opening starts clean.
''' </summary>
Public NotInheritable Class UserEditForm
    Inherits Form

    ''' <summary>
    ''' Captured once on load in edit mode, after ShowUserDetails has filled the editors. UpdateUser
    ''' compares the names against them to decide whether a duplicate-name check is needed, and
    ''' FormClosed compares the node text against the tree's active node.
    ''' </summary>
    Dim originalNodeText, originalFirstName, originalLastName As String
    ''' <summary>
    ''' Primary key of the row being edited, read in ShowUserDetails and written back in UpdateUser;
    ''' it returns to 0 on close, so it never carries over between openings.
    ''' </summary>
    Dim editedUsersId As Integer = 0
    Dim hasChanges As Boolean = False
    Dim checker As Boolean = False
    Dim isBusy As Boolean = False

#Region "Key Functions"
    Private Declare Function MapVirtualKey Lib "user32" (ByVal wCode As Integer, ByVal wMapType As UInteger) As Long
#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'MainForm.InputLocked is set to true when this dialog is loaded and
    'set to false when this dialog is closed
    Private Sub UserEditForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Only an edit can have changed the active node's text. If it differs from the text
        ' captured on load, MainForm re-shows the selected node's details so its panel matches the
        ' tree again.
        If MainForm.EditRequested Then
            'Show original value if form is closed without updating
            If originalNodeText <> MainForm.GetTreeAdmin().ActiveNode.Text Then MainForm.ShowSelectedNodeDetails(Nothing, Nothing)
        End If

        ' These resets run on every close, whether the user saved or cancelled, so MainForm
        ' regains input and the next opening defaults to add mode unless EditRequested is set
        ' again.
        MainForm.EditRequested = False
        editedUsersId = 0
        MainForm.InputLocked = False
    End Sub

    Private Sub UserEditForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set before anything else, so MainForm input stays locked even if a later step in this
        ' handler fails.
        MainForm.InputLocked = True

        ' When the metric setting matches the resolved value, the weight and height editors start
        ' at 70 and 170 instead of their designer defaults. In edit mode ShowUserDetails then
        ' overwrites both with the stored values.
        If MainForm.Settings.Metricsystem = StringResolver.ResolveString(-1776957731) Then
            WeightEditor.Value = 70
            HeightEditor.Value = 170

            WeightLabel.Text = "Address 2:"
            HeightLabel.Text = "Current Password:"
        End If


        ' The original names are read from the editors after ShowUserDetails has filled them, so
        ' they hold exactly the text UpdateUser will compare against later.
        If MainForm.EditRequested Then
            originalNodeText = MainForm.GetTreeAdmin().ActiveNode.Text
            ShowUserDetails()

            originalFirstName = FirstNameEditor.Text
            originalLastName = LastNameEditor.Text

        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Close()
    End Sub
    Private Sub btnCancel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecondCancelButton.Click
        Close()
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        SaveUser()
    End Sub

    Private Sub SecondSaveButton_Click(sender As Object, e As EventArgs) Handles SecondSaveButton.Click
        SaveUser()
    End Sub
    ''' <summary>
    ''' Every save path ends here. The mode flag set by MainForm before opening decides between
    ''' editing the selected row and creating a new one.
    ''' </summary>
    Private Sub SaveUser()
        If MainForm.EditRequested Then
            UpdateUser()
        Else
            AddUser()
        End If
    End Sub

    Private Sub UpdateUser()

        Try
            ' Only rows that are not deleted are searched, because the view uses CurrentRows. It
            ' is sorted on two resolved columns, and FindRows needs its key array in that same
            ' column order.
            Dim nameView As New DataView(MainForm.GetDatasetSource().GetUsersTable(), String.Empty, StringResolver.ResolveString(-1776969683) & "," & StringResolver.ResolveString(-1776969254), DataViewRowState.CurrentRows)

            ' Only first and last name are required. Every other editor may be empty and is stored
            ' as it stands.
            If (FirstNameEditor.Text = [String].Empty) Or (LastNameEditor.Text = [String].Empty) Then

                MsgBox("There are required information missing.")
                Return
            End If


            ' The duplicate check runs only when a name was changed. Otherwise the row being
            ' edited would match itself and the save would always be refused.
            If (originalFirstName <> FirstNameEditor.Text) Or (originalLastName <> LastNameEditor.Text) Then
                ' Nothing converts to 0 for an Integer comparison, so this is true as soon as
                ' FindRows returns at least one matching row.
                If (nameView.FindRows(New Object() {LastNameEditor.Value, FirstNameEditor.Value}).Length <> Nothing) Then
                    MsgBox("User Full Name Already Exist.  Please use another Full Name.")
                    Return
                End If
            End If

            Dim row As PerformanceTrainerProDBDataSet.UsersRow

            ' Rows.Find searches the table's primary key. If no row matches, row is Nothing, the
            ' next assignment throws, and the Catch block rejects the table's pending changes.
            row = DirectCast(MainForm.GetDatasetSource().GetUsersTable().Rows.Find(MainForm.SelectedDataKey), PerformanceTrainerProDBDataSet.UsersRow)
            row.UsersID = editedUsersId
            row.IdentificationNumber = CStr(IdentificationNumberEditor.Value)
            row.LastName = LastNameEditor.Text
            row.FirstName = FirstNameEditor.Text
            row.UserId = UserIdEditor.Text
            ' ShowUserDetails loads the stored hash into PasswordEditor. Unchanged text therefore
            ' keeps the existing hash, and only new text is hashed, so a hash is never hashed a
            ' second time.
            If row.IsPasswordNull() OrElse PasswordEditor.Text <> row.Password Then row.Password = HashPassword(PasswordEditor.Text)
            row.Sex = CStr(SexCombo.Value)
            row.Height = CDbl(HeightEditor.Value)
            row.Weight = CInt(WeightEditor.Value)
            row.DateofBirth = CStr(BirthDateCalendar.Value)
            row.DateCreated = Format(Now(), "dd MMMM yyyy")
            row.Street = StreetEditor.Text
            row.ZipCode = ZipCodeEditor.Text
            row.City = CityEditor.Text
            row.State = StateEditor.Text
            row.Country = CountryEditor.Text
            row.PhoneNum = PhoneEditor.Text
            row.FaxNum = FaxEditor.Text
            row.EmailAddr = EmailEditor.Text
            row.MobileNum = MobileEditor.Text
            row.OtherInfo = OtherInfoEditor.Text

            ' Pending binding edits are committed first, so the table handed to Update includes
            ' them. AcceptChanges follows Update because it clears the row states that mark rows
            ' as modified.
            MainForm.GetUsersBindingSource().EndEdit()

            MainForm.GetDeviceProfile().Update(MainForm.GetDatasetSource().GetUsersTable())
            MainForm.GetDatasetSource().GetUsersTable().AcceptChanges()
            ' After the save, the tree node and MainForm's detail labels are refreshed from the
            ' saved row. Close then runs FormClosed, which compares the node text with the name
            ' captured on load.
            MainForm.UpdateUserNode(row)

            'display the new user info
            MainForm.GetDataKeyLabel().Text = LastNameEditor.Text & ", " & FirstNameEditor.Text
            MainForm.GetLiveValueLabel().Text = "State:"
            MainForm.GetNotesLabel().Text = row.OtherInfo
            MainForm.GetRepsLabel().Text = "Last Logged In:"
            MainForm.GetDataKeyLabel().Text = MainForm.GetDataKeyLabel().Text
            MainForm.GetProgramTypeLabel().Text = row.LastLoggedIn
            MainForm.GetAthleteIdLabel().Text = "Profile Summary"

            Close()

        Catch ex As Exception
            MsgBox("Error: " + ex.TargetSite.ToString())
            ' Undoes every uncommitted change in the users table, including the field assignments
            ' above, so the table matches its last accepted state again.
            MainForm.GetDatasetSource().GetUsersTable().RejectChanges()
        End Try

    End Sub

    ''' <summary>A salted PBKDF2 hash of the password (salt and hash in one Base64 text, 40 characters), so the plain text is never stored.</summary>
    Private Shared Function HashPassword(ByVal password As String) As String
        ' The constructor creates a random 8-byte salt and runs 10000 iterations of its default
        ' HMAC-SHA1. The salt comes first in the output, so checking a password means splitting at
        ' byte 8 and deriving 20 bytes again with the same salt and count.
        Using derive As New System.Security.Cryptography.Rfc2898DeriveBytes(password, 8, 10000)
            Return Convert.ToBase64String(derive.Salt.Concat(derive.GetBytes(20)).ToArray())
        End Using
    End Function

    Private Sub AddUser()

        Dim row As PerformanceTrainerProDBDataSet.UsersRow
        ' Both views filter with CurrentRows. One is sorted on the two name columns for the
        ' duplicate-name check, and the other on the identification column for the ID check.
        Dim nameView As New DataView(MainForm.GetDatasetSource().GetUsersTable(), String.Empty, StringResolver.ResolveString(-1776969683) & "," & StringResolver.ResolveString(-1776969254), DataViewRowState.CurrentRows)


        Dim idView As New DataView(MainForm.GetDatasetSource().GetUsersTable(), String.Empty, StringResolver.ResolveString(-1776969728), DataViewRowState.CurrentRows)

        Try
            If (FirstNameEditor.Text = [String].Empty) Or (LastNameEditor.Text = [String].Empty) Then

                MsgBox("There are required information missing.")
                Return
            End If

            If (nameView.FindRows(New Object() {LastNameEditor.Value, FirstNameEditor.Value}).Length <> Nothing) Then
                MsgBox("Employee Name Already Exist.  Please use another Name.")
                Return
            Else
                ' The ID uniqueness check applies only to a non-empty value, so several users can
                ' be saved with an empty identification number.
                If IdentificationNumberEditor.Value <> String.Empty Then
                    If (idView.FindRows(New Object() {IdentificationNumberEditor.Value}).Length <> Nothing) Then
                        MsgBox("Employee ID Already Exist.  Please use another ID.")
                        Return
                    End If
                End If


                ' NewUsersRow gives a detached row with the table's schema. It becomes part of the
                ' table only when Rows.Add runs after every field is set.
                row = MainForm.GetDatasetSource().GetUsersTable().NewUsersRow()

                row.IdentificationNumber = CStr(IdentificationNumberEditor.Value)
                row.LastName = LastNameEditor.Text
                row.FirstName = FirstNameEditor.Text
                row.UserId = UserIdEditor.Text
                ' A new user always gets a fresh salted hash. Two users with the same password end
                ' up with different stored text, because each hash has its own salt.
                row.Password = HashPassword(PasswordEditor.Text)
                row.Sex = CStr(SexCombo.Value)
                row.Height = CDbl(HeightEditor.Value)
                row.Weight = CInt(WeightEditor.Value)
                row.DateofBirth = CStr(BirthDateCalendar.Value)
                row.DateCreated = Format(Now(), "dd MMMM yyyy")
                row.Street = StreetEditor.Text
                row.ZipCode = ZipCodeEditor.Text
                row.City = CityEditor.Text
                row.State = StateEditor.Text
                row.Country = CountryEditor.Text
                row.PhoneNum = PhoneEditor.Text
                row.FaxNum = FaxEditor.Text
                row.EmailAddr = EmailEditor.Text
                row.MobileNum = MobileEditor.Text
                row.OtherInfo = OtherInfoEditor.Text
                ' A new user has not logged in yet, so this field starts as an empty string.
                row.LastLoggedIn = String.Empty
                MainForm.GetDatasetSource().GetUsersTable().Rows.Add(row)

                MainForm.GetUsersBindingSource().EndEdit()

                MainForm.GetDeviceProfile().Update(MainForm.GetDatasetSource().GetUsersTable())
                ' The row's key is read back from LoginQuery after Update, looked up by first and
                ' last name. The duplicate-name check above keeps that name pair unique among
                ' current rows.
                row.UsersID = MainForm.GetDeviceProfile().LoginQuery(FirstNameEditor.Text, LastNameEditor.Text).Value
                ' AcceptChanges marks the new row as unchanged only after its key is set. The key
                ' assignment therefore does not count as a pending change on a later save.
                MainForm.GetDatasetSource().GetUsersTable().AcceptChanges()

                ' The tree is focused only when it can take focus, then AddUserNode adds a node
                ' for the saved row.
                If (MainForm.GetTreeAdmin().CanFocus) Then MainForm.GetTreeAdmin().Focus()
                MainForm.AddUserNode(row)
                Close()
            End If
        Catch ex As Exception
            MsgBox("Error: " + ex.TargetSite.ToString())

            'Or may be need to cancel changes to be safe
            MainForm.GetDatasetSource().RejectChanges()
        End Try
    End Sub

    Private Sub ShowUserDetails()
        Try
            ' Looks up the same row UpdateUser later rewrites. If it is missing, the exception is
            ' reported and the editors keep their designer defaults.
            Dim row As PerformanceTrainerProDBDataSet.UsersRow = DirectCast(MainForm.GetDatasetSource().GetUsersTable().Rows.Find(MainForm.SelectedDataKey), PerformanceTrainerProDBDataSet.UsersRow)
            editedUsersId = row.UsersID
            IdentificationNumberEditor.Text = row.IdentificationNumber
            LastNameEditor.Text = row.LastName
            FirstNameEditor.Text = row.FirstName
            ' Both Value and Text of the user-id editor are set from the same stored value.
            UserIdEditor.Value = row.UserId
            UserIdEditor.Text = row.UserId
            ' The stored hash, not the plain password, goes into the editor. UpdateUser's
            ' comparison depends on this to tell whether the password was changed.
            PasswordEditor.Text = row.Password
            SexCombo.Value = row.Sex
            HeightEditor.Value = row.Height
            WeightEditor.Value = row.Weight
            BirthDateCalendar.Value = row.DateofBirth
            StreetEditor.Text = row.Street
            ZipCodeEditor.Text = row.ZipCode
            CityEditor.Text = row.City
            StateEditor.Text = row.State
            CountryEditor.Text = row.Country
            PhoneEditor.Text = row.PhoneNum
            FaxEditor.Text = row.FaxNum
            EmailEditor.Text = row.EmailAddr
            MobileEditor.Text = row.MobileNum
            OtherInfoEditor.Text = row.OtherInfo
            MainForm.EditRequested = True
        Catch ex As Exception
            MsgBox("Error: " + ex.TargetSite.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Each of these handlers selects the whole content when its editor enters edit mode, so typing
    ''' replaces the old value instead of adding to it.
    ''' </summary>
    Private Sub FirstNameEditor_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles FirstNameEditor.AfterEnterEditMode
        FirstNameEditor.SelectAll()
    End Sub

    Private Sub LastNameEditor_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles LastNameEditor.AfterEnterEditMode
        LastNameEditor.SelectAll()
    End Sub

    Private Sub WeightEditor_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles WeightEditor.AfterEnterEditMode
        WeightEditor.SelectAll()
    End Sub

    Private Sub HeightEditor_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles HeightEditor.AfterEnterEditMode
        HeightEditor.SelectAll()
    End Sub

    Private Sub StreetEditor_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles StreetEditor.AfterEnterEditMode
        StreetEditor.SelectAll()
    End Sub

    Private Sub CityEditor_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles CityEditor.AfterEnterEditMode
        CityEditor.SelectAll()
    End Sub

    Private Sub ZipCodeEditor_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZipCodeEditor.AfterEnterEditMode
        ZipCodeEditor.SelectAll()
    End Sub

    Private Sub StateEditor_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles StateEditor.AfterEnterEditMode
        StateEditor.SelectAll()
    End Sub

    Private Sub CountryEditor_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles CountryEditor.AfterEnterEditMode
        CountryEditor.SelectAll()
    End Sub

    Private Sub PhoneEditor_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles PhoneEditor.AfterEnterEditMode
        PhoneEditor.SelectAll()
    End Sub

    Private Sub FaxEditor_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles FaxEditor.AfterEnterEditMode
        FaxEditor.SelectAll()
    End Sub

    Private Sub MobileEditor_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles MobileEditor.AfterEnterEditMode
        MobileEditor.SelectAll()
    End Sub

    Private Sub EmailEditor_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailEditor.AfterEnterEditMode
        EmailEditor.SelectAll()
    End Sub

    'Auto Focus
    Private Sub UserEditForm_Validated(sender As Object, e As EventArgs) Handles Me.Validated
        ' Focus returns to the first-name editor both after validation and when the form is first
        ' shown.
        FirstNameEditor.Focus()
    End Sub

    Private Sub UserEditForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FirstNameEditor.Focus()
    End Sub

    Private Sub UserEditForm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The form's own KeyDown fires for keys pressed inside child controls only when KeyPreview
        ' is enabled. Otherwise the per-editor handlers below are what catch Enter.
        If e.KeyCode = Keys.Enter Then
            SaveButton.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the personal-data editors clicks SaveButton, while Enter in the address and contact
    ''' editors below clicks SecondSaveButton. Both buttons call SaveUser, so the result is the
    ''' same.
    ''' </summary>
    Private Sub FirstNameEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles FirstNameEditor.KeyDown
        If e.KeyCode = Keys.Enter Then
            SaveButton.PerformClick()
        End If


    End Sub

    Private Sub LastNameEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles LastNameEditor.KeyDown
        If e.KeyCode = Keys.Enter Then
            SaveButton.PerformClick()
        End If


    End Sub

    Private Sub SexCombo_KeyDown(sender As Object, e As KeyEventArgs) Handles SexCombo.KeyDown
        If e.KeyCode = Keys.Enter Then
            SaveButton.PerformClick()
        End If


    End Sub

    Private Sub WeightEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles WeightEditor.KeyDown
        If e.KeyCode = Keys.Enter Then
            SaveButton.PerformClick()
        End If

    End Sub

    Private Sub HeightEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles HeightEditor.KeyDown
        If e.KeyCode = Keys.Enter Then
            SaveButton.PerformClick()
        End If

    End Sub

    Private Sub BirthDateCalendar_KeyDown(sender As Object, e As KeyEventArgs) Handles BirthDateCalendar.KeyDown
        If e.KeyCode = Keys.Enter Then
            SaveButton.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' The address and contact editors click SecondSaveButton on Enter, which also calls SaveUser.
    ''' </summary>
    Private Sub StreetEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles StreetEditor.KeyDown
        If e.KeyCode = Keys.Enter Then
            SecondSaveButton.PerformClick()
        End If

    End Sub

    Private Sub CityEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles CityEditor.KeyDown
        If e.KeyCode = Keys.Enter Then
            SecondSaveButton.PerformClick()
        End If

    End Sub

    Private Sub ZipCodeEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles ZipCodeEditor.KeyDown
        If e.KeyCode = Keys.Enter Then
            SecondSaveButton.PerformClick()
        End If

    End Sub

    Private Sub StateEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles StateEditor.KeyDown
        If e.KeyCode = Keys.Enter Then
            SecondSaveButton.PerformClick()
        End If

    End Sub

    Private Sub CountryEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles CountryEditor.KeyDown
        If e.KeyCode = Keys.Enter Then
            SecondSaveButton.PerformClick()
        End If

    End Sub

    Private Sub PhoneEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles PhoneEditor.KeyDown
        If e.KeyCode = Keys.Enter Then
            SecondSaveButton.PerformClick()
        End If

    End Sub

    Private Sub FaxEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles FaxEditor.KeyDown
        If e.KeyCode = Keys.Enter Then
            SecondSaveButton.PerformClick()
        End If

    End Sub

    Private Sub MobileEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles MobileEditor.KeyDown
        If e.KeyCode = Keys.Enter Then
            SecondSaveButton.PerformClick()
        End If

    End Sub

    Private Sub EmailEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles EmailEditor.KeyDown
        If e.KeyCode = Keys.Enter Then
            SecondSaveButton.PerformClick()
        End If

    End Sub

    Private Sub OtherInfoEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles OtherInfoEditor.KeyDown
        If e.KeyCode = Keys.Enter Then
            SecondSaveButton.PerformClick()
        End If

    End Sub

    Private Sub IdentificationNumberEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles IdentificationNumberEditor.KeyDown
        ' Semicolon, tilde and Shift have their KeyPress suppressed and return at once. Minus and
        ' question mark are suppressed and then also reach Handled, while plus, comma, period and
        ' every other key only have Handled set.
        Select Case e.KeyCode
            Case Keys.OemSemicolon, Keys.Oemtilde
                e.SuppressKeyPress = True
                Return
            Case Keys.ShiftKey
                e.SuppressKeyPress = True
                Return
            Case Keys.OemMinus, Keys.OemQuestion
                e.SuppressKeyPress = True
            Case Keys.Oemplus
            Case Keys.Oemcomma
            Case Keys.OemPeriod
        End Select
        e.Handled = True
    End Sub

End Class
