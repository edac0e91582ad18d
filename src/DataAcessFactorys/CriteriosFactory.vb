' Reads, checks, deletes and saves AnosCriteriosAvaliacaoSemestres records through OrmLite. Each
' method opens its own connection from IdentDataConnection.DBFactory and disposes it when its
' Using block ends, so no state is shared and calls can come in any order. Most filters combine
' curriculum, school year, organization and origin application. When the origin is
' AppItem.Erasmus, the school year is forced to 0 before querying. The existence checks flatten
' each record's Dominios into their Instrumentos, so a record counts only when some domain has at
' least one instrument.
Imports System.Runtime.InteropServices
Imports LorroTix.IdentOrmModel
Imports LorroTix.IdentOrmModel.CriteriosSemestre
Imports ServiceStack.OrmLite
Imports InovarMais.Core.Shared

Namespace LorroTix.DataAcessFactorys
    ''' <summary>
    ''' Holds only Shared members, so callers use it without creating an instance.
    ''' </summary>
    Public Class CriteriosFactory
        ''' <summary>
        ''' Matches records on curriculum, year, organization and origin; OrmLite returns an empty
        ''' list when nothing matches.
        ''' </summary>
        Public Shared Function GetCriterios(idCurso As Int32, anoLetivo As Int32, idOrganizacao As Int32, AplicacaoOrigem As AppItem) As List(Of AnosCriteriosAvaliacaoSemestres)

            ' For Erasmus the year passed in is discarded: any value becomes 0, so only rows
            ' stored with AnoLetivo 0 are matched.
            If AplicacaoOrigem = AppItem.Erasmus Then anoLetivo = 0

            Using DB As System.Data.IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                Return DB.Select(Of AnosCriteriosAvaliacaoSemestres)(function(x) x.IDCurriculo = idCurso AndAlso x.AnoLetivo = anoLetivo AndAlso x.IDOrganizacao = idOrganizacao AndAlso x.AplicacaoOrigem = AplicacaoOrigem)
            End Using
        End Function

        ''' <summary>
        ''' Every key is compared by equality, including module, group and type; a zero id matches
        ''' only rows storing zero and does not act as a wildcard.
        ''' </summary>
        Public Shared Function GetCriterios(idCurso As Int32, anoLetivo As Int32, idDisciplina As Int32, idGrupo As Int32, idTipo As Int32, idAno As Int32, idOrganizacao As Int32, idModulo As Int32, AplicacaoOrigem As AppItem) As List(Of AnosCriteriosAvaliacaoSemestres)

            If AplicacaoOrigem = AppItem.Erasmus Then anoLetivo = 0

            Using DB As System.Data.IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                Return DB.Select(Of AnosCriteriosAvaliacaoSemestres)(function(x) x.IDCurriculo = idCurso AndAlso x.AnoLetivo = anoLetivo AndAlso x.IDDisciplina = idDisciplina AndAlso x.IDGrupoOpcaoDisciplinar = idGrupo AndAlso x.IDTipoDisciplina = idTipo AndAlso x.IDOrganizacao = idOrganizacao AndAlso x.IDAno = idAno AndAlso x.IDModulo = idModulo AndAlso x.AplicacaoOrigem = AplicacaoOrigem)
            End Using
        End Function

        ''' <summary>
        ''' Neither filters by origin application nor applies the Erasmus year rule, so records of
        ''' every origin for that year and organization are returned.
        ''' </summary>
        Public Shared Function GetCriterios(anoLetivo As Int32, idOrganizacao As Int32) As List(Of AnosCriteriosAvaliacaoSemestres)
            Using DB As System.Data.IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                Return DB.Select(Of AnosCriteriosAvaliacaoSemestres)(function(x) x.AnoLetivo = anoLetivo AndAlso x.IDOrganizacao = idOrganizacao)
            End Using
        End Function

        ''' <summary>
        ''' Returns the year's records across all organizations and origins.
        ''' </summary>
        Public Shared Function GetCriterios(anoLetivo As Int32) As List(Of AnosCriteriosAvaliacaoSemestres)
            Using DB As System.Data.IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                Return DB.Select(Of AnosCriteriosAvaliacaoSemestres)(function(x) x.AnoLetivo = anoLetivo)
            End Using
        End Function

        ''' <summary>
        ''' Narrows by school-year level (IDAno) instead of discipline; HasCriteriosConfigurados
        ''' builds on this.
        ''' </summary>
        Public Shared Function GetCriteriosByAno(idCurso As Int32, idAno As Int32, anoLetivo As Int32, idOrganizacao As Int32, AplicacaoOrigem As AppItem) As List(Of AnosCriteriosAvaliacaoSemestres)
            If AplicacaoOrigem = AppItem.Erasmus Then anoLetivo = 0

            Using DB As System.Data.IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                Return DB.Select(Of AnosCriteriosAvaliacaoSemestres)(function(x) x.IDCurriculo = idCurso AndAlso x.IDAno = idAno AndAlso x.AnoLetivo = anoLetivo AndAlso x.IDOrganizacao = idOrganizacao AndAlso x.AplicacaoOrigem = AplicacaoOrigem)
            End Using
        End Function

        ''' <summary>
        ''' Same filter as the overload above plus an exact discipline match.
        ''' </summary>
        Public Shared Function GetCriteriosByAno(idCurso As Int32, idAno As Int32, anoLetivo As Int32, idOrganizacao As Int32, AplicacaoOrigem As AppItem, idDisciplina As Int32) As List(Of AnosCriteriosAvaliacaoSemestres)
            If AplicacaoOrigem = AppItem.Erasmus Then anoLetivo = 0

            Using DB As System.Data.IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                Return DB.Select(Of AnosCriteriosAvaliacaoSemestres)(function(x) x.IDCurriculo = idCurso AndAlso x.IDAno = idAno AndAlso x.AnoLetivo = anoLetivo AndAlso x.IDOrganizacao = idOrganizacao AndAlso x.AplicacaoOrigem = AplicacaoOrigem AndAlso x.IDDisciplina = idDisciplina)
            End Using
        End Function


        ''' <summary>
        ''' No organization filter, so a configured instrument in any organization for the course
        ''' makes the result True.
        ''' </summary>
        Public Shared Function ExistCriteriosNoCurso(idCurso As Int32, anoLetivo As Int32, AplicacaoOrigem As AppItem) As Boolean
            If AplicacaoOrigem = AppItem.Erasmus Then anoLetivo = 0

            Using DB As System.Data.IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                Dim consultas = DB.Select(Of AnosCriteriosAvaliacaoSemestres)(function(x) x.IDCurriculo = idCurso AndAlso x.AnoLetivo = anoLetivo AndAlso x.AplicacaoOrigem = AplicacaoOrigem)
    
                ' Records with empty Dominios, or domains without Instrumentos, add nothing; one
                ' instrument anywhere is enough for True.
                Return consultas.SelectMany(function(x) x.Dominios).SelectMany(function(x) x.Instrumentos).Any()
            End Using
        End Function

        Public Shared Function ExistCriteriosNoCurso(idCurso As Int32, anoLetivo As Int32, idOrganizacao As Int32, AplicacaoOrigem As AppItem) As Boolean
            If AplicacaoOrigem = AppItem.Erasmus Then anoLetivo = 0
            ' The year handed to the lookup has already been zeroed for Erasmus, so the
            ' correspondence is resolved for year 0 in that case.
            Dim organizacaoCorrespondente = OrganizacaoFactory.GetOrganizacaoCorrespondenteNoAno(idOrganizacao, anoLetivo)
            
            ' When no corresponding organization exists, a new Organizacao stands in so the query
            ' still runs, filtering on whatever Id a fresh instance holds.
            If organizacaoCorrespondente Is Nothing Then
                organizacaoCorrespondente = new Organizacao()
            End If
            
            Using DB As System.Data.IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                Dim consultas = DB.Select(Of AnosCriteriosAvaliacaoSemestres)(function(x) x.IDCurriculo = idCurso AndAlso x.AnoLetivo = anoLetivo AndAlso x.IDOrganizacao = organizacaoCorrespondente.Id AndAlso x.AplicacaoOrigem = AplicacaoOrigem)
    
                Return consultas.SelectMany(function(x) x.Dominios).SelectMany(function(x) x.Instrumentos).Any()
            End Using
        End Function

        ''' <summary>
        ''' Delegates to GetCriteriosByAno, so the Erasmus year rule applies here too.
        ''' </summary>
        Public Shared Function HasCriteriosConfigurados(idCurso As Int32, idAno As Int32, anoLetivo As Int32, idOrganizacao As Int32, AplicacaoOrigem As AppItem) As Boolean
            Dim criterios = GetCriteriosByAno(idCurso, idAno, anoLetivo, idOrganizacao, AplicacaoOrigem)

            ' A null or empty result short-circuits to False before any flattening.
            If criterios IsNot Nothing AndAlso criterios.Any() Then
                Return criterios.SelectMany(function(x) x.Dominios).SelectMany(function(x) x.Instrumentos).Any()
            End If

            Return False
        End Function

        ''' <summary>
        ''' Same check restricted to one discipline through the matching GetCriteriosByAno overload.
        ''' </summary>
        Public Shared Function HasCriteriosConfigurados(idCurso As Int32, idAno As Int32, anoLetivo As Int32, idOrganizacao As Int32, AplicacaoOrigem As AppItem, idDisciplina As Int32) As Boolean
            Dim criterios = GetCriteriosByAno(idCurso, idAno, anoLetivo, idOrganizacao, AplicacaoOrigem, idDisciplina)

            If criterios IsNot Nothing AndAlso criterios.Any() Then
                Return criterios.SelectMany(function(x) x.Dominios).SelectMany(function(x) x.Instrumentos).Any()
            End If

            Return False
        End Function

        ''' <summary>
        ''' Deletes with the same filter that GetCriterios reads with, so Erasmus deletions remove
        ''' the year-0 rows.
        ''' </summary>
        Public Shared Sub DeleteCriterios(idCurso As Int32, anoLetivo As Int32, idOrganizacao As Int32, AplicacaoOrigem As AppItem)
            If AplicacaoOrigem = AppItem.Erasmus Then anoLetivo = 0

            Using DB As System.Data.IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                DB.Delete(Of AnosCriteriosAvaliacaoSemestres)(Function(x) x.IDCurriculo = idCurso AndAlso x.AnoLetivo = anoLetivo AndAlso x.IDOrganizacao = idOrganizacao AndAlso x.AplicacaoOrigem = AplicacaoOrigem)
            End Using
        End Sub

        ''' <summary>
        ''' Deletes every origin application's records for that year and organization, with no
        ''' Erasmus adjustment.
        ''' </summary>
        Public Shared Sub DeleteCriterios(anoLetivo As Int32, idOrganizacao As Int32)
            Using DB As System.Data.IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                DB.Delete(Of AnosCriteriosAvaliacaoSemestres)(Function(x) x.AnoLetivo = anoLetivo AndAlso x.IDOrganizacao = idOrganizacao)
            End Using
        End Sub

        ''' <summary>
        ''' Domains are kept inside each record's Dominios list, so removing one means rewriting the
        ''' records that contain it rather than deleting rows.
        ''' </summary>
        Public Shared Sub DeleteCriteriosDoDominio(idDominio As Int32)
            Using DB As System.Data.IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                ' Loads the whole table and filters in memory.
                Dim lstCriterios = DB.Select(Of AnosCriteriosAvaliacaoSemestres)
                Dim lstAlterados As New List(Of AnosCriteriosAvaliacaoSemestres)

                ' Only records containing the domain are collected, so untouched records are not
                ' written back.
                For Each crit In lstCriterios.Where(Function(x) x.Dominios.Where(Function(d) d.IDDominio = idDominio).Count() > 0)
                    ' RemoveAll drops every entry with that id, including duplicates within the
                    ' same record.
                    crit.Dominios.RemoveAll(Function(d) d.IDDominio = idDominio)
                    lstAlterados.Add(crit)
                Next

                ' Writes only the changed records; when none contained the domain the list is
                ' empty.
                DB.SaveAll(lstAlterados)
            End Using
        End Sub

        ''' <summary>
        ''' Deletes by primary key.
        ''' </summary>
        Public Shared Sub DeleteById(lIds As List(Of Int32))
            Using DB As System.Data.IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                DB.DeleteByIds(Of AnosCriteriosAvaliacaoSemestres)(lIds)
            End Using
        End Sub

        ''' <summary>
        ''' Shares one connection for the whole batch, saving each record in list order.
        ''' </summary>
        Public Shared Sub Save(criterios As List(Of AnosCriteriosAvaliacaoSemestres))
            Using DB As System.Data.IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                For Each crit In criterios
                    ' An unset CreatedOn (the Date default) or DateTime.MaxValue gets the current
                    ' time; any other existing timestamp is kept.
                    If crit.CreatedOn = Nothing OrElse crit.CreatedOn = DateTime.MaxValue Then
                        crit.CreatedOn = DateTime.Now
                    End If

                    DB.Save(crit)
                Next
            End Using
        End Sub

        ''' <summary>
        ''' Unlike the list overload, this always overwrites CreatedOn and CreatedBy, even for an
        ''' existing record.
        ''' </summary>
        Public Shared Sub Save(criterios As AnosCriteriosAvaliacaoSemestres, user As String)
            Using DB As System.Data.IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                criterios.CreatedOn = DateTime.Now
                criterios.CreatedBy = user
                DB.Save(criterios)
            End Using
        End Sub
    End Class
End Namespace
