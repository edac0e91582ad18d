' Creates the LogAvaliacoesSecundario table from its OrmLite model in the Imagens database. Run
' passes pkEscola to the inherited MotherRun, and the ChildRun override opens a connection from
' ImagensDataConnection.DBFactory.
Imports ServiceStack.OrmLite
Imports LorroTix.ImagensOrmModel
Imports InovarMais
Imports InovarMais.Core.Shared


Namespace LorroTix
Friend Class Imagens_2023001
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 2, 13, 14, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.001"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Using Db = ImagensDataConnection.DBFactory.OpenDbConnection()
            ' Skips creation when the table exists. Imagens_2024002 later changes the LogValue
            ' column of this table.
            Db.CreateTableIfNotExists(Of LogAvaliacoesSecundario)()
        End Using
    End Sub

End Class
End Namespace
