' Shows one tab per checker module that has an options control, fills the general settings from
' My.Settings and each module's settings from an XML options file, and writes both back when OK is
' pressed. Modules come from CCManager.Manager.Modules, filtered to those with a non-null Options
' control. Tabs, loading and edit toggling go in ToolbarOrder, while saving uses the collection's
' own order. The constructor only builds the tabs, and LoadOptions fills them. A supervisor
' password check decides whether each module's options get AllowEdit or ClearEdit.
Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports CADChecker.CcMl

Public Class OptionsForm
    Sub New()
        InitializeComponent()
        ' Create a tab for each module options CC Script option
        For Each chk As IChecker In (From c In CCManager.Manager.Modules.Values Where Not c.Options Is Nothing Order By c.ToolbarOrder Select c)
            Dim tab As New TabPage(chk.Name)
            tab.Controls.Add(chk.Options)
            ' Fill docking lets the module's control resize with its tab.
            chk.Options.Dock = DockStyle.Fill
            TabControl1.TabPages.Add(tab)
        Next
    End Sub

    Friend Sub LoadOptions()
        txtConfigFile.Text = My.Settings.ConfigFile
        txtReportsFolder.Text = My.Settings.ReportFolderLocation
        txtMaxErrors.Text = My.Settings.MaxErrors.ToString
        chkXRefs.Checked = My.Settings.CheckXRefs
        ' TextScaleCheck is stored as a string, so CBool turns it back into a Boolean; cmdOK_Click
        ' writes it with CStr.
        chkTextHeightWithScales.Checked = CBool(My.Settings.TextScaleCheck)

        'Load additional modules
        Try
            ' When the file is missing, each module keeps its current values. Any load or parse
            ' exception is swallowed, so a malformed file can leave some modules loaded and others
            ' not, with no message.
            If File.Exists(txtConfigFile.Text) Then
                Dim xd As XDocument
                xd = XDocument.Load(txtConfigFile.Text)

                For Each chk As IChecker In (From c In CCManager.Manager.Modules.Values Where Not c.Options Is Nothing Order By c.ToolbarOrder Select c)
                    Dim mName As String = chk.Name

                    ' Get options for each module from the options file
                    Dim setList As IEnumerable(Of XElement) = From xele In xd.Root.Elements Where xele.Name = "Options" _
                                                Where CStr(xele.Attribute("module")) = mName _
                                                Select xele

                    ' Only the first matching Options element is used, and a module with no match
                    ' is skipped. The whole document and the edit-mode flag are passed too, so a
                    ' module can read other elements.
                    If setList.Count > 0 Then
                        CType(chk.Options, IOptions).LoadOptions(setList.First, xd, chkEditData.Checked)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' On a failed check the first tab is shown and the path box focused. DialogResult is left
        ' unset, so the form stays open.
        If txtConfigFile.Text.Trim = "" Then
            MsgBox("You have to specify a location for the options file.", MsgBoxStyle.Information, "CAD Checker")
            TabControl1.SelectedIndex = 0
            txtConfigFile.Focus()
            Exit Sub
        ElseIf txtConfigFile.Text.Contains("\") Then
            ' The directory is everything before the last backslash, e.g. "C:\cc\opts.xml" gives
            ' "C:\cc". A path with no backslash skips this check.
            Dim xdir As String = txtConfigFile.Text.Substring(0, txtConfigFile.Text.LastIndexOf("\"))
            If IO.Directory.Exists(xdir) = False Then
                MsgBox("The specified directory for the options file does not exist." & vbCrLf & "The file cannot be saved", MsgBoxStyle.Information, "CAD Checker")
                TabControl1.SelectedIndex = 0
                txtConfigFile.Focus()
                Exit Sub
            End If
        End If

        My.Settings.ConfigFile = txtConfigFile.Text
        My.Settings.ReportFolderLocation = txtReportsFolder.Text
        ' Val reads only a leading number, so "25abc" gives 25 and "abc" gives 0.
        My.Settings.MaxErrors = CInt(Val(txtMaxErrors.Text))
        My.Settings.CheckXRefs = chkXRefs.Checked
        My.Settings.TextScaleCheck = CStr(chkTextHeightWithScales.Checked)
        My.Settings.Save()

        ' A new document is built from scratch. Each module's element gets a module attribute set
        ' to its name, which is what LoadOptions matches on.
        Dim xdoc As New XDocument(New XDeclaration("1.0", Nothing, Nothing))
        xdoc.Add(New XElement(XName.Get("CADCheckerOptions", "")))

        ' The following adds functional settings options
        For Each mChk As IChecker In (From chk In CCManager.Manager.Modules.Values Where Not chk.Options Is Nothing Select chk)
            Dim xele As XElement = CType(mChk.Options, IOptions).SaveOptions

            xele.SetAttributeValue(XName.Get("module"), mChk.Name)
            xdoc.Root.Add(xele)
        Next

        'Save additional settings
        For Each mChk As IChecker In (From chk In CCManager.Manager.Modules.Values Where Not chk.Options Is Nothing Select chk)
            ' These elements are appended after all the Options elements and get no module
            ' attribute. LoadOptions itself does not read them; modules reach them through the
            ' document passed to them.
            Dim xel As XElement = CType(mChk.Options, IOptions).SaveAdditionalOptions
            xdoc.Root.Add(xel)
        Next

        Try
            xdoc.Save(txtConfigFile.Text)
        Catch ex As Exception
            ' A failed write only shows this message. My.Settings is already saved, and the form
            ' still closes with OK.
            MessageBox.Show("Please  ensure  you  have write access to the following file : " & txtConfigFile.Text, "Access Error")
        End Try
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdConfigFile_Click(sender As Object, e As EventArgs) Handles cmdOpenFile.Click
        If OpenFileDialog.ShowDialog = DialogResult.OK Then
            ' The setting is changed first because LoadOptions reads the path from My.Settings.
            ' The choice is therefore saved even if the form is later cancelled.
            My.Settings.ConfigFile = OpenFileDialog.FileName
            LoadOptions()
        End If
    End Sub

    Private Sub cmdNewFile_Click(sender As Object, e As EventArgs) Handles cmdNewFile.Click
        If SaveFileDialog.ShowDialog = DialogResult.OK Then
            ' Only the path is set here; the file is written when OK is pressed.
            txtConfigFile.Text = SaveFileDialog.FileName
        End If
    End Sub

    Private Sub cmdReportsFolder_Click(sender As Object, e As EventArgs) Handles cmdReportsFolder.Click
        Try
            If FolderBrowserDialog.ShowDialog = DialogResult.OK Then
                txtReportsFolder.Text = FolderBrowserDialog.SelectedPath
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OptionsForm_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        CCManager.Manager.OpenHelp("check_options")
    End Sub

    Friend ReadOnly Property ReportFolderPath() As String
        Get
            Return txtReportsFolder.Text
        End Get
    End Property

    Friend ReadOnly Property StandardsFile() As String
        Get
            Return txtConfigFile.Text
        End Get
    End Property

    Private Sub chkEditData_CheckedChanged(sender As Object, e As EventArgs) Handles chkEditData.CheckedChanged
        If chkEditData.Checked Then

            Dim pwd As String = My.Settings.Password

            Dim frmSv As New SupervisorForm

            ' Cancelling the dialog unticks the box. That raises this handler again, whose outer
            ' Else clears edit mode, and the loop below clears it once more.
            If frmSv.ShowDialog = DialogResult.OK Then
                If pwd = frmSv.Password Then
                    For Each mChk As IChecker In (From chk In CCManager.Manager.Modules.Values Where Not chk.Options Is Nothing Order By chk.ToolbarOrder Select chk)
                        CType(mChk.Options, IOptions).AllowEdit()
                    Next
                Else
                    ' A wrong password unticks the box, and the outer Else runs ClearEdit.
                    chkEditData.Checked = False
                End If
            Else
                chkEditData.Checked = False
                For Each mChk As IChecker In (From chk In CCManager.Manager.Modules.Values Where Not chk.Options Is Nothing Order By chk.ToolbarOrder Select chk)
                    CType(mChk.Options, IOptions).ClearEdit()
                Next
            End If
        Else
            For Each mChk As IChecker In (From chk In CCManager.Manager.Modules.Values Where Not chk.Options Is Nothing Order By chk.ToolbarOrder Select chk)
                CType(mChk.Options, IOptions).ClearEdit()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Empty: calling these on the form has no effect.
    ''' </summary>
    Public Sub AllowEdit()

    End Sub
    Public Sub ClearEdit()

    End Sub

    Private Sub OptionsForm_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        ' Activating on mouse entry gives the form focus without a click.
        Activate()
    End Sub
End Class
