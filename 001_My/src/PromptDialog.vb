''' <summary>
''' A yes/no prompt whose expanded or collapsed layout is remembered per user. Load reads the
''' ExpandMore value from HKEY_CURRENT_USER into the show-more button's Tag. That Tag is the shared
''' state flag, where 1 means expanded. The toggle button flips the flag and deactivation writes it
''' back. Yes, No and Enter set DialogResult and close.
''' </summary>
Public Class PromptDialog
    ''' <summary>
    ''' Registry helper used here only for the ExpandMore flag.
    ''' </summary>
    Private registry As New NGSRegistry.clsNGSRegistry

    ''' <summary>
    ''' These getters expose the dialog's controls so code outside the form can fill or read them.
    ''' </summary>
    Friend Function GetNameEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return txtEmail
    End Function

    Friend Function GetNotesEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return txtError
    End Function

    Friend Function GetPrintReportCheckBox() As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Return chkSaveInternal
    End Function

    Friend Function GetExportCheckBox() As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Return chkSendEmail
    End Function

#Region "Event Handlers"
#Region "Form"
    ''' <summary>
    ''' Only a Tag of exactly 1 is saved as expanded; any other value is stored as 0.
    ''' </summary>
    Private Sub frmError_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        'Save more shown?
        If cmdShowMore.Tag = 1 Then
            registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, PROGRAM_REGISTRY_ROOT, "ExpandMore", 1)
        Else
            registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, PROGRAM_REGISTRY_ROOT, "ExpandMore", 0)
        End If
    End Sub
    ''' <summary>
    ''' Tag is loaded before the height check so the layout follows the saved flag. Val gives 0 for
    ''' non-numeric text, which selects the collapsed 132-pixel layout.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load

        'Play sound
        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)

        'Query saved more
        cmdShowMore.Tag = Val(registry.QueryValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, PROGRAM_REGISTRY_ROOT, "ExpandMore", 0))

        'Clear values
        txtError.Text = String.Empty

        'Show or hide more
        If cmdShowMore.Tag = 1 Then
            ' 354 and 132 are the expanded and collapsed heights. cmdShowMore_Click uses the same
            ' pair, so change both places together.
            Me.Height = 354
            cmdShowMore.Image = AppResources.GetCollapseImage()
        Else
            Me.Height = 132
            cmdShowMore.Image = AppResources.GetExpandImage()
        End If


    End Sub
#End Region
#Region "E-Mail"
    Private Sub txtEmail_AfterEnterEditMode(sender As Object, e As EventArgs) Handles txtEmail.AfterEnterEditMode
        'Select all the text so we can easily modify it
        txtEmail.SelectAll()
    End Sub
    Private Sub txtEmail_Enter(sender As Object, e As EventArgs) Handles txtEmail.Enter
        'Select all the text so we can easily modify it
        txtEmail.SelectAll()
    End Sub
#End Region
#Region "Button"
    Private Sub btnYes_Click(sender As Object, e As EventArgs) Handles btnYes.Click
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub
    Private Sub btnNo_Click(sender As Object, e As EventArgs) Handles btnNo.Click
        Me.DialogResult = DialogResult.No
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enter, when the form receives it, answers Yes just like btnYes.
    ''' </summary>
    Private Sub frmError_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.DialogResult = DialogResult.Yes
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Flips the flag and reapplies the matching height and image, mirroring the branch in
    ''' Form_Load.
    ''' </summary>
    Private Sub cmdShowMore_Click(sender As Object, e As EventArgs) Handles cmdShowMore.Click
        'Toggle more shown
        If cmdShowMore.Tag = 1 Then
            cmdShowMore.Tag = 0
            Me.Height = 132
            cmdShowMore.Image = AppResources.GetExpandImage()
        Else
            cmdShowMore.Tag = 1
            Me.Height = 354
            cmdShowMore.Image = AppResources.GetCollapseImage()
        End If
    End Sub
#End Region
#End Region

End Class
