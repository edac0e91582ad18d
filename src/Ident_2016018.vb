' Creates a D_ProfessorGrupo table with two integer columns through the inherited CriaTabela. The
' call is made from ChildRun, while Run hands the school key to MotherRun.
Imports Newtonsoft.Json
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2016018
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 10, 6, 18, 40, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Keys are column names and values are their types, so each column appears only once.
        ' CriaTabela gets the table name first and an empty string last.
        Dim fields As New Dictionary(Of String, BDs.DataType)

        fields("FK_Professor") = BDs.DataType.INT
        fields("IdEnumGrupo") = BDs.DataType.INT

        CriaTabela("D_ProfessorGrupo", fields, "")

    End Sub

    Public Overrides Function Version() As String
        Return "2016.018"
    End Function
End Class
End Namespace
