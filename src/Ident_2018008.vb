' Repairs parent birth dates in IdentAluno that hold the literal date used in the filter. It first
' copies the affected rows into a scratch table, then sets each matching date column to NULL. The
' copy must run before the updates, because afterwards no row would match the filter.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports LorroTix.TORMERIO

Namespace LorroTix
Friend Class Ident_2018008
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 08, 31, 16, 45, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.008"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        'CÓPIA DE SEGURANÇA OCASIONAL DA TABELA ALTERADA
        Dim newName = "dbo.tmp_I_IdentAluno_DataNascFiliacaoAlteradas"
        ' Selects the key and both parent date columns. The WHERE is appended as text because
        ' either column alone qualifies a row.
        Dim query As String = DB.Select(IdentAluno.Columns.Pk_IdentAluno,
                                      IdentAluno.Columns.DataNascimento_Mae,
                                      IdentAluno.Columns.DataNascimento_Pai).From(IdentAluno.Schema).BuildSqlStatement()
        query &= " WHERE " & String.Join(" OR ", {IdentAluno.Columns.DataNascimento_Mae & " = '1900-01-01'",
                                                IdentAluno.Columns.DataNascimento_Pai & " = '1900-01-01'"})

        ' Turns the select into a SELECT INTO by inserting the target before FROM. Any earlier
        ' copy is dropped first, so a rerun does not stop on an existing table.
        query = "IF OBJECT_ID('" + newName + "', 'U') IS NOT NULL DROP TABLE " + newName + "; " &
            query.Replace(" FROM ", " INTO " & newName & " FROM ")
        SQL.X(Bd, query)

        'RESET ÀS DATAS MAL ALTERADAS
        Dim updateValue As String = "UPDATE " & TORMERIO.Tables.IdentAluno & " SET {0} = NULL WHERE {0} = '1900-01-01'"

        ' Each column gets its own update. A row where only the mother's date matches is copied
        ' whole, but only DataNascimento_Mae is cleared.
        SQL.X(Bd, String.Format(updateValue, IdentAluno.Columns.DataNascimento_Mae))
        SQL.X(Bd, String.Format(updateValue, IdentAluno.Columns.DataNascimento_Pai))

    End Sub

End Class
End Namespace
