Namespace LorroTix
''' <summary>
''' Update step that resizes the Alunos column of M_AlunosDisciplinaProfessor through an inherited
''' helper.
''' </summary>
Friend Class Regular_2012422
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.422"
    End Function

    ''' <summary>
    ''' A constant timestamp, identical on every call regardless of when the step runs.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 04, 11, 11, 44, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run hands pkEscola to the inherited MotherRun and does nothing else itself.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Errors from the resize are swallowed, so the step completes even when
        ' M_AlunosDisciplinaProfessor.Alunos is not changed to VARCHAR_500.
        Try
            ' Table, column and target type are all fixed literals, so running the step again
            ' requests the same resize.
            AlterarTamanhoCampoNaTabela("M_AlunosDisciplinaProfessor", "Alunos", BDs.DataType.VARCHAR_500)
        Catch
        End Try
    End Sub

End Class
End Namespace
