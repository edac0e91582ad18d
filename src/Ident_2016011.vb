' Cleans up secondary-qualification grade rows that have no discipline (key 0), using discipline
' 189 as the target. A zero row is deleted when its qualification already has a row with another
' discipline. Otherwise it is turned into a discipline-189 row with its type and name set.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Ident_2016011
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 7, 14, 16, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2016.011"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The query keeps only disciplines 0 and 189, so inside dt a non-zero discipline always
        ' means 189.
        Dim dt As DataTable = SQL.Q(BdItem.Ident, "select PK_HabilitacoesSecundarioNotas" & _
                                    ", " & _
                                    "FK_HabilitacoesSecundario, " & _
                                    "Fk_Disciplina from " & _
                                    "D_HabilitacoesSecundarioNotas where " & _
                                    "FK_Disciplina in (0, 189)", SQL.EmptyParam)

        Dim notasSemDisciplina As DataRow() = dt.Select("Fk_Disciplina = 0")

        For Each dr As DataRow In notasSemDisciplina

            Dim fkHabSec As Integer = dr.Try("FK_HabilitacoesSecundario", 0)

            ' dt is read once and not refreshed. If a qualification has two zero rows and no 189
            ' row, both rows take the update branch.
            Dim notasDisciplina189 As DataRow() = dt.Select("Fk_Disciplina <> 0 AND FK_HabilitacoesSecundario = " & fkHabSec)

            ' Example: qualification 7 with rows for disciplines 0 and 189 loses its 0 row.
            ' Qualification 8 with only a 0 row keeps that row, now set to discipline 189.
            If notasDisciplina189.Length > 0 Then
                SQL.X(BdItem.Ident, "delete from D_HabilitacoesSecundarioNotas where PK_HabilitacoesSecundarioNotas = " & dr.Try("PK_HabilitacoesSecundarioNotas", 0), SQL.EmptyParam)
            Else

                SQL.X(BdItem.Ident, "update D_HabilitacoesSecundarioNotas" & _
                      " set fk_disciplina = 189, " & _
                      "fk_tipodisciplina = 4, " & _
                      "nomedisciplina = 'Geometria Descritiva A' where " & _
                      "PK_HabilitacoesSecundarioNotas = " & _
                      dr.Try("PK_HabilitacoesSecundarioNotas", 0), SQL.EmptyParam)

            End If
        Next

    End Sub
End Class
End Namespace
