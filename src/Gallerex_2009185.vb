Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Upgrade step 2009.185: adds a nullable FLOAT column ValorAcertoIvaEncargo to
''' M_EncargoProdutoRelNecessidadesProduto, passing "0" as default.
''' </summary>
Friend Class Gallerex_2009185
    Inherits GallerexHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Registers one schema upgrade for the gallerex database: the interface's Run passes control
    ''' to the inherited MotherRun, and the overridden ChildRun makes the single column change.
    ''' </summary>
    Dim _LogVersao As String = "Atualizacao 2009.185"

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The arguments are the column name, the table, the SQL type and the default "0".
        CriaCampo("ValorAcertoIvaEncargo", "M_EncargoProdutoRelNecessidadesProduto", "FLOAT NULL", "0")

    End Sub

    Public Overrides Function Version() As String
        ' This is the same number that appears in _LogVersao.
        Return "2009.185"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 12, 20, 10, 30, 0)
        End Get
    End Property

    ''' <summary>
    ''' Passes pkEscola unchanged to the base class.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


End Class
End Namespace
