''' <summary>
''' Collects a first name, last name, email address and profile name, checks them, looks up the
''' email in stored profile data, and inserts a new record when the lookup allows it.
''' btnRegister_Click validates the text boxes and copies the trimmed values into private fields,
''' which the read-only properties expose. It then branches on the LoginResult from
''' LoadSessionProfile to decide whether to insert. The _RegisterConfirm flag is shared with
''' FormClosing, and each deliberate close sets it first so no exit prompt appears. A close with the
''' flag still False asks the user, and answering Yes closes the form with RegisterConfirm left
''' False.
''' </summary>
Public Class frmAppRegister
    ''' <summary>
    ''' Stays False until a path closes the form on purpose; FormClosing reads it to decide whether
    ''' to prompt.
    ''' </summary>
    Private _RegisterConfirm As Boolean = False
    Private _FirstName As String = String.Empty
    Private _LastName As String = String.Empty
    Private _EmailAddress As String = String.Empty
    Private _RegProfileName As String = String.Empty

    Public ReadOnly Property RegisterConfirm As Boolean
        Get
            Return _RegisterConfirm
        End Get
    End Property

    Public ReadOnly Property FirstName As String
        Get
            Return _FirstName
        End Get
    End Property
    Public ReadOnly Property LastName As String
        Get
            Return _LastName
        End Get
    End Property
    Public ReadOnly Property EmailAddress As String
        Get
            Return _EmailAddress
        End Get
    End Property
    Public ReadOnly Property RegProfileName As String
        Get
            Return _RegProfileName
        End Get
    End Property

    Private Sub frmAppRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Globals.ProductName & " User Registration"
        Me.lblTitle.Text = Globals.ProductName & " User Registration"
        ToolTip1.SetToolTip(Me.picWhatsThisNickName, "Required- Please use a valid email.  This will be your username")
    End Sub

    Private Sub frmAppRegister_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Any close before a confirmed outcome asks first; answering No keeps the form open.
        If _RegisterConfirm = False Then
            If MsgBox(MsgEnums.ExitProgMsg, MsgBoxStyle.YesNo, MsgEnums.CancelCaption) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnRegister.Click
        ' Each field is treated as empty while it still holds its designer default Text, so the
        ' defaults act as placeholders.
        If Me.txtRegFirstName.Text = "Rudy" Or Len(Me.txtRegFirstName.Text) = 0 Then
            MsgBox(MsgEnums.RegNoFirstName)
            Me.txtRegFirstName.Focus()
            Exit Sub
        ElseIf Me.txtRegLastName.Text = "hazon" Or Len(Me.txtRegLastName.Text) = 0 Then
            MsgBox(MsgEnums.RegNoLastName)
            Me.txtRegLastName.Focus()
            Exit Sub
        ElseIf Me.txtRegNickName.Text = "et@rna.com" Or Len(Me.txtRegNickName.Text) = 0 Then
            MsgBox(MsgEnums.RegNoEmail)
            Me.txtRegNickName.Focus()
            Exit Sub
        ElseIf Me.txtRegEmailAddress.Text = "Confidential" Or Len(Me.txtRegEmailAddress.Text) = 0 Then
            MsgBox(MsgEnums.NoPWMsg2)
            Me.txtRegEmailAddress.Focus()
            Exit Sub
        ElseIf CheckEmail(Me.txtRegEmailAddress.Text) = True Then
        Else
            MsgBox(MsgEnums.InvalidEmailMsg)
            Exit Sub
        End If
        ' The values are trimmed only here, after validation. A field holding only spaces passes
        ' the Len check above and is stored as an empty string.
        _FirstName = Trim(Me.txtRegFirstName.Text)
        _LastName = Trim(Me.txtRegLastName.Text)
        _EmailAddress = Trim(Me.txtRegEmailAddress.Text)
        _RegProfileName = Trim(Me.txtRegNickName.Text)
        Dim curEmailStatus As AppState.LoginResult = Nothing
        Dim curProfileStatus As Boolean = False

        ' The hold branch below compares against AppState.SessionState after this call returns.
        curEmailStatus = DataAccessHelpers.LoadSessionProfile(EmailAddress)
        ' An address already on hold can register again only with the same profile name and
        ' matching names. Otherwise the user is sent back to the field in question.
        If curEmailStatus = AppState.LoginResult.TrialAndProfessionalHold = True Then
            ' The profile name must match exactly, case included, while first and last names match
            ' ignoring case.
            If AppState.SessionState.ProfileName = RegProfileName Then
                If LCase(Trim(AppState.SessionState.FirstName)) = LCase(FirstName) AndAlso LCase(Trim(AppState.SessionState.LastName)) = LCase(LastName) Then
                    curProfileStatus = True
                Else
                    MsgBox(MsgEnums.ProfileError1)
                    Me.txtRegFirstName.Focus()
                    Exit Sub
                End If
            Else
                MsgBox(MsgEnums.EmailError1)
                Me.txtRegNickName.Focus()
                Exit Sub
            End If
        ElseIf curEmailStatus = AppState.LoginResult.Cancelled Or curEmailStatus = AppState.LoginResult.ExpiredProbation Then
            MsgBox(MsgEnums.EmailCancelledError & Globals.ProductName)
            ' _RegisterConfirm must be set before Close, or FormClosing asks the user to confirm
            ' exiting.
            _RegisterConfirm = True
            Me.Close()
        ElseIf curEmailStatus = AppState.LoginResult.ProfessionalForRental Or curEmailStatus = AppState.LoginResult.ProfessionalRental Then
            curProfileStatus = True
        ElseIf curEmailStatus = AppState.LoginResult.NotInProfile Then
            If DataAccessHelpers.RecordExists(RegProfileName) = True Then
                MsgBox(MsgEnums.ProfileNameError)
                Me.txtRegNickName.Focus()
                Exit Sub
            Else
                curProfileStatus = True
            End If
        End If

        ' A LoginResult not handled above also leaves this False, so the click ends with no insert
        ' and no message.
        If curProfileStatus = True Then
            Dim curInsertStatus As AppState.InsertResult = Nothing
            'now insert the info. if it's good.
            curInsertStatus = DataAccessHelpers.InsertRecord(FirstName, LastName, EmailAddress, RegProfileName, String.Empty)
            Select Case curInsertStatus
                Case AppState.InsertResult.Success_All_Data
                    MsgBox(MsgEnums.TrialConfirmA & Globals.ProductName & MsgEnums.ConfirmRegisterMsg)
                    _RegisterConfirm = True
                    Me.Close()
                ' These results keep the form open so the user can try again.
                Case AppState.InsertResult.Cancelled, AppState.InsertResult.NoNetworkAccess, AppState.InsertResult.ProfileNameExists
                    MsgBox(MsgEnums.CancelNewUserMsg & Globals.ProductName & MsgEnums.ContactAdminMsg)
                ' Unlike the results above, None closes the form without the exit prompt.
                Case AppState.InsertResult.None
                    MsgBox(MsgEnums.CancelNewUserMsg & Globals.ProductName & MsgEnums.ContactAdminMsg)
                    _RegisterConfirm = True
                    Me.Close()
            End Select
        End If
    End Sub

    Private Function CheckEmail(ByVal EmailAddress As String) As Boolean
        Dim pattern As String = "^[a-zA-Z0-9]([\w\.+-]*[a-zA-Z0-9])?@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z0-9]*$"
        Dim R As New System.Text.RegularExpressions.Regex(pattern)
        ' The address text is tested untrimmed, so a leading or trailing space makes the address
        ' fail here even though the stored value would be trimmed.
        If R.IsMatch(EmailAddress) Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub picWhatsThisNickName_Click(sender As Object, e As EventArgs) Handles picWhatsThisNickName.Click
        ' Opened by clicking the help picture whose tooltip is set in the Load handler.
        MsgBox(MsgEnums.EmailHelpInfoMsg)
    End Sub
End Class
