' Adds a CodigoInterno column to R_Requisitantes. It then makes sure a requisitioner named
' "Escola" with internal code "999" exists, and inserts one if none is found.
Imports InovarMais
Imports InovarMais.Core

Namespace LorroTix
Class Gallerex_2009196
    Inherits GallerexHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualizacao 2009.196"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BD_SAS
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 12, 6, 18, 0, 0)
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2009.196"
    End Function
    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The column must exist before the query and insert below, since both use CodigoInterno.
        CriaCampo("CodigoInterno", "R_Requisitantes", "VARCHAR(50) NULL", "''")

        Dim Nome As String = "Escola"
        Dim CodigoInterno As String = "999"

        Dim Query As String

        ' A row matches only if both name and code match, so an "Escola" with another code does
        ' not stop the insert. Only the row count is used.
        Query = "SELECT PK_Requisitante FROM R_Requisitantes WHERE (Nome = '" & Nome & "') AND (CodigoInterno = '" & CodigoInterno & "') " &
              "GROUP BY PK_Requisitante "

        Dim dt As DataTable = SQL.Q(BD_SAS, Query, SQL.EmptyParam)

        ' The new row is inactive, with Activo 0, FK_Utilizador 0 and TipoRequisitante 'ND'. A
        ' rerun finds it and inserts nothing.
        If dt.Rows.Count = 0 Then

            Query = "INSERT INTO R_Requisitantes (FK_Escola, TipoRequisitante, Nome, Activo, FK_Utilizador, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, CodigoInterno) "
            Query += "VALUES (1, 'ND', '" & Nome & "', 0, 0, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "', '" & CodigoInterno & "') "

            SQL.X(BD_SAS, Query, SQL.EmptyParam)

        End If

    End Sub
End Class
End Namespace
