' Wraps the record's Save in two static helpers. Insert fills a new record from every column value
' and saves it. Update fills the same record with its primary key set and marks it as existing
' before saving. Neither reads the stored row first, so every column, audit fields included, takes
' exactly the values the caller passes.
Namespace LorroTix.DALENSINOBASICO

	Partial Public Class ParametroCurriculoDisciplinaAnoEscolar
   
		''' <summary>
		''' creates a new ParametroCurriculoDisciplinaAnoEscolar object
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Parametro As Integer, varFk_AnoEscolar As Integer, varDisponivel As Boolean, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String, varAppItem As Integer) 
		
			' No primary key is assigned here, unlike in Update.
			Dim item As New ParametroCurriculoDisciplinaAnoEscolar
			
            item.Fk_Parametro = varFk_Parametro
            
            item.Fk_AnoEscolar = varFk_AnoEscolar
            
            item.Disponivel = varDisponivel
            
            item.CreatedOn = varCreatedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
            item.DeletedOn = varDeletedOn
            
            item.DeletedBy = varDeletedBy
            
            item.AppItem = varAppItem
            
	        ' Outside a web request HttpContext.Current is Nothing, so Save gets the current
	        ' thread principal's name instead of the web user's name.
	        If System.Web.HttpContext.Current Is Nothing Then item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)  Else  item.Save(System.Web.HttpContext.Current.User.Identity.Name) 
			
		End Sub
	
		''' <summary>
		''' updates a specific ParametroCurriculoDisciplinaAnoEscolar object
		''' </summary>
		Public Shared Sub Update(ByVal varPk_ParametroCurriculoDisciplinaAnoEscolar As Integer, varFk_Parametro As Integer, varFk_AnoEscolar As Integer, varDisponivel As Boolean, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String, varAppItem As Integer) 
		
			' This is a new object, not a loaded one, so a column keeps its stored value only if
			' the caller passes that value back in.
			Dim item As New ParametroCurriculoDisciplinaAnoEscolar
			
            item.Pk_ParametroCurriculoDisciplinaAnoEscolar = varPk_ParametroCurriculoDisciplinaAnoEscolar
            
            item.Fk_Parametro = varFk_Parametro
            
            item.Fk_AnoEscolar = varFk_AnoEscolar
            
            item.Disponivel = varDisponivel
            
            item.CreatedOn = varCreatedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
            item.DeletedOn = varDeletedOn
            
            item.DeletedBy = varDeletedBy
            
            item.AppItem = varAppItem
            
	            
			' Insert leaves this flag unset, so clearing it here is what tells Save to treat the
			' keyed object as an existing row.
			item.IsNew = False
	        ' The user name is chosen the same way as in Insert.
	        If System.Web.HttpContext.Current Is Nothing Then item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)  Else  item.Save(System.Web.HttpContext.Current.User.Identity.Name) 
        End Sub
    
	End Class

End Namespace
