Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2023015
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            ' One hour after 2023.014, so its CreatedOn follows that script's.
            Return New DateTime(2023, 8, 31, 15, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.015"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Run adds nothing beyond passing the school key to MotherRun.
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The connection is opened only for this one call and closed by the Using block. Errors
        ' from the create are not caught, so they leave ChildRun.
        Using c = IdentDataConnection.DBFactory.OpenDbConnection()
            ' Leaves RequestAccessToken unchanged when it already exists, e.g. when 2023.010
            ' already created it.
            c.CreateTableIfNotExists(Of IdentOrmModel.RequestAccessToken)()
        End Using
    End Sub
End Class
End Namespace
