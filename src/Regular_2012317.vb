Namespace LorroTix


''' <summary>
''' Upgrade step that widens the Modalidade and Avaliacao columns to VARCHAR_500 in four
''' student-status tables.
''' </summary>
Friend Class Regular_2012317
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Names the database this upgrade step applies to, which is always Ensino for this class.
    ''' </summary>
    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Ensino
        End Get
    End Property

    ''' <summary>
    ''' Gives the step a fixed version string, 2012.317, whose digits match the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.317"
    End Function

    ''' <summary>
    ''' Builds the same fixed timestamp on each call, so every caller reads an equal value.
    ''' </summary>
    ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2018, 6, 22, 10, 40, 0)
        End Get
    End Property

    ''' <summary>
    ''' Entry point required by IUpdateBD; it does no work itself and passes the school key
    ''' unchanged to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The body never reads pkEscola, so every school gets the same eight column changes.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Both columns of each table are resized. The calls go table by table: corrective measures
        ' by module, recovery tests, recovery tests by module, and vocational measures.
        AlterarTamanhoCampoNaTabela(DALENSINOBASICO.Tables.EstatutoAlunoMedidasCorrectivasModulo, DALENSINOBASICO.EstatutoAlunoMedidasCorrectivasModulo.Columns.Modalidade, BDs.DataType.VARCHAR_500)
        ' Each call takes its table and its column from the same DALENSINOBASICO class, so a
        ' column is always resized in the table it belongs to.
        AlterarTamanhoCampoNaTabela(DALENSINOBASICO.Tables.EstatutoAlunoMedidasCorrectivasModulo, DALENSINOBASICO.EstatutoAlunoMedidasCorrectivasModulo.Columns.Avaliacao, BDs.DataType.VARCHAR_500)
        AlterarTamanhoCampoNaTabela(DALENSINOBASICO.Tables.EstatutoAlunoProvasRecuperacao, DALENSINOBASICO.EstatutoAlunoProvasRecuperacao.Columns.Modalidade, BDs.DataType.VARCHAR_500)
        AlterarTamanhoCampoNaTabela(DALENSINOBASICO.Tables.EstatutoAlunoProvasRecuperacao, DALENSINOBASICO.EstatutoAlunoProvasRecuperacao.Columns.Avaliacao, BDs.DataType.VARCHAR_500)
        ' All eight calls pass VARCHAR_500; only the table and the column name change from call to
        ' call.
        AlterarTamanhoCampoNaTabela(DALENSINOBASICO.Tables.EstatutoAlunoProvasRecuperacaoModulo, DALENSINOBASICO.EstatutoAlunoProvasRecuperacaoModulo.Columns.Modalidade, BDs.DataType.VARCHAR_500)
        AlterarTamanhoCampoNaTabela(DALENSINOBASICO.Tables.EstatutoAlunoProvasRecuperacaoModulo, DALENSINOBASICO.EstatutoAlunoProvasRecuperacaoModulo.Columns.Avaliacao, BDs.DataType.VARCHAR_500)
        AlterarTamanhoCampoNaTabela(DALENSINOBASICO.Tables.EstatutoAlunoMedidasVocacional, DALENSINOBASICO.EstatutoAlunoMedidasVocacional.Columns.Modalidade, BDs.DataType.VARCHAR_500)
        AlterarTamanhoCampoNaTabela(DALENSINOBASICO.Tables.EstatutoAlunoMedidasVocacional, DALENSINOBASICO.EstatutoAlunoMedidasVocacional.Columns.Avaliacao, BDs.DataType.VARCHAR_500)
    End Sub

End Class
End Namespace
