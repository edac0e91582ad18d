' Adds one VARCHAR_500 column, ID_IGEFE, to the I_IdentAluno table of the Ident database through
' the inherited CriaCampo helper, with Run forwarding to MotherRun.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2020010
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The table name here is a literal string, not a TORMERIO.Tables entry.
        CriaCampo("ID_IGEFE", "I_IdentAluno", BDs.DataType.VARCHAR_500, Nothing)

    End Sub


    ''' <summary>
    ''' The version text is the class-name digits with a dot inserted, "2020.010".
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2020.010"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    ''' <summary>
    ''' CreatedOn builds the same fixed Date on every call rather than reading the clock.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 6, 8, 12, 00, 00)
        End Get
    End Property

End Class
End Namespace
