' Static entry point that hands out SubSonic query builders for selects, updates, inserts, deletes
' and inline queries, each taken from whatever Repository yields at call time, so assigning
' Repository redirects every later call.
Imports System
Imports SubSonic

Namespace LorroTix.DALSASE
	Public Class DB
	
		
		''' <summary>
		''' Resolved once, on first use of the class, from the provider registered under this name;
		''' it backs the default repository.
		''' </summary>
		Public Shared _provider as DataProvider = DataService.Providers("SubSonicProviderGallerex")
	
		Private Shared _repository As ISubSonicRepository

		''' <summary>
		''' Private constructor blocks instances; every member is shared.
		''' </summary>
		Private Sub New()
		End Sub

		Public Shared Property Repository() As ISubSonicRepository
			Get
				' With nothing assigned, each read builds a fresh repository over _provider
				' without storing it.
				If _repository Is Nothing Then
					Return new SubSonicRepository(_provider)
				End If
				
				Return _repository
			End Get
			Set(ByVal value As ISubSonicRepository)
				_repository = Value
			End Set
		End Property
		
		
		Public Shared Function SelectAllColumnsFrom(Of T As {RecordBase(Of T), New})() As [Select] 
			Return Repository.SelectAllColumnsFrom(Of T)()
		End Function
		
		Public Shared Function [Select]() As [Select] 
			Return Repository.Select()
		End Function 
		
	    Public Shared Function [Select](ByVal ParamArray columns() As String) As [Select]
	        Return Repository.Select(columns)
	    End Function
	
	    Public Shared Function [Select](ByVal ParamArray aggregates() As Aggregate) As [Select]
	        Return Repository.Select(aggregates)
	    End Function
	    
	    Public Shared Function Update(Of T As {RecordBase(Of T), New})() As Update
	        Return Repository.Update(of T)()
	    End Function
	    
		Public Shared Function Insert() As Insert
			Return Repository.Insert()
		End Function
				
	    Public Shared Function Delete() As Delete
	        Return Repository.Delete()
	    End Function
	
		Public Shared Function Query() As InlineQuery
			Return Repository.Query()
		End Function
			
    End Class
End Namespace
