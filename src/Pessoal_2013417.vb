' Creates two tables, IGEFE_HorasExtras and IGEFE_HorasExtrasDetail, once, behind the Versao
' check. Each one is described by a dictionary from column name to SQL type, which is passed to
' CriaTabela with the name of its key column. The detail table carries an INT Fk_IGEFEHorasExtras
' column alongside month and pay figures.
Namespace LorroTix
Class Pessoal_2013417
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.417"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 12, 3, 21, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.417"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' verifica se já está aplicada
        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim DT As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter("Version", Version()))
        If DT.Rows.Count > 0 Then Exit Sub

        ' Keys are column names and values are SQL types; the key column is not listed because its
        ' name is passed to CriaTabela separately.
        Dim campos As New System.Collections.Generic.Dictionary(Of String, String)

        campos("Fk_Pessoal") = "INT"
        campos("UO") = "VARCHAR(50)"
        campos("NIF") = "VARCHAR(50)"
        campos("Nome") = "VARCHAR(255)"
        campos("IBAN") = "VARCHAR(100)"
        campos("SWIFT") = "VARCHAR(100)"
        campos("TotalAPagar") = "FLOAT"
        campos("AtualizouIBAN") = "BIT"
        campos("FK_Vencimento") = "INT"

        CriaTabela("IGEFE_HorasExtras", campos, "PK_IGEFEHorasExtras")

        ' A new dictionary instead of reusing the old one, so the detail table gets only the
        ' columns below and none of the header's.
        campos = New System.Collections.Generic.Dictionary(Of String, String)

        ' Only a plain INT column is declared; no foreign key to PK_IGEFEHorasExtras is created
        ' here.
        campos("Fk_IGEFEHorasExtras") = "INT"
        campos("Ano") = "INT"
        campos("Mes") = "INT"
        campos("Indice") = "VARCHAR(10)"
        campos("HorarioSemanal") = "FLOAT"
        campos("Classificacao") = "VARCHAR(20)"
        campos("FF") = "VARCHAR(10)"
        campos("TipoPessoal") = "VARCHAR(20)"
        campos("VencBase") = "FLOAT"
        campos("Coeficiente") = "FLOAT"
        campos("ValorPago") = "FLOAT"
        campos("ValorCorreto") = "FLOAT"
        campos("ValorHorasExtras") = "FLOAT"

        CriaTabela("IGEFE_HorasExtrasDetail", campos, "PK_IGEFEHorasExtrasDetail")

    End Sub

End Class
End Namespace
