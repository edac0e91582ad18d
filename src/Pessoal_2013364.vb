' Adds three nullable VARCHAR(50) IGEFE columns to Pessoal and creates the
' D_TransferenciaDocenteIGEFE table. Nothing runs when Versao already records this version.
Imports LorroTix.Interfaces
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports System.Data.SqlClient

Namespace LorroTix
Friend Class Pessoal_2013364
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.364"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Bd = BdItem.DadosEscola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            CreatedOn = New Date(2024, 10, 10, 11, 50, 0)
        End Get
    End Property


    Public Overrides Function Version() As String
        Version = "2013.364"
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

        CriaCampo("IGEFE_IDPessoaUnica", "Pessoal", "VARCHAR(50) NULL", Nothing)
        CriaCampo("IGEFE_UORespDados", "Pessoal", "VARCHAR(50) NULL", Nothing)
        CriaCampo("IGEFE_NumMecanDGRHE", "Pessoal", "VARCHAR(50) NULL", Nothing)

        Dim _colunas As New Dictionary(Of String, String)
        ' Each row links two Pessoal records, the new one and the updated one. It also stores NIF
        ' and name values, a user, whether the request succeeded with any error text, the full
        ' Registo as TEXT, and the update options.
        _colunas("Fk_PessoalNovoRegisto") = "INT"
        _colunas("Fk_PessoalAtualizado") = "INT"
        _colunas("NIF_IGEFE") = "VARCHAR(50) NULL"
        _colunas("Nome_IGEFE") = "VARCHAR(250) NULL"
        _colunas("UserL") = "VARCHAR(250) NULL"
        _colunas("PedidoSucesso") = "BIT NULL"
        _colunas("ErroPedido") = "VARCHAR(8000) NULL"
        _colunas("Registo") = "TEXT NULL"
        _colunas("OpcoesAtualizacao") = "VARCHAR(250) NULL"

        CriaTabela("D_TransferenciaDocenteIGEFE", _colunas, "PK_TransferenciaDocenteIGEFE")

    End Sub

End Class
End Namespace
