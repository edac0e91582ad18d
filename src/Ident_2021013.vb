' Adds the ConfigOferta column, VARCHAR_8000, to D_HabilitacoesSecundarioNotas in the Ident
' database through the inherited CriaCampo helper.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021013
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Passing Nothing as the last argument matches every other CriaCampo call in these steps.
        CriaCampo("ConfigOferta", "D_HabilitacoesSecundarioNotas", BDs.DataType.VARCHAR_8000, Nothing)


    End Sub


    Public Overrides Function Version() As String
        Return "2021.013"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 7, 13, 12, 50, 00)
        End Get
    End Property

End Class
End Namespace
