' Runs when AutoCAD loads the assembly. Initialize first calls SetGlobalFolder to build the
' per-machine data folder under ProgramData and seed it from the installation folder. It then adds
' the installation folder to AutoCAD's support file search path and to the TRUSTEDPATHS system
' variable. Each method wraps its work in a single Try block, so the first exception silently
' skips that method's remaining steps. Because SetGlobalFolder catches its own errors, a failure
' there does not stop the path registration.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices

Public Class MyPlugin
    Implements IExtensionApplication

    ''' <summary>
    ''' The Contains checks below mean that loading the assembly again does not add the installation
    ''' folder a second time to either path list.
    ''' </summary>
    Public Sub Initialize() Implements IExtensionApplication.Initialize
        Try
            ' Create any global subfolders
            SetGlobalFolder()

            ' Add search path to preferences
            Dim acadObject As Object = Application.AcadApplication
            ' Preferences.Files is reached by late-bound reflection on the AutoCAD COM application
            ' object, so no COM interop reference is needed, and a misspelled member name fails
            ' only at run time.
            Dim prefObject As Object = acadObject.GetType.InvokeMember("Preferences", Reflection.BindingFlags.GetProperty, Nothing, acadObject, Nothing)
            Dim profObject As Object = prefObject.GetType.InvokeMember("Files", Reflection.BindingFlags.GetProperty, Nothing, prefObject, Nothing)

            Dim existingPath As String = profObject.GetType.InvokeMember("SUPPORTPATH", Reflection.BindingFlags.GetProperty, Nothing, profObject, Nothing)
            ' Lowering the path makes the check case-insensitive. An empty support path is left
            ' unchanged. Otherwise the folder goes ahead of the existing entries, e.g. "C:\A;C:\B"
            ' becomes the installation folder, a semicolon, then "C:\A;C:\B".
            If Not existingPath.ToLower.Contains("c:\program files\telsatra\cad checker 2024\") AndAlso existingPath.Length > 0 Then
                existingPath = "C:\Program Files\Telsatra\CAD Checker 2024\;" + existingPath
                profObject.GetType.InvokeMember("SUPPORTPATH", Reflection.BindingFlags.SetProperty, Nothing, profObject, New Object() {existingPath})
            End If

            ' Make sure our Standards folder is in the TRUSTEDPATHS variable
            Dim trusted As String = Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("TRUSTEDPATHS").ToString
            Dim writeMe As Boolean = False
            ' Unlike the support path, an empty TRUSTEDPATHS is filled with just this folder,
            ' while a non-empty one gets it appended after a semicolon. writeMe keeps the variable
            ' from being set when nothing changed.
            If trusted.Length = 0 Then
                trusted = "C:\Program Files\Telsatra\CAD Checker 2024\;"
                writeMe = True
            Else
                If Not trusted.ToLower.Contains("c:\program files\telsatra\cad checker 2024\") Then
                    trusted += ";C:\Program Files\Telsatra\CAD Checker 2024\"
                    writeMe = True
                End If
            End If
            If writeMe Then
                Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("TRUSTEDPATHS", trusted)
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each copy has an existence guard because File.Copy without an overwrite flag throws when the
    ''' target already exists. The guard also keeps copies the user has since edited, such as
    ''' options.cco.
    ''' </summary>
    Public Sub SetGlobalFolder()
        Try
            Dim pluginfolder As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\"
            Dim foldername As String = "C:\ProgramData\Telsatra\CadChecker"

            ' CreateDirectory also creates any missing parent folders.
            If System.IO.Directory.Exists(foldername) = False Then
                System.IO.Directory.CreateDirectory(foldername)
            End If

            ' Copy options.cco from installation directory to the global folder
            Dim folderReports As String = "C:\ProgramData\Telsatra\CadChecker\Reports"
            If System.IO.Directory.Exists(folderReports) = False Then
                System.IO.Directory.CreateDirectory(folderReports)
            End If


            If System.IO.File.Exists("C:\ProgramData\Telsatra\CadChecker\options.cco") = False Then
                System.IO.File.Copy("C:\Program Files\Telsatra\CAD Checker 2024\Standards\options.cco", "C:\ProgramData\Telsatra\CadChecker\options.cco")
            End If
            If System.IO.File.Exists("C:\ProgramData\Telsatra\CadChecker\Reports\report.xslt") = False Then
                System.IO.File.Copy("C:\Program Files\Telsatra\CAD Checker 2024\Reports\report.xslt", "C:\ProgramData\Telsatra\CadChecker\Reports\report.xslt")
            End If
            If System.IO.File.Exists("C:\ProgramData\Telsatra\CadChecker\Reports\style.css") = False Then
                System.IO.File.Copy("C:\Program Files\Telsatra\CAD Checker 2024\Reports\style.css", "C:\ProgramData\Telsatra\CadChecker\Reports\style.css")
            End If

            ' Copy user guide
            If System.IO.File.Exists("C:\ProgramData\Telsatra\CadChecker\CADChecker_User_Guide.pdf") = False Then
                System.IO.File.Copy("C:\Program Files\Telsatra\Cad Checker 2024\CADChecker_User_Guide.pdf", "C:\ProgramData\Telsatra\CadChecker\CADChecker_User_Guide.pdf")
            End If

            'Apply image file in reports
            If System.IO.Directory.Exists("C:\ProgramData\Telsatra\CadChecker\Reports\Images") = False Then
                System.IO.Directory.CreateDirectory("C:\ProgramData\Telsatra\CadChecker\Reports\Images")
                System.IO.File.Copy("C:\Program Files\Telsatra\CAD Checker 2024\Reports\Images\STDR_Attribute.png", "C:\ProgramData\Telsatra\CadChecker\Reports\Images\STDR_Attribute.png")
                System.IO.File.Copy("C:\Program Files\Telsatra\CAD Checker 2024\Reports\Images\STDR_TitleBlock.png", "C:\ProgramData\Telsatra\CadChecker\Reports\Images\STDR_TitleBlock.png")
                System.IO.File.Copy("C:\Program Files\Telsatra\CAD Checker 2024\Reports\Images\STDR_Entitylayer.png", "C:\ProgramData\Telsatra\CadChecker\Reports\Images\STDR_Entitylayer.png")
                System.IO.File.Copy("C:\Program Files\Telsatra\CAD Checker 2024\Reports\Images\STDR_linetype.png", "C:\ProgramData\Telsatra\CadChecker\Reports\Images\STDR_linetype.png")
                System.IO.File.Copy("C:\Program Files\Telsatra\CAD Checker 2024\Reports\Images\STDR_layer.png", "C:\ProgramData\Telsatra\CadChecker\Reports\Images\STDR_layer.png")
                System.IO.File.Copy("C:\Program Files\Telsatra\CAD Checker 2024\Reports\Images\STDR_colour.png", "C:\ProgramData\Telsatra\CadChecker\Reports\Images\STDR_colour.png")
                System.IO.File.Copy("C:\Program Files\Telsatra\CAD Checker 2024\Reports\Images\STDR_Text.png", "C:\ProgramData\Telsatra\CadChecker\Reports\Images\STDR_Text.png")
                System.IO.File.Copy("C:\Program Files\Telsatra\CAD Checker 2024\Reports\Images\STDR_FolderFile.png", "C:\ProgramData\Telsatra\CadChecker\Reports\Images\STDR_FolderFile.png")
            End If
            ' Logo.png is the only file refreshed on every load. The old copy is deleted first so
            ' the following File.Copy does not throw on an existing target.
            If System.IO.File.Exists("C:\ProgramData\Telsatra\CadChecker\Reports\Images\Logo.png") Then
                System.IO.File.Delete("C:\ProgramData\Telsatra\CadChecker\Reports\Images\Logo.png")
            End If
            System.IO.File.Copy("C:\Program Files\Telsatra\CAD Checker 2024\Reports\Images\Logo.png", "C:\ProgramData\Telsatra\CadChecker\Reports\Images\Logo.png")

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is undone on unload, so the folders, copied files and path changes remain.
    ''' </summary>
    Public Sub Terminate() Implements IExtensionApplication.Terminate

    End Sub
End Class
