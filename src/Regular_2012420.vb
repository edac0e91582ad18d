Namespace LorroTix
''' <summary>
''' Database update step implementing IUpdateBD; its schema work relies on helpers inherited from
''' RegularHelper.
''' </summary>
Friend Class Regular_2012420
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Bd tells callers of IUpdateBD that this step applies to the Regular database kind.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.420"
    End Function

    ''' <summary>
    ''' CreatedOn returns a fixed timestamp built fresh on each read, not the time the step runs.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 01, 28, 11, 44, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run only forwards pkEscola to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' CriaIndex takes Periodo as the first column list and FK_LinhaMatricula and
        ' AulasPrevistas as the second.
        Try
            ' The empty Catch discards every exception from CriaIndex, so a failed index creation
            ' never stops the step.
            CriaIndex("P_PrevistasDadas",
                      "idx_P_PrevistasDadas_Periodo_FK_LinhaMatricula_AulasPrevistas",
                      {"Periodo"},
                      {"FK_LinhaMatricula", "AulasPrevistas"})

        Catch
        End Try
    End Sub


End Class
End Namespace
