' Changes the internal code of one course, found by its exact name and internal code 576, to 578.
' ChildRun looks up the key, stops when nothing matches and updates that row by key; pkEscola is
' unused and Run defers to the inherited MotherRun. After one run the course no longer carries
' 576, so a rerun finds nothing and exits.
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix

    Friend Class Profij_201318 : Inherits ProfijHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.InovarDb
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 8, 1, 12, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)


            Dim strSql As String
            Dim dt As DataTable

            strSql = "select pk_curso from c_curso " & _
                "where nome = '" & "Assistente Familiar e de Apoio à Comunidade" & "'" & _
                " and codigo_interno = 576"

            dt = SQL.Q([Shared].BdItem.InovarDb, strSql, SQL.EmptyParam)

            If dt.Rows.Count = 0 Then
                Exit Sub
            End If
            ' Only the first cell is taken, so if several rows matched, only the first course is
            ' re-coded.
            Dim PkCursoOk As Integer = dt.FirstCell(Of Integer)(0)


            strSql = "update c_curso" & _
                " set codigo_interno = 578" & _
                " where pk_curso = " & PkCursoOk

            SQL.X([Shared].BdItem.InovarDb, strSql, SQL.EmptyParam)
        End Sub


        Public Overrides Function Version() As String
            Return "2013.18" ' Deve ter três algarismos caso tenha major menor que 10.
        End Function


    End Class
End Namespace
