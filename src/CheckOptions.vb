Imports CADChecker.CcMl

''' <summary>
''' The state of a running check, which ProgressForm reads and the modules fill.
''' </summary>
Public Class CheckOptions
    Public CurCheckingModule As IChecker
    Public CurCheckingModuleNoErrors As Integer
    Public CheckErrors As New List(Of CheckError)
    Public CancelCheck As Boolean
End Class

''' <summary>
''' One fault found in the drawing: the module that found it and what is wrong.
''' </summary>
Public Class CheckError
    Public ReadOnly ModuleName As String
    Public ReadOnly Description As String

    Public Sub New(moduleName As String, description As String)
        Me.ModuleName = moduleName
        Me.Description = description
    End Sub
End Class
