' Updates the Identificacao database by creating three class-plan tables from ORM model types,
' then running three further migration steps in a fixed order. AlteraRegistosDT and Migra_GamaIPs
' receive this update's version string, while DL54_Atualizacao takes no arguments.
Imports ServiceStack.OrmLite

Namespace LorroTix

    Class Ident_2019009
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Identificacao
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2019, 7, 2, 10, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2019.009"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' CreateTableIfNotExists leaves an existing table untouched, so repeating this block
            ' neither fails nor drops data, and the connection is disposed before the steps below
            ' run.
            Using db = IdentDataConnection.DBFactory.OpenDbConnection()
                db.CreateTableIfNotExists(Of IdentOrmModel.ConfiguradorPlanoTurma)()
                db.CreateTableIfNotExists(Of IdentOrmModel.ComentariosPlanoTurma)()
                db.CreateTableIfNotExists(Of IdentOrmModel.TemplatePlanoTurma)()
            End Using

            Dim al As New AlteraRegistosDT(Version)
            Dim dl54 As New DL54_Atualizacao
            Dim gamas As New Migra_GamaIPs(Version)

            al.Run()
            dl54.Run()
            gamas.Run()

        End Sub

    End Class

End Namespace
