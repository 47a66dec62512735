''' <summary>
''' Drives the options dialog the way the CCOPTIONS command shows it, and checks what the OK button
''' saves. Each test starts from a freshly loaded add-in, with default settings and cleared licence
''' registry data. ShowOptions queues timer handlers before opening the form. One handler answers
''' the password dialog that turning Edit Data on is expected to raise, and then runs the test's own
''' action inside the form's modal loop. The tests cover three cases: a saved edit reaching both the
''' options file and My.Settings, a rejected password leaving the layer list read-only, and blank or
''' unreachable option paths raising message boxes and saving nothing.
''' </summary>
Public Class OptionsTests

    Private Const OptionsFile As String = "C:\ProgramData\Telsatra\CadChecker\options.cco"

    Public Sub New()
        LoadAddIn()
    End Sub

    Private Shared ReadOnly Property LayerList As TextBox
        Get
            Return CType(CCManager.Manager.Modules("Layer").Options, LayerOptions).txtLayers
        End Get
    End Property

    Private Shared Function Find(frm As Form, name As String) As Control
        Return frm.Controls.Find(name, True).Single
    End Function

    ''' <summary>
    ''' Shows the options as CCOPTIONS does, with Edit Data switched on by the given password;
    ''' True when the password box hid what was typed.
    ''' </summary>
    Private Shared Function ShowOptions(password As String, act As Action(Of OptionsForm)) As Boolean
        Dim masked As Boolean = False
        WhenShown(Of OptionsForm)(Sub(frm)
                                      frm.chkEditData.Checked = False
                                      WhenShown(Of SupervisorForm)(Sub(sv)
                                                                       masked = sv.txtPassword.UseSystemPasswordChar
                                                                       sv.txtPassword.Text = password
                                                                       sv.btnOK.PerformClick()
                                                                   End Sub)
                                      frm.chkEditData.Checked = True
                                      act(frm)
                                  End Sub)
        CCManager.CCShowOptions()
        Return masked
    End Function

    <Fact>
    Public Sub EditedOptionsAreSavedToTheFileAndTheSettings()
        Dim shown As String() = Nothing, readOnlyShown As Boolean = True
        ShowOptions("", Sub(frm)
                            shown = LayerList.Lines
                            readOnlyShown = LayerList.ReadOnly
                            LayerList.AppendText(vbCrLf & "WALLS")
                            Find(frm, "txtMaxErrors").Text = "5"
                            CType(Find(frm, "cmdOK"), Button).PerformClick()
                        End Sub)

        Assert.Equal({"0", "Defpoints"}, shown)
        Assert.False(readOnlyShown)
        Dim layers = From xele In XDocument.Load(OptionsFile).Root.Elements("Options") Where xele.Attribute("module").Value = "Layer" From layer In xele.Elements("Layer") Select layer.Value
        Assert.Equal({"0", "Defpoints", "WALLS"}, layers)
        Assert.Equal(5, CADChecker.Core.My.Settings.MaxErrors)
    End Sub

    <Fact>
    Public Sub AWrongPasswordLeavesTheLayersReadOnlyAndEditDataUnticked()
        Dim readOnlyShown As Boolean = False, editTicked As Boolean = True
        Dim masked As Boolean = ShowOptions("wrong", Sub(frm)
                                                         readOnlyShown = LayerList.ReadOnly
                                                         editTicked = frm.chkEditData.Checked
                                                         frm.Close()
                                                     End Sub)
        Assert.True(readOnlyShown)
        Assert.False(editTicked)
        Assert.True(masked)
    End Sub

    <Fact>
    Public Sub AnEmptyOrMissingOptionsFolderSavesNothing()
        Dim messages As New List(Of String)
        ShowOptions("", Sub(frm)
                            Find(frm, "txtMaxErrors").Text = "7"
                            For Each path As String In {" ", "C:\NoSuchFolder\options.cco"}
                                Find(frm, "txtConfigFile").Text = path
                                WhenShown(Of Form)(Sub(msg)
                                                       messages.Add(msg.Text)
                                                       msg.Close()
                                                   End Sub, "CAD Checker")
                                CType(Find(frm, "cmdOK"), Button).PerformClick()
                            Next
                            frm.Close()
                        End Sub)

        Assert.Equal({"CAD Checker", "CAD Checker"}, messages)
        Assert.Equal(100, CADChecker.Core.My.Settings.MaxErrors)
        Assert.False(IO.File.Exists("C:\NoSuchFolder\options.cco"))
    End Sub

End Class
