' Sets up the AtividadeExtra tables in the Identidade database. If AtividadeExtra already holds
' rows, the sub returns and creates nothing. If the table exists but is empty, it and several
' related tables are dropped so they can be rebuilt from the current models. Every model table is
' then created only where it is missing.
Imports ServiceStack.OrmLite
Imports LorroTix.IdentOrmModel
Imports InovarMais.Avaliacoes.Model
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix

    Friend Class Ident_2025013
        Inherits IdentHelper
        Implements IUpdateBD

        ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Identidade
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 04, 23, 15, 00, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2025.013"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Basear se em próximo Update vai em ChildRun (com ef.executeUpdate ou execute2 com using)
        ''' Basear se em Funçoes para executar X ou Q com using Fora do ChidrRun
        ''' Em ChildRun esta protegido para ser executado Dentro do Using
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using connection = IdentDataConnection.DBFactory.OpenDbConnection

                If connection.TableExists("AtividadeExtra") Then

                    ' The row count alone decides between keeping everything and rebuilding; an
                    ' empty table is treated as safe to drop.
                    Dim total As Long = connection.Count(Of AtividadeExtra)()

                    ' Returning here also skips every CreateTableIfNotExists below, so tables
                    ' missing at this point stay missing.
                    If total > 0 Then
                        'Atividades Extra estão em Migração
                        'Nada a fazer
                        'Não podemos apagar nada !
                        Return
                    Else
                        'Drop das tabelas criadas anteriormente
                        connection.DropTable(Of AtividadeExtra)()
                        ' Each drop runs only when its table is present, since earlier states of
                        ' the database may lack some of them.
                        If connection.TableExists("AtividadeExtraAnoEscolar") Then connection.DropTable(Of AtividadeExtraAnoEscolar)()
                        If connection.TableExists("AtividadeExtraHorario") Then connection.DropTable(Of AtividadeExtraHorario)()
                        If connection.TableExists("AtividadeExtraTecnico") Then connection.DropTable(Of AtividadeExtraTecnico)()

                        ' These two tables are removed with plain DROP TABLE and are not created
                        ' again in the list below.
                        If (connection.TableExists("AtividadeExtraInscricao")) Then
                            connection.ExecuteNonQuery("DROP TABLE AtividadeExtraInscricao;")
                        End If
                        If (connection.TableExists("AtividadeExtraMatricula")) Then
                            connection.ExecuteNonQuery("DROP TABLE AtividadeExtraMatricula;")
                        End If
                    End If

                End If

                'slq Create

                connection.CreateTableIfNotExists(Of AtividadeExtra)()
                ' Tables not dropped above, such as AtividadeExtraSumario, keep their existing
                ' structure and data, because CreateTableIfNotExists leaves present tables
                ' untouched.
                connection.CreateTableIfNotExists(Of AtividadeExtraAnoEscolar)()
                connection.CreateTableIfNotExists(Of AtividadeExtraTecnico)()
                ' AtividadeExtraAluno is never dropped here. Ident_2025011 later adds MatriculaBy
                ' and MatriculaOn to it only when this table exists.
                connection.CreateTableIfNotExists(Of AtividadeExtraAluno)()
                connection.CreateTableIfNotExists(Of AtividadeExtraHorario)()
                connection.CreateTableIfNotExists(Of AtividadeExtraSumario)()
                connection.CreateTableIfNotExists(Of AtividadeExtraSumarioProfessor)()
                connection.CreateTableIfNotExists(Of AtividadeExtraAlunoFalta)()
                connection.CreateTableIfNotExists(Of AtividadeExtraAvaliacao)()

                connection.CreateTableIfNotExists(Of AtividadeExtraConfigHorario)()
                connection.CreateTableIfNotExists(Of AtividadeExtraConfigGeral)()
                connection.CreateTableIfNotExists(Of AtividadeExtraConfigPeriodo)()
                connection.CreateTableIfNotExists(Of AtividadeExtraConfigTipo)()

                connection.CreateTableIfNotExists(Of AtividadeExtraPercurso)()
                connection.CreateTableIfNotExists(Of AtividadeExtraPercursoAtividade)()

                connection.CreateTableIfNotExists(Of AtividadeExtraPercursoPeriodo)()
                connection.CreateTableIfNotExists(Of AtividadeExtraPeriodoExcecao)()

                connection.CreateTableIfNotExists(Of AtividadeExtraPercursoInscricao)()
            End Using
        End Sub

    End Class
End Namespace
