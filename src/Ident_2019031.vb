' Widens the Fundamentacao column of dl54_processomedidas to VARCHAR(MAX) as an Ident database
' update.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports LorroTix
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2019031
    Inherits IdentHelper
    Implements IUpdateBD
    Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 12, 20, 12, 0, 0)
        End Get
    End Property
    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public Overrides Function Version() As String
        'Apenas 1 Update por dia!!
        Return "2019.031"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Overrides Sub ChildRun(pkEscola As Integer)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            ' The guard lets databases without this table skip the ALTER, and a rerun only repeats
            ' the same widening.
            If db.TableExists("dl54_processomedidas") Then
                db.ExecuteSql("ALTER TABLE dl54_processomedidas ALTER COLUMN Fundamentacao VARCHAR(MAX)")
            End If
        End Using
    End Sub
End Class
End Namespace
