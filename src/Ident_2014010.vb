' Adds a DataDiploma DATETIME column to D_Habilitacoes for the INOVAR_MAIS database, with the same
' name and type that Ident_2014009 gives D_HabilitacaoVocacional. Run passes the school key to the
' inherited MotherRun, and ChildRun holds the single CriaCampo call with Nothing as its fourth
' argument.
Imports InovarMais.Core

Namespace LorroTix
    Class Ident_2014010
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2014, 07, 31, 12, 44, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaCampo("DataDiploma", "D_Habilitacoes", BDs.DataType.DATETIME, Nothing)
        End Sub

        Public Overrides Function Version() As String
            Return "2014.010"
        End Function
    End Class
End Namespace
