Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2023022
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            ' This timestamp is earlier in the day than those of 2023.019 to 2023.021, although
            ' its version string is higher.
            Return New DateTime(2023, 10, 23, 10, 45, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.022"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is not read.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Connection handling matches 2023.019 and 2023.020: opened from DBFactory, disposed by
        ' Using, exceptions not caught.
        Using c = IdentDataConnection.DBFactory.OpenDbConnection()
            ' An existing EmailLogProvasRecuperacao table is left as it is. Only a missing one is
            ' created from the model.
            c.CreateTableIfNotExists(Of IdentOrmModel.EmailLogProvasRecuperacao)()
        End Using
    End Sub
End Class
End Namespace
