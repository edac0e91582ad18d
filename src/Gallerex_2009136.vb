' Schema update step that adds the column FK_RelacaoNecessidadesProduto to P_ProdutoEntrada
' through the inherited CriaCampo, typed INT NULL with default "0". Run passes straight to the
' inherited MotherRun, while Version, Bd and CreatedOn identify the step and point it at the
' Galmelio2000b database.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports System.Data.SqlClient

Namespace LorroTix
Friend Class Gallerex_2009136
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Sub New()
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        'Adição do Campo FK_RelacaoNecessidadesProduto
        CriaCampo("FK_RelacaoNecessidadesProduto", "P_ProdutoEntrada", "INT NULL", "0")
    End Sub

    Public Overrides Function Version() As String
        Return "2009.136"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Galmelio2000b
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 6, 3, 10, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

End Class
End Namespace
