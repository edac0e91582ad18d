Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports System.Data.SqlClient

Namespace LorroTix
''' <summary>
''' Adds Fk_SaidaProdutoPrincipal to P_ProdutoSaida.
''' </summary>
Friend Class Gallerex_2009124
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Adds the column as a nullable INT, so existing P_ProdutoSaida rows can stay without a value.
    ''' The pkEscola argument is not used in this method.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adiciona novo campo P_ProdutoSaida
        CriaCampo("Fk_SaidaProdutoPrincipal", "P_ProdutoSaida", "INT NULL", Nothing)
    End Sub


    Public Overrides Function Version() As String
        Return "2009.124"
    End Function

    ''' <summary>
    ''' Identifies the database that this update applies to, as required by IUpdateBD.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Galmelio2000b
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 9, 10, 12, 30, 0)
        End Get
    End Property

    ''' <summary>
    ''' IUpdateBD entry point. It passes pkEscola unchanged to the inherited MotherRun rather than
    ''' calling ChildRun itself.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

End Class
End Namespace
