Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinTabControl

Partial Public NotInheritable Class UserEditForm
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Windows Form Designer generated code "

    'Required method for Designer support - do not modify
    'the contents of this method with the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserEditForm))
        Me.UserInfoTabPage = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.IdentificationNumberEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.FirstNameEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LastNameEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UserIdEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.PasswordEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.HeightEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.WeightEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.CancelButton = New Infragistics.Win.Misc.UltraButton()
        Me.SaveButton = New Infragistics.Win.Misc.UltraButton()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.UserIdLabel = New System.Windows.Forms.Label()
        Me.HeightLabel = New System.Windows.Forms.Label()
        Me.WeightLabel = New System.Windows.Forms.Label()
        Me.SexLabel = New System.Windows.Forms.Label()
        Me.SexCombo = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.BirthDateLabel = New System.Windows.Forms.Label()
        Me.LastNameLabel = New System.Windows.Forms.Label()
        Me.FirstNameLabel = New System.Windows.Forms.Label()
        Me.IdentificationNumberLabel = New System.Windows.Forms.Label()
        Me.BirthDateCalendar = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.ContactTabPage = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.FaxEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.MobileEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.OtherInfoEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.EmailEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ZipCodeEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CityEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.StateEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CountryEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.PhoneEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.StreetEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.OtherInfoLabel = New System.Windows.Forms.Label()
        Me.SecondCancelButton = New Infragistics.Win.Misc.UltraButton()
        Me.SecondSaveButton = New Infragistics.Win.Misc.UltraButton()
        Me.EmailLabel = New System.Windows.Forms.Label()
        Me.MobileLabel = New System.Windows.Forms.Label()
        Me.FaxLabel = New System.Windows.Forms.Label()
        Me.PhoneLabel = New System.Windows.Forms.Label()
        Me.CountryLabel = New System.Windows.Forms.Label()
        Me.StateLabel = New System.Windows.Forms.Label()
        Me.CityLabel = New System.Windows.Forms.Label()
        Me.ZipCodeLabel = New System.Windows.Forms.Label()
        Me.StreetLabel = New System.Windows.Forms.Label()
        Me.TabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.SharedControlsPage = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UserInfoTabPage.SuspendLayout()
        CType(Me.IdentificationNumberEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstNameEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LastNameEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserIdEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PasswordEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeightEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WeightEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SexCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BirthDateCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContactTabPage.SuspendLayout()
        CType(Me.FaxEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MobileEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OtherInfoEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmailEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZipCodeEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CityEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StateEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CountryEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhoneEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StreetEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UserInfoTabPage
        '
        Me.UserInfoTabPage.Controls.Add(Me.HintLabel)
        Me.UserInfoTabPage.Controls.Add(Me.IdentificationNumberEditor)
        Me.UserInfoTabPage.Controls.Add(Me.FirstNameEditor)
        Me.UserInfoTabPage.Controls.Add(Me.LastNameEditor)
        Me.UserInfoTabPage.Controls.Add(Me.UserIdEditor)
        Me.UserInfoTabPage.Controls.Add(Me.PasswordEditor)
        Me.UserInfoTabPage.Controls.Add(Me.HeightEditor)
        Me.UserInfoTabPage.Controls.Add(Me.WeightEditor)
        Me.UserInfoTabPage.Controls.Add(Me.CancelButton)
        Me.UserInfoTabPage.Controls.Add(Me.SaveButton)
        Me.UserInfoTabPage.Controls.Add(Me.PasswordLabel)
        Me.UserInfoTabPage.Controls.Add(Me.UserIdLabel)
        Me.UserInfoTabPage.Controls.Add(Me.HeightLabel)
        Me.UserInfoTabPage.Controls.Add(Me.WeightLabel)
        Me.UserInfoTabPage.Controls.Add(Me.SexLabel)
        Me.UserInfoTabPage.Controls.Add(Me.SexCombo)
        Me.UserInfoTabPage.Controls.Add(Me.BirthDateLabel)
        Me.UserInfoTabPage.Controls.Add(Me.LastNameLabel)
        Me.UserInfoTabPage.Controls.Add(Me.FirstNameLabel)
        Me.UserInfoTabPage.Controls.Add(Me.IdentificationNumberLabel)
        Me.UserInfoTabPage.Controls.Add(Me.BirthDateCalendar)
        Me.UserInfoTabPage.Location = New System.Drawing.Point(2, 24)
        Me.UserInfoTabPage.Name = "UserInfoTabPage"
        Me.UserInfoTabPage.Size = New System.Drawing.Size(443, 418)
        '
        'HintLabel
        '
        Me.HintLabel.BackColor = System.Drawing.Color.Transparent
        Me.HintLabel.Location = New System.Drawing.Point(208, 218)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(187, 46)
        Me.HintLabel.TabIndex = 40
        Me.HintLabel.Text = "lblCurrentPassword"
        '
        'IdentificationNumberEditor
        '
        Me.IdentificationNumberEditor.Location = New System.Drawing.Point(208, 194)
        Me.IdentificationNumberEditor.Name = "IdentificationNumberEditor"
        Me.IdentificationNumberEditor.Size = New System.Drawing.Size(144, 21)
        Me.IdentificationNumberEditor.TabIndex = 6
        '
        'FirstNameEditor
        '
        Me.FirstNameEditor.Location = New System.Drawing.Point(24, 48)
        Me.FirstNameEditor.MaxLength = 50
        Me.FirstNameEditor.Name = "FirstNameEditor"
        Me.FirstNameEditor.Size = New System.Drawing.Size(144, 21)
        Me.FirstNameEditor.TabIndex = 0
        '
        'LastNameEditor
        '
        Me.LastNameEditor.Location = New System.Drawing.Point(24, 96)
        Me.LastNameEditor.MaxLength = 50
        Me.LastNameEditor.Name = "LastNameEditor"
        Me.LastNameEditor.Size = New System.Drawing.Size(144, 21)
        Me.LastNameEditor.TabIndex = 1
        '
        'UserIdEditor
        '
        Me.UserIdEditor.Location = New System.Drawing.Point(24, 264)
        Me.UserIdEditor.Name = "UserIdEditor"
        Me.UserIdEditor.Size = New System.Drawing.Size(144, 21)
        Me.UserIdEditor.TabIndex = 4
        Me.UserIdEditor.TabStop = False
        Me.UserIdEditor.Visible = False
        '
        'PasswordEditor
        '
        Me.PasswordEditor.Location = New System.Drawing.Point(24, 194)
        Me.PasswordEditor.Name = "PasswordEditor"
        Me.PasswordEditor.Size = New System.Drawing.Size(144, 21)
        Me.PasswordEditor.TabIndex = 5
        Me.PasswordEditor.Visible = False
        '
        'HeightEditor
        '
        Me.HeightEditor.FormatString = "0.# .in"
        Me.HeightEditor.Location = New System.Drawing.Point(208, 96)
        Me.HeightEditor.MaskInput = "nn0"
        Me.HeightEditor.MaxValue = 999
        Me.HeightEditor.MinValue = 1
        Me.HeightEditor.Name = "HeightEditor"
        Me.HeightEditor.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.HeightEditor.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.HeightEditor.Size = New System.Drawing.Size(144, 19)
        Me.HeightEditor.SpinButtonDisplayStyle = CType(2, Infragistics.Win.ButtonDisplayStyle)
        Me.HeightEditor.TabIndex = 4
        Me.HeightEditor.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.HeightEditor.Value = 66.0R
        '
        'WeightEditor
        '
        Me.WeightEditor.FormatString = "0.# lbs"
        Me.WeightEditor.Location = New System.Drawing.Point(208, 48)
        Me.WeightEditor.MaskInput = "nn0"
        Me.WeightEditor.MaxValue = 999
        Me.WeightEditor.MinValue = 1
        Me.WeightEditor.Name = "WeightEditor"
        Me.WeightEditor.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.WeightEditor.Size = New System.Drawing.Size(144, 19)
        Me.WeightEditor.SpinButtonDisplayStyle = CType(2, Infragistics.Win.ButtonDisplayStyle)
        Me.WeightEditor.TabIndex = 3
        Me.WeightEditor.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.WeightEditor.Value = 150
        '
        'CancelButton
        '
        Me.CancelButton.ButtonStyle = CType(15, Infragistics.Win.UIElementButtonStyle)
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(240, 349)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(128, 25)
        Me.CancelButton.TabIndex = 8
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'SaveButton
        '
        Me.SaveButton.ButtonStyle = CType(15, Infragistics.Win.UIElementButtonStyle)
        Me.SaveButton.Location = New System.Drawing.Point(56, 349)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(128, 25)
        Me.SaveButton.TabIndex = 7
        Me.SaveButton.Text = "OK"
        Me.SaveButton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'PasswordLabel
        '
        Me.PasswordLabel.BackColor = System.Drawing.Color.Transparent
        Me.PasswordLabel.Location = New System.Drawing.Point(24, 178)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(120, 16)
        Me.PasswordLabel.TabIndex = 38
        Me.PasswordLabel.Text = "Verify Password:"
        Me.PasswordLabel.Visible = False
        '
        'UserIdLabel
        '
        Me.UserIdLabel.BackColor = System.Drawing.Color.Transparent
        Me.UserIdLabel.Location = New System.Drawing.Point(24, 248)
        Me.UserIdLabel.Name = "UserIdLabel"
        Me.UserIdLabel.Size = New System.Drawing.Size(120, 16)
        Me.UserIdLabel.TabIndex = 37
        Me.UserIdLabel.Text = "User Password:"
        Me.UserIdLabel.Visible = False
        '
        'HeightLabel
        '
        Me.HeightLabel.BackColor = System.Drawing.Color.Transparent
        Me.HeightLabel.Location = New System.Drawing.Point(208, 80)
        Me.HeightLabel.Name = "HeightLabel"
        Me.HeightLabel.Size = New System.Drawing.Size(120, 16)
        Me.HeightLabel.TabIndex = 36
        Me.HeightLabel.Text = "Height in Inches:"
        '
        'WeightLabel
        '
        Me.WeightLabel.BackColor = System.Drawing.Color.Transparent
        Me.WeightLabel.Location = New System.Drawing.Point(208, 32)
        Me.WeightLabel.Name = "WeightLabel"
        Me.WeightLabel.Size = New System.Drawing.Size(120, 16)
        Me.WeightLabel.TabIndex = 35
        Me.WeightLabel.Text = "Weight in Pounds:"
        '
        'SexLabel
        '
        Me.SexLabel.BackColor = System.Drawing.Color.Transparent
        Me.SexLabel.Location = New System.Drawing.Point(24, 128)
        Me.SexLabel.Name = "SexLabel"
        Me.SexLabel.Size = New System.Drawing.Size(120, 16)
        Me.SexLabel.TabIndex = 34
        Me.SexLabel.Text = "Gender:"
        '
        'SexCombo
        '
        Me.SexCombo.ButtonStyle = CType(15, Infragistics.Win.UIElementButtonStyle)
        Me.SexCombo.DisplayStyle = CType(3, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.SexCombo.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.SexCombo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ValueListItem1.DataValue = "Male"
        ValueListItem1.DisplayText = "Male"
        ValueListItem2.DataValue = "Female"
        ValueListItem2.DisplayText = "Female"
        Me.SexCombo.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.SexCombo.Location = New System.Drawing.Point(24, 144)
        Me.SexCombo.Name = "SexCombo"
        Me.SexCombo.Size = New System.Drawing.Size(144, 21)
        Me.SexCombo.TabIndex = 2
        Me.SexCombo.Text = "Male"
        Me.SexCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BirthDateLabel
        '
        Me.BirthDateLabel.BackColor = System.Drawing.Color.Transparent
        Me.BirthDateLabel.Location = New System.Drawing.Point(208, 128)
        Me.BirthDateLabel.Name = "BirthDateLabel"
        Me.BirthDateLabel.Size = New System.Drawing.Size(120, 16)
        Me.BirthDateLabel.TabIndex = 30
        Me.BirthDateLabel.Text = "Date Of Birth:"
        '
        'LastNameLabel
        '
        Me.LastNameLabel.BackColor = System.Drawing.Color.Transparent
        Me.LastNameLabel.Location = New System.Drawing.Point(24, 80)
        Me.LastNameLabel.Name = "LastNameLabel"
        Me.LastNameLabel.Size = New System.Drawing.Size(120, 16)
        Me.LastNameLabel.TabIndex = 29
        Me.LastNameLabel.Text = "Verify Password:"
        '
        'FirstNameLabel
        '
        Me.FirstNameLabel.BackColor = System.Drawing.Color.Transparent
        Me.FirstNameLabel.Location = New System.Drawing.Point(24, 32)
        Me.FirstNameLabel.Name = "FirstNameLabel"
        Me.FirstNameLabel.Size = New System.Drawing.Size(120, 16)
        Me.FirstNameLabel.TabIndex = 25
        Me.FirstNameLabel.Text = "First Name:"
        '
        'IdentificationNumberLabel
        '
        Me.IdentificationNumberLabel.BackColor = System.Drawing.Color.Transparent
        Me.IdentificationNumberLabel.Location = New System.Drawing.Point(208, 178)
        Me.IdentificationNumberLabel.Name = "IdentificationNumberLabel"
        Me.IdentificationNumberLabel.Size = New System.Drawing.Size(120, 16)
        Me.IdentificationNumberLabel.TabIndex = 21
        Me.IdentificationNumberLabel.Text = "Last Name:"
        '
        'BirthDateCalendar
        '
        Me.BirthDateCalendar.AllowNull = False
        Me.BirthDateCalendar.ButtonStyle = CType(15, Infragistics.Win.UIElementButtonStyle)
        DateButton1.Date = New Date(CType(0, Long))
        Me.BirthDateCalendar.DateButtons.Add(DateButton1)
        Me.BirthDateCalendar.Location = New System.Drawing.Point(208, 144)
        Me.BirthDateCalendar.Name = "BirthDateCalendar"
        Me.BirthDateCalendar.NonAutoSizeHeight = 40
        Me.BirthDateCalendar.NullDateLabel = String.Empty
        Me.BirthDateCalendar.Size = New System.Drawing.Size(144, 21)
        Me.BirthDateCalendar.SpinButtonIncrement = CType(3, Infragistics.Win.UltraWinSchedule.SpinIncrementUnit)
        Me.BirthDateCalendar.SpinButtonsVisible = True
        Me.BirthDateCalendar.TabIndex = 5
        Me.BirthDateCalendar.Value = New Date(1975, 1, 2, 0, 0, 0, 0)
        '
        'ContactTabPage
        '
        Me.ContactTabPage.Controls.Add(Me.FaxEditor)
        Me.ContactTabPage.Controls.Add(Me.MobileEditor)
        Me.ContactTabPage.Controls.Add(Me.OtherInfoEditor)
        Me.ContactTabPage.Controls.Add(Me.EmailEditor)
        Me.ContactTabPage.Controls.Add(Me.ZipCodeEditor)
        Me.ContactTabPage.Controls.Add(Me.CityEditor)
        Me.ContactTabPage.Controls.Add(Me.StateEditor)
        Me.ContactTabPage.Controls.Add(Me.CountryEditor)
        Me.ContactTabPage.Controls.Add(Me.PhoneEditor)
        Me.ContactTabPage.Controls.Add(Me.StreetEditor)
        Me.ContactTabPage.Controls.Add(Me.OtherInfoLabel)
        Me.ContactTabPage.Controls.Add(Me.SecondCancelButton)
        Me.ContactTabPage.Controls.Add(Me.SecondSaveButton)
        Me.ContactTabPage.Controls.Add(Me.EmailLabel)
        Me.ContactTabPage.Controls.Add(Me.MobileLabel)
        Me.ContactTabPage.Controls.Add(Me.FaxLabel)
        Me.ContactTabPage.Controls.Add(Me.PhoneLabel)
        Me.ContactTabPage.Controls.Add(Me.CountryLabel)
        Me.ContactTabPage.Controls.Add(Me.StateLabel)
        Me.ContactTabPage.Controls.Add(Me.CityLabel)
        Me.ContactTabPage.Controls.Add(Me.ZipCodeLabel)
        Me.ContactTabPage.Controls.Add(Me.StreetLabel)
        Me.ContactTabPage.Location = New System.Drawing.Point(-10000, -10000)
        Me.ContactTabPage.Name = "ContactTabPage"
        Me.ContactTabPage.Size = New System.Drawing.Size(443, 418)
        '
        'FaxEditor
        '
        Me.FaxEditor.Location = New System.Drawing.Point(208, 96)
        Me.FaxEditor.MaxLength = 50
        Me.FaxEditor.Name = "FaxEditor"
        Me.FaxEditor.Size = New System.Drawing.Size(144, 21)
        Me.FaxEditor.TabIndex = 7
        '
        'MobileEditor
        '
        Me.MobileEditor.Location = New System.Drawing.Point(208, 144)
        Me.MobileEditor.MaxLength = 50
        Me.MobileEditor.Name = "MobileEditor"
        Me.MobileEditor.Size = New System.Drawing.Size(144, 21)
        Me.MobileEditor.TabIndex = 8
        '
        'OtherInfoEditor
        '
        Me.OtherInfoEditor.Location = New System.Drawing.Point(208, 240)
        Me.OtherInfoEditor.MaxLength = 255
        Me.OtherInfoEditor.Multiline = True
        Me.OtherInfoEditor.Name = "OtherInfoEditor"
        Me.OtherInfoEditor.Size = New System.Drawing.Size(208, 64)
        Me.OtherInfoEditor.TabIndex = 10
        '
        'EmailEditor
        '
        Me.EmailEditor.Location = New System.Drawing.Point(208, 192)
        Me.EmailEditor.MaxLength = 50
        Me.EmailEditor.Name = "EmailEditor"
        Me.EmailEditor.Size = New System.Drawing.Size(144, 21)
        Me.EmailEditor.TabIndex = 9
        '
        'ZipCodeEditor
        '
        Me.ZipCodeEditor.Location = New System.Drawing.Point(24, 144)
        Me.ZipCodeEditor.MaxLength = 50
        Me.ZipCodeEditor.Name = "ZipCodeEditor"
        Me.ZipCodeEditor.Size = New System.Drawing.Size(144, 21)
        Me.ZipCodeEditor.TabIndex = 3
        '
        'CityEditor
        '
        Me.CityEditor.Location = New System.Drawing.Point(24, 96)
        Me.CityEditor.MaxLength = 50
        Me.CityEditor.Name = "CityEditor"
        Me.CityEditor.Size = New System.Drawing.Size(144, 21)
        Me.CityEditor.TabIndex = 2
        '
        'StateEditor
        '
        Me.StateEditor.Location = New System.Drawing.Point(24, 192)
        Me.StateEditor.MaxLength = 50
        Me.StateEditor.Name = "StateEditor"
        Me.StateEditor.Size = New System.Drawing.Size(144, 21)
        Me.StateEditor.TabIndex = 4
        '
        'CountryEditor
        '
        Me.CountryEditor.Location = New System.Drawing.Point(24, 240)
        Me.CountryEditor.MaxLength = 50
        Me.CountryEditor.Name = "CountryEditor"
        Me.CountryEditor.Size = New System.Drawing.Size(144, 21)
        Me.CountryEditor.TabIndex = 5
        '
        'PhoneEditor
        '
        Me.PhoneEditor.Location = New System.Drawing.Point(208, 48)
        Me.PhoneEditor.MaxLength = 50
        Me.PhoneEditor.Name = "PhoneEditor"
        Me.PhoneEditor.Size = New System.Drawing.Size(144, 21)
        Me.PhoneEditor.TabIndex = 6
        '
        'StreetEditor
        '
        Me.StreetEditor.Location = New System.Drawing.Point(24, 48)
        Me.StreetEditor.MaxLength = 50
        Me.StreetEditor.Name = "StreetEditor"
        Me.StreetEditor.Size = New System.Drawing.Size(144, 21)
        Me.StreetEditor.TabIndex = 1
        '
        'OtherInfoLabel
        '
        Me.OtherInfoLabel.BackColor = System.Drawing.Color.Transparent
        Me.OtherInfoLabel.Location = New System.Drawing.Point(208, 224)
        Me.OtherInfoLabel.Name = "OtherInfoLabel"
        Me.OtherInfoLabel.Size = New System.Drawing.Size(120, 16)
        Me.OtherInfoLabel.TabIndex = 60
        Me.OtherInfoLabel.Text = "State:"
        '
        'SecondCancelButton
        '
        Me.SecondCancelButton.ButtonStyle = CType(15, Infragistics.Win.UIElementButtonStyle)
        Me.SecondCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SecondCancelButton.Location = New System.Drawing.Point(240, 349)
        Me.SecondCancelButton.Name = "SecondCancelButton"
        Me.SecondCancelButton.Size = New System.Drawing.Size(128, 25)
        Me.SecondCancelButton.TabIndex = 12
        Me.SecondCancelButton.Text = "Cancel"
        Me.SecondCancelButton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'SecondSaveButton
        '
        Me.SecondSaveButton.ButtonStyle = CType(15, Infragistics.Win.UIElementButtonStyle)
        Me.SecondSaveButton.Location = New System.Drawing.Point(56, 349)
        Me.SecondSaveButton.Name = "SecondSaveButton"
        Me.SecondSaveButton.Size = New System.Drawing.Size(128, 25)
        Me.SecondSaveButton.TabIndex = 11
        Me.SecondSaveButton.Text = "OK"
        Me.SecondSaveButton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'EmailLabel
        '
        Me.EmailLabel.BackColor = System.Drawing.Color.Transparent
        Me.EmailLabel.Location = New System.Drawing.Point(208, 176)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(120, 16)
        Me.EmailLabel.TabIndex = 56
        Me.EmailLabel.Text = "Phone #:"
        '
        'MobileLabel
        '
        Me.MobileLabel.BackColor = System.Drawing.Color.Transparent
        Me.MobileLabel.Location = New System.Drawing.Point(208, 128)
        Me.MobileLabel.Name = "MobileLabel"
        Me.MobileLabel.Size = New System.Drawing.Size(120, 16)
        Me.MobileLabel.TabIndex = 54
        Me.MobileLabel.Text = StringResolver.ResolveString(-1776957370)
        '
        'FaxLabel
        '
        Me.FaxLabel.BackColor = System.Drawing.Color.Transparent
        Me.FaxLabel.Location = New System.Drawing.Point(208, 80)
        Me.FaxLabel.Name = "FaxLabel"
        Me.FaxLabel.Size = New System.Drawing.Size(120, 16)
        Me.FaxLabel.TabIndex = 53
        Me.FaxLabel.Text = StringResolver.ResolveString(-1776957423)
        '
        'PhoneLabel
        '
        Me.PhoneLabel.BackColor = System.Drawing.Color.Transparent
        Me.PhoneLabel.Location = New System.Drawing.Point(208, 32)
        Me.PhoneLabel.Name = "PhoneLabel"
        Me.PhoneLabel.Size = New System.Drawing.Size(120, 16)
        Me.PhoneLabel.TabIndex = 51
        Me.PhoneLabel.Text = StringResolver.ResolveString(-1776957391)
        '
        'CountryLabel
        '
        Me.CountryLabel.BackColor = System.Drawing.Color.Transparent
        Me.CountryLabel.Location = New System.Drawing.Point(24, 224)
        Me.CountryLabel.Name = "CountryLabel"
        Me.CountryLabel.Size = New System.Drawing.Size(120, 16)
        Me.CountryLabel.TabIndex = 48
        Me.CountryLabel.Text = "Street:"
        '
        'StateLabel
        '
        Me.StateLabel.BackColor = System.Drawing.Color.Transparent
        Me.StateLabel.Location = New System.Drawing.Point(24, 176)
        Me.StateLabel.Name = "StateLabel"
        Me.StateLabel.Size = New System.Drawing.Size(120, 16)
        Me.StateLabel.TabIndex = 46
        Me.StateLabel.Text = "E-mail:"
        '
        'CityLabel
        '
        Me.CityLabel.BackColor = System.Drawing.Color.Transparent
        Me.CityLabel.Location = New System.Drawing.Point(24, 80)
        Me.CityLabel.Name = "CityLabel"
        Me.CityLabel.Size = New System.Drawing.Size(120, 16)
        Me.CityLabel.TabIndex = 45
        Me.CityLabel.Text = StringResolver.ResolveString(-1776957030)
        '
        'ZipCodeLabel
        '
        Me.ZipCodeLabel.BackColor = System.Drawing.Color.Transparent
        Me.ZipCodeLabel.Location = New System.Drawing.Point(24, 128)
        Me.ZipCodeLabel.Name = "ZipCodeLabel"
        Me.ZipCodeLabel.Size = New System.Drawing.Size(120, 16)
        Me.ZipCodeLabel.TabIndex = 44
        Me.ZipCodeLabel.Text = "Area:"
        '
        'StreetLabel
        '
        Me.StreetLabel.BackColor = System.Drawing.Color.Transparent
        Me.StreetLabel.Location = New System.Drawing.Point(24, 32)
        Me.StreetLabel.Name = "StreetLabel"
        Me.StreetLabel.Size = New System.Drawing.Size(120, 16)
        Me.StreetLabel.TabIndex = 41
        Me.StreetLabel.Text = "Phone #:"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.SharedControlsPage)
        Me.TabControl.Controls.Add(Me.UserInfoTabPage)
        Me.TabControl.Controls.Add(Me.ContactTabPage)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SharedControlsPage = Me.SharedControlsPage
        Me.TabControl.Size = New System.Drawing.Size(447, 444)
        Me.TabControl.TabIndex = 8
        UltraTab1.TabPage = Me.UserInfoTabPage
        UltraTab1.Text = "Employee Details"
        UltraTab2.TabPage = Me.ContactTabPage
        UltraTab2.Text = "Contact Information"
        Me.TabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.TabControl.ViewStyle = CType(1, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'SharedControlsPage
        '
        Me.SharedControlsPage.Location = New System.Drawing.Point(-10000, -10000)
        Me.SharedControlsPage.Name = "SharedControlsPage"
        Me.SharedControlsPage.Size = New System.Drawing.Size(443, 418)
        '
        'UserEditForm
        '
        Me.AccessibleName = "Employee Info Dialog"
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(447, 444)
        Me.Controls.Add(Me.TabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UserEditForm"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Employee Details"
        Me.UserInfoTabPage.ResumeLayout(False)
        Me.UserInfoTabPage.PerformLayout()
        CType(Me.IdentificationNumberEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstNameEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LastNameEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserIdEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PasswordEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeightEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WeightEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SexCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BirthDateCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContactTabPage.ResumeLayout(False)
        Me.ContactTabPage.PerformLayout()
        CType(Me.FaxEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MobileEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OtherInfoEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmailEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZipCodeEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CityEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StateEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CountryEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhoneEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StreetEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents IdentificationNumberEditor As UltraTextEditor
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer
    Friend WithEvents SharedControlsPage As UltraTabSharedControlsPage
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents UserIdLabel As System.Windows.Forms.Label
    Friend WithEvents HeightLabel As System.Windows.Forms.Label
    Friend WithEvents WeightLabel As System.Windows.Forms.Label
    Friend WithEvents SexLabel As System.Windows.Forms.Label
    Friend WithEvents SexCombo As UltraComboEditor
    Friend WithEvents BirthDateLabel As System.Windows.Forms.Label
    Friend WithEvents LastNameLabel As System.Windows.Forms.Label
    Friend WithEvents FirstNameLabel As System.Windows.Forms.Label
    Friend WithEvents IdentificationNumberLabel As System.Windows.Forms.Label
    Friend WithEvents BirthDateCalendar As UltraCalendarCombo
    Friend WithEvents CityLabel As System.Windows.Forms.Label
    Friend WithEvents ZipCodeLabel As System.Windows.Forms.Label
    Friend WithEvents StreetLabel As System.Windows.Forms.Label
    Friend WithEvents CountryLabel As System.Windows.Forms.Label
    Friend WithEvents MobileLabel As System.Windows.Forms.Label
    Friend WithEvents FaxLabel As System.Windows.Forms.Label
    Friend WithEvents PhoneLabel As System.Windows.Forms.Label
    Friend WithEvents EmailLabel As System.Windows.Forms.Label
    Friend WithEvents TabControl As UltraTabControl
    Friend WithEvents UserInfoTabPage As UltraTabPageControl
    Friend WithEvents ContactTabPage As UltraTabPageControl
    Friend WithEvents OtherInfoLabel As System.Windows.Forms.Label
    Friend WithEvents WeightEditor As UltraNumericEditor
    Friend WithEvents HeightEditor As UltraNumericEditor
    Friend WithEvents PasswordEditor As UltraTextEditor
    Friend WithEvents UserIdEditor As UltraTextEditor
    Friend WithEvents LastNameEditor As UltraTextEditor
    Friend WithEvents FirstNameEditor As UltraTextEditor
    Friend WithEvents StreetEditor As UltraTextEditor
    Friend WithEvents PhoneEditor As UltraTextEditor
    Friend WithEvents CountryEditor As UltraTextEditor
    Friend WithEvents CityEditor As UltraTextEditor
    Friend WithEvents ZipCodeEditor As UltraTextEditor
    Friend WithEvents EmailEditor As UltraTextEditor
    Friend WithEvents OtherInfoEditor As UltraTextEditor
    Friend WithEvents MobileEditor As UltraTextEditor
    Friend WithEvents FaxEditor As UltraTextEditor
    Friend Shadows WithEvents CancelButton As UltraButton
    Friend WithEvents SaveButton As UltraButton
    Friend WithEvents StateEditor As UltraTextEditor
    Friend WithEvents SecondCancelButton As UltraButton
    Friend WithEvents SecondSaveButton As UltraButton
    Friend WithEvents StateLabel As System.Windows.Forms.Label
End Class
