' Schema update for V9_GIAE_Nucleo that creates the E_EmailLog table and copies into the TORMERIO
' Parentesco table any kinship descriptions found in the MISI list but not yet present there. Run
' hands off to the inherited MotherRun. ChildRun creates the table first and then syncs the
' kinship entries.
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix

''' <summary>
''' 2017.019: Log de envio de emails
''' </summary>
Class Ident_2017019
    Inherits IdentHelper
    Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.V9_GIAE_Nucleo
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 12, 15, 12, 10, 0)
        End Get
    End Property

    Overrides Function Version() As String
        Return "2017.019"
    End Function

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaTabelaEmailLog()
        AdicionaParentescosMISIEmFalta()
    End Sub

    ''' <summary>
    ''' Each entry maps a column name to its type, and the whole map goes to CriaTabela in one call,
    ''' so adding a column means adding one entry here.
    ''' </summary>
    Private Sub CriaTabelaEmailLog()
        Dim nome = "E_EmailLog"
        Dim ht As New Dictionary(Of String, BDs.DataType)
        ht("EmailDe") = BDs.DataType.VARCHAR_255
        ht("EmailDeAlias") = BDs.DataType.VARCHAR_255
        ht("EmailResponderPara") = BDs.DataType.VARCHAR_255
        ht("EmailResponderParaAlias") = BDs.DataType.VARCHAR_255
        ht("EmailPara") = BDs.DataType.VARCHAR_500
        ht("EmailCC") = BDs.DataType.VARCHAR_500
        ht("EmailBCC") = BDs.DataType.VARCHAR_500
        ht("Assunto") = BDs.DataType.VARCHAR_255
        ht("TextoEmail") = BDs.DataType.TEXT
        ht("EnvioComSucesso") = BDs.DataType.BIT
        ht("MensagemErro") = BDs.DataType.VARCHAR_500
        ht("NumeroTentativas") = BDs.DataType.INT
        ht("UltimaDataEnvio") = BDs.DataType.DATETIME
        ht("EnviadoDe") = BDs.DataType.VARCHAR_255
        ht("FK_Utilizador") = BDs.DataType.INT
        ht("DadosExtra") = BDs.DataType.TEXT
        CriaTabela(nome, ht, "")
    End Sub

    Private Sub AdicionaParentescosMISIEmFalta()

        ' Existing descriptions are read once into a distinct list, so each MISI entry is checked
        ' in memory rather than by a query per row.
        Dim parentescos = DataTables.Distinct(Of String)(
            TORMERIO.DB.Select(TORMERIO.Parentesco.Columns.Descricao).From(TORMERIO.Parentesco.Schema).ExecuteDataSet.Tables(0),
            TORMERIO.Parentesco.Columns.Descricao
        )

        Dim todosPm = DALMISI.DB.Select(DALMISI.Parentesco_Misi.Columns.Parentesco).From(DALMISI.Parentesco_Misi.Schema).ExecuteAsCollection(Of DALMISI.Parentesco_MisiCollection)
        Dim newParentescos As New TORMERIO.ParentescoCollection

        ' New entries are added in MISI Id order. The filter only compares against rows that
        ' already exist, so a description repeated in the MISI list would be added once for each
        ' repetition.
        For Each pm In From x In todosPm Where Not parentescos.Contains(x.Parentesco) Order By x.Id
            newParentescos.Add(New TORMERIO.Parentesco() With {.Descricao = pm.Parentesco})
        Next

        newParentescos.SaveAll(By)

    End Sub

End Class

End Namespace
