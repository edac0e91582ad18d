' Resolves table names, table schemas and query builders for the database behind the SubSonic
' provider "SubSonicProviderMiretecWinga". Tables holds the raw table-name strings, and Schema
' looks each table up by that name and provider through DataService.GetSchema. DB forwards every
' query-builder call to Repository, which a caller may replace through its setter.
Imports System
Imports SubSonic
Namespace LorroTix.DALWINGA

    Public Structure Tables
        ''' <summary>
        ''' Visual Basic requires every structure to declare at least one instance field, while the
        ''' table names below are all shared.
        ''' </summary>
        Public x As Integer
        Public Shared Ident As String = "IDENT"
        Public Shared Ident_Boletim As String = "Ident_Boletim"
        ''' <summary>
        ''' The member is singular but the table name it holds is plural, "Ident_Vacinas".
        ''' </summary>
        Public Shared Ident_Vacina As String = "Ident_Vacinas"
    End Structure

    Public Class Schema
        Public Shared ReadOnly Property Ident() As TableSchema.Table
            Get
                Return DataService.GetSchema("IDENT", "SubSonicProviderMiretecWinga")
            End Get
        End Property

        Public Shared ReadOnly Property Ident_Boletim() As TableSchema.Table
            Get
                Return DataService.GetSchema("Ident_Boletim", "SubSonicProviderMiretecWinga")
            End Get
        End Property

        Public Shared ReadOnly Property Ident_Vacina() As TableSchema.Table
            Get
                Return DataService.GetSchema("Ident_Vacinas", "SubSonicProviderMiretecWinga")
            End Get
        End Property
    End Class

    Public Class DB


        Private Shared _repository As ISubSonicRepository
        ''' <summary>
        ''' Resolved once, when DB is first used, and passed to every repository the Repository
        ''' getter creates.
        ''' </summary>
        Public Shared _provider As DataProvider = DataService.Providers("SubSonicProviderMiretecWinga")
        ''' <summary>
        ''' Private so that DB is used only through its shared members.
        ''' </summary>
        Private Sub New()
        End Sub
        Public Shared Property Repository() As ISubSonicRepository
            Get
                If _repository Is Nothing Then
                    ' The new repository is not stored, so each read returns a fresh instance
                    ' until a value is assigned; assigning Nothing restores this behaviour.
                    Return New SubSonicRepository(_provider)
                End If
                Return _repository
            End Get
            Set(value As ISubSonicRepository)
                _repository = value
            End Set
        End Property

        ''' <summary>
        ''' The constraint requires a record type with a parameterless constructor, which the
        ''' repository's generic method also needs.
        ''' </summary>
        Public Overloads Shared Function SelectAllColumnsFrom(Of T As {RecordBase(Of T), New})() As [Select]
            Return Repository.SelectAllColumnsFrom(Of T)()
        End Function

        Public Overloads Shared Function [Select]() As [Select]
            Return Repository.[Select]()
        End Function

        Public Overloads Shared Function [Select](ParamArray columns As String()) As [Select]
            Return Repository.[Select](columns)
        End Function

        Public Overloads Shared Function [Select](ParamArray aggregates() As Aggregate) As [Select]
            Return Repository.[Select](aggregates)
        End Function

        Public Overloads Shared Function Update(Of T As {RecordBase(Of T), New})() As Update
            Return Repository.Update(Of T)()
        End Function

        Public Overloads Shared Function Insert() As Insert
            Return Repository.Insert()
        End Function

        Public Overloads Shared Function Delete() As Delete
            Return Repository.Delete()
        End Function

        Public Overloads Shared Function Query() As InlineQuery
            Return Repository.Query()
        End Function

    End Class
End Namespace
