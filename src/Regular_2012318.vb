' Widens the CreatedBy and ModifiedBy columns of three grade tables through the inherited
' AlterarTamanhoCampoNaTabela, taking table and column names from the Tables and Columns
' constants.
Imports LorroTix.DALENSINOBASICO

Namespace LorroTix
Class Regular_2012318
    Inherits RegularHelper
    Implements IUpdateBD
    'Aumentar tamanho campo CreatedBy e ModifiedBy de VARCHAR(100) para VARCHAR(250) 
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get

            Return InovarMais.Core.Shared.BdItem.R

        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 6, 28, 10, 40, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.318"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' The full SQL type text is passed rather than a length, so changing the size means
        ' editing this string, which all six calls share.
        Dim tipo As String = "VARCHAR(250)"
        ' Each table gets both columns, CreatedBy first and then ModifiedBy; adding a table means
        ' adding a pair of calls with its own Columns constants.
        Me.AlterarTamanhoCampoNaTabela(Tables.LinhaMatriculaNota, LinhaMatriculaNota.Columns.CreatedBy, tipo)
        Me.AlterarTamanhoCampoNaTabela(Tables.LinhaMatriculaNota, LinhaMatriculaNota.Columns.ModifiedBy, tipo)

        Me.AlterarTamanhoCampoNaTabela(Tables.LinhaMatriculaNotasSecundario, LinhaMatriculaNotasSecundario.Columns.CreatedBy, tipo)
        Me.AlterarTamanhoCampoNaTabela(Tables.LinhaMatriculaNotasSecundario, LinhaMatriculaNotasSecundario.Columns.ModifiedBy, tipo)

        Me.AlterarTamanhoCampoNaTabela(Tables.AvaliacaoMatriculaTurma, AvaliacaoMatriculaTurma.Columns.CreatedBy, tipo)
        Me.AlterarTamanhoCampoNaTabela(Tables.AvaliacaoMatriculaTurma, AvaliacaoMatriculaTurma.Columns.ModifiedBy, tipo)
    End Sub

End Class
End Namespace
