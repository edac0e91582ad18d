' Moves P_ProfessorTeste off its FK_OfertaProfessor link and onto four direct columns. The columns
' are created first, then filled by one UPDATE that walks M_OfertaProfessor, M_OfertaTurno,
' M_OfertaCurricular and C_MatrizCurricular. Only after that is the old column renamed to
' FK_OfertaProfessor_unused; the rename has to come last because the UPDATE joins on the old name.
Namespace LorroTix
Class Regular_2012142
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' estas complicações são para conseguir conservar os dados ja existentes, uma vez que o mapeamento para estes campos não era srtowmaps
        CriaCampo("FK_Turma", "P_ProfessorTeste", BDs.DataType.INT, Nothing)
        CriaCampo("FK_Disciplina", "P_ProfessorTeste", BDs.DataType.INT, Nothing)
        CriaCampo("FK_GrupoOpcaoDisciplinar", "P_ProfessorTeste", BDs.DataType.INT, Nothing)
        CriaCampo("NumeroTurno", "P_ProfessorTeste", BDs.DataType.INT, Nothing)
        ' Inner joins leave a row untouched if its chain breaks at any table, so it keeps NULL in
        ' all four columns. The WHERE clause limits the copy to rows whose four new columns are
        ' all still NULL, and NumeroTurno is taken from M_OfertaTurno.Numero.
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.BD_Escola, "UPDATE P_ProfessorTeste SET FK_Turma = OC.FK_Turma, FK_Disciplina = MC.FK_Disciplina, FK_GrupoOpcaoDisciplinar = MC.FK_GrupoOpcaoDisciplinar, NumeroTurno = OT.Numero, ModifiedBy = '" & By().Replace("'", "''") & "', ModifiedOn = GETDATE() FROM P_ProfessorTeste PT JOIN M_OfertaProfessor OP ON PT.FK_OfertaProfessor = OP.PK_OfertaProfessor JOIN M_OfertaTurno OT ON OP.FK_OfertaTurno = OT.PK_OfertaTurno JOIN M_OfertaCurricular OC ON OT.FK_OfertaCurricular = OC.PK_OfertaCurricular JOIN C_MatrizCurricular MC ON OC.FK_MatrizCurricular = MC.PK_MatrizCurricular WHERE PT.FK_Turma IS NULL AND PT.FK_Disciplina IS NULL AND PT.FK_GrupoOpcaoDisciplinar IS NULL AND PT.NumeroTurno IS NULL", InovarMais.Core.SQL.EmptyParam)
        AlteraNomeCampoNaTabela("P_ProfessorTeste", "FK_OfertaProfessor", "FK_OfertaProfessor_unused")
    End Sub

    Public Overrides Function Version() As String
        Return "2012.142"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD_Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 1, 24, 17, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
