Imports System
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
    <Serializable()> _
    Partial Public Class Pessoal
        Inherits ActiveRecord(Of Pessoal)

#Region " Default Settings "
        ''' <summary>
        ''' Order matters here: the schema is set first, then the defaults are applied, and MarkNew
        ''' flags the record as not yet stored.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults; ForceDefaults
        ''' runs only when useDatabaseDefaults is True.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If

            MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub
#End Region

#Region " Load by keys "

        ''' <summary>
        ''' Schema and defaults are set before loading, and unlike the first two constructors this
        ''' one does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema Accessor"
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Sets up the schema on first access, so shared callers can read it without
                ' creating an instance; later calls return BaseSchema as it is.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Every constructor calls this first, so the table schema is in place before any defaults
        ''' or loading.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

    End Class
End Namespace
