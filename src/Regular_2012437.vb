' Adds four columns to the table that Regular_2012436 creates for RepositorioAvaliacao:
' ProvaGlobal, ClassificacaoFinal, PonderacaoAvaliacao and PonderacaoProvaGlobal. It uses one
' OrmLite connection from AlunosDataConnection.DBFactory.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core.Extensions.Data
Imports ServiceStack.OrmLite

Namespace LorroTix
    Friend Class Regular_2012437
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Galmelio
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.437"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2023, 6, 1, 15, 30, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' One connection serves all four calls, and the Using block disposes it even when one
            ' of the calls throws.
            Using cnx As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection()

                ' Each column is picked by a lambda over a property of the model, so the column
                ' follows that property's name in RepositorioAvaliacao. The three trailing
                ' arguments are the same on every call.
                cnx.AddColumnIfNotExists(Of AlunosOrmModel.RepositorioAvaliacao)(Function(x) x.ProvaGlobal, Nothing, "", True)
                cnx.AddColumnIfNotExists(Of AlunosOrmModel.RepositorioAvaliacao)(Function(x) x.ClassificacaoFinal, Nothing, "", True)
                cnx.AddColumnIfNotExists(Of AlunosOrmModel.RepositorioAvaliacao)(Function(x) x.PonderacaoAvaliacao, Nothing, "", True)
                cnx.AddColumnIfNotExists(Of AlunosOrmModel.RepositorioAvaliacao)(Function(x) x.PonderacaoProvaGlobal, Nothing, "", True)

            End Using

        End Sub
    End Class
End Namespace
