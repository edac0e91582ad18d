' Adds six FLOAT columns to D_HabilitacaoVocacional, plus a Media FLOAT and a Componente
' VARCHAR_10 column to D_HabilitacaoVocacionalDisciplina, as an INOVAR_MAIS update. Both tables
' are the ones Ident_2014009 creates. Run passes the school key to the inherited MotherRun, and
' ChildRun issues the eight CriaCampo calls with Nothing as the fourth argument.
Imports InovarMais.Core

Namespace LorroTix
    Friend Class Ident_2015010
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2015, 06, 17, 12, 44, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaCampo("MCFD", "D_HabilitacaoVocacional", BDs.DataType.FLOAT, Nothing)
            CriaCampo("MUFCD", "D_HabilitacaoVocacional", BDs.DataType.FLOAT, Nothing)
            ' Each course mean appears both plain and with an EmPontos suffix, and all of them are
            ' FLOAT.
            CriaCampo("MediaCursoEmPontos", "D_HabilitacaoVocacional", BDs.DataType.FLOAT, Nothing)
            CriaCampo("MediaCursoDL139", "D_HabilitacaoVocacional", BDs.DataType.FLOAT, Nothing)
            CriaCampo("MediaCursoDL139EmPontos", "D_HabilitacaoVocacional", BDs.DataType.FLOAT, Nothing)
            CriaCampo("EstagioFormativo", "D_HabilitacaoVocacional", BDs.DataType.FLOAT, Nothing)
            'DisciplinaHabilitacaoVocacional
            CriaCampo("Media", "D_HabilitacaoVocacionalDisciplina", BDs.DataType.FLOAT, Nothing)
            ' This Componente is VARCHAR_10, much narrower than the VARCHAR_500 Componente that
            ' Ident_2015004 puts on D_Habilitacao2CicloSecundarioDisciplinas.
            CriaCampo("Componente", "D_HabilitacaoVocacionalDisciplina", BDs.DataType.VARCHAR_10, Nothing)
        End Sub

        Public Overrides Function Version() As String
            Return "2015.010"
        End Function
    End Class
End Namespace
