' Static data access for TemplatePlanoTurma rows on the Ident database. Each call opens and
' disposes its own connection from IdentDataConnection.DBFactory, so calls share no transaction.
Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys
Public Class TemplatePlanoTurmaFactory
	Public Shared Function [Get]() As List(Of TemplatePlanoTurma)
		Using db = IdentDataConnection.DBFactory.OpenDbConnection()
			Return db.Select(Of TemplatePlanoTurma).ToList()
		End Using
	End Function

	Public Shared Function [Save](p As TemplatePlanoTurma) As TemplatePlanoTurma
		Using db = IdentDataConnection.DBFactory.OpenDbConnection()
			If p.IsNew Then
				db.Insert(p)
				' Copying the generated key back gives the caller the new row's Id.
				p.Id = db.GetLastInsertId()
			Else
				db.Save(p)
			End If
			Return p
		End Using

	End Function

	Public Shared Sub Delete(p As TemplatePlanoTurma)
		Using db = IdentDataConnection.DBFactory.OpenDbConnection()
			' Configurator rows whose IdTemplate matches are removed before the template, so none
			' are left pointing at it.
			db.Delete(Of ConfiguradorPlanoTurma)(Function(x) x.IdTemplate = p.Id)
			db.Delete(Of TemplatePlanoTurma)(p)
		End Using
	End Sub
End Class
End Namespace
