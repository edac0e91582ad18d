' Adds the VARCHAR_255 column Averbamento to D_PercursoEscolarAluno for the INOVAR_MAIS database,
' with Nothing as CriaCampo's fourth argument. Run passes the school key to the inherited
' MotherRun, and ChildRun, declared first here, holds the column step.
Imports InovarMais.Core

Namespace LorroTix
    Class Ident_2014006
        Inherits IdentHelper
        Implements IUpdateBD


        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaCampo("Averbamento", "D_PercursoEscolarAluno", BDs.DataType.VARCHAR_255, Nothing)
        End Sub

        Public Overrides Function Version() As String
            Return "2014.006"
        End Function

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2014, 05, 22, 15, 15, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
    End Class
End Namespace
