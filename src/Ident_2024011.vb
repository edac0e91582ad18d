' Creates the eight Candidatura-related tables from their ORM models on one connection, then
' widens a Resposta column and a Json column to VARCHAR(MAX). Run forwards the school key to the
' inherited MotherRun. A later update in this set drops and recreates these same tables when
' Candidatura holds no rows.
Imports InovarMais.Core
Imports ServiceStack.OrmLite
Namespace LorroTix
#Region "Directorio-Tecnico"
    Class Ident_2024011 : Inherits IdentHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Ident
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2024, 9, 16, 13, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2024.011"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using db = DBFactory.OpenDbConnection
                ' Each call skips a table that already exists, so a rerun keeps existing tables
                ' and rows and only fills in what is missing.
                db.CreateTableIfNotExists(Of IdentOrmModel.Candidatura)
                db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturaResposta)
                db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturaFormulario)
                db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturasConfigFormulario)
                db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturasComunicacaoTemplate)
                db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturasConfig)
                db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturasPagamento)
                db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturasHistorico)
                ' The ALTERs come after creation so the columns exist. Each is guarded on its own,
                ' and running one again on an already widened column changes nothing.
                If db.TableExists("CandidaturaResposta") Then
                    Dim sql = "ALTER TABLE CandidaturaResposta ALTER COLUMN Resposta VARCHAR(MAX)"
                    db.ExecuteSql(sql)
                End If
                If db.TableExists("CandidaturasConfigFormulario") Then
                    Dim sql = "ALTER TABLE CandidaturasConfigFormulario ALTER COLUMN Json VARCHAR(MAX)"
                    db.ExecuteSql(sql)
                End If

            End Using
        End Sub

    End Class
#End Region
End Namespace
