Imports i9.Services
Imports System.Data.SqlClient
Imports ServiceStack.OrmLite
Imports InovarMais.Core.[Shared]

Namespace LorroTix
''' <summary>
''' Creates three tables in the Aluno database through ServiceStack OrmLite, with each table's
''' layout taken from an AlunosOrmModel class.
''' </summary>
Class Regular_2012432
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Aluno
        End Get
    End Property

    ''' <summary>
    ''' Like the other upgrades, the version is the class name's digits with a dot after the fourth.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.432"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2023, 1, 19, 18, 44, 0)
        End Get
    End Property

#End Region 'Properties

#Region "Methods"

    ''' <summary>
    ''' Run only passes pkEscola on to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is ignored, because the three tables serve the whole database and are not created
    ''' per school.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' CreateTableIfNotExists leaves existing tables untouched, so a rerun does not fail or
        ' drop data. The Using block disposes the connection.
        Using db = AlunosDataConnection.DBFactory.OpenDbConnection()
            ' OrmLite builds each table's columns from the properties of the model class it is
            ' given.
            db.CreateTableIfNotExists(Of AlunosOrmModel.EpocaRecupArtistico)
            db.CreateTableIfNotExists(Of AlunosOrmModel.EpocaRecupInscricaoArtistico)
            db.CreateTableIfNotExists(Of AlunosOrmModel.EpocaRecupProvaArtistico)
        End Using
    End Sub

#End Region 'Methods

End Class
End Namespace
