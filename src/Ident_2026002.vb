' First adds three fields through CriaCampo: FilhoAntigoAluno to I_IdentAluno, and
' ValidadeDocIdent and EntidadeEmpregadora to D_EncarregadoEducacao. It then creates the Filiacao
' and MatriculaDadosExtra tables when they are absent.
Imports System.Data
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Ident_2026002
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 2, 19, 16, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.002"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' CriaCampo takes the column name, the table and the type, and these calls run before this
        ' method opens its own connection.
        CriaCampo("FilhoAntigoAluno", "I_IdentAluno", BDs.DataType.BIT)
        CriaCampo("ValidadeDocIdent", "D_EncarregadoEducacao", BDs.DataType.DATETIME)
        CriaCampo("EntidadeEmpregadora", "D_EncarregadoEducacao", BDs.DataType.VARCHAR_255)

        Using db As IDbConnection = DBFactory.OpenDbConnection()
            ' IfNotExists keeps a rerun from failing on tables that are already present.
            db.CreateTableIfNotExists(Of IdentOrmModel.Filiacao)()
            db.CreateTableIfNotExists(Of IdentOrmModel.MatriculaDadosExtra)()
        End Using
    End Sub

End Class
End Namespace
