Namespace LorroTix.EFAOrmModel
    ''' <summary>
    ''' Codes stored in the EFA tables. SituacaoMatricula is EFA_Matricula.Fk_Situacao; 1 is what a
    ''' new or migrated enrolment gets.
    ''' </summary>
    Public Class Enumerados
        Public Enum SituacaoMatricula
            EmCurso = 1
        End Enum
    End Class
End Namespace
