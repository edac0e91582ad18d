Imports InovarMais

Namespace LorroTix
''' <summary>
''' A single numbered update step that implements IUpdateBD and builds on GallerexHelper.
''' </summary>
Class Gallerex_2009195
    Inherits GallerexHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualizacao 2009.195"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BD_SAS
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 11, 29, 11, 40, 0)
        End Get
    End Property

    ''' <summary>
    ''' Kept equal to the number in _LogVersao, so both name this step.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2009.195"
    End Function
    ''' <summary>
    ''' IUpdateBD entry point; the school key goes unchanged to MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is not read, so the column change is the same for every school.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Nullable column, passed with an empty-string literal as its default value.
        CriaCampo("CodigoInternoEscola", "P_Produto", "VARCHAR(50) NULL", "''")

    End Sub

End Class
End Namespace
