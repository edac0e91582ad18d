' Version 2013.402 step on the DefaultPessoal database. Run passes pkEscola to the inherited
' MotherRun. ChildRun first looks in Versao for a row whose Ver equals Version() and stops if it
' finds one. Otherwise it requests a BIT column on Pessoal and a new desconto with numeric key
' 100.
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Shared
Imports LorroTix.DALPESSOAL

Namespace LorroTix
    Friend Class Pessoal_2013402
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.402"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.DefaultPessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 7, 15, 14, 5, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            ' This text is bound to @Version in the Versao lookup below, so it decides which
            ' recorded row counts as already applied.
            Return "2013.402"
        End Function

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim sql = "SELECT PK_Versao " &
                      "FROM Versao " &
                      "WHERE (Ver = @Version) " &
                      "GROUP BY PK_Versao"
            ' GROUP BY collapses duplicate Versao rows, so Rows.Count is either 0 or the number of
            ' distinct PK_Versao values, and only 0 lets the steps below run. Nothing in this
            ' method writes that Versao row.
            Dim versao As DataTable = Q(BdItem.DefaultPessoal, sql, Parameter("Version", Version))

            ' Verifica se já existe
            If versao.Rows.Count > 0 Then Exit Sub

            ' ADICIONAR CAMPOS 
            CriaCampo("FuncionarioApenasMultimoeda", "Pessoal", "BIT NULL", "0")

            ' CRIAR NOVO DESCONTO
            ActualizacoesFuncoes.CriaNovoDesconto(100, "IRT", "Imposto sobre Rendimentos do Trabalho", 4, "P", 0)

        End Sub

    End Class
End Namespace
