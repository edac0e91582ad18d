' Changes the type of D_Escola.NIF to a nullable VARCHAR(50) through the inherited
' AlteraTipoDeCampo.
Imports Newtonsoft.Json
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2016023
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 12, 9, 18, 40, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Here the table comes first, then the column, then the full column definition, which is
        ' the reverse of CriaCampo's column-then-table order.
        AlteraTipoDeCampo("D_Escola", "NIF", "VARCHAR(50) NULL")

    End Sub

    Public Overrides Function Version() As String
        Return "2016.023"
    End Function
End Class
End Namespace
