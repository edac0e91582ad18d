' Static data-access helpers that read and write Organizacao rows and their OrganizacaoPeriodo
' rows through OrmLite, each opening and disposing its own connection from DBFactory.
' Organizations are filtered by AnoLetivo, Disponivel and Tipo, and periods by organization, the
' Ativo flag and whether they are intercalar. The cross-year helpers chain GetById with the
' year-and-type lookups to find the organization of the same Tipo in another year. The date-range
' helper builds on GetAllPeriodosOrganizacoesDisponiveis, which in turn feeds GetPeriodos. No
' method here opens a transaction.
Imports System.Collections.Generic
Imports LorroTix.IdentDataConnection
Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite


Namespace LorroTix.DataAcessFactorys
Partial Public Class OrganizacaoFactory

#Region "Organizações Persistidas por Empresa"

    ''' <summary>
    ''' Reads the origin organization's Tipo and looks up that Tipo in the destination year, so a
    ''' missing match comes back as the -999999 value from GetIdByAnoLetivoETipo.
    ''' </summary>
    Public Shared Function GetIdDoMesmoTipoDeOutroAno(ByVal idAtual As Int32, ByVal anoLetivoDestino As Integer) As Int32

        Dim orgOrigem = GetById(idAtual)
        Return GetIdByAnoLetivoETipo(anoLetivoDestino, orgOrigem.Tipo)

    End Function

    ''' <summary>
    ''' Uses the first available organization in the order the query returns them and reports its
    ''' active, non-intercalar PeriodoClassico. A year with no available organization gives 0.
    ''' </summary>
    Public Shared Function GetPeriodoClassicoAtivoPrimeiraOrganizacaoDisponivel(anoLetivo As Integer) As Integer

        Dim list = GetDisponiveisByAnoLetivo(anoLetivo)
        If list Is Nothing OrElse Not list.Any() Then Return 0

        Return GetPeriodoClassicoAtivo(list.First().Id)

    End Function

    ''' <summary>
    ''' Returns the negation of the stored PDAPorAno flag, so a row with PDAPorAno True yields
    ''' False.
    ''' </summary>
    Public Shared Function GetTotalAulasFaltasPorPeriodo(ByVal IdOrg As Integer) As Boolean
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Dim pdaPorAno As Boolean = db.GetScalar(Of Organizacao, Boolean)(Function(x) x.PDAPorAno, Function(f) f.Id = IdOrg)
            Return Not pdaPorAno
        End Using
    End Function

    ''' <summary>
    ''' Uses the same filter as GetIdPeriodoAtivo and GetPeriodoAtivo (active and not intercalar),
    ''' which return the Id and the whole row instead. When several rows match, no ordering decides
    ''' which one is used.
    ''' </summary>
    Public Shared Function GetPeriodoClassicoAtivo(ByVal IdOrg As Integer) As Int32
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.GetScalar(Of OrganizacaoPeriodo, Int32)(Function(x) x.PeriodoClassico, Function(f) f.IdOrganizacao = IdOrg AndAlso f.Ativo AndAlso f.Intercalar = False)
        End Using
    End Function

    Public Shared Function GetIdPeriodoAtivo(ByVal IdOrg As Integer) As Int32
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.GetScalar(Of OrganizacaoPeriodo, Int32)(Function(x) x.Id, Function(f) f.IdOrganizacao = IdOrg AndAlso f.Ativo AndAlso f.Intercalar = False)
        End Using
    End Function

    Public Shared Function GetPeriodoAtivo(ByVal IdOrg As Integer) As OrganizacaoPeriodo
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.FirstOrDefault(Of OrganizacaoPeriodo)(Function(x) x.IdOrganizacao = IdOrg AndAlso x.Ativo AndAlso x.Intercalar = False)
        End Using
    End Function

    Public Shared Function GetById(Id As Integer) As Organizacao
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.Select(Of Organizacao)(Function(x) x.Id = Id).FirstOrDefault()
        End Using
    End Function

    Public Shared Function GetPeriodoById(Id As Integer) As OrganizacaoPeriodo
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.Select(Of OrganizacaoPeriodo)(Function(x) x.Id = Id).FirstOrDefault()
        End Using
    End Function

    Public Shared Function GetPeriodoByIdOrganizacao(Id As Integer) As List(Of OrganizacaoPeriodo)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.Select(Of OrganizacaoPeriodo)(Function(x) x.IdOrganizacao = Id)
        End Using
    End Function

    Public Shared Function GetPeriodosSemIntercalares(idOrganizacao As Integer) As List(Of OrganizacaoPeriodo)
        ' Goes through the IdentDataConnection.Select helper instead of opening a DBFactory
        ' connection here.
        Return IdentDataConnection.Select(Of OrganizacaoPeriodo)(Function(x) x.IdOrganizacao = idOrganizacao AndAlso x.Intercalar = False)
    End Function

    ''' <summary>
    ''' Maps a classic period number to the Id of the organization's non-intercalar period that
    ''' carries that number.
    ''' </summary>
    Public Shared Function GetIdPeriodoSemIntercalares(idOrganizacao As Integer, idPeriodoClassico As Integer) As Integer

        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.GetScalar(Of OrganizacaoPeriodo, Integer)(Function(x) x.Id, Function(x) x.IdOrganizacao = idOrganizacao AndAlso x.Intercalar = False AndAlso x.PeriodoClassico = idPeriodoClassico)
        End Using

    End Function

    Public Shared Function GetAll() As List(Of Organizacao)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.Select(Of Organizacao)().ToList()
        End Using
    End Function

    Public Shared Function GetByAnoLetivo(anoLetivo As Integer) As List(Of Organizacao)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.Select(Of Organizacao)(Function(x) x.AnoLetivo = anoLetivo).ToList()
        End Using
    End Function

    Public Shared Function GetDisponiveisByAnoLetivo(anoLetivo As Integer) As List(Of Organizacao)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.Select(Of Organizacao)(Function(x) x.AnoLetivo = anoLetivo AndAlso x.Disponivel)
        End Using
    End Function

    Public Shared Function GetIdByAnoLetivoETipo(anoLetivo As Integer, tipo As Organizacao.TipoOrganizacao) As Integer

        Using db As IDbConnection = DBFactory.OpenDbConnection()

            ' GetScalar yields 0 here when no organization has this year and Tipo.
            Dim id As Integer = db.GetScalar(Of Organizacao, Integer)(Function(f) f.Id, Function(x) x.AnoLetivo = anoLetivo AndAlso x.Tipo = tipo)

            ' Replaces 0 with -999999. For example, a year without that Tipo returns -999999
            ' rather than 0.
            Return If(id = 0, -999999, id)

        End Using

    End Function

    Public Shared Function GetByAnoLetivoETipo(anoLetivo As Integer, tipo As Organizacao.TipoOrganizacao) As Organizacao
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.Select(Of Organizacao)(Function(x) x.AnoLetivo = anoLetivo AndAlso x.Tipo = tipo).FirstOrDefault()
        End Using
    End Function

    ''' <summary>
    ''' Returns the origin unchanged when it is Nothing or has Id 0. Otherwise it returns the
    ''' same-Tipo organization of the destination year, or Nothing if that year has none.
    ''' </summary>
    Public Shared Function GetOrganizacaoCorrespondenteNoAno(Id As Integer, anoLetivoDestino As Integer) As Organizacao

        Dim org As Organizacao = GetById(Id)
        If org Is Nothing OrElse org.Id = 0 Then Return org

        Return GetByAnoLetivoETipo(anoLetivoDestino, org.Tipo)

    End Function


    Public Shared Sub Save(org As Organizacao)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            db.Save(org)
            ' When the Id was 0 before the save, the generated key is read back from the same
            ' connection and written into org.Id, so the caller's object holds it afterwards. This
            ' must run on this connection right after db.Save.
            If org.Id = 0 Then org.Id = CInt(db.GetLastInsertId)
        End Using
    End Sub

    Public Shared Sub [Delete](org As Organizacao)

        Using db As IDbConnection = DBFactory.OpenDbConnection()
            db.Delete(org)
        End Using

    End Sub

    ''' <summary>
    ''' Lists the intercalar periods attached to base period idPeriodo through
    ''' IdOrganizacaoPeriodoBase.
    ''' </summary>
    Public Shared Function GetPeriodosIntercalares(idPeriodo As Integer) As List(Of OrganizacaoPeriodo)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.Select(Of OrganizacaoPeriodo)(Function(x) x.IdOrganizacaoPeriodoBase = idPeriodo AndAlso x.Intercalar = True).ToList()
        End Using
    End Function

    Public Shared Sub SavePeriodo(p As OrganizacaoPeriodo)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            db.Save(p)
            ' Same Id write-back as Save, for a period row.
            If p.Id = 0 Then p.Id = CInt(db.GetLastInsertId)
        End Using
    End Sub

    Public Shared Sub DeletePeriodo(p As OrganizacaoPeriodo)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            db.Delete(p)
        End Using
    End Sub

    ''' <summary>
    ''' This overload removes all periods of the organization, intercalar ones included, in one
    ''' delete statement.
    ''' </summary>
    Public Shared Sub DeletePeriodo(idOrganizacao As Integer)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            db.Delete(Of OrganizacaoPeriodo)(Function(x) x.IdOrganizacao = idOrganizacao)
        End Using
    End Sub

    Public Shared Function GetAllPeriodosOrganizacoesDisponiveis(anoLetivo As Integer) As List(Of OrganizacaoPeriodo)

        ' Returns an empty list instead of calling GetPeriodos when the year has no available
        ' organization.
        Dim orgs As List(Of Organizacao) = IdentDataConnection.Select(Of Organizacao)(Function(x) x.AnoLetivo = anoLetivo AndAlso x.Disponivel)
        If orgs Is Nothing OrElse Not orgs.Any() Then Return New List(Of OrganizacaoPeriodo)

        ' Passes distinct organization Ids with False to GetPeriodos. It then drops any period
        ' whose Inicio falls in the year 1900.
        Return GetPeriodos(orgs.Select(Function(x) x.Id).Distinct().ToList(), False).FindAll(Function(x) x.Inicio.Year <> 1900)

    End Function

    ''' <summary>
    ''' Returns the earliest Inicio and the latest Fim across those periods. For example, one period
    ''' from September to December and another from January to June give a September start and a
    ''' June end. With no periods the method returns (MinValue, MinValue).
    ''' </summary>
    Public Shared Function GetMinMaxDatasOrganizacoesDisponiveis(anoLetivo As Integer) As Tuple(Of DateTime, DateTime)

        Dim periodos As List(Of OrganizacaoPeriodo) = GetAllPeriodosOrganizacoesDisponiveis(anoLetivo)
        If periodos Is Nothing OrElse Not periodos.Any() Then Return Tuple.Create(Of DateTime, DateTime)(DateTime.MinValue, DateTime.MinValue)

        Return Tuple.Create(Of DateTime, DateTime)(periodos.Min(Function(x) x.Inicio), periodos.Max(Function(x) x.Fim))

    End Function

#End Region

End Class
End Namespace
