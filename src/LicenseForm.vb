''' <summary>
''' A licence dialog that shows a machine-bound install code, takes an unlock code back, and reports
''' how it was closed. The caller must call SetStartUpState before showing the form, because Load
''' encrypts with the init value and pass code stored there. On load, the drive serial, MAC address
''' and machine name are joined, encrypted and shown as the install code. The user copies that out,
''' pastes an unlock code in, and closes with Exit or Register. The caller then reads GetEndState
''' ("Close", "Cancel", "ContinueTrial" or "Register") and GetUnlockCode.
''' </summary>
Public Class LicenseForm

    Private mInstallCodeValid As Boolean
    Private mStartUpState As String
    Private mDaysLeft As Integer
    Private mEndState As String
    Private mUnlockCode As String
    Private mInit As String
    Private mpassCode As String

    Public Sub SetStartUpState(State As String, DaysLeft As Integer, defaultInit As String, passCode As String)
        mStartUpState = State
        mDaysLeft = DaysLeft
        mInit = defaultInit
        mpassCode = passCode

        ' Modify any controls needed
        If State = "Trial" Then
            btnRegister.Enabled = False
            btnExit.Text = "Continue"

            ' Zero days left turns the state into "TrialOver", so Exit gives "Cancel" rather than
            ' "ContinueTrial".
            If DaysLeft = 0 Then
                btnExit.Text = "Exit"
                mStartUpState = "TrialOver"
            End If

            ' Uses the DaysLeft passed in, so an expired trial reads "0 days(s) remaining".
            Label1.Text = "Your 30 day evaluation period for Cad Checker has " & DaysLeft & " days(s) remaining"


        End If


    End Sub

    Public Function GetEndState() As String
        Return mEndState
    End Function

    Public Function GetUnlockCode() As String
        Return mUnlockCode
    End Function

    Private Sub btnInstallCopy_Click(sender As Object, e As EventArgs) Handles btnInstallCopy.Click
        Dim strTemp As String

        strTemp = txtInstallCode.Text
        strTemp = Trim(strTemp)

        Clipboard.Clear()
        Clipboard.SetText(strTemp)
    End Sub

    Private Sub btnUnlockPaste_Click(sender As Object, e As EventArgs) Handles btnUnlockPaste.Click

        Dim strTemp As String

        strTemp = Clipboard.GetText
        txtUnlockCode.Text = Trim(strTemp)
        ' Pasting empty or whitespace-only text leaves the Register button as it was.
        If txtUnlockCode.Text <> "" Then
            btnRegister.Enabled = True
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' Exit Form

        If mStartUpState = "Register" Or mStartUpState = "TrialOver" Then
            ' Nothing to do apart from close waiting for registration
            mEndState = "Cancel"
        End If

        ' For any other start-up state, the end state keeps its last value, which TextChanged may
        ' already have set to "Register".
        If mStartUpState = "Trial" Then
            btnRegister.Enabled = False
            mEndState = "ContinueTrial"
        End If

        Close()
    End Sub

    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnRegister.Click
        Dim strTemp As String

        strTemp = txtUnlockCode.Text
        strTemp = Trim(strTemp)
        ' An unlock code of only spaces counts as empty, giving "Cancel" with the unlock code
        ' still "".
        If strTemp <> "" Then
            mEndState = "Register"
            mUnlockCode = strTemp
        Else
            mEndState = "Cancel"
        End If
        Close()
    End Sub

    Private Sub LicenseForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim objFunctions As New LicFunctions
        Dim strTemp As String

        Dim strSerialNumber As String
        Dim strMACAddress As String
        Dim strHD1 As String
        Dim strMachineName As String

        strMachineName = System.Environment.MachineName

        ' These defaults mean closing by the window frame reports "Close" with an empty unlock
        ' code, unless TextChanged has set "Register".
        mInstallCodeValid = False
        mEndState = "Close"
        mUnlockCode = ""
        strTemp = Format(Date.Now, "yyyy-MM-dd")


        'Generate install code
        strSerialNumber = objFunctions.GetDriveSerialNumber
        strMACAddress = objFunctions.GetMacAddress()

        strSerialNumber = strSerialNumber.Trim
        strMACAddress = strMACAddress.Trim
        strMachineName = strMachineName.Trim


        ' The parts are joined with only the tags between them, e.g. serial "1234", MAC "AB", name
        ' "PC1" gives "DRV-1234MAC-ABPCN-PC1".
        strHD1 = "DRV-" & strSerialNumber & "MAC-" & strMACAddress & "PCN-" & strMachineName

        ' Encrypt string
        Dim enc As String
        ' The shown install code is the init value followed by the ciphertext.
        enc = mInit & objFunctions.Encrypt(strHD1, mpassCode, mInit)
        txtInstallCode.Text = enc
        strTemp = objFunctions.Decrypt("", mpassCode, mInit) 'decryption seems to fall over on this, so this is a temp fix

    End Sub



    Private Sub btnCopyLink_Click(sender As Object, e As EventArgs) Handles btnCopyLink.Click

        System.Windows.Clipboard.Clear()
        System.Windows.Clipboard.SetData(System.Windows.DataFormats.Text, "https://www.telsatra.co.uk/campaigns/telsatra-cad-checker-activation-code-request-form")

    End Sub

    Private Sub txtUnlockCode_TextChanged(sender As Object, e As EventArgs) Handles txtUnlockCode.TextChanged
        If Not txtUnlockCode.Text.Trim = String.Empty Then
            btnRegister.Enabled = True
            ' Clearing the text again does not reset the end state or disable Register.
            mEndState = "Register"
        End If
    End Sub
End Class
