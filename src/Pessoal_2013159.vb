' Widens three time-tracking columns to FLOAT NULL in the Pessoal database, once per database. Run
' passes control to the inherited MotherRun. ChildRun does nothing when the Versao table already
' holds a row for Version().
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class Pessoal_2013159 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.159"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 4, 15, 14, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.159"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        ' A non-empty result means this step has already been applied, so no column is altered
        ' again.
        If ds.Rows.Count > 0 Then Return

        ' Permitir um formato {12,5}F2 
        Me.AlterarTamanhoCampoNaTabela("PessoalTempoServico", "FeriasFaltas", "FLOAT NULL")
        ' Each call gives the table, the column and the new SQL type. The two
        ' PessoalTempoServicoFaltas columns, Tempos and DescontarTempos, receive the same FLOAT
        ' NULL type as FeriasFaltas.
        Me.AlterarTamanhoCampoNaTabela("PessoalTempoServicoFaltas", "Tempos", "FLOAT NULL")
        Me.AlterarTamanhoCampoNaTabela("PessoalTempoServicoFaltas", "DescontarTempos", "FLOAT NULL")

    End Sub


End Class
End Namespace
