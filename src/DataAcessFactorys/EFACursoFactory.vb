Imports LorroTix.EFAOrmModel
Imports ServiceStack.OrmLite
Imports System.Collections.Generic
Imports InovarMais.Core.Extensions.Dates
Imports LorroTix.Helpers


Namespace LorroTix.DataAcessFactorys
Partial Public Class EFACursoFactory

#Region "Tipos"
''' <summary>
''' Tipos de categoria de avaliacao
''' </summary>
''' <remarks></remarks>
Public Class CategoriaAvaliacao
    Public Shared Property FGC As New EnumBase(1, "FGC - Formação geral e científica")
    Public Shared Property FT As New EnumBase(2, "FT - Formação tecnológica")
    Public Shared Property FCT As New EnumBase(3, "FCT - Formação em contexto de trabalho")

    Public Shared Function GetAll() As List(Of EnumBase)
        ' A new list is built on each call, so a caller that changes it does not affect other
        ' callers.
        Return {FGC, FT, FCT}.ToList()
    End Function

    Public Shared Function GetById(id As Integer) As EnumBase
        ' Returns Nothing for an id outside 1 to 3.
        Return GetAll().FirstOrDefault(Function(x) x.Id = id)
    End Function
End Class
#End Region


#Region "CursoProprio"

Public Shared Function GetAvaliacoesGlobais(idTurma As Integer)

End Function


Public Shared Function TurmaIsCET(id As Integer) As Boolean
    Using db = EFADataConnection.DBFactory.OpenDbConnection
        ' A class counts as CET when its IdCursoProprio is greater than zero.
        Return db.GetScalar(Of Turma, Integer)(Function(x) x.IdCursoProprio, Function(w) w.Id = id) > 0
    End Using
End Function

''' <summary>
''' Determina se a área tem dependencias
''' </summary>
''' <param name="id"></param>
''' <returns></returns>
Public Shared Function AreaEmUso(id As Integer) As Boolean
    Using db = EFADataConnection.DBFactory.OpenDbConnection
        ' An area is in use while any course module references it. The matching rows are loaded
        ' and then tested with Any.
        Return (From x In db.Where(Of CursoProprioModulo)(Function(x) x.IdCursoProprioArea = id)).Any
    End Using
End Function

''' <summary>
''' Determina se o módulo tem dependencias
''' </summary>
''' <param name="id"></param>
''' <returns></returns>
Public Shared Function ModuloEmUso(id As Integer) As Boolean
    Using db = EFADataConnection.DBFactory.OpenDbConnection
        ' A module is in use while any class module references it through IdModuloProprio.
        Return (From x In db.Where(Of TurmaModulo)(Function(x) x.IdModuloProprio = id)).Any
    End Using
End Function

''' <summary>
''' Obtem um curso proprio
''' </summary>
''' <param Name="id"></param>
Public Shared Function GetCursoById(id As Integer) As CursoProprio
    Using db = EFADataConnection.DBFactory.OpenDbConnection
        Return db.FirstOrDefault(Of CursoProprio)((Function(x) x.Id = id))
    End Using
End Function

''' <summary>
''' Obtem uma lista de cursos
''' </summary>
Public Shared Function GetCursos() As List(Of CursoProprio)
    Using db = EFADataConnection.DBFactory.OpenDbConnection
        Return db.Select(Of CursoProprio)()
    End Using
End Function

Public Shared Function GetCursosETurma() As List(Of Tuple(Of String, CursoProprio))
    Dim result As New List(Of Tuple(Of String, CursoProprio))
    Using ctx = EFADataConnection.DBFactory.OpenDbConnection

        ' All courses are loaded once and matched in memory, so there is no query per class.
        Dim cursos = ctx.Select(Of CursoProprio)
        ' Only classes linked to a course (IdCursoProprio above zero) are listed, so a course
        ' appears once for each of its classes.
        Dim turmas = ctx.Where(Of Turma)(Function(x) x.IdCursoProprio > 0)


        ' A class whose course id matches no loaded course adds no entry.
        For Each t In turmas
            ' Adicionar a turma o seu curso
            Dim curso = cursos.FirstOrDefault(Function(x) x.Id = t.IdCursoProprio)

            If curso Is Nothing Then

            Else
                ' The label is "referencial - class name (start - end)", with both dates
                ' zero-padded day-month-year.
                result.Add(
                    Tuple.Create(
                        String.Format("{0} - {1} ({2} - {3})", curso.ReferencialQualificacao, t.Designacao, t.Inicio.To_ddmmyyyy_ZeroPadded, t.Fim.To_ddmmyyyy_ZeroPadded),
                        curso))
            End If
        Next

    End Using
    Return result
End Function

''' <summary>
''' Obtem uma lista de cursos
''' </summary>
Public Shared Function GetCursos(idTipologia As Integer) As List(Of CursoProprio)
    Using db = EFADataConnection.DBFactory.OpenDbConnection
        Return db.Where(Of CursoProprio)(Function(x) x.IdTipologia = idTipologia)
    End Using
