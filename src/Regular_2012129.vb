' Replaces links to V_ModuloVocacional with links to V_MatrizModuloVocacional in the school
' database. It first adds the new columns. It then copies each module's code, number and
' description into the matrix-module rows. Next it fills FK_MatrizModuloVocacional in enrolment
' lines, absences and teacher summaries by joining on the old module key. Finally it drops the old
' table, so the copy at 352 must run before that drop.
Imports InovarMais.Core

Namespace LorroTix
Friend Class Regular_2012129
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BDEscolaID
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 11, 12, 10, 26, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The step exits when this check fails. This guard applies once V_ModuloVocacional has
        ' been dropped at 361.
        If Not VerificaExisteTabela("V_ModuloVocacional", "") Then Exit Sub

        ' These columns must exist before the UPDATE statements below write to them.
        CriaCampo("Cod", "V_MatrizModuloVocacional", BDs.DataType.VARCHAR_50, Nothing)
        CriaCampo("Numero", "V_MatrizModuloVocacional", BDs.DataType.INT, Nothing)
        CriaCampo("Descricao", "V_MatrizModuloVocacional", BDs.DataType.VARCHAR_255, Nothing)
        CriaCampo("CargaTotalHoras", "V_MatrizModuloVocacional", BDs.DataType.FLOAT, Nothing)

        CriaCampo("FK_MatrizModuloVocacional", "V_LinhaMatriculaModuloVocacional", BDs.DataType.INT, Nothing)
        CriaCampo("FK_MatrizModuloVocacional", "M_MatriculaFalta", BDs.DataType.INT, Nothing)
        CriaCampo("FK_MatrizModuloVocacional", "P_ProfessorSumario", BDs.DataType.INT, Nothing)

        ' CargaTotalHoras is set to 0 rather than copied. Matrix rows whose FK_ModuloVocacional
        ' matches no module are left as they were.
        SQL.X(BDs.BDEscolaID, "UPDATE V_MatrizModuloVocacional SET Cod = V_ModuloVocacional.Cod, Numero = V_ModuloVocacional.Numero, Descricao = V_ModuloVocacional.Descricao, CargaTotalHoras = 0, ModifiedOn = GETDATE(), ModifiedBy = '" & By() & "' FROM V_MatrizModuloVocacional JOIN V_ModuloVocacional ON FK_ModuloVocacional = PK_ModuloVocacional", SQL.EmptyParam)

        SQL.X(BDs.BDEscolaID, "UPDATE V_LinhaMatriculaModuloVocacional SET FK_MatrizModuloVocacional = PK_MatrizModuloVocacional, ModifiedOn = GETDATE(), ModifiedBy = '" & By() & "' FROM V_LinhaMatriculaModuloVocacional JOIN V_MatrizModuloVocacional ON V_LinhaMatriculaModuloVocacional.FK_ModuloVocacional = V_MatrizModuloVocacional.FK_ModuloVocacional", SQL.EmptyParam)

        ' An absence is tied to a summary that has the same date, start time, end time, discipline
        ' and class. It then takes the matrix module that belongs to its curriculum matrix and to
        ' that summary's module. Absences with no such match keep a null key.
        SQL.X(BDs.BDEscolaID, "UPDATE M_MatriculaFalta SET FK_MatrizModuloVocacional = PK_MatrizModuloVocacional, ModifiedOn = GETDATE(), ModifiedBy = '" & By() & "' FROM M_MatriculaFalta MF JOIN M_LinhaMatricula LM ON MF.FK_LinhaMatricula = PK_LinhaMatricula JOIN M_OfertaTurno OT ON LM.FK_OfertaTurno = PK_OfertaTurno JOIN M_OfertaCurricular OC ON OT.FK_OfertaCurricular = PK_OfertaCurricular JOIN C_MatrizCurricular MC ON OC.FK_MatrizCurricular = PK_MatrizCurricular JOIN P_ProfessorSumario PS ON MF.DataFalta = PS.DataSumario AND MF.HoraInicio = PS.HoraInicio AND MF.HoraTermo = PS.HoraTermo AND MC.FK_Disciplina = PS.FK_Disciplina AND OC.FK_Turma = PS.FK_Turma JOIN V_MatrizModuloVocacional MMV ON PK_MatrizCurricular = MMV.FK_MatrizCurricular AND PS.FK_ModuloVocacional = MMV.FK_ModuloVocacional", SQL.EmptyParam)

        ' This uses the old PS.FK_ModuloVocacional column, not V_ModuloVocacional, so it does not
        ' depend on the drop that follows.
        SQL.X(BDs.BDEscolaID, "UPDATE P_ProfessorSumario SET FK_MatrizModuloVocacional = PK_MatrizModuloVocacional, ModifiedOn = GETDATE(), ModifiedBy = '" & By() & "' FROM V_MatrizModuloVocacional MMV JOIN C_MatrizCurricular MC ON MMV.FK_MatrizCurricular = MC.PK_MatrizCurricular JOIN M_OfertaCurricular OC ON MC.PK_MatrizCurricular = OC.FK_MatrizCurricular JOIN P_ProfessorSumario PS ON MMV.FK_ModuloVocacional = PS.FK_ModuloVocacional AND MC.FK_Disciplina = PS.FK_Disciplina AND OC.FK_Turma = PS.FK_Turma", SQL.EmptyParam)


        EliminaTabela("V_ModuloVocacional")

    End Sub

    Public Overrides Function Version() As String
        Return "2012.129"
    End Function
End Class
End Namespace
