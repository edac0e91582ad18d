' An update step that seeds a work-context training discipline, an "S3" level and a 210-hour
' module linking them. It also adds four nullable BIT flag columns to class, enrolment and absence
' tables.
Imports InovarMais
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class EFA_201801
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 1, 3, 15, 35, 0)
        End Get
    End Property

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Core.SQL.X(BdItem.InovarMais, "INSERT INTO C_Disciplina (Designacao, Abreviatura, Niveis, codigoInterno) VALUES ('Formação em Contexto de Trabalho', '(FCT)', '5', 10);")
        Core.SQL.X(BdItem.InovarMais, "INSERT INTO C_Nivel (Designacao) VALUES ('S3');")

        ' The keys of the rows just inserted are read back by codigoInterno 10 and Designacao
        ' 'S3', taking the first cell of each result.
        Dim PkDisciplina = Core.SQL.Q(BdItem.InovarMais, "SELECT PK_Disciplina FROM C_Disciplina WHERE codigoInterno = 10").FirstCell(0)
        Dim PkNivel = Core.SQL.Q(BdItem.InovarMais, "SELECT Pk_Nivel FROM C_Nivel WHERE Designacao = 'S3'").FirstCell(0)

        ' Both keys are concatenated into the INSERT, so the module refers to the discipline and
        ' level created above.
        Core.SQL.X(BdItem.InovarMais, "INSERT INTO C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) VALUES (" & PkNivel & ", " & PkDisciplina & ", 'FCT', 210, 'Formação em Contexto de Trabalho');")

        ' Each column goes through the inherited CriaCampo with a plain "BIT NULL" type, so
        ' existing rows get no value.
        CriaCampo("FCT", "M_Turma", "BIT NULL")
        CriaCampo("Habilitacao", "M_LinhaMatricula", "BIT NULL")

        CriaCampo("Habilitacao", "M_LinhaMatriculaUfcd", "BIT NULL")

        CriaCampo("Justificada", "S_Ausencia", "BIT NULL")
    End Sub

    Public Overrides Function Version() As String
        Return "2018.001"
    End Function

End Class
End Namespace
