Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports CADChecker.CcMl

''' <summary>
''' The layer standard: each layer of the drawing whose name is not in the standard is an error.
''' </summary>
Public Class LayerChecker
    Implements IChecker

    ''' <summary>
    ''' This one LayerOptions control is both the module's options tab and the source of its
    ''' standard, so Check uses the names the tab holds when it runs, which RunCheck loads first.
    ''' </summary>
    Private ReadOnly mOptions As New LayerOptions
    Private ReadOnly mImage As Image

    Public Sub New()
        Dim imageFile As String = "C:\ProgramData\Telsatra\CadChecker\Reports\Images\STDR_layer.png"
        If IO.File.Exists(imageFile) Then mImage = Image.FromFile(imageFile)
    End Sub

    Public ReadOnly Property Name As String Implements IChecker.Name
        Get
            Return "Layer"
        End Get
    End Property

    Public ReadOnly Property Image As Image Implements IChecker.Image
        Get
            Return mImage
        End Get
    End Property

    Public ReadOnly Property ToolbarOrder As Integer Implements IChecker.ToolbarOrder
        Get
            ' RunCheck sorts the modules by this value in ascending order, so a module with a
            ' lower order runs before Layer.
            Return 1
        End Get
    End Property

    Public ReadOnly Property Options As Control Implements IChecker.Options
        Get
            Return mOptions
        End Get
    End Property

    ''' <summary>
    ''' Xref layers are checked only with CheckXRefs; the check stops when cancelled or when the
    ''' errors reach MaxErrors (0: no limit).
    ''' </summary>
    Public Sub Check() Implements IChecker.Check
        Dim cOptions As CheckOptions = CCManager.Manager.COptions
        ' Names match ignoring case, so DEFPOINTS in the drawing meets Defpoints in the standard;
        ' LayerNames has already trimmed the lines and dropped the blank ones.
        Dim standard As New HashSet(Of String)(mOptions.LayerNames, StringComparer.OrdinalIgnoreCase)
        Dim db As Database = Application.DocumentManager.MdiActiveDocument.Database

        Using tr As Transaction = db.TransactionManager.StartTransaction()
            Dim lt As LayerTable = tr.GetObject(db.LayerTableId, OpenMode.ForRead)
            For Each id As ObjectId In lt
                ' The limit counts every module's errors in the shared list and is tested before
                ' each layer: with MaxErrors 2 and layers 0, A, B and C, where 0 is standard, A
                ' and B are added and the loop stops at C.
                If cOptions.CancelCheck OrElse (My.Settings.MaxErrors > 0 AndAlso cOptions.CheckErrors.Count >= My.Settings.MaxErrors) Then Exit For
                Dim ltr As LayerTableRecord = tr.GetObject(id, OpenMode.ForRead)
                If ltr.IsDependent AndAlso Not My.Settings.CheckXRefs Then Continue For
                If Not standard.Contains(ltr.Name) Then
                    cOptions.CheckErrors.Add(New CheckError(Name, "Layer " & ltr.Name & " is not in the layer standard."))
                    ' RunCheck sets this per-module count back to 0 before each module's Check.
                    cOptions.CurCheckingModuleNoErrors += 1
                End If
            Next
            tr.Commit()
        End Using
    End Sub
End Class
