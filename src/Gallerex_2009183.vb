Imports InovarMais.Core.SQL
Namespace LorroTix
Friend Class Gallerex_2009183
    Inherits GallerexHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualizacao 2009.183"

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)


        ' Maps each column name to its SQL type text; the whole map is handed to CriaTabela as the
        ' column list of D_LogVersao.
        Dim Lista As New Dictionary(Of String, String)


        'LOG Versão
        Lista.Clear()
        ' The indexer adds a key or overwrites it, so a repeated column name would keep only its
        ' last type; all five columns are declared NULL, so none needs a value when a row is
        ' inserted.
        Lista("FK_Escola") = "INT NULL"
        Lista("Dia") = "Datetime NULL"
        Lista("Versao") = "VARCHAR(50) NULL"
        Lista("LogURL") = "VARCHAR(200) NULL"
        Lista("Erro") = "VARCHAR(2000) NULL"
        ' The third argument names the key column PK_LogVersao; the other CriaTabela calls in
        ' these steps pass no key name.
        CriaTabela("D_LogVersao", Lista, "PK_LogVersao")


    End Sub

    Public Overrides Function Version() As String
        ' Returns the version string by assigning to the function name.
        Version = "2009.183"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 10, 6, 15, 25, 0)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' IUpdateBD.Run forwards straight to the inherited MotherRun with the same school key.
        Me.MotherRun(pkEscola)

    End Sub
End Class
End Namespace
