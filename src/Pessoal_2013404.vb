' Version 2013.404 step that adds two Pessoal columns and moves the flag held in
' FuncionarioApenasMultimoeda into the new TipoVencimentoMultimoeda text column. It then drops the
' old column and registers descontos 110 and 120. The whole body is skipped when Versao already
' has a row for Version().
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Shared
Imports LorroTix.DALPESSOAL

Namespace LorroTix
    Friend Class Pessoal_2013404
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.404"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.DefaultPessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 7, 24, 23, 20, 0)
            End Get
        End Property


        Public Overrides Function Version() As String
            Return "2013.404"
        End Function

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim sql = "SELECT PK_Versao " &
                      "FROM Versao " &
                      "WHERE (Ver = @Version) " &
                      "GROUP BY PK_Versao"
            Dim versao As DataTable = Q(BdItem.DefaultPessoal, sql, Parameter("Version", Version))

            ' Verifica se já existe
            If versao.Rows.Count > 0 Then Exit Sub


            '***************************************************************************************************

            CriaCampo("TipoVencimentoMultimoeda", "Pessoal", "VARCHAR(50) NULL", "''")
            CriaCampo("VencimentoBaseParaVencExtra", "Pessoal", "FLOAT NULL", "0")

            ' Because of this existence check, once the DROP below has run, later runs find no
            ' column and skip both statements. TipoVencimentoMultimoeda must already exist, which
            ' is why the CriaCampo call above comes first.
            If VerificaExisteCampoTabela("Pessoal", "FuncionarioApenasMultimoeda") Then
                ' ISNULL turns NULL into 0. A row holding 1 becomes 'SoMultimoeda', while rows
                ' holding 0 or NULL keep their current TipoVencimentoMultimoeda.
                sql = "UPDATE Pessoal Set TipoVencimentoMultimoeda = 'SoMultimoeda' WHERE (ISNULL(FuncionarioApenasMultimoeda,0) <> 0)"
                X(BdItem.DefaultPessoal, sql, EmptyParam)

                ' This runs only after the UPDATE, because dropping the column first would lose
                ' the values the UPDATE reads.
                sql = "ALTER TABLE Pessoal DROP COLUMN FuncionarioApenasMultimoeda "
                X(BdItem.DefaultPessoal, sql, EmptyParam)
            End If

            ActualizacoesFuncoes.CriaNovoDesconto(110, "SS de PT", "Segurança Social de Portugal", 5, "V", 0)
            ActualizacoesFuncoes.CriaNovoDesconto(120, "CGA de PT", "Caixa Geral de Aposentações de Portugal", 3, "V", 0)
            '***************************************************************************************************


        End Sub

    End Class
End Namespace
