Imports ServiceStack.OrmLite
Imports LorroTix.IdentOrmModel
Imports InovarMais.Avaliacoes.Model
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix

    Friend Class Ident_2025009
        Inherits IdentHelper
        Implements IUpdateBD

        ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Identidade
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 03, 03, 12, 00, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2025.009"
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
                ' The column is added only where Candidatura already exists. This step never
                ' creates the table.
                If connection.TableExists("Candidatura") Then
                    ' The column comes from the Candidatura model, so its type follows the
                    ' Validada property.
                    connection.AddColumnIfNotExists(Of Candidatura)(Function(x) x.Validada, Nothing, "0", False)
                End If
            End Using
        End Sub

    End Class
End Namespace
