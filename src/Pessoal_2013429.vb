' Creates the D_PedidoTransferenciaFuncionario table in the Pessoal database unless the Versao
' table already holds this version string. Run hands control to the inherited MotherRun, and
' ChildRun holds the work.
Imports System.Data.SqlClient
Imports LorroTix.PessoalHelper

Namespace LorroTix
Class Pessoal_2013429
    Inherits PessoalHelper
    Implements IUpdateBD

#Region "Implementação da Interface IUpdateBD"

    Private _LogVersao As String = "Atualização 2013.429"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 1, 5, 17, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.429"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim Subdt As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter(Of String)("Version", Version))
        If Subdt.Rows.Count > 0 Then
            Exit Sub
        End If

        ' Maps each column name to its SQL type text. Assigning through the indexer overwrites a
        ' repeated name rather than throwing.
        Dim ConfigColumnsCreate As New Dictionary(Of String, String)
        ConfigColumnsCreate("PedidoEnviado") = "BIT"
        ConfigColumnsCreate("NIF") = "VARCHAR(50)"
        ConfigColumnsCreate("CodigoEscola") = "VARCHAR(10)"
        ConfigColumnsCreate("NomeEscola") = "VARCHAR(500)"
        ConfigColumnsCreate("Texto") = "VARCHAR(2000)"
        ConfigColumnsCreate("DataSubmissaoRececao") = "DATETIME"
        ConfigColumnsCreate("PedidoTratado") = "BIT"
        ConfigColumnsCreate("DataPedidoTratado") = "Datetime"
        ConfigColumnsCreate("FK_PessoalTratouPedido") = "INT"
        ' The inherited CriaTabela receives the table name, the column map, and a third name,
        ' PK_PedidoTransferenciaFuncionario, which is kept out of the column map.
        CriaTabela("D_PedidoTransferenciaFuncionario", ConfigColumnsCreate, "PK_PedidoTransferenciaFuncionario")

    End Sub

#End Region

End Class
End Namespace
