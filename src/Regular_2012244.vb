' Creates two tables, D_InscricaoProvasEquivFreq and D_RegistoProvasEquivFreq, each from a
' dictionary that maps column names to BDs types. Each creation has its own existence check, so a
' run where one table is already present still creates the other.
Namespace LorroTix
Class Regular_2012244
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.INOVARMAIS
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 06, 13, 9, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.244"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The inscription table is created first; the registo table's FK_InscricaoProvasEquivFreq
        ' column carries its name, though no key constraint is declared here.
        Me.CriaTabelaInscricao()
        Me.CriaTabelaRegistos()
    End Sub

    Private Sub CriaTabelaInscricao()
        Dim nomeTabela As String = "D_InscricaoProvasEquivFreq"
        ' Returning early when the table is found lets the update run again without recreating it.
        If VerificaExisteTabela(nomeTabela, "") Then Return
        ' Assigning through the indexer means a repeated column name would replace the earlier
        ' type instead of adding a second column.
        Dim d As New Dictionary(Of String, BDs.DataType)
        d("FK_Aluno") = BDs.DataType.INT
        d("FK_Turma") = BDs.DataType.INT
        d("FK_NivelEnsino") = BDs.DataType.INT
        d("FK_Escola") = BDs.DataType.INT
        d("AnoLectivo") = BDs.DataType.INT
        d("NumeroIdentificacao") = BDs.DataType.VARCHAR_255
        d("Situacao") = BDs.DataType.VARCHAR_255
        d("AlunoExterno") = BDs.DataType.BIT
        d("Apagada") = BDs.DataType.BIT
        CriaTabela(nomeTabela, d, "")
    End Sub

    Private Sub CriaTabelaRegistos()
        Dim nomeTabela As String = "D_RegistoProvasEquivFreq"
        If VerificaExisteTabela(nomeTabela, "") Then Return
        Dim d As New Dictionary(Of String, BDs.DataType)
        d("FK_InscricaoProvasEquivFreq") = BDs.DataType.INT
        d("FK_Disciplina") = BDs.DataType.INT
        d("CodigoDisciplina") = BDs.DataType.INT
        d("Disciplina") = BDs.DataType.VARCHAR_500
        d("Fase") = BDs.DataType.INT
        ' PE, PO, PP and CF are stored as VARCHAR_50 text rather than as numeric types.
        d("PE") = BDs.DataType.VARCHAR_50
        d("PO") = BDs.DataType.VARCHAR_50
        d("PP") = BDs.DataType.VARCHAR_50
        d("CF") = BDs.DataType.VARCHAR_50
        d("Inscrito") = BDs.DataType.BIT
        d("Faltou") = BDs.DataType.BIT
        d("JaAvaliado") = BDs.DataType.BIT

        CriaTabela(nomeTabela, d, "")
    End Sub

End Class

End Namespace
