' Creates the P_PessoalNaoExportaSIGA table in the Ident database with five columns, through the
' inherited CriaTabela helper. The column types here are raw SQL type strings in a Dictionary(Of
' String, String), not the BDs.DataType values used by later steps.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021002
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Dictionary.Add throws on a repeated key, so each column name can appear only once.
        Dim lstCampos As New Dictionary(Of String, String)
        lstCampos.Add("FK_Pessoal", "INT")
        lstCampos.Add("FK_Docente", "INT")
        lstCampos.Add("NIF", "VARCHAR(50)")
        lstCampos.Add("Processo", "INT")
        lstCampos.Add("Nome", "VARCHAR(255)")

        ' The third argument here is PK_PessoalNaoExportaSiga, where other CriaTabela calls pass
        ' an empty string.
        CriaTabela("P_PessoalNaoExportaSIGA", lstCampos, "PK_PessoalNaoExportaSiga")

    End Sub


    Public Overrides Function Version() As String
        Return "2021.002"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 2, 12, 15, 35, 00)
        End Get
    End Property

End Class
End Namespace
