' Reads, copies, saves and deletes departments and their groups through OrmLite connections opened
' from IdentDataConnection.DBFactory, each public method opening its own connection. Get and
' GetById load the DepartamentoGrupo rows onto each department's Grupos list. Save and Delete
' treat those groups as owned by the department and remove them by IdDepartamento.
' ImportarDepartamentos uses Get to copy one school year's departments and groups into the next.
Imports System.Linq.Expressions
Imports i9.Services
Imports LorroTix.IdentOrmModel
Imports LorroTix.Utils
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys
    Public Class DepartamentosFactory

        ''' <summary>
        ''' Importa os departamentos do ano anterior
        ''' </summary>
        ''' <param name="anoLetivoTo"></param>
        ''' <param name="user"></param>
        ''' <param name="ip"></param>
        ''' <returns></returns>
        Public Shared Function ImportarDepartamentos(anoLetivoTo As Integer, user As String, ip As String) As Models.Result

            ' The value built from user and ip is written to each copied department's User field
            ' and passed to every Save during the import.
            Dim [by] = UtilService.BuildBySubSonic(user, ip, 250)

            Using Db = IdentDataConnection.DBFactory.OpenDbConnection

                ' The source is always the year before the target, e.g. anoLetivoTo 2024 copies
                ' from 2023.
                Dim anoLetivoFrom = anoLetivoTo - 1

                'get departamento do ano anterior
                Dim departamentos As List(Of Departamento) = [Get](anoLetivoFrom)

                ' With no source departments the import stops with Ok = False and saves nothing.
                If departamentos.Any = False Then
                    Return New Models.Result With {.Ok = False, .Mensagem = "Não existem departamentos a importar."}
                End If

                ' Target-year departments are read once before the loop; newly saved copies are
                ' not added to this list, so the duplicate check only covers rows that existed
                ' before the import.
                Dim departamentosTo As List(Of Departamento) = [Get](anoLetivoTo)

                'copiar
                Dim numImportados = 0

                For Each departamento In departamentos

                    ' Designations are compared trimmed and upper-cased, so " Artes " in the
                    ' source matches "ARTES" in the target and is skipped without being counted.
                    Dim designacao = Trim(departamento.Designacao).ToUpper

                    If departamentosTo.Any(Function(x) Trim(x.Designacao).ToUpper = designacao) Then
                        'já existe
                    Else
                        ' Resetting Id to 0 makes Save insert a new row instead of updating the
                        ' source year's row.
                        departamento.Id = 0
                        departamento.AnoLetivo = anoLetivoTo
                        departamento.User = [by]
                        Db.Save(departamento, [by])

                        If Not departamento.Grupos Is Nothing AndAlso departamento.Grupos.Any Then
                            For Each grupo In departamento.Grupos
                                grupo.Id = 0
                                grupo.IdDepartamento = departamento.Id
                                Db.Save(grupo, [by])
                            Next
                        End If

                        numImportados += 1
                    End If
                Next

                ' The count covers only inserted departments; skipped duplicates are left out.
                Return New Models.Result With {.Ok = True, .Mensagem = $"Foram importados {numImportados} departamentos."}

            End Using

        End Function

        ''' <summary>
        ''' Professor é coordenador de departamento
        ''' </summary>
        ''' <param name="idProfessor"></param>
        ''' <param name="idDepartamento"></param>
        ''' <returns></returns>
        Public Shared Function ProfessorCoordenadorDeDepartamento(idProfessor As Integer, idDepartamento As Integer) As Boolean

            ' True only when the department with that id has this professor as coordinator; an
            ' unknown id gives False.
            Return IdentDataConnection.Any(Of Departamento)(Function(x) x.IdCoordenador = idProfessor AndAlso x.Id = idDepartamento)

        End Function

        ''' <summary>
        ''' Retorna os grupos disciplinares do professor supervisor respetivo
        ''' </summary>
        ''' <returns></returns>
        Public Shared Function GruposDosProfessoresSupervisor() As List(Of String)

            Using Db = IdentDataConnection.DBFactory.OpenDbConnection

                ' Reads every DepartamentoGrupo row with no filter, so the result is the distinct
                ' Grupo values across all departments and years.
                Dim grupos = Db.Select(Of DepartamentoGrupo)

                If Not grupos.Any Then
                    Return New List(Of String)
                End If

                Return grupos.Select(Function(x) x.Grupo).Distinct.ToList

            End Using

        End Function


#Region "Privados"


        ''' <summary>
        ''' Ids dos departamentos do universo ATA no ano letivo ano letivo, sob determinado intervalo de data e âmbito
        ''' </summary>
        ''' <returns></returns>
        Private Shared Function GetIdsDepartamento(db As IDbConnection, inicio As Date, fim As Date, pred As Expression(Of Func(Of Atas, Boolean)), Optional ByVal whereString As String = "") As List(Of Integer)

            ' The date range includes both ends and is combined with pred, selecting only
            ' IdDepartamento.
            Dim idsDepartamentos = db.CreateExpression(Of Atas).Select(Function(x) x.IdDepartamento).
                                                                Where(Function(x) x.Data >= inicio AndAlso fim >= x.Data).
                                                                [And](pred)

            ' Blank or whitespace text adds no condition.
            If Not String.IsNullOrWhiteSpace(whereString) Then
                idsDepartamentos.Where(whereString)
            End If

            ' Ids are returned as SQL gives them, with no distinct step.
            Return db.SqlList(Of Integer)(idsDepartamentos.ToSelectStatement)
        End Function


#End Region

        Public Shared Function [Get](anoLetivo As Integer) As List(Of Departamento)

            Using Db = IdentDataConnection.DBFactory.OpenDbConnection

                Dim departamentos = Db.Select(Of Departamento)(Function(x) x.AnoLetivo = anoLetivo)

                If departamentos Is Nothing Then Return Nothing

                For Each d In departamentos

                    ' Groups are loaded with one query per department and attached to its Grupos
                    ' list.
                    d.Grupos = Db.Select(Of DepartamentoGrupo)(Function(x) x.IdDepartamento = d.Id)

                Next

                Return departamentos

            End Using

        End Function

        Public Shared Function GetById(idDepartamento As Integer) As Departamento
            Using Db = IdentDataConnection.DBFactory.OpenDbConnection

                ' Returns Nothing when no row has this id, and groups are loaded only when the
                ' department exists.
                Dim departamento = Db.FirstOrDefault(Of Departamento)(Function(x) x.Id = idDepartamento)

                If Not departamento Is Nothing Then

                    departamento.Grupos = Db.Select(Of DepartamentoGrupo)(Function(x) x.IdDepartamento = idDepartamento)

                End If

                Return departamento

            End Using
        End Function

        Public Shared Sub Save(d As Departamento, user As String)

            Using Db = IdentDataConnection.DBFactory.OpenDbConnection

                ' The department is saved first so d.Id is known before its groups are rewritten.
                Db.Save(d, user)

                'remover grupos
                Db.Delete(Of DepartamentoGrupo)(Function(x) x.IdDepartamento = d.Id)

                ' Each group in d.Grupos is reinserted with Id 0, so the stored groups end up
                ' matching the list exactly.
                For Each grupo In d.Grupos
                    grupo.Id = 0
                    grupo.IdDepartamento = d.Id
                    Db.Save(grupo, user)
                Next

            End Using

        End Sub

        Public Shared Sub Delete(d As Departamento)

            Using Db = IdentDataConnection.DBFactory.OpenDbConnection

                'remover grupos
                Db.Delete(Of DepartamentoGrupo)(Function(x) x.IdDepartamento = d.Id)

                ' Runs after the groups are removed, so no group rows are left pointing at the
                ' deleted department.
                Db.Delete(d)

            End Using

        End Sub

    End Class

End Namespace
