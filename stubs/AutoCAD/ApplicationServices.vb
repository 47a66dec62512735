' Stand-in for AutoCAD's Autodesk.AutoCAD.ApplicationServices: one open drawing, the system
' variables, and the application object whose Preferences.Files.SUPPORTPATH is reached by
' late binding.
Imports Autodesk.AutoCAD.DatabaseServices

Namespace Autodesk.AutoCAD.ApplicationServices

    Public NotInheritable Class Application
        Public Shared ReadOnly Property AcadApplication As Object = New AcadApplication
        Public Shared ReadOnly Property DocumentManager As New DocumentCollection
    End Class

    Public Class DocumentCollection
        Public Property MdiActiveDocument As New Document("Drawing1.dwg")
    End Class

    Public Class Document
        Public ReadOnly Property Name As String
        Public ReadOnly Property Database As New Database

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class AcadApplication
        Public ReadOnly Property Preferences As New AcadPreferences
    End Class

    Public Class AcadPreferences
        Public ReadOnly Property Files As New AcadPreferencesFiles
    End Class

    Public Class AcadPreferencesFiles
        Public Property SUPPORTPATH As String = "C:\Program Files\Autodesk\AutoCAD\Support"
    End Class

End Namespace

Namespace Autodesk.AutoCAD.ApplicationServices.Core

    Public NotInheritable Class Application
        ''' <summary>
        ''' Only TRUSTEDPATHS exists here and it starts empty; reading an unknown name throws
        ''' KeyNotFoundException and setting one adds it, while AutoCAD holds many system variables.
        ''' </summary>
        Friend Shared ReadOnly Variables As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {{"TRUSTEDPATHS", ""}}

        Public Shared Function GetSystemVariable(name As String) As Object
            Return Variables(name)
        End Function

        Public Shared Sub SetSystemVariable(name As String, value As Object)
            Variables(name) = value
        End Sub
    End Class

End Namespace
