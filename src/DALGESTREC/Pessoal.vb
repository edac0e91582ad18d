' Defines a SubSonic ActiveRecord entity; every constructor first registers the table schema, then
' either applies defaults and marks the object new for insertion, or loads an existing row by key
' or by a column value.
Imports SubSonic

Namespace LorroTix.DALGESTREC
<Serializable()> _
Partial Public Class Pessoal
    Inherits ActiveRecord(Of Pessoal)
#Region ".ctors and Default Settings"

    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False, no defaults are applied at all.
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
	
	''' <summary>
	''' Unlike the insert constructors, this skips MarkNew and leaves the record's state to
	''' LoadByKey.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub
	
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub
	
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub
#End Region
#Region "Schema and Query Accessor"
	Public Shared ReadOnly Property Schema() As TableSchema.Table
		Get
			' The schema is built on the first access only.
			If BaseSchema Is Nothing Then
				SetSQLProps()
			End If
			Return BaseSchema
		End Get
	End Property

#End Region
End Class
End Namespace
