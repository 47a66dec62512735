Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports CADChecker.CcMl

''' <summary>
''' The add-in's one manager: its modules, the state of the running check, and its commands.
''' </summary>
Public Class CCManager

    ' The licence cipher's IV and salt (16 ASCII characters) and its pass code.
    Private Const mInit As String = "CADChk2024Init16"
    Private Const mPassCode As String = "Telsatra-CC-2024"

    Private Shared mManager As CCManager

    Public Modules As New Dictionary(Of String, IChecker)
    Public COptions As CheckOptions
    Public FinishedCheck As Boolean = True
    Private mOptionsForm As OptionsForm

    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As IntPtr) As Boolean

    Private Sub New()
        Dim layer As New LayerChecker
        Modules.Add(layer.Name, layer)
    End Sub

    Public Shared ReadOnly Property Manager As CCManager
        Get
            If mManager Is Nothing Then mManager = New CCManager
            Return mManager
        End Get
    End Property

    ''' <summary>The one options dialog, made when first needed because it reads the modules.</summary>
    Friend ReadOnly Property OptionsDialog As OptionsForm
        Get
            If mOptionsForm Is Nothing Then mOptionsForm = New OptionsForm
            Return mOptionsForm
        End Get
    End Property

    <CommandMethod("CCABOUT")>
    Public Shared Sub CCAbout()
        Dim frm As New AboutForm
        frm.ShowDialog()
    End Sub

    <CommandMethod("CCOPTIONS")>
    Public Shared Sub CCShowOptions()
        Manager.OptionsDialog.LoadOptions()
        Manager.OptionsDialog.ShowDialog()
    End Sub

    <CommandMethod("CCCHECK")>
    Public Shared Sub CCCheck()
        If Manager.IsLicensed() Then Manager.RunCheck()
    End Sub

    ''' <summary>
    ''' Registered when the stored unlock code is valid for this machine; else LicenseForm in the
    ''' trial state, 30 days from the first use, where Continue goes on and a valid code registers.
    ''' </summary>
    Friend Function IsLicensed() As Boolean
        If IsValidUnlockCode(RegistryFuncs.GetSetting("HKEY_CURRENT_USER", "", "UnlockCode", True)) Then Return True

        ' "" (no key yet) and "0" (no value yet) both mean the trial has not started.
        Dim startDate As String = RegistryFuncs.GetSetting("HKEY_CURRENT_USER", "", "TrialStart", True)
        If startDate = "" OrElse startDate = "0" Then
            startDate = Format(Date.Today, "yyyy-MM-dd")
            RegistryFuncs.SaveSetting("HKEY_CURRENT_USER", "", "TrialStart", startDate, True)
        End If
        Dim daysLeft As Integer = Math.Max(0, 30 - (Date.Today - Date.ParseExact(startDate, "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)).Days)

        Dim frm As New LicenseForm
        frm.SetStartUpState("Trial", daysLeft, mInit, mPassCode)
        frm.ShowDialog()
        Select Case frm.GetEndState
            Case "ContinueTrial"
                Return True
            Case "Register"
                If IsValidUnlockCode(frm.GetUnlockCode) Then
                    RegistryFuncs.SaveSetting("HKEY_CURRENT_USER", "", "UnlockCode", frm.GetUnlockCode, True)
                    Return True
                End If
                MsgBox("The unlock code is not valid for this computer.", MsgBoxStyle.Exclamation, "CAD Checker")
        End Select
        Return False
    End Function

    ''' <summary>Valid when it decrypts to "REG-" and this machine's string, built as LicenseForm builds it.</summary>
    Private Function IsValidUnlockCode(code As String) As Boolean
        Dim lic As New LicFunctions
        Dim machine As String = "DRV-" & lic.GetDriveSerialNumber.Trim & "MAC-" & lic.GetMacAddress.Trim & "PCN-" & Environment.MachineName.Trim
        Return lic.Decrypt(code, mPassCode, mInit) = "REG-" & machine
    End Function

    ''' <summary>
    ''' Each module checks the active drawing in ToolbarOrder while ProgressForm runs on a thread of
    ''' its own; a cancelled check still reports what it found.
    ''' </summary>
    Friend Sub RunCheck()
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        OptionsDialog.LoadOptions()
        Dim checkers As List(Of IChecker) = (From c In Modules.Values Order By c.ToolbarOrder Select c).ToList
        COptions = New CheckOptions With {.CurCheckingModule = checkers.First}
        FinishedCheck = False

        Dim progress As New Threading.Thread(Sub() System.Windows.Forms.Application.Run(New ProgressForm(Me)))
        progress.SetApartmentState(Threading.ApartmentState.STA)
        progress.Start()
        Try
            For Each chk As IChecker In checkers
                If COptions.CancelCheck Then Exit For
                COptions.CurCheckingModule = chk
                COptions.CurCheckingModuleNoErrors = 0
                chk.Check()
            Next
        Finally
            FinishedCheck = True
            progress.Join()
        End Try

        Dim frmReport As New ReportForm
        frmReport.Navigate(WriteReport(doc.Name, OptionsDialog.ReportFolderPath))
        frmReport.ShowDialog()
    End Sub

    ''' <summary>
    ''' The errors as XML, turned into HTML by the global report.xslt and saved in the report folder
    ''' as the drawing's name with .html; gives the HTML file's path.
    ''' </summary>
    Friend Function WriteReport(drawingName As String, reportFolder As String) As String
        Dim report As New XDocument(New XElement("Report",
            New XAttribute("drawing", IO.Path.GetFileName(drawingName)),
            New XAttribute("date", Format(Date.Now, "yyyy-MM-dd HH:mm")),
            From err In COptions.CheckErrors Select New XElement("Error", New XAttribute("module", err.ModuleName), err.Description)))

        Dim xslt As New Xml.Xsl.XslCompiledTransform
        xslt.Load("C:\ProgramData\Telsatra\CadChecker\Reports\report.xslt")
        Dim reportFile As String = IO.Path.Combine(reportFolder, IO.Path.GetFileNameWithoutExtension(drawingName) & ".html")
        Using writer As New IO.StreamWriter(reportFile)
            xslt.Transform(report.CreateReader, Nothing, writer)
        End Using
        Return reportFile
    End Function

    ''' <summary>Opens the user guide at a named destination in the system's PDF viewer.</summary>
    Public Sub OpenHelp(topic As String)
        Try
            Process.Start("C:\ProgramData\Telsatra\CadChecker\CADChecker_User_Guide.pdf", "/A ""nameddest=" & topic & """")
        Catch ex As Exception
        End Try
    End Sub

End Class
