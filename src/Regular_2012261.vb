' Creates two tables in the Colegio database, D_ExportacaoIGEFE and D_ExportacaoIGEFELog, through
' the inherited CriaTabela helper. Run forwards the school key to the inherited MotherRun, and
' ChildRun builds one column-name to SQL-type map per table and hands each map to CriaTabela.
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012261
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return BdItem.Colegio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            ' A constant timestamp, not the moment the update runs.
            Return New Date(2016, 10, 25, 11, 40, 00)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Keys are column names and values are raw SQL type strings. Dictionary.Add throws on a
        ' duplicate key, so each column name may appear only once per map.
        Dim Exportacao As New Dictionary(Of String, String)
        Exportacao.Add("FK_Escola", "INT")
        Exportacao.Add("Ano", "INT")
        Exportacao.Add("Mes", "INT")
        Exportacao.Add("CodigoEscolaAgrupamento", "VARCHAR(50)")

        Dim ExportacaoLog As New Dictionary(Of String, String)
        ExportacaoLog.Add("FK_ExportacaoIGEFE", "INT")
        ExportacaoLog.Add("VersaoSoftware", "VARCHAR(50)")
        ' Image and TEXT are SQL Server large-object types, so these columns can hold a whole file
        ' or report.
        ExportacaoLog.Add("RelatorioErros", "Image")
        ExportacaoLog.Add("Ficheiro", "Image")
        ExportacaoLog.Add("NomeFicheiro", "VARCHAR(50)")
        ExportacaoLog.Add("EnderecoIP", "VARCHAR(50)")
        ExportacaoLog.Add("Utilizador", "VARCHAR(255)")
        ExportacaoLog.Add("EnviouFicheiro", "BIT")
        ExportacaoLog.Add("EnvioComSucesso", "BIT")
        ExportacaoLog.Add("RelatorioEnvioFicheiro", "TEXT")

        ' The export table is created before the log table, whose FK_ExportacaoIGEFE column is
        ' named after it. The third argument is an empty string in both calls.
        CriaTabela("D_ExportacaoIGEFE", Exportacao, "")
        CriaTabela("D_ExportacaoIGEFELog", ExportacaoLog, "")
    End Sub


    Public Overrides Function Version() As String
        Return "2012.261"
    End Function

End Class
End Namespace
