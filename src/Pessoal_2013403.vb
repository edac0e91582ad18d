' Version 2013.403 step on the DefaultPessoal database. ChildRun skips everything when Versao
' already holds a row for Version(). Otherwise it builds a column map, passes it to CriaTabela for
' VencimentosAbonoGenerico, and then registers four transport-subsidy vencimento rubricas, each
' given _LogVersao.
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Shared
Imports LorroTix.DALPESSOAL

Namespace LorroTix
    Friend Class Pessoal_2013403
        Inherits PessoalHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Passed as the last argument of every CriaNovaRubricaVencimento call below, so changing
        ''' it changes the value all four calls receive.
        ''' </summary>
        Private _LogVersao As String = "Atualização 2013.403"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.DefaultPessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 7, 16, 16, 20, 0)
            End Get
        End Property


        Public Overrides Function Version() As String
            Return "2013.403"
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


            Dim CamposColums As New Dictionary(Of String, String)
            ' Keys are column names and values are their SQL type text. Assigning through the
            ' indexer means a repeated key would overwrite the earlier entry instead of throwing.
            CamposColums("FK_Vencimento") = "INT NULL"
            CamposColums("TipoDoAbono") = "VARCHAR(50) NULL"

            CamposColums("ValorFixo") = "FLOAT NULL"
            CamposColums("ValorFixoR") = "FLOAT NULL"
            ' The key column is named in the third argument, separately from the map, so
            ' PK_VencimentoAbonoGenerico is not one of the dictionary entries.
            CriaTabela("VencimentosAbonoGenerico", CamposColums, "PK_VencimentoAbonoGenerico")


            ' Transporte
            '***************************************************************************************************
            ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1147", 1, "010205 A0A0", "Subsídio de Transporte", "Sub. T.", 0, 0, 46, 0, 0, 0, 0, 0, _LogVersao)
            ' The D codes pass 1 as the second argument and the ND codes pass 0. Within each pair,
            ' the (Anos Anteriores) entry passes 1 instead of 0 as the sixth argument. All four
            ' calls share 46 as the eighth argument.
            ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1148", 1, "010205 A0A9", "Subsídio de Transporte (Anos Anteriores)", "Sub. T. (AA)", 1, 0, 46, 0, 0, 0, 0, 0, _LogVersao)

            ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1229", 0, "010205 B0B0", "Subsídio de Transporte", "Sub. T.", 0, 0, 46, 0, 0, 0, 0, 0, _LogVersao)
            ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1230", 0, "010205 B0B9", "Subsídio de Transporte (Anos Anteriores)", "Sub. T. (AA)", 1, 0, 46, 0, 0, 0, 0, 0, _LogVersao)
            '***************************************************************************************************


        End Sub

    End Class
End Namespace
