Namespace LorroTix
''' <summary>
''' Update step that resizes M_Matricula.EscalaoEIniciativas to VARCHAR_50 through the inherited
''' AlterarTamanhoCampoNaTabela.
''' </summary>
Friend Class Regular_2012424
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Bd marks this step for the Regular database, as the 2012.420 and 2012.422 steps do.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.424"
    End Function

    ''' <summary>
    ''' CreatedOn is hard-coded, so it stays the same no matter when the step executes.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 09, 12, 12, 10, 0)
        End Get
    End Property

    ''' <summary>
    ''' Delegates straight to the inherited MotherRun with the same pkEscola.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' This resize has no Try/Catch, unlike step 2012.422, so a failure propagates out of
        ' ChildRun.
        AlterarTamanhoCampoNaTabela("M_Matricula", "EscalaoEIniciativas", BDs.DataType.VARCHAR_50)
    End Sub

End Class
End Namespace
