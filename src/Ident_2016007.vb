Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports i9.Services
Imports ServiceStack.OrmLite

Namespace LorroTix
Partial Friend Class Ident_2016007

    Inherits LorroTix.IdentHelper
    Implements LorroTix.IUpdateBD

    ''' <summary>
    ''' Uses the same BdItem.BD database item as the other steps in these files.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD
        End Get
    End Property

    ''' <summary>
    ''' A fixed creation timestamp that is rebuilt as a new value on each read.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 06, 14, 16, 00, 0)
        End Get
    End Property

    ''' <summary>
    ''' The version label. The part after the dot matches the suffix of the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2016.007"
    End Function

    ''' <summary>
    ''' Passes the school key unchanged to MotherRun in the base class.
    ''' </summary>
    Sub Run(ByVal pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Each column is checked and added on its own. One already present does not stop the other,
    ''' and rerunning the step adds nothing.
    ''' </summary>
    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' The table and column names are held in locals, so each existence check and its CriaCampo
        ' call use the same spelling.
        Dim nomeTabela = "D_EscolasAgrupamento"
        Dim nomeCampo1 = "Morada"
        Dim nomeCampo2 = "ID_CodigoPostal"

        If VerificaExisteCampoTabela(nomeTabela, nomeCampo1) = False Then
            ' Morada is added as VARCHAR_255, with Nothing passed as the last argument.
            CriaCampo(nomeCampo1, nomeTabela, BDs.DataType.VARCHAR_255, Nothing)
        End If

        If VerificaExisteCampoTabela(nomeTabela, nomeCampo2) = False Then
            ' Unlike Morada, ID_CodigoPostal is added as INT, so it holds a number rather than
            ' free text.
            CriaCampo(nomeCampo2, nomeTabela, BDs.DataType.INT, Nothing)
        End If

    End Sub
End Class
End Namespace
