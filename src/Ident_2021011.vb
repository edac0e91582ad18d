' Changes the TextoAta column of A_AtasOutras_Ata in the Ident database to VARCHAR(MAX) through
' the inherited AlteraTipoDeCampo helper.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021011
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The new type is given as a raw SQL string here, while AlterarTamanhoCampoNaTabela in
        ' Ident_2021017 takes a BDs.DataType.
        AlteraTipoDeCampo("A_AtasOutras_Ata", "TextoAta", "VARCHAR(MAX)")

    End Sub


    Public Overrides Function Version() As String
        Return "2021.011"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 7, 2, 12, 50, 00)
        End Get
    End Property

End Class
End Namespace
