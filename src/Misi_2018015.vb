Namespace LorroTix
Class Misi_2018015
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Tells IUpdateBD callers which database this update belongs to, always the fixed MISI value.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MISI
        End Get
    End Property


    ''' <summary>
    ''' The version string keeps the same number as the class name suffix, 2018_015 written as
    ''' 2018.015.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2018.015"
    End Function
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 12, 27, 10, 45, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run does no work of its own and only hands pkEscola on to MotherRun, inherited from
    ''' MisiHelper.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The pkEscola argument is never used here, so the same two private schools are created
    ''' whichever school the run is for.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Both schools go under the same region code "DREL". By() is the same value Misi_2018013
        ' writes to ModifiedBy.
        CriaEscolasPrivado_MISI("502674", "Colégio Colibri, Jardim de Infância, Lda.", "DREL", By())
        CriaEscolasPrivado_MISI("503587", "Centro Helen Keller", "DREL", By())

    End Sub

End Class
End Namespace
