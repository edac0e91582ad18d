' Adds an Estado column to the DestinatarioComunicacaoSupervisorExterna table of the Ident
' database through an ORM model expression. It sits inside the shared update pattern, where Run
' forwards to MotherRun.
Imports InovarMais.Core
Imports ServiceStack.OrmLite
Namespace LorroTix
#Region "Directorio-Tecnico"
    Class Ident_2024004 : Inherits IdentHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Ident
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2024, 2, 8, 17, 30, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2024.004"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using db = DBFactory.OpenDbConnection
                ' The column is picked by a lambda over the model, so its name follows the
                ' property. The arguments 2, "0" and True go to AddColumnIfNotExists as given, and
                ' an existing column is left alone.
                db.AddColumnIfNotExists(Of IdentOrmModel.DestinatarioComunicacaoSupervisorExterna)(Function(x) x.Estado, 2, "0", True)
            End Using
        End Sub

    End Class
#End Region
End Namespace
