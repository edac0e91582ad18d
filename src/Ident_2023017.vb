Imports System.Runtime.CompilerServices
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports LorroTix.IdentOrmModel
Imports System.Linq.Expressions
Imports System.Data.SqlClient

Namespace LorroTix
Class Ident_2023017
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Two hours after 2023.015 and three after 2023.014, so it is stamped after the script
            ' that creates HorarioMensagemEE.
            Return New Date(2023, 8, 31, 17, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.017"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The column is picked by a lambda over the HorarioMensagemEE model rather than by a name
        ' string, as CriaCampo takes in other scripts. No exception is caught here, so a failure
        ' leaves ChildRun.
        Using c = IdentDataConnection.DBFactory.OpenDbConnection()
            ' Lida is added with "0" and False. HorarioMensagemEE must already exist from
            ' 2023.014.
            c.AddColumnIfNotExists(Of HorarioMensagemEE)(Function(x) x.Lida, Nothing, "0", False)
        End Using
    End Sub
End Class
End Namespace
