' Resets two payroll deduction fields on salary records of one year and Mes in the escola
' database, as a one-off update step. ChildRun skips everything when Versao already holds this
' Version. Otherwise it issues two joined UPDATE statements, one on VencimentosDescontosCGA and
' one on VencimentosDescontosSegSocial. Each statement stamps ModifiedON with the server time and
' ModifiedBY with _LogVersao.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Friend Class Pessoal_2013422
    Inherits PessoalHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Written into ModifiedBY by both updates, so the rows they change can be traced to this step.
    ''' </summary>
    Dim _LogVersao As String = "Atualização 2013.422"

    Public ReadOnly Property Bd As InovarMais.Core.[Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 12, 11, 18, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.422"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sqlText As String
        sqlText = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q([Shared].BdItem.escola, sqlText, SQL.Parameter(Of String)("Version", Version))
        If dt.Rows.Count > 0 Then Exit Sub


        ' Joins Vencimentos only to filter by Ano and Mes. Among those rows, only CGA rows whose
        ' CreatedBy starts with the given prefix, with FK_CodigoSituacaoCGA 43 and CodigoMovimento
        ' 6, get CodigoMovimento 0. Because the old value is part of the filter, a second run
        ' matches no rows.
        sqlText = "UPDATE VencimentosDescontosCGA SET VencimentosDescontosCGA.CodigoMovimento = 0, VencimentosDescontosCGA.ModifiedON = GETDATE(), VencimentosDescontosCGA.ModifiedBY = '" & _LogVersao & "' "
        sqlText &= "FROM Vencimentos INNER JOIN "
        sqlText &= "VencimentosDescontosCGA ON Vencimentos.PK_Vencimento = VencimentosDescontosCGA.FK_Vencimento "
        sqlText &= "WHERE (Vencimentos.Ano = 2025) AND (Vencimentos.Mes = 312) AND (VencimentosDescontosCGA.CreatedBy LIKE 'IGEFE-HE%') AND (VencimentosDescontosCGA.FK_CodigoSituacaoCGA = 43) AND "
        sqlText &= "(VencimentosDescontosCGA.CodigoMovimento = 6)"
        SQL.X(BdItem.Escola, sqlText, SQL.EmptyParam)

        ' Uses the same filter shape for the social security rows: TipoRemuneracao goes from '6'
        ' to 'S', so rows already changed drop out of the WHERE clause.
        sqlText = "UPDATE VencimentosDescontosSegSocial SET VencimentosDescontosSegSocial.TipoRemuneracao = 'S', VencimentosDescontosSegSocial.ModifiedON = GETDATE(), VencimentosDescontosSegSocial.ModifiedBY = '" & _LogVersao & "' "
        sqlText &= "FROM Vencimentos INNER JOIN "
        sqlText &= "VencimentosDescontosSegSocial ON Vencimentos.PK_Vencimento = VencimentosDescontosSegSocial.FK_Vencimento "
        sqlText &= "WHERE (Vencimentos.Ano = 2025) AND (Vencimentos.Mes = 312) AND (VencimentosDescontosSegSocial.CreatedBy LIKE 'IGEFE-HE%') AND (VencimentosDescontosSegSocial.TipoRemuneracao = '6')"
        SQL.X(BdItem.Escola, sqlText, SQL.EmptyParam)

    End Sub
End Class
End Namespace
