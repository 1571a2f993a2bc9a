' Runs product activation for the program. On load it restores the saved contact details and
' product key, works out a System ID and a Computer ID, and shows the online or offline panel
' depending on whether an internet connection was detected. The unlock handler checks the contact
' details and the key, then passes to online activation or to activation-code validation. Both
' success paths clear the saved session code, keep the key, save a license record and call
' StatusChanged. Offline requests go out by SMTP email, with a text file for the user to send when
' sending fails.
Imports System.IO
Imports DevExpress.XtraEditors
Imports com.softwarekey.Client.Compatibility.ProtectionPLUS4

Public Class frmLicense
    ''' <summary>
    ''' sMsg and iResponse are shared scratch values for every CustomBox prompt in the form; each
    ''' handler rebuilds sMsg before showing it, so nothing carries over between prompts.
    ''' </summary>
    Private sMsg As String = ""
    Private iResponse As Integer = 0
    ''' <summary>
    ''' Starts from udtGlobal in Load and is overwritten by whichever panel's key fields the unlock
    ''' or email path reads, so it always holds the most recently entered key.
    ''' </summary>
    Private iLicenseID As Integer = 0
    Private sLicensePW As String = ""
    Private sActivationCode As String
    Private sSystemID As String = ""
    Private sComputerID As String = ""
    Private sFileName As String = Nothing
    ''' <summary>
    ''' License password with udtGlobal.Program appended; on success it becomes the key for
    ''' encrypting the computer number.
    ''' </summary>
    Private sUserPW As String = Nothing
    ''' <summary>
    ''' Assigning Nothing to an Integer gives 0. Holds the System ID number, taken from the saved
    ''' session code when there is one and otherwise newly generated; it is set back to 0 once
    ''' activation succeeds.
    ''' </summary>
    Private iSessionCode As Integer = Nothing
    ''' <summary>
    ''' Computer number derived from the machine name in Load; a value of 0 makes Load report that
    ''' activation cannot go ahead.
    ''' </summary>
    Private iCompNo As Integer = Nothing

    ''' <summary>
    ''' Saves the displayed System ID as the session code so the next Load reuses that number
    ''' instead of generating a new one. This keeps it equal to any System ID the user has already
    ''' sent off for an offline code.
    ''' </summary>
    Private Sub frmLicense_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Not lblSystemID.Text = "" Then
                udtGlobal.SessionCode = lblSystemID.Text
            End If

            UpdateSettings()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Private Sub frmLicense_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim bNoInternet As Boolean = True
        Try
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' The Metropolis skin enlarges the form by 40 pixels in height and 25 in width; every
            ' other skin keeps the design size.
            Select Case udtGlobal.SkinName
                Case Is = "Metropolis"
                    Me.Height += 40
                    Me.Width += 25
                Case Else

            End Select

            iLicenseID = udtGlobal.LicenseID
            sLicensePW = udtGlobal.LicensePW

            txtName.Text = udtGlobal.Name
            txtTelephone.Text = udtGlobal.Telephone
            txtEmail.Text = udtGlobal.Email

            ' The saved key is copied into both the online and the phone panel fields, so
            ' whichever panel is shown starts filled in.
            If iLicenseID > 0 Then
                txtLicenseID.Text = iLicenseID.ToString
            End If
            If Not sLicensePW = "" Then
                txtLicensePW.Text = sLicensePW
            End If

            If iLicenseID > 0 Then
                txtPLicenseID.Text = iLicenseID.ToString
            End If
            If Not sLicensePW = "" Then
                txtPLicensePW.Text = sLicensePW
            End If

            ' With no connection detected, the user chooses between connecting now and going
            ' online, or switching to the offline panel.
            If Not gbInternetConnection Then
                sMsg = "An active internet connection was not found." & vbCrLf & vbCrLf
                sMsg &= "If this computer can be connected to the internet and you wish to activate online, press Yes and then connect to the internet before proceeding." & vbCrLf & vbCrLf
                sMsg &= "You may need to disable your security software to activate online." & vbCrLf & vbCrLf
                sMsg &= "If this computer is connected to the internet, try restarting your computer and relaunching the program." & vbCrLf & vbCrLf
                sMsg &= "Press No to activate via email or telephone." & vbCrLf & vbCrLf
                sMsg &= "Activation offline via email may take up to 24 hours to complete. " & vbCrLf & vbCrLf
                sMsg &= "Activation offline via telephone must be completed during our regular business hours M-F 9AM to 4:30PM USA Central Time." & vbCrLf & vbCrLf

                ' A response of 2 (Yes) takes the branch the message calls Yes. Any other response
                ' goes to offline activation.
                iResponse = CustomBox(sMsg, 2)
                If iResponse = 2 Then
                    gbInternetConnection = True
                    fraOnline.Visible = True
                    fraPhone.Visible = False
                Else
                    ' Offline branch: it explains that a one-time code needs both IDs, then shows
                    ' the phone panel instead of the online one.
                    sMsg = "To activate this program by email or telephone, we need to generate an activation code." & vbCrLf & vbCrLf
                    sMsg &= "This activation code is a ONE TIME code used to activate this program without accessing the internet." & vbCrLf & vbCrLf
                    sMsg &= "To generate this activation code, you MUST provide us with the System ID and Computer ID found on the Product Activation screen." & vbCrLf & vbCrLf
                    sMsg &= "We CANNOT generate an activate code without the System ID and Computer ID." & vbCrLf & vbCrLf
                    sMsg &= "Please follow the instructions in the Program Help for activating this program offline." & vbCrLf & vbCrLf

                    iResponse = CustomBox(sMsg, 1)

                    fraOnline.Visible = False
                    fraPhone.Visible = True
                End If
            Else
                ' In this branch gbInternetConnection is already True and bNoInternet is True, so
                ' the online panel is shown whenever a connection was detected.
                If gbInternetConnection = bNoInternet Then
                    fraOnline.Visible = True
                    fraPhone.Visible = False
                End If
            End If

            ' Only built when a password was saved; otherwise sUserPW stays Nothing until
            ' activation succeeds.
            If Not sLicensePW = "" Then
                sUserPW = sLicensePW & udtGlobal.Program
            End If

            ' Reusing a saved session code keeps the System ID the same across runs. If the saved
            ' text is not numeric, CInt throws and the catch reports it, which skips the rest of
            ' Load.
            If udtGlobal.SessionCode = "" Then
                iSessionCode = PLUS4Methods.GenerateUserCode1Value()
            Else
                iSessionCode = CInt(udtGlobal.SessionCode)
            End If
            iCompNo = PLUS4Methods.GenerateUserCode2Value(Environment.MachineName)
            ' The labels are filled only for positive values, so a 0 from either generator leaves
            ' its label showing its design text.
            If iCompNo > 0 Then
                lblComputerID.Text = iCompNo.ToString
            End If
            If iSessionCode > 0 Then
                lblSystemID.Text = iSessionCode.ToString
            End If

            ' Only the computer number is checked for 0 here; a 0 session code produces no
            ' message.
            If iCompNo = 0 Then
                sMsg = "There was an error generating the necessary information to activate this program and the program cannot activated at this time.  Please contact technical support for assistance."
                iResponse = CustomBox(sMsg, 1)
            End If

            Me.StartPosition = FormStartPosition.CenterScreen

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both unlock buttons. It stops at the first empty or invalid contact field, then
    ''' reads the key from the panel that matches the button's Tag.
    ''' </summary>
    Private Sub btnUnlock(sender As Object, e As EventArgs) Handles btnUnlockOnline.Click, btnUnlockPhone.Click
        Try
            ' Each field that passes is written to udtGlobal right away, so an early Exit Sub
            ' still keeps the entries checked before it.
            If txtName.Text = "" Then
                sMsg = "Please enter last name."
                iResponse = CustomBox(sMsg, 1)
                txtName.Focus()
                Exit Sub
            End If
            udtGlobal.Name = txtName.Text

            If txtTelephone.Text = "" Then
                sMsg = "Please enter telephone number."
                iResponse = CustomBox(sMsg, 1)
                txtTelephone.Focus()
                Exit Sub
            End If
            udtGlobal.Telephone = txtTelephone.Text

            If txtEmail.Text = "" Then
                sMsg = "Please enter e-mail address."
                iResponse = CustomBox(sMsg, 1)
                txtEmail.Focus()
                Exit Sub
            End If
            udtGlobal.Email = txtEmail.Text
            ' Unlike the empty-field checks, a badly formatted address moves no focus.
            If Not IsValidEmailFormat(udtGlobal.Email) Then
                sMsg = "Please enter a valid email address."
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If

            ' A Tag of 1 reads the online key fields and calls OnlineActivate. A Tag of 2 reads
            ' the phone-panel key fields and the activation code, then calls PhoneActivate. Any
            ' other Tag does neither. A non-numeric Tag throws into the catch.
            Select Case CInt(DirectCast(sender, SimpleButton).Tag)
                Case 1

                    If txtLicenseID.Text = "" Or txtLicensePW.Text = "" Then
                        sMsg = "Please enter the product key."
                        iResponse = CustomBox(sMsg, 1)
                        txtLicenseID.Focus()
                        Exit Sub
                    End If

                    ' For example "1234" becomes 1234. Non-numeric text throws, and the catch runs
                    ' with iLicenseID still holding its earlier value.
                    iLicenseID = CInt(txtLicenseID.Text)
                    sLicensePW = txtLicensePW.Text

                    OnlineActivate()

                Case 2
                    If txtPLicenseID.Text = "" Or txtPLicensePW.Text = "" Then
                        sMsg = "Please enter the product key."
                        iResponse = CustomBox(sMsg, 1)
                        txtPLicenseID.Focus()
                        Exit Sub
                    End If

                    iLicenseID = CInt(txtPLicenseID.Text)
                    sLicensePW = txtPLicensePW.Text

                    If txtRegKey1.Text = "" Then
                        sMsg = "Please enter the activation code."
                        iResponse = CustomBox(sMsg, 1)
                        txtRegKey1.Focus()
                        Exit Sub
                    Else
                        sActivationCode = txtRegKey1.Text
                    End If
                    PhoneActivate()

            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

        ' Reached only when no Exit Sub fired: after an activation attempt, whether it worked or
        ' failed, or after an exception. So the entered key is persisted even when activation
        ' fails.
        udtGlobal.LicenseID = iLicenseID
        udtGlobal.LicensePW = sLicensePW
        UpdateSettings()
    End Sub

    ''' <summary>
    ''' Online path. It sends the key, session code and computer number to ActivateOnline; only on
    ''' True does it post the contact data and finish activation.
    ''' </summary>
    Private Sub OnlineActivate()
        Dim iErrorNum As Integer = 0
        Dim iSuccess As Integer = 0
        Dim iReturnCode As Integer = 0
        Dim bSuccess As Boolean = False
        Try

            bSuccess = ActivateOnline(iLicenseID, sLicensePW, iSessionCode, iCompNo)

            If bSuccess Then
                PostUserData(iLicenseID, sLicensePW, udtGlobal.Name, udtGlobal.Telephone, udtGlobal.Email)

                ' Clearing the session code both here and in udtGlobal means the next Load
                ' generates a fresh System ID.
                iSessionCode = 0
                sUserPW = sLicensePW & udtGlobal.Program

                Dim sKey As String = sUserPW
                Dim sText As String = CStr(iCompNo)
                Dim sEncryptCompNo As String = EncryptString128Bit(sText, sKey)

                udtGlobal.SessionCode = ""

                udtGlobal.LicenseID = iLicenseID
                udtGlobal.LicensePW = sLicensePW
                UpdateSettings()

                SaveLicenseRecord(iCompNo)

                sMsg = "Your program has been successfully activated."
                iResponse = CustomBox(sMsg, 1)

                ' The form is disposed before StatusChanged is called with True.
                Me.Dispose()
                StatusChanged(bSuccess)
            Else
                sMsg = "Your program could not be activated. " & vbCrLf & vbCrLf
                sMsg &= "Please be certain you have the correct product key for this program." & vbCrLf & vbCrLf
                sMsg &= "Your product key can be found in your order in our webstore." & vbCrLf & vbCrLf
                sMsg &= "If you are unable to activate, please contact technical support."
                iResponse = CustomBox(sMsg, 1)
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Offline path. It validates the one-time activation code against the same session code and
    ''' computer number the user saw on this form.
    ''' </summary>
    Private Sub PhoneActivate()
        Dim bSuccess As Boolean = False
        Dim iHookValue As Integer = -1
        Dim iTriggerCode As Integer = 0
        Dim iFeatureID As Integer = 0
        Dim IRC As Integer = 0
        Dim iProcessCodes As Integer = 0
        Dim sIniFile As String = ""
        Dim sExtraCodes As String = Nothing
        Dim iResult As Integer = 0

        Try

            ' The code must parse as an Integer. A value too large for Integer raises an overflow,
            ' which is Err.Number 6 and handled below; non-numeric text goes to GeneralError
            ' instead.
            iTriggerCode = CInt(sActivationCode)

            sIniFile = GetINIFile()
            ' GetCodes supplies the process codes passed to the validator; iFeatureID stays 0.
            GetCodes(sExtraCodes, iProcessCodes)

            ' If the System ID or Computer ID differs from what was used to issue the code,
            ' validation is expected to fail, which is what the failure message asks the user to
            ' check.
            bSuccess = PLUS4Methods.ValidateTriggerCode(iTriggerCode, iFeatureID, iSessionCode, iCompNo, iProcessCodes, IRC, iResult, iHookValue)

            ' Both conditions are required: for example, a True return with any iResult other than
            ' 28 still shows the failure message.
            If bSuccess And iResult = 28 Then

                iSessionCode = 0
                sUserPW = sLicensePW & udtGlobal.Program

                Dim sKey As String = sUserPW
                Dim sText As String = CStr(iCompNo)
                Dim sEncryptCompNo As String = EncryptString128Bit(sText, sKey)

                udtGlobal.SessionCode = ""

                udtGlobal.LicenseID = iLicenseID
                udtGlobal.LicensePW = sLicensePW
                SaveLicenseRecord(iCompNo)
                UpdateSettings()

                sMsg = "Your program has been successfully activated."
                iResponse = CustomBox(sMsg, 1)

                Me.Dispose()
                StatusChanged(bSuccess)
            Else
                sMsg = "Your program could not be activated. " & vbCrLf & vbCrLf
                sMsg &= "Please be certain you have the correct product key and activation code for this program." & vbCrLf & vbCrLf
                sMsg &= "Please verify that the System ID and Computer ID are the same numbers that you sent to BrivoMex." & vbCrLf & vbCrLf
                sMsg &= " If either of these numbers have changed, you will need to resend them System ID and Computer ID so that can generate an new activation code." & vbCrLf & vbCrLf
                sMsg &= "If you are unable to activate, please contact technical support."
                iResponse = CustomBox(sMsg, 1)
            End If

        Catch ex As Exception
            ' Err.Number 6 is the Visual Basic overflow error, raised here by CInt on an
            ' activation code outside the Integer range; it gets a re-entry prompt instead of the
            ' general error report.
            Select Case Err.Number
                Case 6
                    sMsg = "An invalid activation code was entered.  Please re-enter the code."
                    iResponse = CustomBox(sMsg, 1)
                Case Else
                    Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                    GeneralError(sProcName, ex)
            End Select
        End Try
    End Sub

    ''' <summary>
    ''' Emails the offline activation request. It runs the same contact and phone-panel key checks
    ''' as the unlock handler, then sends the IDs needed to issue a code.
    ''' </summary>
    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click
        Dim sBodyText As String = ""

        If txtName.Text = "" Then
            sMsg = "Please enter your last name."
            iResponse = CustomBox(sMsg, 1)
            txtName.Focus()
            Exit Sub
        End If
        udtGlobal.Name = txtName.Text

        If txtTelephone.Text = "" Then
            sMsg = "Please enter telephone number."
            iResponse = CustomBox(sMsg, 1)
            txtTelephone.Focus()
            Exit Sub
        End If
        udtGlobal.Telephone = txtTelephone.Text

        If txtEmail.Text = "" Then
            sMsg = "Please enter email address."
            iResponse = CustomBox(sMsg, 1)
            txtEmail.Focus()
            Exit Sub
        End If
        udtGlobal.Email = txtEmail.Text
        If Not IsValidEmailFormat(udtGlobal.Email) Then
            sMsg = "Please enter a valid email address."
            iResponse = CustomBox(sMsg, 1)
            Exit Sub
        End If

        If txtPLicenseID.Text = "" Or txtPLicensePW.Text = "" Then
            sMsg = "Please enter the product key."
            iResponse = CustomBox(sMsg, 1)
            txtPLicenseID.Focus()
            Exit Sub
        End If

        iLicenseID = CInt(txtPLicenseID.Text)
        sLicensePW = txtPLicensePW.Text
        sSystemID = lblSystemID.Text
        sComputerID = lblComputerID.Text

        ' HTML body. The product key is written as ID-password, for example 1234 and "abc" give
        ' "1234-abc".
        sBodyText &= "<div><b>Date:&nbsp;&nbsp; </b>" & DateString & "</div>"
        sBodyText &= "<div><b>Program:&nbsp;&nbsp; </b>" & udtGlobal.ProgramTitle & "</div>"
        sBodyText &= "<div><b>Last Update:&nbsp;&nbsp; </b>" & udtGlobal.LastUpdate & "</div>"
        sBodyText &= "<div><b>Name:&nbsp;&nbsp; </b>" & udtGlobal.Name & "</div>"
        sBodyText &= "<div><b>Telephone:&nbsp;&nbsp;  </b>" & udtGlobal.Telephone & "</div>"
        sBodyText &= "<div><b>Email:&nbsp;&nbsp;  </b>" & udtGlobal.Email & "</div>"
        sBodyText &= "<div>&nbsp;</div>"
        sBodyText &= "<div><b>Product Key:&nbsp;&nbsp; </b>" & iLicenseID & "-" & sLicensePW & "</div>"
        sBodyText &= "<div><b>System ID:&nbsp;&nbsp; </b>" & sSystemID & "</div>"
        sBodyText &= "<div><b>Computer ID:&nbsp;&nbsp; </b>" & sComputerID & "</div>"
        sBodyText &= "<div>&nbsp;</div>"
        sBodyText &= "<div>&nbsp;</div>"

        ' The Try covers only building and sending the message. Any failure there, such as an
        ' unreachable server or a rejected address, falls back to CreateLicenseEmail.
        Try
            Dim email As New System.Net.Mail.MailMessage()
            email.To.Add("support@brivomex.example")
            ' The message is sent with the user's own address and name as its sender.
            email.From = New System.Net.Mail.MailAddress(udtGlobal.Email, udtGlobal.Name)
            email.Bcc.Add("records@brivomex.example")
            email.Subject = udtGlobal.ProgramTitle & " Activation"
            email.Body = sBodyText
            email.IsBodyHtml = True

            Dim sClient As New System.Net.Mail.SmtpClient("webmail.brivomex.example")
            sClient.EnableSsl = True
            sClient.Credentials = New System.Net.NetworkCredential("techsupport@brivomex.example", "SMTP_PASSWORD_PLACEHOLDER")
            sClient.Send(email)

            sMsg = "Your activation request has been sent to support@brivomex.example." & vbCrLf & vbCrLf
            sMsg &= "Please check your email including any spam or junk mail folders to retrieve your activation code." & vbCrLf & vbCrLf
            sMsg &= "Activation via email may take up to 24 hours to complete." & vbCrLf & vbCrLf
            sMsg &= "If you have not received your activation code within 24 hours, please contact us again."

            iResponse = CustomBox(sMsg, 1)
        Catch ex As Exception
            CreateLicenseEmail()
        End Try

    End Sub

    ''' <summary>
    ''' Repeats btnEmail_Click's validation and field reads, then writes a plain-text version of the
    ''' request to a file for the user to send themselves.
    ''' </summary>
    Private Sub CreateLicenseEmail()
        Dim sBodyText As String = ""

        If txtName.Text = "" Then
            sMsg = "Please enter your last name."
            iResponse = CustomBox(sMsg, 1)
            txtName.Focus()
            Exit Sub
        End If
        udtGlobal.Name = txtName.Text

        If txtTelephone.Text = "" Then
            sMsg = "Please enter telephone number."
            iResponse = CustomBox(sMsg, 1)
            txtTelephone.Focus()
            Exit Sub
        End If
        udtGlobal.Telephone = txtTelephone.Text

        If txtEmail.Text = "" Then
            sMsg = "Please enter email address."
            iResponse = CustomBox(sMsg, 1)
            txtEmail.Focus()
            Exit Sub
        End If
        udtGlobal.Email = txtEmail.Text
        If Not IsValidEmailFormat(udtGlobal.Email) Then
            sMsg = "Please enter a valid email address."
            iResponse = CustomBox(sMsg, 1)
            Exit Sub
        End If

        If txtPLicenseID.Text = "" Or txtPLicensePW.Text = "" Then
            sMsg = "Please enter the product key."
            iResponse = CustomBox(sMsg, 1)
            txtPLicenseID.Focus()
            Exit Sub
        End If

        iLicenseID = CInt(txtPLicenseID.Text)
        sLicensePW = txtPLicensePW.Text
        sSystemID = lblSystemID.Text
        sComputerID = lblComputerID.Text

        Try
            sBodyText &= "To receive your activation code, please email this document to support@brivomex.example." + Environment.NewLine
            sBodyText &= Environment.NewLine
            sBodyText &= "Date:  " & DateString + Environment.NewLine
            sBodyText &= "Program:  " & udtGlobal.ProgramTitle + Environment.NewLine
            sBodyText &= "Last Update:  " & udtGlobal.LastUpdate + Environment.NewLine + Environment.NewLine

            sBodyText &= "Name:  " & udtGlobal.Name + Environment.NewLine
            sBodyText &= "Telephone:  " & udtGlobal.Telephone + Environment.NewLine
            sBodyText &= "Email:  " & udtGlobal.Email + Environment.NewLine + Environment.NewLine
            sBodyText &= "Product Key:  " & iLicenseID & "-" & sLicensePW + Environment.NewLine
            sBodyText &= "System ID:  " & sSystemID + Environment.NewLine
            sBodyText &= "Computer ID:  " & sComputerID + Environment.NewLine

            ' Deleting first means the append-mode writer starts on an empty file, so the file
            ' holds only this request.
            Dim sLicenseFile As String = gsSystemPath & "\activation.txt"
            If File.Exists(sLicenseFile) Then
                File.Delete(sLicenseFile)
            End If
            Dim sw As New StreamWriter(sLicenseFile, True)
            Try
                Dim line As String = sBodyText
                sw.WriteLine(line)
            Finally
                ' Finally closes the writer even if the write throws, so the file is not left open
                ' before it is launched.
                sw.Close()
            End Try
            If File.Exists(sLicenseFile) Then
                ' Process.Start opens the text file with its associated application.
                Process.Start(sLicenseFile)
            End If

            sMsg = "To receive your activation code, attach this Notepad file to an email or copy and paste the information into an email and send to support@brivomex.example." & vbCrLf & vbCrLf
            sMsg &= "Please check your email including any spam or junk mail folders to retrieve your activation code." & vbCrLf & vbCrLf
            sMsg &= "Activation via email may take up to 24 hours to complete." & vbCrLf & vbCrLf
            sMsg &= "If you have not received your activation code within 24 hours, please contact us again."

            iResponse = CustomBox(sMsg, 1)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnPhone_Click(sender As Object, e As EventArgs) Handles btnPhone.Click
        sMsg = "You will need the System ID and Computer ID found on this screen and your Product Key to activate via telephone. " & vbCrLf & vbCrLf
        sMsg &= "Please call us at 555.010.0123.  Activation via telephone must be completed during our regular business hours M-F 9AM to 4:30PM CT USA." & vbCrLf & vbCrLf

        iResponse = CustomBox(sMsg, 1)

    End Sub

    ''' <summary>
    ''' Switches to the offline panel on demand and explains why both IDs are needed.
    ''' </summary>
    Private Sub lblManual_Click(sender As Object, e As EventArgs) Handles lblManual.Click
        fraOnline.Visible = False
        fraPhone.Visible = True
        ' Without a connection the email button is disabled, since that path needs the network.
        If Not gbInternetConnection Then
            btnEmail.Enabled = False
        End If
        sMsg = "To activate this program by email or telephone, we need to generate an activation code." & vbCrLf & vbCrLf
        sMsg &= "This activation code is a ONE TIME code used to activate this program without accessing the internet." & vbCrLf & vbCrLf
        sMsg &= "To generate this activation code, you MUST provide us with the System ID and Computer ID found on the Product Activation screen." & vbCrLf & vbCrLf
        sMsg &= "We CANNOT generate an activate code without the System ID and Computer ID." & vbCrLf & vbCrLf
        sMsg &= "Please follow the instructions in the Program Help for activating this program offline." & vbCrLf & vbCrLf

        iResponse = CustomBox(sMsg, 1)
    End Sub

    Private Sub lblProductKey_Click(sender As Object, e As EventArgs) Handles lblProductKey.Click
        sMsg = "Your product key can be found in the email you were sent upon purchase or by logging into your account in our webstore at https://store.brivomex.example."
        iResponse = CustomBox(sMsg, 1)

    End Sub

    ''' <summary>
    ''' Both unlock buttons follow the agreement checkbox, so activation can start only while it is
    ''' checked.
    ''' </summary>
    Private Sub chkAgree_CheckedChanged(sender As Object, e As EventArgs) Handles chkAgree.CheckedChanged
        btnUnlockOnline.Enabled = chkAgree.Checked
        btnUnlockPhone.Enabled = chkAgree.Checked
    End Sub

    ''' <summary>
    ''' Saves the System ID as the closing handler does, then End terminates the whole application
    ''' rather than just this form.
    ''' </summary>
    Private Sub btnExit(sender As Object, e As EventArgs) Handles btnExitPhone.Click, btnExitOnline.Click
        Try
            If Not lblSystemID.Text = "" Then
                udtGlobal.SessionCode = lblSystemID.Text
            End If
            UpdateSettings()
            Me.Dispose()

            End
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Private Sub linkEULA_Click(sender As Object, e As EventArgs) Handles linkEULA.Click
        ' This local variable hides the field of the same name.
        Dim sFileName As String
        sFileName = gsSystemPath & "\Help\SNSEula.pdf"
        linkEULA.LinkVisited = True
        ' If the PDF is missing, nothing opens, but the link is still marked visited.
        If System.IO.File.Exists(sFileName) Then
            Process.Start(sFileName)
        End If
    End Sub

    Private Sub btnHelpOnline_Click(sender As Object, e As EventArgs) Handles btnHelpOnline.Click, btnHelpPhone.Click
        ' Uses the default form instance, so repeated clicks bring the same help window forward.
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

End Class
