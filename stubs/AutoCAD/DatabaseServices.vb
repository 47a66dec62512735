' Stand-in for AutoCAD's Autodesk.AutoCAD.DatabaseServices: a drawing database that holds
' its layer table, read through transactions.
Namespace Autodesk.AutoCAD.DatabaseServices

    Public Enum OpenMode
        ForRead
        ForWrite
    End Enum

    Public Structure ObjectId
        Friend ReadOnly Target As DBObject

        Friend Sub New(target As DBObject)
            Me.Target = target
        End Sub
    End Structure

    Public MustInherit Class DBObject
        Public ReadOnly Property ObjectId As ObjectId
            Get
                Return New ObjectId(Me)
            End Get
        End Property
    End Class

    Public Class Database
        Private ReadOnly mLayers As New LayerTable

        Public Sub New()
            AddLayer("0")
        End Sub

        Public ReadOnly Property LayerTableId As ObjectId
            Get
                Return mLayers.ObjectId
            End Get
        End Property

        Public ReadOnly Property TransactionManager As New TransactionManager

        ''' <summary>Adds a layer, as the LAYER command does; a name with "|" comes from an xref.</summary>
        Public Sub AddLayer(name As String)
            mLayers.Records.Add(New LayerTableRecord With {.Name = name})
        End Sub
    End Class

    Public Class TransactionManager
        Public Function StartTransaction() As Transaction
            Return New Transaction
        End Function
    End Class

    Public Class Transaction
        Implements IDisposable

        ''' <summary>
        ''' The mode is ignored here; AutoCAD opens the object for read or for write as asked.
        ''' </summary>
        Public Function GetObject(id As ObjectId, mode As OpenMode) As DBObject
            Return id.Target
        End Function

        ''' <summary>
        ''' Commit and Dispose do nothing here; in AutoCAD, disposing a transaction that was not
        ''' committed aborts it.
        ''' </summary>
        Public Sub Commit()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class LayerTable
        Inherits DBObject
        Implements IEnumerable(Of ObjectId)

        Friend ReadOnly Records As New List(Of LayerTableRecord)

        Public Function GetEnumerator() As IEnumerator(Of ObjectId) Implements IEnumerable(Of ObjectId).GetEnumerator
            Return Records.Select(Function(r) r.ObjectId).ToList().GetEnumerator()
        End Function

        Private Function GetEnumeratorUntyped() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class LayerTableRecord
        Inherits DBObject

        Public Property Name As String

        Public ReadOnly Property IsDependent As Boolean
            Get
                Return Name.Contains("|")
            End Get
        End Property
    End Class

End Namespace
