' Defines a series of versioned update steps for the IdentYear database. Each step is a class that
' pairs a fixed version string and creation timestamp with a ChildRun override holding that step's
' schema or data change. Run is the IUpdateBD entry point, and it hands the school key unchanged
' to the inherited MotherRun. The changes use three routes: base helpers such as CriaCampo,
' AlteraTipoDeCampo and VerificaExisteTabela, raw SQL through SQL.X, or an OrmLite connection from
' IdentDataConnection.DBFactory. Most steps check that a table or column exists first, so they can
' meet databases in different states.
Imports InovarMais.Core
Imports ServiceStack.OrmLite

Namespace LorroTix
    ''' <summary>
    ''' Adds three columns to I_IdentAluno and seeds one of them from existing data.
    ''' </summary>
    Class Ident_2020019
        Inherits IdentHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Every step in this file returns the same IdentYear item, so Bd is a constant rather than
        ''' something derived per school.
        ''' </summary>
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.IdentYear
            End Get
        End Property

        ''' <summary>
        ''' A fixed noon timestamp that identifies when this step was defined; it does not depend on
        ''' when the update runs.
        ''' </summary>
        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2020, 12, 2, 12, 0, 0)
            End Get
        End Property

        ''' <summary>
        ''' The version text mirrors the class name suffix, for example Ident_2020019 returns
        ''' "2020.019", so the two must be changed together.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2020.019"
        End Function

        ''' <summary>
        ''' The interface entry point goes through MotherRun in the base class rather than calling
        ''' ChildRun directly, and passes pkEscola on unchanged.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Two flag columns and one text column are created with no default value, so existing
            ' rows start with null in all three.
            CriaCampo("MaeAntigaAluna", "I_IdentAluno", BDs.DataType.BIT, Nothing)
            CriaCampo("PaiAntigoAluno", "I_IdentAluno", BDs.DataType.BIT, Nothing)
            CriaCampo("MaeNomeSolteira", "I_IdentAluno", BDs.DataType.VARCHAR_1000, Nothing)

            ' This must run after the CriaCampo calls because it writes the new column. It copies
            ' the mae column only into rows still null, so a rerun leaves values that were already
            ' filled or edited untouched.
            SQL.X([Shared].BdItem.IdentYear, "update i_identaluno set MaeNomeSolteira = mae where MaeNomeSolteira is null", SQL.EmptyParam)
        End Sub
    End Class
    Class Ident_2020018
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.IdentYear
            End Get
        End Property

        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2020, 11, 4, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.018"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The placeholder {0} appears twice so the same user fills both CreatedBy and
            ' ModifiedBy, while both timestamps come from the server's GetDate().
            Dim s As String = "Insert into R_TipoRegisto (designacao, CreatedBy, CreatedOn,ModifiedBy, ModifiedOn) VALUES('Videochamada','{0}',GetDate(),'{0}', GetDate())"
            ' Doubling single quotes keeps Me.By valid inside the SQL string literal; for example
            ' a'b becomes 'a''b' in the statement.
            s = String.Format(s, Replace(Me.By, "'", "''"))
            SQL.X([Shared].BdItem.IdentYear, s, SQL.EmptyParam)
        End Sub
    End Class
    Class Ident_2020014
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.IdentYear
            End Get
        End Property

        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2020, 9, 18, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.014"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Changes IdEnumGrupo in D_ProfessorGrupo to a nullable VARCHAR(50) through the base
            ' helper instead of raw SQL.
            AlteraTipoDeCampo("D_ProfessorGrupo", "IdEnumGrupo", "VARCHAR(50) NULL")
        End Sub
    End Class
    Class Ident_2020013
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.IdentYear
            End Get
        End Property

        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2020, 7, 14, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.013"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' All three deletes run only when MINICM_Candidatura exists, so databases without
            ' these tables skip the cleanup.
            If VerificaExisteTabela("MINICM_Candidatura", "") Then
                ' Removes headers with anoletivo 2019 whose portal id does not start with PM;
                ' headers with PM ids or other years stay.
                SQL.X([Shared].BdItem.IdentYear, "delete minicm_candidaturascab where anoletivo = 2019 and IdMatriculaDoPortal not like 'PM%'", SQL.EmptyParam)
                ' Removes detail rows left without a header. Because it runs after the previous
                ' delete, a detail whose 2019 header was just removed is caught here. For example,
                ' header H1 (2019, id X1) with detail D1 loses H1 above and D1 here.
                SQL.X([Shared].BdItem.IdentYear, "delete MINICM_Candidatura from MINICM_Candidatura left join MINICM_CandidaturasCab c on IdCandidaturasCab = c.Id where c.Id is null", SQL.EmptyParam)
                ' Removes any header that has no detail rows, whatever its year. Running it last
                ' means it sees the table after both earlier deletes have finished.
                SQL.X([Shared].BdItem.IdentYear, "delete MINICM_CandidaturasCab from MINICM_CandidaturasCab c left join MINICM_Candidatura cc on IdCandidaturasCab = c.Id where cc.Id is null", SQL.EmptyParam)
            End If
        End Sub
    End Class
    Class Ident_2020012
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.IdentYear
            End Get
        End Property

        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2020, 7, 3, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.012"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Adds a BIT column Despacho to D_HabilitacoesSecundario, with no default value.
            CriaCampo("Despacho", "D_HabilitacoesSecundario", BDs.DataType.BIT, Nothing)
        End Sub
    End Class

    Class Ident_2020006
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.IdentYear
            End Get
        End Property

        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2020, 4, 27, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.006"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The Using block disposes the OrmLite connection, and CreateTableIfNotExists takes
            ' the table layout from the SumarioAdendaLog model, so an existing table is left as it
            ' is.
            Using db = IdentDataConnection.DBFactory.OpenDbConnection
                db.CreateTableIfNotExists(Of IdentOrmModel.SumarioAdendaLog)()
            End Using
        End Sub
    End Class
    Class Ident_2020005
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.IdentYear
            End Get
        End Property

        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2020, 4, 24, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.005"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub
        ''' <summary>
        ''' Returns at once, so this version adds no change of its own beyond what Run passes to
        ''' MotherRun.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Return
        End Sub
    End Class
    Class Ident_2020004
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.IdentYear
            End Get
        End Property

        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2020, 4, 16, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.004"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using db = IdentDataConnection.DBFactory.OpenDbConnection
                ' Every change below needs S_SumarioAdendaConsulta, so a database without that
                ' table is left alone.
                If db.TableExists("S_SumarioAdendaConsulta") Then
                    ' Makes DataConsulta nullable only when the model's column is already present,
                    ' which avoids altering a column that does not exist.
                    If db.ColumnExists(Of IdentOrmModel.SumarioAdendaConsulta)("DataConsulta") Then
                        db.ExecuteSql("ALTER TABLE S_SumarioAdendaConsulta ALTER COLUMN DataConsulta Datetime NULL;")
                    End If
                    ' Each of the four calls adds the column that maps to one model property, and
                    ' only when it is missing, so the step can be repeated.
                    db.AddColumnIfNotExists(Of IdentOrmModel.SumarioAdendaConsulta)(Function(x) x.Extra, Nothing, "", True)
                    db.AddColumnIfNotExists(Of IdentOrmModel.SumarioAdendaConsulta)(Function(x) x.IdTurma, Nothing, "", True)
                    db.AddColumnIfNotExists(Of IdentOrmModel.SumarioAdendaConsulta)(Function(x) x.IdMatricula, Nothing, "", True)
                    db.AddColumnIfNotExists(Of IdentOrmModel.SumarioAdendaConsulta)(Function(x) x.IdOfertaTurno, Nothing, "", True)
                End If
            End Using
        End Sub
    End Class
    Class Ident_2020003
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.IdentYear
            End Get
        End Property

        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2020, 4, 8, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.003"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using db = IdentDataConnection.DBFactory.OpenDbConnection
                ' Checking for the table before creating it means the VARCHAR(MAX) change runs
                ' only on the pass that creates the table. A table created earlier keeps whatever
                ' Descricao type it already has.
                If Not db.TableExists("S_SumarioAdenda") Then
                    db.CreateTableIfNotExists(Of IdentOrmModel.SumarioAdenda)()
                    db.ExecuteSql("ALTER TABLE S_SumarioAdenda ALTER COLUMN Descricao VARCHAR(MAX)")
                End If
                ' The consultation table is created from its model with no later column changes;
                ' those come from the 2020.004 step.
                If Not db.TableExists("S_SumarioAdendaConsulta") Then
                    db.CreateTableIfNotExists(Of IdentOrmModel.SumarioAdendaConsulta)()
                End If
            End Using
        End Sub
    End Class
    Class Ident_2020002
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.IdentYear
            End Get
        End Property

        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2020, 2, 21, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.002"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using db = IdentDataConnection.DBFactory.OpenDbConnection
                ' The three text columns are widened to VARCHAR(MAX) on every pass where the table
                ' exists, with no check of their current type.
                If db.TableExists("DL54_Processo") Then
                    db.ExecuteSql("ALTER TABLE DL54_Processo ALTER COLUMN Fundamentacao VARCHAR(MAX)")
                    db.ExecuteSql("ALTER TABLE DL54_Processo ALTER COLUMN IneficienciaMedidas VARCHAR(MAX)")
                    db.ExecuteSql("ALTER TABLE DL54_Processo ALTER COLUMN EstrategiasDificuldades VARCHAR(MAX)")
                End If


            End Using
        End Sub
    End Class

    Class Ident_2020001
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.IdentYear
            End Get
        End Property

        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2019, 12, 20, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.001"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using db = IdentDataConnection.DBFactory.OpenDbConnection

                ' Widens Comentario to VARCHAR(MAX) only when D_ComentariosPlanoTurma exists, so
                ' databases without the table pass through unchanged.
                If db.TableExists("D_ComentariosPlanoTurma") Then
                    db.ExecuteSql("ALTER TABLE D_ComentariosPlanoTurma ALTER COLUMN Comentario VARCHAR(MAX)")
                End If

            End Using
        End Sub
    End Class

End Namespace
