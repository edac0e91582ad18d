' Declares an update for the Ident database whose ChildRun creates the LogPermanente table from
' its OrmLite model only when the table is missing, so a rerun does not fail on an existing table.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports LorroTix
Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite
Namespace LorroTix
Class Ident_2019021
    Inherits IdentHelper
    Implements IUpdateBD
    Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 9, 25, 12, 50, 0)
        End Get
    End Property
    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public Overrides Function Version() As String
        'Apenas 1 Update por dia!!
        Return "2018.021"
    End Function

    ''' <summary>
    ''' Passes the school key on to the inherited MotherRun.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Overrides Sub ChildRun(pkEscola As Integer)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            db.CreateTableIfNotExists(Of LogPermanente)()
        End Using
    End Sub
End Class
End Namespace
