' Adds a PDocente bit to ExportacaoIGEFELogPessoal, the table created by the 2013.367 update. It
' then sets PDocente to 1 on log rows whose person is a teacher. Nothing runs when Versao already
' records this version.
Imports LorroTix.Interfaces
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports System.Data.SqlClient

Namespace LorroTix
Friend Class Pessoal_2013368
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.368"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Bd = BdItem.DadosEscola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            CreatedOn = New Date(2024, 10, 17, 10, 15, 0)
        End Get
    End Property


    Public Overrides Function Version() As String
        Version = "2013.368"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim _sql As String
        Dim _ver As DataTable

        _sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        _ver = SQL.Q(BdItem.DadosEscola, _sql, SQL.Parameter("Version", Version))

        If _ver.Rows.Count > 0 Then Exit Sub

        CriaCampo("PDocente", "ExportacaoIGEFELogPessoal", "BIT NULL", "0")

        ' Because of the INNER JOIN, the UPDATE skips rows with no FK_Pessoal or no matching
        ' Pessoal row. Non-teachers are not touched either, so all these rows keep whatever value
        ' CriaCampo gave the new column.
        _sql = "UPDATE ExportacaoIGEFELogPessoal SET ExportacaoIGEFELogPessoal.PDocente = 1 "
        _sql &= "FROM ExportacaoIGEFELogPessoal INNER JOIN Pessoal ON FK_Pessoal = PK_Pessoal "
        _sql &= "WHERE (Pessoal.Docente = 'S')"
        SQL.X(BdItem.DadosEscola, _sql, SQL.EmptyParam)
    End Sub

End Class
End Namespace
