Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012204
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 1, 14, 12, 15, 0)
        End Get
    End Property
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Only matrix rows of courses with internal code 486 or 487 change: discipline 215 becomes 216
    ''' and 213 becomes 214. Neither target is the other statement's source, so a second run finds
    ''' nothing to move.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        'Durante a análise ao módulo de Prova END, foi solicitado à equipa de suporte para actualizar o campo FK_Disciplina de Física e Química A e Física e Química B do DL 286/89 para as disciplinas correctas, respectivamente 215 e 216.
        SQL.X(BdItem.Inovar, "update C_MatrizCurricular set FK_Disciplina = 216 from C_MatrizCurricular join C_Curso on FK_Curso = PK_Curso where FK_Disciplina = 215 and Codigo_Interno IN (486, 487); update C_MatrizCurricular set FK_Disciplina = 214 from C_MatrizCurricular join C_Curso on FK_Curso = PK_Curso where FK_Disciplina = 213 and Codigo_Interno IN (486, 487);", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.204"
    End Function
End Class
End Namespace
