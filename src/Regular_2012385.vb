Imports LorroTix.Utils
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012385
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Points this update at the Regular database, the same BdItem the other updates use.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    ''' <summary>
    ''' The class name's 2012385 becomes 2012.385, the value returned here.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.385"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 11, 23, 18, 44, 0)
        End Get
    End Property

    ''' <summary>
    ''' Only forwards pkEscola to the inherited MotherRun. The single schema step sits in ChildRun
    ''' below.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adds the BIT column CriarUtilizadores to C_PermissaoUtilizador with default 0.
        CriaCampo("CriarUtilizadores", "C_PermissaoUtilizador", BDs.DataType.BIT, 0)
    End Sub
End Class
End Namespace
