' Data repair step that fills TransitaAno on matricula lines of school year 2013 that were created
' by one fixed CreatedBy value and are still null. For each affected matricula it looks at that
' matricula's lines that already have a TransitaAno. It writes 1 to the null lines if any of those
' lines is 1, and 0 otherwise. Queries and updates are built by string concatenation and sent
' through SQL.Q and SQL.X one line at a time.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Regular_2012135
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The GROUP BY over every selected column removes duplicate rows that the joins could
        ' produce.
        Dim vlsSQLGetMacriculas As String = " select PK_Matricula, " & _
                                            "   M_LinhaMatricula.TransitaAno , " & _
                                            "   PK_LinhaMatricula " & _
                                            " from M_Matricula  " & _
                                            "   inner join M_LinhaMatricula on PK_Matricula = FK_Matricula " & _
                                            "   inner join M_turma on fk_turma = pk_turma " & _
                                            "   where M_LinhaMatricula.CreatedBy = 'FBDDE3D1-BBDB-4E6E-ADBA-F1BC66D036D1' " & _
                                            "   and TransitaAno is null " & _
                                            "   and AnoLectivo = 2013 " & _
                                            " group by PK_Matricula , " & _
                                            "   PK_LinhaMatricula, " & _
                                            "   M_LinhaMatricula.TransitaAno "

        Dim vlDtMatriculas As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.regular, vlsSQLGetMacriculas, SQL.EmptyParam)

        ' Gives one entry per matricula, so the check below runs once per matricula even when it
        ' has several null lines.
        Dim vlPkList As List(Of Integer) = vlDtMatriculas.Distinct("PK_Matricula")

        For Each vlPKMat As Integer In vlPkList

            ' There is no year filter here, so set lines from any school year count towards the
            ' decision.
            Dim vlsSQLGetMatLinesTransita As String = " select PK_Matricula," & _
                                                      " M_LinhaMatricula.TransitaAno ," & _
                                                      "PK_LinhaMatricula " & _
                                                      " from  M_Matricula " & _
                                                      "      inner join M_LinhaMatricula on PK_Matricula = FK_Matricula " & _
                                                      " where TransitaAno is not null " & _
                                                      " and PK_Matricula = " & vlPKMat & _
                                                      " group by PK_Matricula ," & _
                                                      "       PK_LinhaMatricula," & _
                                                      "       M_LinhaMatricula.TransitaAno "

            Dim vldt As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.regular, vlsSQLGetMatLinesTransita, SQL.EmptyParam)
            Dim vlaTransita() As DataRow = vldt.Select(" TransitaAno = 1 ")
            ' For example, a matricula with a 2012 line at 1 and a 2013 line that is null gives 1,
            ' while one whose only set line is 0, or that has no set line at all, gives 0.
            Dim vlValToPut As Integer = If(vlaTransita.Count = 0, 0, 1)

            ' Reuses the first result instead of querying again, so only the null lines picked at
            ' the start are updated.
            Dim vlTransitaLinhas() As DataRow = vlDtMatriculas.Select(" PK_Matricula = " & vlPKMat)

            For Each vlLinha As DataRow In vlTransitaLinhas
                Dim vlPkLinhaMatToUpdate As Integer = vlLinha.Try("PK_LinhaMatricula", 0)

                ' The TransitaAno is null condition stops a line that gained a value after the
                ' first query from being overwritten.
                Dim vlsSqlUpToLines As String = " update M_LinhaMatricula " &
                                                "set M_LinhaMatricula.TransitaAno =  " & vlValToPut &
                                                " FROM M_LinhaMatricula " &
                                                " WHERE PK_LinhaMatricula = " & vlPkLinhaMatToUpdate &
                                                " and TransitaAno is null "

                SQL.X(InovarMais.Core.Shared.BdItem.regular, vlsSqlUpToLines, SQL.EmptyParam)
            Next

        Next

    End Sub

    Public Overrides Function Version() As String
        Return "2012.135"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.regular
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 12, 16, 15, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class

End Namespace
