Namespace LorroTix

    ''' <summary>
    ''' Fixed ids that the curriculum updates pass to C_Curso and C_MatrizCurricular.
    ''' </summary>
    Friend NotInheritable Class Enumeracoes

        ''' <summary>
        ''' Codigo_Interno of the optional-subject curricula of Portaria Nº64/2011, the codes after the
        ''' CEF ones (268 to 270) and before the DL 139/2012 ones (275 to 277).
        ''' </summary>
        Enum Cursos
            DisciplinasOpcao10_I = 271
            DisciplinasOpcao10_II = 272
            DisciplinasOpcao12_III = 273
            DisciplinasOpcao12_Prof = 274
        End Enum

        ''' <summary>
        ''' FK_GrupoOpcaoDisciplinar: GEO, HIS, FIL and ECO of the earlier OP curricula use group 22.
        ''' </summary>
        Enum Ciclos
            Secundario = 22
        End Enum

    End Class

    ''' <summary>
    ''' FK_TipoAvaliacao of the curricula: the CEF plans of levels 23 to 25 are graded with type 2.
    ''' </summary>
    Friend Enum EstruturasCurriculares
        PlanosCEF = 2
    End Enum

    ''' <summary>
    ''' FK_TipoAvaliacao whose grades a level uses; level 27 takes the type of its CEF plans.
    ''' </summary>
    Friend Enum TiposEnsinoBasicoManualAlunos
        PERIODOTRANSITORIOCURRICULO = EstruturasCurriculares.PlanosCEF
    End Enum

    ''' <summary>
    ''' FK_NivelEnsino of the three cycles of basic education.
    ''' </summary>
    Friend Enum TipoLectivoEnum
        EnsinoBasico1Ciclo = 2
        EnsinoBasico2Ciclo = 3
        EnsinoBasico3Ciclo = 4
    End Enum

    Friend Enum Ed_MetodosCalculoMedia
        Aritmetica = 1
    End Enum

    Friend Enum Ed_ModalidadeCEF
        ENS = 1
    End Enum

End Namespace
