' Adds the IsEmailInstitucional column to DestinatarioComunicacaoSupervisorExterna in the Ident
' database, with the column type taken from the OrmLite model property. Run forwards to MotherRun.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021001
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Using db = IdentDataConnection.DBFactory.OpenDbConnection

            ' If the table is absent nothing happens, so the step still completes on a database
            ' that never had it. AddColumnIfNotExists keeps a rerun from adding the column twice.
            If db.TableExists("DestinatarioComunicacaoSupervisorExterna") Then
                db.AddColumnIfNotExists(Of LorroTix.IdentOrmModel.DestinatarioComunicacaoSupervisorExterna)(Function(x) x.IsEmailInstitucional, Nothing, "", True)
            End If

        End Using
    End Sub


    Public Overrides Function Version() As String
        Return "2021.001"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 1, 21, 12, 00, 00)
        End Get
    End Property

End Class
End Namespace
