' Rebuilds the Candidatura tables from their current ORM models, but only when the Candidatura
' table is missing or empty, so no Candidatura rows are discarded. When the rebuild is allowed, it
' drops each of the eight tables that exists and recreates them along with a new
' CandidaturasComunicacao table. It then widens two columns and adds ContaSmtp to
' CandidaturasConfig. Run forwards the school key to the inherited MotherRun, and all of ChildRun
' uses one connection.
Imports InovarMais.Core
Imports ServiceStack.OrmLite
Namespace LorroTix
#Region "Directorio-Tecnico"
    Class Ident_2024014 : Inherits IdentHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Ident
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2024, 11, 11, 13, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2024.014"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using db = DBFactory.OpenDbConnection
                ' Candidatura alone decides whether the rebuild happens: even one row there
                ' returns before any table is touched. If Candidatura is empty, the related tables
                ' are dropped whatever they contain.
                If db.TableExists("Candidatura") Then
                    'Tem la dados, nada feito ate agora
                    If db.Count(Of IdentOrmModel.Candidatura)() > 0 Then Return
                    'Não tem dados e vamos criar para ela
                    db.DropTable(Of IdentOrmModel.Candidatura)()
                End If
                ' Each drop is guarded by an existence check, so a database that never got some of
                ' these tables still passes through.
                If db.TableExists("CandidaturaResposta") Then db.DropTable(Of IdentOrmModel.CandidaturaResposta)()
                If db.TableExists("CandidaturaFormulario") Then db.DropTable(Of IdentOrmModel.CandidaturaFormulario)()
                If db.TableExists("CandidaturasConfigFormulario") Then db.DropTable(Of IdentOrmModel.CandidaturasConfigFormulario)()
                If db.TableExists("CandidaturasComunicacaoTemplate") Then db.DropTable(Of IdentOrmModel.CandidaturasComunicacaoTemplate)()
                If db.TableExists("CandidaturasConfig") Then db.DropTable(Of IdentOrmModel.CandidaturasConfig)()
                If db.TableExists("CandidaturasPagamento") Then db.DropTable(Of IdentOrmModel.CandidaturasPagamento)()
                If db.TableExists("CandidaturasHistorico") Then db.DropTable(Of IdentOrmModel.CandidaturasHistorico)()
                ' Recreation follows all the drops, so each table is built fresh from the current
                ' model. None of the eight survives the drops, so each one is created here.
                db.CreateTableIfNotExists(Of IdentOrmModel.Candidatura)
                db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturaResposta)
                db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturaFormulario)
                db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturasConfigFormulario)
                db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturasComunicacaoTemplate)
                db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturasConfig)
                db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturasPagamento)
                db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturasHistorico)
                ' CandidaturasComunicacao is only created, never dropped first, so an existing
                ' copy is kept unchanged.
                db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturasComunicacao)
                ' The widening repeats the earlier update's ALTERs because the recreated tables
                ' take their column sizes from the models again.
                If db.TableExists("CandidaturaResposta") Then
                    Dim sql = "ALTER TABLE CandidaturaResposta ALTER COLUMN Resposta VARCHAR(MAX)"
                    db.ExecuteSql(sql)
                End If
                If db.TableExists("CandidaturasConfigFormulario") Then
                    Dim sql = "ALTER TABLE CandidaturasConfigFormulario ALTER COLUMN Json VARCHAR(MAX)"
                    db.ExecuteSql(sql)
                End If
                ' ContaSmtp uses the same argument pattern as the DL54_Processo column. It is
                ' skipped when the column already exists, for instance when the model created it
                ' with the table.
                If db.TableExists("CandidaturasConfig") Then db.AddColumnIfNotExists(Of IdentOrmModel.CandidaturasConfig)(Function(x) x.ContaSmtp, Nothing, "", True)
            End Using
        End Sub

    End Class
#End Region
End Namespace
