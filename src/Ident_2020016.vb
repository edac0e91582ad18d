' Adds institutional e-mail columns through the inherited CriaCampo helper: three VARCHAR_500
' columns on I_IdentAluno and one on D_EncarregadoEducacao. Run forwards to MotherRun, and
' Version, Bd and CreatedOn describe the step.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2020016
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        CriaCampo("EmailInstitucional", "I_IdentAluno", BDs.DataType.VARCHAR_500, Nothing)
        CriaCampo("EmailInstitucionalPai", "I_IdentAluno", BDs.DataType.VARCHAR_500, Nothing)
        CriaCampo("EmailInstitucionalMae", "I_IdentAluno", BDs.DataType.VARCHAR_500, Nothing)

        ' The column name EmailInstitucional is reused here on a second table. CriaCampo is given
        ' the table each time, so this call targets D_EncarregadoEducacao and not I_IdentAluno.
        CriaCampo("EmailInstitucional", "D_EncarregadoEducacao", BDs.DataType.VARCHAR_500, Nothing)

    End Sub


    Public Overrides Function Version() As String
        Return "2020.016"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 10, 20, 12, 00, 00)
        End Get
    End Property

End Class
End Namespace
