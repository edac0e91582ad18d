' For the 2017 school year, finds grade rows whose period grade is in a listed value set but whose
' matching Positiva flag is still 0, and saves them to d_log as a serialized backup. It then sets
' those flags to 1. The value set is '3' to '5' for FK_Ano 18 to 23 and '10' to '20' for FK_Ano
' 47. The select and the update use templates filled with the same year list and condition, so the
' logged rows are the ones the updates target. The backup must run first, because once a flag is 1
' the row no longer matches.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports ServiceStack.Text

Namespace LorroTix

Friend Class Regular_2012323

    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' {0} takes the FK_Ano list and {1} takes one period's grade test together with its flag
        ' test.
        Dim preSql = "select PK_LinhaMatriculaNota, Nota1P, Nota2P, Nota3P, Nota1PPositiva, Nota2PPositiva, Nota3PPositiva from M_Turma join M_Matricula on pk_turma = FK_Turma join M_LinhaMatricula on PK_Matricula = FK_Matricula join M_LinhaMatriculaNotas on PK_LinhaMatricula = FK_LinhaMatricula where FK_Ano in {0} and {1} and anolectivo = 2017"
        ' Six queries cover three periods for each of two year groups. The first one seeds the
        ' table that the other five are merged into.
        Dim dt = SQL.Q(Bd, preSql.FormatWith("(18,19,20,21,22,23)", "Nota1P in ('3', '4', '5') and Nota1PPositiva = 0"), SQL.EmptyParam)
        dt.Merge(SQL.Q(Bd, preSql.FormatWith("(18,19,20,21,22,23)", "Nota2P in ('3', '4', '5') and Nota2PPositiva = 0"), SQL.EmptyParam))
        dt.Merge(SQL.Q(Bd, preSql.FormatWith("(18,19,20,21,22,23)", "Nota3P in ('3', '4', '5') and Nota3PPositiva = 0"), SQL.EmptyParam))
        dt.Merge(SQL.Q(Bd, preSql.FormatWith("(47)", "Nota1P in ('10', '11', '12', '13', '14', '15', '16', '17', '18', '19', '20') and Nota1PPositiva = 0"), SQL.EmptyParam))
        dt.Merge(SQL.Q(Bd, preSql.FormatWith("(47)", "Nota2P in ('10', '11', '12', '13', '14', '15', '16', '17', '18', '19', '20') and Nota2PPositiva = 0"), SQL.EmptyParam))
        dt.Merge(SQL.Q(Bd, preSql.FormatWith("(47)", "Nota3P in ('10', '11', '12', '13', '14', '15', '16', '17', '18', '19', '20') and Nota3PPositiva = 0"), SQL.EmptyParam))
        ' The table name is set here, before dt is serialized into the log text.
        dt.TableName = "backup"
        Dim p = dt.Serialize
        ' The serialized backup is put straight into the SQL literal after EscapeToSql. createdby
        ' records the version string.
        SQL.X(Bd, "insert into d_log (tipo, descricao, createdon, createdby) values ('NOTASNEGATIVASCEFQUEAFINALSAOPOSITIVAS', '" & p.EscapeToSql & "', getdate(), '2012.323')", SQL.EmptyParam)
        ' {0} is the flag column to set, and {1} and {2} repeat the year list and condition from
        ' the select.
        Dim updateSql = "update M_LinhaMatriculaNotas set {0} = 1 from M_Turma join M_Matricula on pk_turma = FK_Turma join M_LinhaMatricula on PK_Matricula = FK_Matricula join M_LinhaMatriculaNotas on PK_LinhaMatricula = FK_LinhaMatricula where FK_Ano in {1} and {2} and anolectivo = 2017"
        ' Example: a year-18 row with Nota1P '4' and Nota1PPositiva 0 gets Nota1PPositiva 1. Its
        ' other period flags change only if their own conditions match.
        SQL.X(Bd, updateSql.FormatWith("Nota1PPositiva", "(18,19,20,21,22,23)", "Nota1P in ('3', '4', '5') and Nota1PPositiva = 0"), SQL.EmptyParam)
        SQL.X(Bd, updateSql.FormatWith("Nota2PPositiva", "(18,19,20,21,22,23)", "Nota2P in ('3', '4', '5') and Nota2PPositiva = 0"), SQL.EmptyParam)
        SQL.X(Bd, updateSql.FormatWith("Nota3PPositiva", "(18,19,20,21,22,23)", "Nota3P in ('3', '4', '5') and Nota3PPositiva = 0"), SQL.EmptyParam)
        ' Grades are compared as text, so only these exact strings match. A value such as '9' or
        ' '10.5' is left unchanged.
        SQL.X(Bd, updateSql.FormatWith("Nota1PPositiva", "(47)", "Nota1P in ('10', '11', '12', '13', '14', '15', '16', '17', '18', '19', '20') and Nota1PPositiva = 0"), SQL.EmptyParam)
        SQL.X(Bd, updateSql.FormatWith("Nota2PPositiva", "(47)", "Nota2P in ('10', '11', '12', '13', '14', '15', '16', '17', '18', '19', '20') and Nota2PPositiva = 0"), SQL.EmptyParam)
        SQL.X(Bd, updateSql.FormatWith("Nota3PPositiva", "(47)", "Nota3P in ('10', '11', '12', '13', '14', '15', '16', '17', '18', '19', '20') and Nota3PPositiva = 0"), SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.323"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 7, 19, 11, 11, 0)
        End Get
    End Property

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Proinfante
        End Get
    End Property

    ''' <summary>
    ''' Only forwards pkEscola to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class

End Namespace