End Function
#End Region

#Region "Modulos"

''' <summary>
''' Obtem uma lista de modulos
''' </summary>
Public Shared Function GetUnidades(idCurso As Integer) As List(Of CursoProprioModulo)
    Using db = EFADataConnection.DBFactory.OpenDbConnection
        Return db.Select(Of CursoProprioModulo)(Function(x) x.IdCursoProprio = idCurso)
    End Using
End Function

''' <summary>
''' OBtem um modulo por id
''' </summary>
''' <param Name="id"></param>
''' <returns></returns>
Public Shared Function GetUnidade(id As Integer) As CursoProprioModulo
    Using db = EFADataConnection.DBFactory.OpenDbConnection
        Return db.FirstOrDefault(Of CursoProprioModulo)(Function(x) x.Id = id)
    End Using
End Function

#End Region

#Region "Areas"

''' <summary>
''' Obtem uma lista de areas
''' </summary>
Public Shared Function GetAreas() As List(Of CursoProprioArea)
    Using db = EFADataConnection.DBFactory.OpenDbConnection
        Return db.Select(Of CursoProprioArea)()
    End Using
End Function

''' <summary>
''' Obtem uma area por id
''' </summary>
''' <param Name="id"></param>
''' <returns></returns>
Public Shared Function GetAreaById(id As Integer) As CursoProprioArea
    Using db = EFADataConnection.DBFactory.OpenDbConnection
        Return db.FirstOrDefault(Of CursoProprioArea)(Function(x) x.Id = id)
    End Using
End Function

''' <summary>
''' Obtem as areas diferentes de um curso, mantendo a ordenação
''' </summary>
''' <param name="idCurso"></param>
''' <returns></returns>
Public Shared Function GetAreasCurso(idCurso As Integer) As List(Of Tuple(Of CursoProprioArea, Integer))
    Return GetAreasCurso(GetUnidades(idCurso))
End Function

#End Region

#Region "Populate"

Public Shared Sub CriaCursoProprio(turma As Turma)
    Dim cursoProprio = GetCursoById(turma.IdCursoProprio)
    ' GetCursoById returns Nothing when no course has this id, so this line then throws before the
    ' class is saved.
    turma.NomeReferencial = cursoProprio.ReferencialQualificacao
    ' 1º Salvar a turma
    turma = EFAFactory.SaveTurma(turma)
    ' A turma passou a ter um Id válido
    ' 2º Adicionar modulos à turma
    Dim modulos_da_turma = EFAFactory.GetModulosTurmaByIdTurma(turma.Id)
    ' Modules are read after the save, by the class's own IdCursoProprio, and each new TurmaModulo
    ' takes the Id the save gave the class.
    For Each modulo In GetUnidades(turma.IdCursoProprio)
        ' Skips modules the class already has, so running this again for the same class adds no
        ' duplicate TurmaModulo rows.
        If modulos_da_turma.Any(Function(x) x.IdModuloProprio = modulo.Id) Then
            Continue For
        End If
        Dim tm As New TurmaModulo
        tm.IdModuloProprio = modulo.Id
        tm.IdTurma = turma.Id
        EFAFactory.Save(tm)
    Next
End Sub

#End Region

#Region "Modulos/Areas"
''' <summary>
''' Obtem a lista de pares modulo/area de um curso que fazem parte da turma
''' </summary>
Public Shared Function GetModulosAreaTurma(idTurma As Integer, idCurso As Integer, idArea As Integer) As List(Of Tuple(Of TurmaModulo, CursoProprioModulo))
    Return GetModulosAreaTurma(idTurma, GetUnidades(idCurso), idArea)
End Function

#End Region

#Region "Save/Delete"
Public Shared Function Save(s As OrmBaseWithStatus, user As String) As OrmBaseWithStatus
    Using db = EFADataConnection.DBFactory.OpenDbConnection
        db.Save(s, user)
        ' Returns the same instance that was passed in.
        Return s
    End Using
End Function

Public Shared Sub Delete(p As OrmBaseWithStatus)
    Using db = EFADataConnection.DBFactory.OpenDbConnection
        db.Delete(p)
    End Using
End Sub
#End Region

End Class
End Namespace
