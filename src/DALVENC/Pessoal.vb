' Maps the Pessoal table as a SubSonic ActiveRecord object. Every constructor prepares the table
' schema first, then either marks the object as a new record or loads an existing row, and the
' Schema property prepares the schema lazily on first access.
Option Strict Off
Imports System
Imports SubSonic

Namespace LorroTix.DALVENC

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
    ''' Unlike the parameterless constructor, defaults are applied only when useDatabaseDefaults is
    ''' True, but the object is still marked new either way.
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
    ''' Loads an existing row by key instead of marking the object new, and applies defaults before
    ''' loading.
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

    Protected Shared Sub SetSQLProps()
      GetTableSchema()
    End Sub


#End Region


#Region "Schema and Query Accessor"

    Public Shared ReadOnly Property Schema() As TableSchema.Table
      Get
        ' Prepares the schema only on first access, so later reads return the cached BaseSchema.
        If BaseSchema Is Nothing Then
          SetSQLProps()
        End If
        Return BaseSchema
      End Get
    End Property

#End Region
  End Class

End Namespace
