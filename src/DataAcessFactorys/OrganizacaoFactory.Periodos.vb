Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys
Partial Public Class OrganizacaoFactory

    ''' <summary>
    ''' Every period of the given organisations, intermediate ones included.
    ''' </summary>
    Public Shared Function GetAllPeriodos(idsOrganizacao As List(Of Integer)) As List(Of OrganizacaoPeriodo)
        Return GetPeriodos(idsOrganizacao, True)
    End Function

    ''' <summary>
    ''' The periods of the given organisations; intermediate periods only when intercalares is True.
    ''' </summary>
    Public Shared Function GetPeriodos(idsOrganizacao As List(Of Integer), intercalares As Boolean) As List(Of OrganizacaoPeriodo)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Dim periodos = db.Select(Of OrganizacaoPeriodo)(Function(x) idsOrganizacao.Contains(x.IdOrganizacao))
            Return periodos.FindAll(Function(x) intercalares OrElse Not x.Intercalar)
        End Using
    End Function

End Class
End Namespace
