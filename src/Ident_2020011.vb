' Fills PeriodoClassico on every OrganizacaoPeriodo row of the Ident database from that row's
' DesignacaoCurta text. All rows are loaded into memory, adjusted in one loop and written back
' with a single SaveAll. Rows that match no rule are saved with their existing value.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports System.Data
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2020011
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Using db = IdentDataConnection.DBFactory.OpenDbConnection()

            Dim lstOP = db.Select(Of OrganizacaoPeriodo).ToList

            For Each item In lstOP

                ' This is a substring test, unlike the exact matches below, so any short name
                ' containing "1.º", such as "1.º T", gets 1. DesignacaoCurta must be non-null for
                ' this call.
                If item.DesignacaoCurta.Contains("1.º") Then
                    item.PeriodoClassico = 1
                End If

                If {"2.º T", "2.º P"}.Contains(item.DesignacaoCurta) Then
                    item.PeriodoClassico = 2
                End If

                If item.DesignacaoCurta = "3.º T" Then
                    ' An exact "3.º T" gets 0, while "3.º P" is set to 3 by the list below, and
                    ' "2.º S" also gets 3, not 2.
                    item.PeriodoClassico = 0
                End If

                If {"4.º T", "2.º S", "3.º P"}.Contains(item.DesignacaoCurta) Then
                    item.PeriodoClassico = 3
                End If

            Next

            db.SaveAll(lstOP)

        End Using

    End Sub


    Public Overrides Function Version() As String
        Return "2020.011"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 6, 18, 12, 00, 00)
        End Get
    End Property

End Class
End Namespace
