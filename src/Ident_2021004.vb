' Adds Niss and Sns text columns, all VARCHAR_50, through the inherited CriaCampo helper: Pai and
' Mae variants of each on I_IdentAluno, and one of each on D_EncarregadoEducacao. Run forwards to
' MotherRun.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021004
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        CriaCampo("NissPai", "I_IdentAluno", BDs.DataType.VARCHAR_50, Nothing)
        CriaCampo("SnsPai", "I_IdentAluno", BDs.DataType.VARCHAR_50, Nothing)
        CriaCampo("NissMae", "I_IdentAluno", BDs.DataType.VARCHAR_50, Nothing)
        CriaCampo("SnsMae", "I_IdentAluno", BDs.DataType.VARCHAR_50, Nothing)

        ' The D_EncarregadoEducacao columns take the bare names Niss and Sns, without the Pai and
        ' Mae suffixes used on I_IdentAluno.
        CriaCampo("Niss", "D_EncarregadoEducacao", BDs.DataType.VARCHAR_50, Nothing)
        CriaCampo("Sns", "D_EncarregadoEducacao", BDs.DataType.VARCHAR_50, Nothing)

    End Sub


    Public Overrides Function Version() As String
        Return "2021.004"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 2, 26, 16, 00, 00)
        End Get
    End Property

End Class
End Namespace
