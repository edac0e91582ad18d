' Widens the Descricao column of DL54_ProcessoLog to VARCHAR(8000) as an Ident database update.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports LorroTix
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2019027
    Inherits IdentHelper
    Implements IUpdateBD
    Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 11, 12, 18, 0, 0)
        End Get
    End Property
    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public Overrides Function Version() As String
        'Apenas 1 Update por dia!!
        Return "2019.027"
    End Function

    ''' <summary>
    ''' Run only forwards the school key to the inherited MotherRun.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Overrides Sub ChildRun(pkEscola As Integer)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            ' The existence check lets databases without this table skip the change instead of
            ' failing on ALTER TABLE.
            If db.TableExists("DL54_ProcessoLog") Then
                db.ExecuteSql("ALTER TABLE DL54_ProcessoLog ALTER COLUMN Descricao VARCHAR(8000);")
            End If
        End Using
    End Sub
End Class
End Namespace
