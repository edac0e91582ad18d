' Creates the tables for the File and FileRelation OrmLite models in the Imagens database. Run
' passes pkEscola to the inherited MotherRun, and the ChildRun override creates both tables over
' one connection from ImagensDataConnection.DBFactory.
Imports ServiceStack.OrmLite
Imports LorroTix.ImagensOrmModel
Imports InovarMais
Imports InovarMais.Core.Shared


Namespace LorroTix
Friend Class Imagens_2020003
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 5, 19, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2020.003"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Using Db = ImagensDataConnection.DBFactory.OpenDbConnection()
            Db.CreateTableIfNotExists(Of File)()
            ' Each call skips a table that already exists, so the step can run again without
            ' changes. File is created first, then FileRelation.
            Db.CreateTableIfNotExists(Of FileRelation)()
        End Using
    End Sub

End Class
End Namespace
