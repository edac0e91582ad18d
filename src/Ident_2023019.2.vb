Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2023019
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            ' Same timestamp form as 2023.020 and 2023.021, which follow at fifteen-minute steps.
            Return New DateTime(2023, 10, 23, 16, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.019"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is unused, so Frequentado is created the same way for every school key.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' A fresh connection is opened from IdentDataConnection.DBFactory and disposed at End
        ' Using. Nothing is caught, so a failed create ends ChildRun with the exception.
        Using c = IdentDataConnection.DBFactory.OpenDbConnection()
            ' Only a missing Frequentado table is created. An existing one keeps its current
            ' columns and rows.
            c.CreateTableIfNotExists(Of IdentOrmModel.Frequentado)()
        End Using
    End Sub
End Class
End Namespace
