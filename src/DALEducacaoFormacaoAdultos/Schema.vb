' Looks up table schemas registered with the SubSonicProviderEFA provider, with one read-only
' shared property per table name. Each getter asks DataService for the schema on every call and
' keeps nothing itself, so a caller reading a schema repeatedly can hold the result in a local.
' The table names repeat the strings in the Tables structure, and the two must be kept in step
' when a table is renamed.
Imports SubSonic

Namespace LorroTix.DALEducacaoFormacaoAdultos
''' <summary>
''' Declares only shared members, each a lookup by table name and provider name. No property is
''' declared for M_CargaHorariaProfessor; that table's schema is reached through
''' CargaHorariaProfessor.Schema.
''' </summary>
Public Class Schema
    
		
    Public Shared ReadOnly Property Curso() As TableSchema.Table
        Get
            ' The table name and provider name are passed as literals, so a misspelling in either
            ' is not caught at compile time.
            Return DataService.GetSchema("C_Curso", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property Disciplina() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_Disciplina", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property MatrizModularCurso() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_MatrizModularCurso", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property Modulo() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_Modulo", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property Nivel() As TableSchema.Table
        Get
            Return DataService.GetSchema("C_Nivel", "SubSonicProviderEFA")
        End Get
    End Property
    		
    ''' <summary>
    ''' The only table with the EFA_ prefix; its records are listed by
    ''' ConfiguracaoDiversosCollection.
    ''' </summary>
    Public Shared ReadOnly Property ConfiguracaoDiversos() As TableSchema.Table
        Get
            Return DataService.GetSchema("EFA_ConfiguracaoDiversos", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property AccaoUfcd() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_AccaoUfcd", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property Docente() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_Docente", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property LinhaMatricula() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_LinhaMatricula", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property LinhaMatriculaUfcd() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_LinhaMatriculaUfcd", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property Matricula() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_Matricula", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property ModuloTurma() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_ModuloTurma", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property ModuloUfcdTurma() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_ModuloUfcdTurma", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property ProfessorModulo() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_ProfessorModulo", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property ProfessorUfcd() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_ProfessorUfcd", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property Turma() As TableSchema.Table
        Get
            Return DataService.GetSchema("M_Turma", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property Ausencia() As TableSchema.Table
        Get
            Return DataService.GetSchema("S_Ausencia", "SubSonicProviderEFA")
        End Get
    End Property
    		
    Public Shared ReadOnly Property Sumario() As TableSchema.Table
        Get
            Return DataService.GetSchema("S_Sumario", "SubSonicProviderEFA")
        End Get
    End Property
    
End Class

End Namespace
