' Drops every dbo table in the EnsinoBasico database whose name starts with
' CA_SintesesDominiosIntercalares_unused. It is built in the same IUpdateBD and CadernetaHelper
' shape as the other Caderneta steps.
Imports InovarMais
Imports InovarMais.Core

Namespace LorroTix
Friend Class Caderneta_2013002
    Inherits CadernetaHelper
    Implements IUpdateBD

    Public Shadows ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.EnsinoBasico
        End Get
    End Property

    Public Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 9, 24, 12, 5, 0)
        End Get
    End Property

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Try
            ' In LIKE each _ also matches any single character. The drops succeed only while the
            ' Trig_PDT trigger is disabled, which BDs.setTableAllowed(True, ...) does.
            Using tbls As DataTable = SQL.Q(Core.Shared.BdItem.EnsinoBasico, "select distinct T.Name from sys.tables T where T.name like 'CA_SintesesDominiosIntercalares_unused%' and SCHEMA_NAME(schema_id) = 'dbo'", SQL.EmptyParam)
                For Each tbl As DataRow In tbls.Rows
                    ' Puts the name in brackets and doubles any ] inside it, so a]b becomes
                    ' [a]]b].
                    SQL.Q(Core.Shared.BdItem.EnsinoBasico, "DROP TABLE [" & Replace(CStr(Core.Extensions.Data.DataRows.Try(tbl, "Name")), "]", "]]") & "]", SQL.EmptyParam)
                Next
            End Using
        Catch ex As Exception
            ' Reached if the sys.tables query or any drop throws. TABLE_NAME is aliased to Name,
            ' so the same column is read. Only tables still present are listed, and an error here
            ' is not caught.
            Using tbls As DataTable = SQL.Q(Core.Shared.BdItem.EnsinoBasico, "select distinct TABLE_NAME Name from INFORMATION_SCHEMA.TABLES where TABLE_NAME like 'CA_SintesesDominiosIntercalares_unused%' and TABLE_SCHEMA = 'dbo'", SQL.EmptyParam)
                For Each tbl As DataRow In tbls.Rows
                    SQL.Q(Core.Shared.BdItem.EnsinoBasico, "DROP TABLE [" & Replace(CStr(Core.Extensions.Data.DataRows.Try(tbl, "Name")), "]", "]]") & "]", SQL.EmptyParam)
                Next
            End Using
        End Try
    End Sub

    Public Overrides Function Version() As String
        Return "2013.002"
    End Function

End Class
End Namespace
