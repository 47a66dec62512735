''' <summary>
''' Runs CCCHECK through the licence prompt to test how IsLicensed starts and counts the trial and
''' how it treats unlock codes. Each test loads the add-in with Licence.dwg, so a check that gets
''' past the prompt writes Licence.html, and that file shows whether the check ran. CheckThrough
''' records the LicenseForm's label text before handing the form to the given action. Stored reads
''' back TrialStart and UnlockCode the same way IsLicensed reads them.
''' </summary>
Public Class LicenceTests

    Private Const ReportFile As String = "C:\ProgramData\Telsatra\CadChecker\Reports/Licence.html"

    Public Sub New()
        LoadAddIn("Licence.dwg")
    End Sub

    Private Shared Function Stored(name As String) As String
        Return RegistryFuncs.GetSetting("HKEY_CURRENT_USER", "", name, True)
    End Function

    ''' <summary>CCCHECK with act on the LicenseForm it shows; gives that form's text.</summary>
    Private Shared Function CheckThrough(act As Action(Of LicenseForm)) As String
        Dim shown As String = Nothing
        WhenShown(Of LicenseForm)(Sub(frm)
                                      shown = frm.Label1.Text
                                      act(frm)
                                  End Sub)
        CCManager.CCCheck()
        Return shown
    End Function

    <Fact>
    Public Sub FirstCheckStartsTheTrialAndContinueRunsTheCheck()
        Dim registerEnabled As Boolean = True, installCode As String = Nothing
        WhenShown(Of ReportForm)(Sub(frm) frm.Close())
        Dim shown As String = CheckThrough(Sub(frm)
                                               registerEnabled = frm.btnRegister.Enabled
                                               installCode = frm.txtInstallCode.Text
                                               frm.btnExit.PerformClick()
                                           End Sub)

        ' Nothing is stored yet, so the trial starts today with 30 − 0 = 30 days; Exit continues
        ' the trial while days remain, so the check runs and writes the report.
        Assert.Contains(" has 30 days(s) remaining", shown)
        Assert.False(registerEnabled)
        Assert.True(installCode.Length > 16)
        Assert.Equal(Format(Date.Today, "yyyy-MM-dd"), Stored("TrialStart"))
        Assert.True(IO.File.Exists(ReportFile))
    End Sub

    <Fact>
    Public Sub DaysLeftCountFromTheStoredStartAndStopAtZero()
        ' A key with no start date in it ("0") starts the trial as no key ("") does.
        RegistryFuncs.SaveSetting("HKEY_CURRENT_USER", "", "UnlockCode", "not a code", True)
        Assert.Contains(" has 30 days(s)", CheckThrough(Sub(frm) frm.Close()))
        Assert.Equal(Format(Date.Today, "yyyy-MM-dd"), Stored("TrialStart"))

        RegistryFuncs.SaveSetting("HKEY_CURRENT_USER", "", "TrialStart", Format(Date.Today.AddDays(-10), "yyyy-MM-dd"), True)
        ' Ten days back gives 30 − 10 = 20.
        Assert.Contains(" has 20 days(s)", CheckThrough(Sub(frm) frm.Close()))

        RegistryFuncs.SaveSetting("HKEY_CURRENT_USER", "", "TrialStart", Format(Date.Today.AddDays(-31), "yyyy-MM-dd"), True)
        Dim exitText As String = Nothing
        ' Thirty-one days back gives 30 − 31 = −1, which Math.Max holds at 0; Exit then ends
        ' without a check, so no report is written.
        Assert.Contains(" has 0 days(s)", CheckThrough(Sub(frm)
                                                           exitText = frm.btnExit.Text
                                                           frm.btnExit.PerformClick()
                                                       End Sub))
        Assert.Equal("Exit", exitText)
        Assert.False(IO.File.Exists(ReportFile))
    End Sub

    <Fact>
    Public Sub AnInvalidUnlockCodeOrTheInstallCodeIsRefusedAndNotStored()
        Dim messages As New List(Of String)
        For Each code As String In {"any text", Nothing}
            WhenShown(Of Form)(Sub(msg)
                                   messages.Add(msg.Text)
                                   msg.Close()
                               End Sub, "CAD Checker")
            CheckThrough(Sub(frm)
                             ' The test expects both plain text and the install code itself to
                             ' fail IsValidUnlockCode, so each code brings up one CAD Checker
                             ' message.
                             frm.txtUnlockCode.Text = If(code, frm.txtInstallCode.Text)
                             frm.btnRegister.PerformClick()
                         End Sub)
        Next

        Assert.Equal({"CAD Checker", "CAD Checker"}, messages)
        ' Neither refused code is saved, and a failed Register returns False, so no check runs.
        Assert.Equal("0", Stored("UnlockCode"))
        Assert.False(IO.File.Exists(ReportFile))
    End Sub

End Class
