' Stand-in for the Infragistics controls: the data source, rows of cell values in column order.
' Every added or removed row is told to the bound grid at once.
Namespace Infragistics.Win.UltraWinDataSource

    Public Class UltraDataSource
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property Band As New UltraDataBand
        Public ReadOnly Property Rows As New UltraDataRowsCollection

        Public Sub New(ByVal rContainer As IContainer)
            rContainer.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UltraDataBand
        Public ReadOnly Property Columns As New UltraDataColumnsCollection
    End Class

    Public Class UltraDataColumnsCollection
        Inherits List(Of UltraDataColumn)

        Public Overloads Sub AddRange(ByVal rColumns As Object())
            For Each tColumn As UltraDataColumn In rColumns
                Add(tColumn)
            Next
        End Sub
    End Class

    Public Class UltraDataColumn
        Public ReadOnly Property Key As String
        Public Property AllowDBNull As DefaultableBoolean

        Public Sub New(ByVal rKey As String)
            Key = rKey
        End Sub
    End Class

    Public Class UltraDataRow
        Private ReadOnly _Values As Object()

        Public Sub New(ByVal rValues As Object())
            _Values = rValues
        End Sub

        ''' <summary>
        ''' Read-only and by index only here; Infragistics rows also get and set cells by column
        ''' key.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal rIndex As Integer) As Object
            Get
                Return _Values(rIndex)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Only inserts and removals raise Changed here, so Clear or replacing a row leaves a bound
    ''' grid unchanged, unlike Infragistics.
    ''' </summary>
    Public Class UltraDataRowsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraDataRow)

        ''' <summary>
        ''' Raised after a row is added (rAdded True) or removed at rIndex.
        ''' </summary>
        Friend Event Changed(ByVal rIndex As Integer, ByVal rAdded As Boolean)

        Public Overloads Function Add(ByVal rValues As Object()) As UltraDataRow
            Return Insert(Count, rValues)
        End Function

        Public Overloads Function Insert(ByVal rIndex As Integer, ByVal rValues As Object()) As UltraDataRow
            Dim tRow As New UltraDataRow(rValues)
            Insert(rIndex, tRow)
            Return tRow
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraDataRow)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(index, True)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(index, False)
        End Sub
    End Class

End Namespace
