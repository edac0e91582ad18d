' Reclassifies the discipline type of four disciplines in courses whose internal code is 644,
' changing type 24 to type 25 with one SQL update on the Aluno database.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Regular_2012430
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Aluno
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.430"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2022, 11, 29, 18, 44, 0)
        End Get
    End Property

#End Region 'Properties

#Region "Methods"

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The join goes from course to curricular matrix to correspondence rows. Only rows still
        ' at type 24 for disciplines 56, 317, 408 and 49 are touched, so a second run finds
        ' nothing to change.
        Dim sqlStr As String = "update C_CorrespondenciaTipoDisciplinasSecundario set fk_tipodisciplina= 25 from  c_curso join C_MatrizCurricular on PK_Curso= FK_Curso join C_CorrespondenciaTipoDisciplinasSecundario on pk_matrizcurricular= fk_matrizcurricular where codigo_interno = 644 and fk_tipodisciplina=24 and fk_disciplina in (56, 317,408,49);"
        SQL.X(BdItem.Aluno, sqlStr, SQL.EmptyParam)

    End Sub

#End Region 'Methods

End Class
End Namespace
