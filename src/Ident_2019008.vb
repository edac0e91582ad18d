Namespace LorroTix

    ''' <summary>
    ''' Defines a schema update for the identification database, stamped with a fixed date and
    ''' version 2019.008, that adds a status column and a description column to
    ''' D_RenovacaoMatriculaVocPro.
    ''' </summary>
    Class Ident_2019008
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Identificacao
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2019, 6, 4, 11, 30, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2019.008"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' Run does no work itself; it passes the school key to the inherited MotherRun.
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' Both columns pass Nothing as the default. The INT columns in 2019.006 pass 0.
            CriaCampo("EMRStatus", "D_RenovacaoMatriculaVocPro", BDs.DataType.INT, Nothing)
            ' The VARCHAR_500 type limits each description to 500 characters.
            CriaCampo("EMRDescricao", "D_RenovacaoMatriculaVocPro", BDs.DataType.VARCHAR_500, Nothing)

        End Sub

    End Class

End Namespace
