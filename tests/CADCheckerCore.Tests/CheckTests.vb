Imports Autodesk.AutoCAD.ApplicationServices
Imports CADChecker.CcMl

Public Class CheckTests

    ''' <summary>
    ''' The report is named after the drawing, so Plan.dwg gives Plan.html; Windows accepts the
    ''' forward slash as a separator.
    ''' </summary>
    Private Const ReportFile As String = "C:\ProgramData\Telsatra\CadChecker\Reports/Plan.html"

    Public Sub New()
        LoadAddIn("Plan.dwg")
    End Sub

    Private Shared Sub AddLayers(ParamArray names() As String)
        For Each name As String In names
            Application.DocumentManager.MdiActiveDocument.Database.AddLayer(name)
        Next
    End Sub

    Private Shared Function CheckReport() As String
        ' Exit on the licence prompt continues the trial while days remain, and closing the report
        ' lets CCCheck return before the HTML is read.
        WhenShown(Of LicenseForm)(Sub(frm) frm.btnExit.PerformClick())
        WhenShown(Of ReportForm)(Sub(frm) frm.Close())
        CCManager.CCCheck()
        Return IO.File.ReadAllText(ReportFile)
    End Function

    ''' <summary>The Layer module's check alone, with the standard from the options file.</summary>
    Private Shared Function CheckLayers(Optional cancel As Boolean = False) As List(Of CheckError)
        ' This runs the Layer module alone, without the licence prompt or the progress thread; the
        ' new CheckOptions starts with an empty error list, and cancel sets CancelCheck before the
        ' check starts.
        CCManager.Manager.OptionsDialog.LoadOptions()
        CCManager.Manager.COptions = New CheckOptions With {.CancelCheck = cancel}
        CCManager.Manager.Modules("Layer").Check()
        Return CCManager.Manager.COptions.CheckErrors
    End Function

    <Fact>
    Public Sub CheckReportsTheLayersOutsideTheStandard()
        ' With layer 0 and these four, only WALLS and doors fail: 0 and Defpoints are standard,
        ' and XREF|CABLES is dependent and goes unchecked while CheckXRefs is off, so there are
        ' two errors.
        AddLayers("WALLS", "doors", "XREF|CABLES", "Defpoints")

        Dim html As String = CheckReport()

        Assert.Contains("Layer WALLS is not in the layer standard.", html)
        Assert.Contains("Layer doors is not in the layer standard.", html)
        Assert.DoesNotContain("CABLES", html)
        Assert.DoesNotContain("Layer 0 ", html)
        Assert.DoesNotContain("Layer Defpoints", html)
        Assert.Contains("Errors: 2", html)
        ' RunCheck sets FinishedCheck back to True in its Finally block.
        Assert.True(CCManager.Manager.FinishedCheck)
    End Sub

    <Fact>
    Public Sub NamesMatchIgnoringCaseAndACleanDrawingSaysSo()
        AddLayers("DEFPOINTS")

        Dim html As String = CheckReport()

        Assert.Contains("The drawing meets the standard.", html)
        Assert.Contains("Errors: 0", html)
    End Sub

    <Fact>
    Public Sub XRefLayersAreCheckedOnlyWithCheckXRefs()
        AddLayers("XREF|CABLES")
        Assert.Empty(CheckLayers())

        CADChecker.Core.My.Settings.CheckXRefs = True
        Assert.Equal("Layer XREF|CABLES is not in the layer standard.", CheckLayers().Single.Description)
    End Sub

    <Fact>
    Public Sub MaxErrorsStopsTheCheckAndZeroDoesNot()
        AddLayers("A", "B", "C")
        CADChecker.Core.My.Settings.MaxErrors = 2
        ' Layers 0, A, B and C give errors for A, B and C; with a limit of 2 the loop stops before
        ' C, while 0 means no limit.
        Assert.Equal(2, CheckLayers().Count)

        CADChecker.Core.My.Settings.MaxErrors = 0
        Assert.Equal(3, CheckLayers().Count)
    End Sub

    Private Class CancellingModule
        Implements IChecker
        Public ReadOnly Property Name As String = "Cancel" Implements IChecker.Name
        Public ReadOnly Property Image As Image Implements IChecker.Image
        ''' <summary>
        ''' Order 0 sorts ahead of Layer's 1, so this module runs first; it records an error and
        ''' then cancels, and RunCheck's loop exits before Layer.
        ''' </summary>
        Public ReadOnly Property ToolbarOrder As Integer = 0 Implements IChecker.ToolbarOrder
        Public ReadOnly Property Options As Control Implements IChecker.Options
        Public Sub Check() Implements IChecker.Check
            CCManager.Manager.COptions.CheckErrors.Add(New CheckError(Name, "Found before the cancel."))
            CCManager.Manager.COptions.CancelCheck = True
        End Sub
    End Class

    <Fact>
    Public Sub CancelStopsTheCheckAndWhatWasFoundIsStillReported()
        AddLayers("WALLS")
        ' With CancelCheck already set, Check leaves at the first layer and adds nothing.
        Assert.Empty(CheckLayers(cancel:=True))

        CCManager.Manager.Modules.Add("Cancel", New CancellingModule)
        Try
            Dim html As String = CheckReport()
            Assert.Contains("Found before the cancel.", html)
            Assert.DoesNotContain("WALLS", html)
        Finally
            ' Modules belongs to the shared manager, so the extra module is removed even when an
            ' assertion fails.
            CCManager.Manager.Modules.Remove("Cancel")
        End Try
    End Sub

End Class
