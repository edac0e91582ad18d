Imports InovarMais

Namespace LorroTix
''' <summary>
''' An update step with the same IUpdateBD shape as the other steps, differing only in version,
''' timestamp and column.
''' </summary>
Class Gallerex_2009198
    Inherits GallerexHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualizacao 2009.198"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BD_SAS
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 3, 9, 11, 20, 0)
        End Get
    End Property
    ''' <summary>
    ''' Must stay in line with _LogVersao, which carries the same number.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2009.198"
    End Function
    ''' <summary>
    ''' Forwards the school key unchanged to MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is ignored, so the VARCHAR(20) column is added the same way for every school.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Only schema change in this step. Unlike the other column additions, no default value is
        ' passed here.
        CriaCampo("CodigoCPV", "P_Produto", "VARCHAR(20)", Nothing)

    End Sub

End Class
End Namespace
