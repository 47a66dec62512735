Imports CADChecker.CcMl

''' <summary>
''' The Layer tab: the standard layer names, one a line, read-only unless editing is allowed.
''' Saved as an Options element with one Layer element a name.
''' </summary>
Public Class LayerOptions
    Implements IOptions

    Friend ReadOnly Property LayerNames As IEnumerable(Of String)
        Get
            Return From line In txtLayers.Lines Where line.Trim <> "" Select line.Trim
        End Get
    End Property

    Public Sub LoadOptions(options As XElement, document As XDocument, allowEdit As Boolean) Implements IOptions.LoadOptions
        txtLayers.Lines = (From xele In options.Elements("Layer") Select xele.Value).ToArray
        txtLayers.ReadOnly = Not allowEdit
    End Sub

    Public Function SaveOptions() As XElement Implements IOptions.SaveOptions
        Return New XElement("Options", From name In LayerNames Select New XElement("Layer", name))
    End Function

    Public Function SaveAdditionalOptions() As XElement Implements IOptions.SaveAdditionalOptions
        Return Nothing
    End Function

    Public Sub AllowEdit() Implements IOptions.AllowEdit
        txtLayers.ReadOnly = False
    End Sub

    Public Sub ClearEdit() Implements IOptions.ClearEdit
        txtLayers.ReadOnly = True
    End Sub
End Class
