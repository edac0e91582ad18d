Imports InovarMais.Core
Imports ServiceStack.OrmLite

Namespace LorroTix
    ''' <summary>
    ''' Database update step for the BdItem.IdentYear database, pairing IUpdateBD metadata with the
    ''' IdentHelper base that Run hands off to.
    ''' </summary>
    Class Ident_2020007
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.IdentYear
            End Get
        End Property

        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                ' A fixed timestamp, so every call returns the same value rather than the current
                ' time.
                Return New DateTime(2020, 5, 5, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.007"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' Run does no work itself; the schema changes sit in ChildRun, the Overrides hook of
            ' IdentHelper.
            MyBase.MotherRun(pkEscola)
        End Sub
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The Using block disposes the connection when ChildRun ends, including when a
            ' statement throws.
            Using db = IdentDataConnection.DBFactory.OpenDbConnection
                ' Texto is widened and the attachment table created only when
                ' S_SumarioAdendaMensagem is new in this run; an existing message table skips
                ' both.
                If Not db.TableExists("S_SumarioAdendaMensagem") Then
                    db.CreateTableIfNotExists(Of IdentOrmModel.SumarioAdendaMensagem)()
                    ' Both calls are if-not-exists, so a rerun after a partial failure skips
                    ' tables already made.
                    db.CreateTableIfNotExists(Of IdentOrmModel.SumarioAdendaMensagemAnexo)()
                    If db.ColumnExists(Of IdentOrmModel.SumarioAdendaMensagem)("Texto") Then
                        ' VARCHAR(MAX) is SQL Server syntax, so this statement assumes that
                        ' engine.
                        db.ExecuteSql("ALTER TABLE S_SumarioAdendaMensagem ALTER COLUMN Texto VARCHAR(MAX);")
                    End If
                End If

                ' Needs S_SumarioAdendaConsulta from step 2020.003; MensagensEncerradas is added
                ' only if missing.
                If db.TableExists("S_SumarioAdendaConsulta") Then
                    db.AddColumnIfNotExists(Of IdentOrmModel.SumarioAdendaConsulta)(Function(x) x.MensagensEncerradas, Nothing, "", True)
                End If


            End Using
        End Sub
    End Class
End Namespace
