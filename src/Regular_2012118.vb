' Defines update step 2012.118 for the Regular database. It sets DecretoLei on courses with
' Codigo_Interno from 204 to 213. For transferred enrolments matched by whereMatriculas, it copies
' their current situation into a backup table and then sets the situation to 3, dated by the
' transfer record's createdon.
Imports InovarMais.Core


Namespace LorroTix

    Friend Class Regular_2012118 : Inherits RegularHelper : Implements IUpdateBD

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' This statement runs on every execution, whatever the table check below finds.
            SQL.X([Shared].BdItem.Regular, "UPDATE C_Curso SET DecretoLei = 'DEC. LEI Nº74/2004' WHERE Codigo_Interno Between 204 and 213", SQL.EmptyParam)
            'guardar alunos trasferidos que não podem ficar 2 faltas de matricula em mesmo ano
            Dim whereMatriculas As String = "from m_matricula m " &
                "join m_matriculatransferida t on pk_matricula = t.fk_matricula " &
                "join m_turma on fk_turma = pk_turma " &
                "where fk_situacaodamatricula <> 3 and fk_ano in (14, 15, 16) and anolectivo = 2013"
            ' The backup and the correction run only while the table is absent, so a second run
            ' neither rebuilds the backup nor repeats the change. The SELECT INTO must come first:
            ' after the update, fk_situacaodamatricula <> 3 no longer matches those rows.
            If VerificaExisteTabela("BackupSituacoesSecundario_tmp", "") = False Then
                Dim sql As String = "select pk_matricula, fk_aluno, fk_situacaodamatricula, datasituacaodamatricula, t.nomeescola, t.createdon, m.modifiedby into BackupSituacoesSecundario_tmp " & whereMatriculas
                ' The local sql variable hides the SQL class in this scope, because Visual Basic
                ' names ignore case, so the call names the class through its full namespace.
                InovarMais.Core.SQL.X([Shared].BdItem.Regular, sql, InovarMais.Core.SQL.EmptyParam)
                'corrigir situaçoes
                sql = "update m_matricula set fk_situacaodamatricula = 3, datasituacaodamatricula = t.createdon " & whereMatriculas
                InovarMais.Core.SQL.X([Shared].BdItem.Regular, sql, InovarMais.Core.SQL.EmptyParam)
            End If
        End Sub

        Public Overrides Function Version() As String
            Return "2012.118"
        End Function

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Regular
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 9, 19, 18, 53, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

    End Class

End Namespace
