' Schema update for the Apps database, versioned "2012.504", that adds a Sintese column of type
' BDs.DataType.VARCHAR_2000 to P_ProfessorSintesesAvaliacaoIntercalar and to
' P_ProfessorSintesesDominiosAvaliacaoIntercalar. Run only forwards pkEscola to the inherited
' MotherRun, and the column work is in the ChildRun override.
Namespace LorroTix
    ''' <summary>Adiciona os novos parametrizadores da síntese para suportar a multiseleção.</summary>
    Friend Class Regular_2012504
        Inherits RegularHelper
        Implements IUpdateBD

#Region "Proprieadades"

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Apps
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.504"
        End Function

        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2026, 10, 08, 12, 0, 0)
            End Get
        End Property

#End Region

#Region "Metodos"

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Both tables get the same column name and type, with Nothing as the fourth argument;
            ' pkEscola is not used here.
            CriaCampo("Sintese", "P_ProfessorSintesesAvaliacaoIntercalar", BDs.DataType.VARCHAR_2000, Nothing)
            CriaCampo("Sintese", "P_ProfessorSintesesDominiosAvaliacaoIntercalar", BDs.DataType.VARCHAR_2000, Nothing)
        End Sub

#End Region

    End Class
End Namespace
