' Adds CodigoEscolaME to PessoalTempoServico and HabilitParaConcurso to PessoalHabilitacoes, then
' fills CodigoEscolaME from the school's own record. It reads the first Escola row. Only if that
' row's name, print name and CodigoEscolaMISI are all non-blank does it write the code into every
' service-time row whose Escola matches either name.
Imports InovarMais

Namespace LorroTix
Friend Class Pessoal_2013355
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.355"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(year:=2024, month:=7, day:=16, hour:=15, minute:=35, second:=0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.355"
    End Function

    Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim sql As String
        Dim tbVersao As DataTable

        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Version", Version))
        If (tbVersao.Rows.Count > 0) Then
            Exit Sub
        End If

        ' The default is passed as a quoted empty SQL string literal. The next call passes Nothing
        ' in that position instead.
        CriaCampo("CodigoEscolaME", "PessoalTempoServico", "VARCHAR(10) NULL", "''")
        CriaCampo("HabilitParaConcurso", "PessoalHabilitacoes", "BIT NULL", Nothing)

        sql = "SELECT NomeEscola, NomeEscolaImpressao, CodigoEscolaMISI FROM Escola"
        tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.EmptyParam)
        ' Only the first row is read, and an empty Escola table skips the whole update.
        If (tbVersao.Rows.Count > 0) Then
            Dim nomeEscola As String = Core.Extensions.Data.DataRows.Try(tbVersao.Rows(0), "NomeEscola", "")
            Dim nomeEscolaImp As String = Core.Extensions.Data.DataRows.Try(tbVersao.Rows(0), "NomeEscolaImpressao", "")
            Dim codigoMISI As String = Core.Extensions.Data.DataRows.Try(tbVersao.Rows(0), "CodigoEscolaMISI", "")
            ' Any blank value skips the update, so an empty name can never match service rows
            ' whose Escola is also empty.
            If (Trim(nomeEscola) <> "" AndAlso Trim(nomeEscolaImp) <> "" AndAlso Trim(codigoMISI) <> "") Then
                ' Matches on either name. For example, a row whose Escola equals only the print
                ' name still gets the code. ModifiedBy receives this update's log text.
                sql = "UPDATE PessoalTempoServico SET CodigoEscolaME = @Codigo, ModifiedON = GETDATE(), ModifiedBy = @Utilizador " &
                      "WHERE (Escola = @Escola) OR (Escola = @EscolaImp) "
                Core.SQL.X(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Codigo", codigoMISI), Core.SQL.Parameter("Escola", nomeEscola), Core.SQL.Parameter("EscolaImp", nomeEscolaImp), Core.SQL.Parameter("Utilizador", _LogVersao))
            End If
        End If


    End Sub

End Class
End Namespace
