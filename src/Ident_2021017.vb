' Widens two text columns of D_PlanificacaoConteudos in the Ident database through the inherited
' AlterarTamanhoCampoNaTabela helper, with Run forwarding to MotherRun.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021017
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Conteudo and SubConteudo both get BDs.DataType.VARCHAR_8000 and are changed one after
        ' the other, in two separate calls.
        AlterarTamanhoCampoNaTabela("D_PlanificacaoConteudos", "Conteudo", BDs.DataType.VARCHAR_8000)
        AlterarTamanhoCampoNaTabela("D_PlanificacaoConteudos", "SubConteudo", BDs.DataType.VARCHAR_8000)
    End Sub


    Public Overrides Function Version() As String
        Return "2021.017"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 10, 29, 11, 45, 00)
        End Get
    End Property

End Class
End Namespace
