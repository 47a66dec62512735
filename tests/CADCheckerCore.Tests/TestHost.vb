<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a working folder laid out as the installer and Mono leave it, and a way
''' to act on a dialog once its modal loop shows it.
''' </summary>
Friend Module TestHost

    ''' <summary>
    ''' A new working folder holding install/ under the Windows names the add-in uses, each one
    ''' file name, as the start script lays it out.
    ''' </summary>
    Function EnterInstallFolder() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath, "cctest-" & Guid.NewGuid.ToString("N"))
        Dim install As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "install")
        IO.Directory.CreateDirectory(folder)
        For Each file As String In IO.Directory.GetFiles(install, "*", IO.SearchOption.AllDirectories)
            Dim name As String = file.Substring(install.Length + 1).Replace("/", "\")
            Dim product As String = If(name = "CADChecker_User_Guide.pdf", "Cad Checker 2024", "CAD Checker 2024")
            IO.File.Copy(file, IO.Path.Combine(folder, "C:\Program Files\Telsatra\" & product & "\" & name))
        Next
        Environment.CurrentDirectory = folder
        Return folder
    End Function

    ''' <summary>
    ''' The add-in loaded, as acad.exe loads it, in a new install folder; settings at their defaults
    ''' and no licence data yet, with a new drawing of that name open.
    ''' </summary>
    Sub LoadAddIn(Optional drawingName As String = "Drawing1.dwg")
        EnterInstallFolder()
        CADChecker.Core.My.Settings.Reset()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\LicSecData\CC", False)
        Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("TRUSTEDPATHS", "")
        Call New MyPlugin().Initialize()
        Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument = New Autodesk.AutoCAD.ApplicationServices.Document(drawingName)
    End Sub

    ''' <summary>Runs act on the form of type T, with that title if one is given, once the modal loop of this thread shows it.</summary>
    Sub WhenShown(Of T As Form)(act As Action(Of T), Optional title As String = Nothing)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim frm As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) title Is Nothing OrElse f.Text = title)
                                   If frm IsNot Nothing AndAlso frm.Visible Then
                                       timer.Dispose()
                                       act(frm)
                                   End If
                               End Sub
        timer.Start()
    End Sub

End Module
