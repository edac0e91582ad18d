' Stand-in for SubSonic 2.2, written from this project's callers (see Schema.vb). This file: the
' collections that the generated *Collection classes inherit, with their where clauses.
Imports System.ComponentModel

Namespace SubSonic

    ''' <summary>
    ''' Only these eight comparisons exist in this stub; SubSonic's own Comparison has more, such as
    ''' Like, GreaterThan and LessThan.
    ''' </summary>
    Public Enum Comparison
        [Equals]
        NotEquals
        GreaterOrEquals
        LessOrEquals
        [Is]
        [In]
        NotIn
        BetweenAnd
    End Enum

    <Serializable>
    Public Class Where
        Public Property ColumnName As String
        Public Property Comparison As Comparison
        Public Property ParameterValue As Object
    End Class

    ''' <summary>A list that SqlQuery.ExecuteAsCollection can fill from a reader.</summary>
    Public Interface IAbstractList
        Sub LoadAndCloseReader(dataReader As IDataReader)
    End Interface

    <Serializable>
    Public MustInherit Class ReadOnlyList(Of ItemType As {RecordBase(Of ItemType), New}, ListType As {ReadOnlyList(Of ItemType, ListType), New})
        Inherits BindingList(Of ItemType)
        Implements IAbstractList

        Protected wheres As New List(Of Where)

        Public Function Where(columnName As String, value As Object) As ListType
            Return Where(columnName, Comparison.Equals, value)
        End Function

        Public Function Where(columnName As String, comp As Comparison, value As Object) As ListType
            wheres.Add(New Where With {.ColumnName = columnName, .Comparison = comp, .ParameterValue = value})
            Return DirectCast(CObj(Me), ListType)
        End Function

        ''' <summary>Selects the rows of the item's table that meet the where clauses.</summary>
        Public Function Load() As ListType
            Dim tbl = RecordBase(Of ItemType).TableOf()
            Dim q As SqlQuery = New [Select](tbl.Provider).From(tbl)
            For Each w In wheres
                q.AddWhere(w.ColumnName, w.Comparison, w.ParameterValue)
            Next
            LoadAndCloseReader(q.ExecuteReader())
            Return DirectCast(CObj(Me), ListType)
        End Function

        Public Sub LoadAndCloseReader(dataReader As IDataReader) Implements IAbstractList.LoadAndCloseReader
            Using dataReader
                While dataReader.Read()
                    Dim item As New ItemType()
                    item.Load(dataReader)
                    Add(item)
                End While
            End Using
        End Sub

        Public Function GetList() As List(Of ItemType)
            Return New List(Of ItemType)(Me)
        End Function
    End Class

    <Serializable>
    Public MustInherit Class ActiveList(Of ItemType As {RecordBase(Of ItemType), New}, ListType As {ActiveList(Of ItemType, ListType), New})
        Inherits ReadOnlyList(Of ItemType, ListType)

        Public Sub SaveAll()
            SaveAll("")
        End Sub

        Public Sub SaveAll(userName As String)
            For Each record In Me
                record.Persist(userName)
            Next
        End Sub

        ''' <summary>
        ''' Here BatchSave just saves each record in turn, unlike SubSonic, which runs the save
        ''' commands of the whole list in one transaction.
        ''' </summary>
        Public Sub BatchSave()
            SaveAll()
        End Sub
    End Class

End Namespace
