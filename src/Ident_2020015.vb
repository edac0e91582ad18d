' Adds an INT column, FK_Matricula, to the E_EmailEnviado table of the Ident database with the
' inherited CriaCampo helper. Run forwards to MotherRun, and the remaining members label the step
' for IUpdateBD.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2020015
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The last argument is Nothing, as in the other CriaCampo calls of these steps.
        CriaCampo("FK_Matricula", "E_EmailEnviado", BDs.DataType.INT, Nothing)

    End Sub


    Public Overrides Function Version() As String
        Return "2020.015"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 10, 16, 12, 00, 00)
        End Get
    End Property

End Class
End Namespace
