Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2023008
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 8, 31, 8, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.008"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' ChildRun ignores pkEscola; Migrate works on the connection from
        ' IdentDataConnection.DBFactory instead.
        Me.Migrate()
    End Sub

    ''' <summary>
    ''' Creates AtendimentoDT only when no table of that name exists. An existing table is left
    ''' untouched, whatever its columns.
    ''' </summary>
    Public Sub Migrate()
        ' Any exception from opening the connection, checking or creating the table is caught and
        ' dropped, so Run returns normally and no error reaches the caller.
        Try
            ' The connection is opened per call and disposed by Using, including when CreateTable
            ' throws.
            Using c = IdentDataConnection.DBFactory.OpenDbConnection()

                ' Unlike the later scripts, which call CreateTableIfNotExists, this does the
                ' existence test and the create as two separate calls.
                If Not c.TableExists("AtendimentoDT") Then
                    c.CreateTable(Of IdentOrmModel.AtendimentoDT)()
                End If
            End Using
        Catch ex As Exception

        End Try
    End Sub
End Class
End Namespace
