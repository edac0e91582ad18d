' Adds the NumUnicoMISI column, VARCHAR_255, to I_IdentAluno in the Ident database through
' CriaCampo, with Run forwarding to MotherRun.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021014
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("NumUnicoMISI", "I_IdentAluno", BDs.DataType.VARCHAR_255, Nothing)

    End Sub


    Public Overrides Function Version() As String
        Return "2021.014"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    ''' <summary>
    ''' CreatedOn returns a constant Date, so it is the same on every call.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 7, 27, 12, 50, 00)
        End Get
    End Property

End Class
End Namespace
