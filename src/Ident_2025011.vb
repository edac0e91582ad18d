Imports ServiceStack.OrmLite
Imports LorroTix.IdentOrmModel
Imports InovarMais.Avaliacoes.Model
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix

    Friend Class Ident_2025011
        Inherits IdentHelper
        Implements IUpdateBD

        ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Identidade
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 03, 27, 15, 00, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2025.011"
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
            ' Each column is added only where its table already exists. No table is created here.
            Using connection = IdentDataConnection.DBFactory.OpenDbConnection
                If connection.TableExists("Candidatura") Then
                    connection.AddColumnIfNotExists(Of Candidatura)(Function(x) x.ObservacoesGestao, Nothing, "", True)
                End If
                If connection.TableExists("CandidaturasComunicacao") Then
                    connection.AddColumnIfNotExists(Of CandidaturasComunicacao)(Function(x) x.Assunto, Nothing, "", True)
                End If

                ' Where AtividadeExtraAluno is missing, MatriculaBy and MatriculaOn are skipped
                ' here. On such a database the table comes from CreateTableIfNotExists in
                ' 2025.013, built from the AtividadeExtraAluno model.
                If connection.TableExists("AtividadeExtraAluno") Then
                    connection.AddColumnIfNotExists(Of AtividadeExtraAluno)(Function(x) x.MatriculaBy, Nothing, "", True)
                    connection.AddColumnIfNotExists(Of AtividadeExtraAluno)(Function(x) x.MatriculaOn, Nothing, "", True)
                End If

            End Using
        End Sub

    End Class
End Namespace
