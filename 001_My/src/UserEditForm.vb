Public NotInheritable Class UserEditForm
    Inherits Form

    Dim us, ui, up As String
    Dim user As Integer = 0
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

    'blnExclusive is set to true when this dialog is loaded and
    'set to false when this dialog is closed
    Private Sub UserEditForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If mainform.editmode Then
            'Show original value if form is closed without updating
            If us <> mainform.trunk.ActiveNode.Text Then mainform.DefaultDisplayEmpInfo()
        End If

        mainform.editmode = False
        user = 0
        mainform.blnExclusive = False
    End Sub

    Private Sub UserEditForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mainform.blnExclusive = True

        If mainform.current_environment.env_type = StringResolver.ResolveString(-1776957731) Then
            WeightEditor.Value = 70
            HeightEditor.Value = 170

            WeightLabel.Text = "Address 2:"
            HeightLabel.Text = "Current Password:"
        End If


        If mainform.editmode Then
            us = mainform.trunk.ActiveNode.Text
            DisplayEmpInfo()

            ui = FirstNameEditor.Text
            up = LastNameEditor.Text

        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Close()
    End Sub
    Private Sub btnCancel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecondCancelButton.Click
        Close()
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        ToOptions()
    End Sub

    Private Sub SecondSaveButton_Click(sender As Object, e As EventArgs) Handles SecondSaveButton.Click
        ToOptions()
    End Sub
    Private Sub ToOptions()
        If mainform.editmode Then
            UpdateUser()
        Else
            AddUser()
        End If
    End Sub

    Private Sub UpdateUser()

        Try
            Dim dv As New DataView(mainform.dsMain.GetUsersTable(), String.Empty, "UserId", DataViewRowState.CurrentRows)

            If (FirstNameEditor.Text = [String].Empty) Or (LastNameEditor.Text = [String].Empty) Then

                MsgBox("There are required information missing.")
                Return
            End If


            If (ui <> FirstNameEditor.Text) Or (up <> LastNameEditor.Text) Then
                If (dv.FindRows(New Object() {LastNameEditor.Value, FirstNameEditor.Value}).Length <> Nothing) Then
                    MsgBox("User Full Name Already Exist.  Please use another Full Name.")
                    Return
                End If
            End If

            Dim row As PerformanceTrainerProDBDataSet.UsersRow

            row = DirectCast(mainform.dsMain.GetUsersTable().Rows.Find(mainform.cu), PerformanceTrainerProDBDataSet.UsersRow)
            row.UsersID = user
            row.IdentificationNumber = CStr(IdentificationNumberEditor.Value)
            row.LastName = LastNameEditor.Text
            row.FirstName = FirstNameEditor.Text
            row.UserId = UserIdEditor.Text
            row.Password = PasswordEditor.Text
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

            mainform.UsersBindingSource.EndEdit()

            mainform.rdc_Users1.Update(mainform.dsMain.GetUsersTable())
            mainform.dsMain.GetUsersTable().AcceptChanges()
            mainform.DisplayEmpInfo(row)

            'display the new user info
            mainform.cu_tasklbl.Text = LastNameEditor.Text & ", " & FirstNameEditor.Text
            mainform.label5.Text = "State:"
            mainform.txtOtherInfo.Text = row.OtherInfo
            mainform.label6.Text = "Last Logged In:"
            mainform.cu_tasklbl.Text = mainform.cu_tasklbl.Text
            mainform.txtLastLogin.Text = row.LastLoggedIn
            mainform.label7.Text = "Profile Summary"

            Close()

        Catch ex As Exception
            MsgBox("Error: " + ex.TargetSite.ToString())
        End Try

    End Sub
    Private Sub AddUser()

        Dim row As PerformanceTrainerProDBDataSet.UsersRow
        Dim dv As New DataView(mainform.dsMain.GetUsersTable(), String.Empty, "UserId", DataViewRowState.CurrentRows)


        Dim check_id As New DataView(mainform.dsMain.GetUsersTable(), String.Empty, "IdentificationNumber", DataViewRowState.CurrentRows)

        Try
            If (FirstNameEditor.Text = [String].Empty) Or (LastNameEditor.Text = [String].Empty) Then

                MsgBox("There are required information missing.")
                Return
            End If

            If (dv.FindRows(New Object() {LastNameEditor.Value, FirstNameEditor.Value}).Length <> Nothing) Then
                MsgBox("Employee Name Already Exist.  Please use another Name.")
                Return
            Else
                If IdentificationNumberEditor.Value <> String.Empty Then
                    If (check_id.FindRows(New Object() {IdentificationNumberEditor.Value}).Length <> Nothing) Then
                        MsgBox("Employee ID Already Exist.  Please use another ID.")
                        Return
                    End If
                End If


                row = mainform.dsMain.GetUsersTable().NewUsersRow()

                row.IdentificationNumber = CStr(IdentificationNumberEditor.Value)
                row.LastName = LastNameEditor.Text
                row.FirstName = FirstNameEditor.Text
                row.UserId = UserIdEditor.Text
                row.Password = PasswordEditor.Text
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
                row.LastLoggedIn = String.Empty
                mainform.dsMain.GetUsersTable().Rows.Add(row)

                mainform.UsersBindingSource.EndEdit()

                mainform.rdc_Users1.Update(mainform.dsMain.GetUsersTable())
                row.UsersID = mainform.rdc_Users1.LoginQuery(FirstNameEditor.Text, LastNameEditor.Text).Value
                mainform.dsMain.GetUsersTable().AcceptChanges()

                If (mainform.trunk.CanFocus) Then mainform.trunk.Focus()
                mainform.DisplayEmpInfo2(row)
                Close()
            End If
        Catch ex As Exception
            MsgBox("Error: " + ex.TargetSite.ToString())

            'Or may be need to cancel changes to be safe
            mainform.dsMain.RejectChanges()
        End Try
    End Sub

    Private Sub DisplayEmpInfo()
        Try
            Dim row As PerformanceTrainerProDBDataSet.UsersRow = DirectCast(mainform.dsMain.GetUsersTable().Rows.Find(mainform.cu), PerformanceTrainerProDBDataSet.UsersRow)
            user = row.UsersID
            IdentificationNumberEditor.Text = row.IdentificationNumber
            LastNameEditor.Text = row.LastName
            FirstNameEditor.Text = row.FirstName
            UserIdEditor.Value = row.UserId
            UserIdEditor.Text = row.UserId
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
            mainform.editmode = True
        Catch ex As Exception
            MsgBox("Error: " + ex.TargetSite.ToString())
        End Try
    End Sub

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
        FirstNameEditor.Focus()
    End Sub

    Private Sub UserEditForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FirstNameEditor.Focus()
    End Sub

    Private Sub UserEditForm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SaveButton.PerformClick()
        End If
    End Sub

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
