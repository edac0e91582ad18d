' Requests a D_ProfessorGrupo table holding FK_Professor and IdEnumGrupo, both integers, through
' the inherited CriaTabela, with Run forwarding the school key to MotherRun.
Imports Newtonsoft.Json
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2016019
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 10, 11, 18, 40, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The dictionary maps each column name to its data type. CriaTabela receives the table
        ' name, this map and an empty string as its third argument.
        Dim fields As New Dictionary(Of String, BDs.DataType)

        fields("FK_Professor") = BDs.DataType.INT
        fields("IdEnumGrupo") = BDs.DataType.INT

        CriaTabela("D_ProfessorGrupo", fields, "")

    End Sub

    Public Overrides Function Version() As String
        Return "2016.019"
    End Function
End Class
End Namespace
