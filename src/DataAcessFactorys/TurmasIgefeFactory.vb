' Reads and writes two class-code tables on the Alunos database: TurmasDGEstE rows grouped by
' school year, and TurmasIgefe rows that tie a class and an app to a code. UpdateDGEstE brings a
' year's DGEstE rows in line with an incoming list by comparing Codigo, then deletes and saves
' through the per-row overloads below. Every method opens its own connection, so a sync's deletes
' and saves run on separate connections with no shared transaction.
Imports System.Data
Imports LorroTix.AlunosOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys
Public Class TurmasIgefeFactory

	''' <summary>
	''' Returns the deleted codes one per line after a heading, or an empty string when nothing was
	''' removed. For example, existing A,B and incoming B,C deletes A, saves C and returns the
	''' heading followed by A.
	''' </summary>
	Public Shared Function UpdateDGEstE(anoLetivo As Integer, turmas As List(Of TurmasDGEstE), user As String) As String
		Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection()
			Dim qExist = GetDGEstE(anoLetivo)
			Dim qToDelete = qExist.FindAll(Function(x) Not turmas.Any(Function(f) f.Codigo = x.Codigo))
			' Incoming rows whose Codigo already exists are skipped, not updated, so changes to
			' their other fields are not written.
			Dim qToSave = turmas.FindAll(Function(x) Not qExist.Any(Function(f) f.Codigo = x.Codigo))
			Dim lstDel As String = String.Join(Environment.NewLine, qToDelete.Select(Of String)(Function(x) x.Codigo).ToList())
			qToDelete.ForEach(Sub(x) Delete(x))
			qToSave.ForEach(Sub(x) Save(x, "Endpoint:" + user))
			If qToDelete.Any Then
				Return "Códigos apagados:" & Environment.NewLine & lstDel
			Else
				Return ""
			End If
		End Using
	End Function

	Public Shared Function GetDGEstE(ByVal anoLetivo As Integer) As List(Of TurmasDGEstE)
		Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection()
			Return db.Where(Of TurmasDGEstE)(Function(x) x.AnoLetivo = anoLetivo).ToList()
		End Using
	End Function

	Public Shared Function GetIgefe(anoLetivo As Integer) As List(Of TurmasIgefe)
		Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection()
			Return db.Where(Of TurmasIgefe)(Function(x) x.AnoLetivo = anoLetivo).ToList()
		End Using
	End Function

	Public Shared Function GetCodigoDGEstE(idTurma As Integer, app As Integer) As String
		Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection()
			Dim q = db.FirstOrDefault(Of TurmasIgefe)(Function(x) x.IdTurma = idTurma AndAlso x.App = app)
			' A missing row and a row with an empty code both yield Nothing.
			If q Is Nothing OrElse String.IsNullOrEmpty(q.Codigo) Then
				Return Nothing
			Else
				Return q.Codigo
			End If
		End Using
	End Function

	''' <summary>
	''' Finds the first row for this class and app, or builds a new one. AnoLetivo is set only on a
	''' new row, so an existing row keeps its year while its code is replaced.
	''' </summary>
	Public Shared Sub SaveCodigoDGEstE(idTurma As Integer, app As Integer, codigo As String, user As String, AnoLetivo As Integer)
		Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection()
			Dim q = db.FirstOrDefault(Of TurmasIgefe)(Function(x) x.IdTurma = idTurma AndAlso x.App = app)
			If q Is Nothing Then
				q = New TurmasIgefe()
				q.IdTurma = idTurma
				q.AnoLetivo = AnoLetivo
				q.App = app
			End If
			q.Codigo = codigo
			db.Save(q, user)
		End Using
	End Sub

	Public Shared Function Save(p As TurmasIgefe, user As String) As TurmasIgefe
		Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection()
			db.Save(p, user)
			Return p
		End Using
	End Function

	Public Shared Function Save(p As TurmasDGEstE, user As String) As TurmasDGEstE
		Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection()
			db.Save(p, user)
			Return p
		End Using
	End Function

	Public Shared Sub DeleteDGESTE(anoLetivo As Integer)
		Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection()
			db.Delete(Of TurmasDGEstE)(Function(x) x.AnoLetivo = anoLetivo)
		End Using
	End Sub

	Public Shared Sub Delete(p As TurmasIgefe)
		Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection()
			db.Delete(p)
		End Using
	End Sub

	Public Shared Sub Delete(p As TurmasDGEstE)
		Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection()
			db.Delete(p)
		End Using
	End Sub
End Class
End Namespace
