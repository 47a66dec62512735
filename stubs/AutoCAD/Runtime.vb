' Stand-in for AutoCAD's Autodesk.AutoCAD.Runtime: only the members the add-in uses.
Namespace Autodesk.AutoCAD.Runtime

    Public Interface IExtensionApplication
        Sub Initialize()
        Sub Terminate()
    End Interface

    <AttributeUsage(AttributeTargets.Method)>
    Public Class CommandMethodAttribute
        Inherits Attribute

        Public ReadOnly Property GlobalName As String

        Public Sub New(globalName As String)
            Me.GlobalName = globalName
        End Sub
    End Class

End Namespace
