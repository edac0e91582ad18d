Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports LorroTix
Imports ServiceStack.OrmLite

Namespace LorroTix
''' <summary>
''' Schema update for the Ident database. Run passes the school key to the inherited MotherRun, and
''' ChildRun creates four ORM tables when absent and then widens A_Atas.TextoAta to VARCHAR(MAX).
''' </summary>
Class Ident_2019030
    Inherits IdentHelper
    Implements IUpdateBD
    Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' A fixed timestamp that identifies when this update was made. Shadows hides the base
            ' class's CreatedOn.
            Return New Date(2019, 12, 9, 18, 0, 0)
        End Get
    End Property
    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            ' Targets the Ident database.
            Return BdItem.Ident
        End Get
    End Property

    Public Overrides Function Version() As String
        'Apenas 1 Update por dia!!
        Return "2019.030"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The ALTER on A_Atas needs that table to exist, which is why it comes after the
    ''' CreateTableIfNotExists calls.
    ''' </summary>
    Overrides Sub ChildRun(pkEscola As Integer)
        ' The one connection is shared by every statement below and closed at End Using.
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            ' CreateTableIfNotExists leaves existing tables and their rows untouched.
            db.CreateTableIfNotExists(Of IdentOrmModel.Departamento)()
            db.CreateTableIfNotExists(Of IdentOrmModel.DepartamentoGrupo)()
            db.CreateTableIfNotExists(Of IdentOrmModel.Atas)()
            db.CreateTableIfNotExists(Of IdentOrmModel.AtasOutrosElementos)()

            db.ExecuteSql("ALTER TABLE A_Atas ALTER COLUMN TextoAta VARCHAR(MAX)")
        End Using
    End Sub
End Class
End Namespace
