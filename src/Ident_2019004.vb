Imports LorroTix.IdentOrmModel.CriteriosSemestre
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Ident_2019004
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Fixed value, identical on every call.
            Return New Date(2019, 02, 19, 10, 00, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2019.004"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola goes unused; the table is the same whatever key is passed.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Creates the table only when it is missing, so a rerun keeps existing rows. Nothing is
        ' seeded here.
        Using dbConn = IdentDataConnection.DBFactory.OpenDbConnection
            ' OrmLite derives the table's name and columns from the
            ' AnosCriteriosAvaliacaoSemestres class, so schema changes are made on that type.
            dbConn.CreateTableIfNotExists(Of AnosCriteriosAvaliacaoSemestres)()
        End Using

    End Sub

End Class
End Namespace
