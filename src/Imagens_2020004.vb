' Widens the CloudId column of the File table in the Imagens database to VARCHAR(250). Run passes
' pkEscola to the inherited MotherRun, and ChildRun checks both the table and the column before
' altering.
Imports ServiceStack.OrmLite
Imports LorroTix.ImagensOrmModel
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Imagens_2020004
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 5, 29, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2020.004"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Using Db = ImagensDataConnection.DBFactory.OpenDbConnection()
            If Db.TableExists("File") AndAlso Db.ColumnExists(Of File)("CloudId") Then
                ' File is a reserved word in T-SQL, hence the brackets. The ALTER runs only when
                ' both checks above pass; otherwise the step does nothing.
                Db.ExecuteSql("ALTER TABLE [File] ALTER COLUMN CloudId VARCHAR(250);")
            End If
        End Using
    End Sub

End Class
End Namespace
