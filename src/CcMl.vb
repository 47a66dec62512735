Namespace Global.CADChecker.CcMl

    ''' <summary>
    ''' A check module: CCManager runs Check on the open drawing, ProgressForm shows Name and
    ''' Image, and OptionsForm gives Options, when it is not Nothing, a tab in ToolbarOrder.
    ''' </summary>
    Public Interface IChecker
        ReadOnly Property Name As String
        ReadOnly Property Image As Image
        ReadOnly Property ToolbarOrder As Integer
        ''' <summary>A Control that implements IOptions, or Nothing.</summary>
        ReadOnly Property Options As Control
        Sub Check()
    End Interface

    ''' <summary>
    ''' A module's options page, loaded from and saved to its Options element in the options file.
    ''' </summary>
    Public Interface IOptions
        Sub LoadOptions(options As XElement, document As XDocument, allowEdit As Boolean)
        ''' <summary>An element named Options.</summary>
        Function SaveOptions() As XElement
        ''' <summary>Further root elements for the options file, or Nothing.</summary>
        Function SaveAdditionalOptions() As XElement
        Sub AllowEdit()
        Sub ClearEdit()
    End Interface

End Namespace
