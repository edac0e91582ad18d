' Schema and data updates for the Ident database, one class per step. Each class inherits
' IdentHelper and implements IUpdateBD. Bd names the target database, CreatedOn gives a fixed
' timestamp and Version returns a string that matches the class-name suffix. Run passes the school
' key to the inherited MotherRun. The work that is specific to each class sits in its override of
' ChildRun, which calls helpers such as CriaAnoEscolar, CriaCampo, CriaTabela and SQL.X.
' Ident_2015012 is the only class with its own helper methods, and they share table state, so they
' must be called in the order its ChildRun uses.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
''' <summary>
''' Registers three groups of school-year records. The fourth argument is 40, 41 or 42 for the three
''' groups, and the record keys run consecutively from 81 to 92.
''' </summary>
Class Ident_2015008
    Inherits IdentHelper
    Implements IUpdateBD


    ''' <summary>
    ''' Every class here returns BdItem.Ident, so all of these updates target the same database.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    ''' <summary>
    ''' Returns a constant value. Ident_2015012 and Ident_2015013 return the same timestamp, so it
    ''' cannot tell those two apart on its own.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 4, 29, 10, 43, 0)
        End Get
    End Property

    ''' <summary>
    ''' The school key is passed through to the base MotherRun unchanged.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is not used in this override. Every CriaAnoEscolar call here takes the same fixed
    ''' values for every school.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Pre escolar
        CriaAnoEscolar(81, "1", 1, 40, "1º ano", "Preescolar")
        ' The second argument is the year as text and the third is the same year as an integer.
        ' They agree in every call in this class.
        CriaAnoEscolar(82, "2", 2, 40, "2º ano", "Preescolar")
        CriaAnoEscolar(83, "3", 3, 40, "3º ano", "Preescolar")

        'Primario
        CriaAnoEscolar(84, "1", 1, 41, "1º ano", "Primaria")
        CriaAnoEscolar(85, "2", 2, 41, "2º ano", "Primaria")
        CriaAnoEscolar(86, "3", 3, 41, "3º ano", "Primaria")
        CriaAnoEscolar(87, "4", 4, 41, "4º ano", "Primaria")
        CriaAnoEscolar(88, "5", 5, 41, "5º ano", "Primaria")
        CriaAnoEscolar(89, "6", 6, 41, "6º ano", "Primaria")

        'Secundario
        CriaAnoEscolar(90, "1", 1, 42, "1º ano", "Secundaria")
        CriaAnoEscolar(91, "2", 2, 42, "2º ano", "Secundaria")
        CriaAnoEscolar(92, "3", 3, 42, "3º ano", "Secundaria")

    End Sub

    ''' <summary>
    ''' The version string mirrors the class-name suffix. Keep the two in step when copying this
    ''' class.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2015.008"
    End Function
End Class

Class Ident_2015009
    Inherits IdentHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 5, 26, 12, 36, 0)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The default is passed as SQL text that carries its own quotes. Elsewhere defaults are
        ' given as "1" or 0.
        CriaCampo("ApelidoDoAluno", "I_IdentAluno", BDs.DataType.VARCHAR_255, "''")

    End Sub

    Public Overrides Function Version() As String
        Return "2015.009"
    End Function

End Class

Class Ident_2015011
    Inherits IdentHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 7, 20, 15, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Assigning through the indexer overwrites a repeated key instead of throwing, so a
        ' duplicated column name would keep only its last type.
        Dim dic As New Dictionary(Of String, BDs.DataType)
        dic("CodInterno") = BDs.DataType.INT
        dic("FK_Aluno") = BDs.DataType.INT
        dic("Curso") = BDs.DataType.VARCHAR_500
        dic("Conclusao10") = BDs.DataType.DATETIME
        dic("Conclusao11") = BDs.DataType.DATETIME
        dic("Conclusao12") = BDs.DataType.DATETIME
        dic("Media") = BDs.DataType.FLOAT
        dic("PAT") = BDs.DataType.FLOAT
        dic("Livro") = BDs.DataType.FLOAT
        dic("Folha") = BDs.DataType.FLOAT
        dic("Ativa") = BDs.DataType.BIT
        CriaTabela("D_HabilitacaoRetep", dic)

        ' FK_HabilitacaoRetep names the table created just above, so each discipline row belongs
        ' to one D_HabilitacaoRetep row.
        Dim dic_Disc As New Dictionary(Of String, BDs.DataType)
        dic_Disc("FK_HabilitacaoRetep") = BDs.DataType.INT
        dic_Disc("FK_Disciplina") = BDs.DataType.INT
        dic_Disc("FK_Grupo") = BDs.DataType.INT
        dic_Disc("Disciplina") = BDs.DataType.VARCHAR_500
        dic_Disc("Nota10") = BDs.DataType.VARCHAR_50
        dic_Disc("Nota11") = BDs.DataType.VARCHAR_50
        dic_Disc("Nota12") = BDs.DataType.VARCHAR_50
        dic_Disc("Final") = BDs.DataType.VARCHAR_50
        dic_Disc("Componente") = BDs.DataType.VARCHAR_500
        CriaTabela("D_HabilitacaoRetepDisciplinas", dic_Disc)

    End Sub

    Public Overrides Function Version() As String
        Return "2015.011"
    End Function

End Class

Class Ident_2015012
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 7, 21, 11, 50, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub


    ''' <summary>
    ''' Order matters here. EstaDisponivel must exist before CorrigeDuplicacoesManuais sets it. Both
    ''' CorrigeDuplicacoesManuais and CriaAtualizaAnosNosManuaisAnoLetivo read
    ''' ME_ManualEscolar.FK_AnoEscolar, so they must run before AlteraNomeFkAnoManuais renames that
    ''' column.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampoDisponivelManuais()
        CriaAtualizaPrecosManuais()
        CorrigeDuplicacoesManuais()
        CriaAtualizaAnosNosManuaisAnoLetivo()
        AlteraNomeFkAnoManuais()

    End Sub

    ''' <summary>
    ''' Acts as the guard for the steps that read or rename FK_AnoEscolar. Once the rename has
    ''' happened it returns False, and those steps are skipped.
    ''' </summary>
    Public Function ExisteCampoFkAnoEscolarTabManuais() As Boolean
        Return VerificaExisteCampoTabela("ME_ManualEscolar", "FK_AnoEscolar")
    End Function

    Sub CriaCampoDisponivelManuais()
        CriaCampo("EstaDisponivel", "ME_ManualEscolar", "BIT", "1")
    End Sub

    ''' <summary>
    ''' Marks duplicate manuals as unavailable. Manuals that share an ISBN and school year are
    ''' grouped together, and only the one with the highest key stays available.
    ''' </summary>
    Sub CorrigeDuplicacoesManuais()
        'suporta apenas pesquisa de DB principal atualmente 
        If ExisteCampoFkAnoEscolarTabManuais() = False Then
            Return
        End If
        ' Chave joins the ISBN and the school year with '#', so ISBN X in year 5 gives "X#5".
        ' Because of the inner join, only manuals with at least one ME_ManualEscolarAnoLetivo row
        ' take part.
        Dim query As String = "SELECT MA.PK_ManualEscolarAnoLetivo,ME.ISBN,ME.PK_ManualEscolar,ME.FK_AnoEscolar, ME.ISBN +'#' + CAST(ME.FK_AnoEscolar AS VARCHAR(50)) AS Chave "
        query += " FROM ME_ManualEscolar AS ME INNER JOIN ME_ManualEscolarAnoLetivo AS MA "
        query += " ON ME.PK_ManualEscolar=MA.FK_ManualEscolar "
        query += " WHERE ME.ISBN IS NOT NULL AND ME.FK_AnoEscolar IS NOT NULL "
        query += " ORDER BY Chave"
        ' Maps each Chave to the distinct PK_ManualEscolar values found under it.
        Dim dictRel As New Dictionary(Of String, List(Of Int32))
        Dim dtManEsc As DataTable = SQL.Q(9, query)
        For Each drM As DataRow In dtManEsc.Rows
            Dim chave As String = drM.Try("Chave", "")
            Dim pk_ManualEscolarAnoLetivo As Int32 = drM.Try("PK_ManualEscolarAnoLetivo", 0)
            Dim pk_ManualEscolar As Int32 = drM.Try("PK_ManualEscolar", 0)

            ' A manual with several ano-letivo rows comes back once per row. The Contains check
            ' keeps each manual key only once per Chave.
            If dictRel.ContainsKey(chave) = False Then
                dictRel.Add(chave, New List(Of Int32))
                dictRel.Item(chave).Add(pk_ManualEscolar)
            Else
                If dictRel.Item(chave).Contains(pk_ManualEscolar) = False Then dictRel.Item(chave).Add(pk_ManualEscolar)
            End If
        Next

        ' Only groups with two or more distinct manuals count as duplicates.
        For Each listRela As List(Of Int32) In dictRel.Values
            If listRela.Count > 1 Then
                Dim max_pk_manualEscolar As Int32 = listRela.Max(Function(x) x)
                ' RemoveAll drops the highest key from the list and returns how many it removed.
                ' Only the other keys are then updated. For example, keys 12, 7 and 30 leave 12
                ' and 7, which get EstaDisponivel=0.
                Dim nRows As Int32 = listRela.RemoveAll(Function(x) x = max_pk_manualEscolar)
                If nRows = 0 Then
                    Continue For
                End If
                'os que sobram muda disponivel para 0
                SQL.X(9, "UPDATE ME_ManualEscolar SET EstaDisponivel=0 WHERE PK_ManualEscolar IN" + BuildIN(listRela, ""))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds Preco and copies each parent manual's PrecoReferencia into it.
    ''' </summary>
    Sub CriaAtualizaPrecosManuais()
        CriaCampo("Preco", "ME_ManualEscolarAnoLetivo", "FLOAT", 0)
        ' There is no WHERE clause, so every row is overwritten each time this runs. In SQL a
        ' correlated subquery that finds no matching manual yields NULL.
        Dim query As String = " UPDATE ME_ManualEscolarAnoLetivo SET Preco=(SELECT PrecoReferencia FROM ME_ManualEscolar WHERE PK_ManualEscolar=ME_ManualEscolarAnoLetivo.FK_ManualEscolar)"
        SQL.X(9, query)
    End Sub

    ''' <summary>
    ''' Copies the school year from the parent manual into each ano-letivo row, for every row. It
    ''' has to read FK_AnoEscolar before AlteraNomeFkAnoManuais renames it.
    ''' </summary>
    Sub CriaAtualizaAnosNosManuaisAnoLetivo()
        CriaCampo("Fk_AnoEscolar", "ME_ManualEscolarAnoLetivo", "INT", 0)
        Dim query As String = " UPDATE ME_ManualEscolarAnoLetivo SET Fk_AnoEscolar=(SELECT FK_AnoEscolar FROM ME_ManualEscolar WHERE PK_ManualEscolar=ME_ManualEscolarAnoLetivo.FK_ManualEscolar)"
        SQL.X(9, query)
    End Sub

    ''' <summary>
    ''' Renames FK_AnoEscolar to FK_AnoEscolarRefer. The existence check skips this when the column
    ''' is already gone.
    ''' </summary>
    Sub AlteraNomeFkAnoManuais()
        'suporta apenas pesquisa de DB principal atualmente 
        If ExisteCampoFkAnoEscolarTabManuais() = False Then
            Return
        End If
        AlteraNomeCampoNaTabela("ME_ManualEscolar", "FK_AnoEscolar", "FK_AnoEscolarRefer")
    End Sub


    Public Overrides Function Version() As String
        Return "2015.012"
    End Function

End Class

Class Ident_2015013
    Inherits IdentHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 7, 21, 11, 50, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)


        ' No default value is passed here, unlike the CriaCampo calls in the other classes.
        CriaCampo("CEI", "D_HabilitacoesSecundario", BDs.DataType.BIT)


    End Sub

    Public Overrides Function Version() As String
        Return "2015.013"
    End Function

End Class

Class Ident_2015014
    Inherits IdentHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 8, 27, 10, 39, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Both blocks pass the same last two strings. Only the group number, 43 or 44, and the record
    ''' keys tell them apart.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Profissionalizante
        CriaAnoEscolar(93, "1", 1, 43, "Prof - 1", "Profissionalizante")
        CriaAnoEscolar(94, "2", 2, 43, "Prof - 2", "Profissionalizante")


        'Superior Licenciatura
        CriaAnoEscolar(95, "1", 1, 44, "Prof - 1", "Profissionalizante")
        CriaAnoEscolar(96, "2", 2, 44, "Prof - 2", "Profissionalizante")
        CriaAnoEscolar(97, "3", 3, 44, "Prof - 3", "Profissionalizante")

    End Sub

    Public Overrides Function Version() As String
        Return "2015.014"
    End Function

End Class

Class Ident_2015015
    Inherits IdentHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 8, 31, 11, 17, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Licenciatura
        CriaAnoEscolar(98, "1", 1, 45, "1º ano", "1º ano Licenciatura")
        CriaAnoEscolar(99, "2", 2, 45, "2º ano", "2º ano Licenciatura")
        CriaAnoEscolar(100, "3", 3, 45, "3º ano", "3º ano Licenciatura")

        ' The columns hold a degree per student, with start and end year fields and a
        ' RegistoManual flag.
        Dim dic As New Dictionary(Of String, BDs.DataType)
        dic("FK_Aluno") = BDs.DataType.INT
        dic("FK_Curso") = BDs.DataType.INT
        dic("Curso") = BDs.DataType.VARCHAR_255
        dic("AnoLectivoConclusaoInicio") = BDs.DataType.INT
        dic("AnoLectivoConclusaoTermo") = BDs.DataType.INT
        dic("RegistoManual") = BDs.DataType.BIT
        CriaTabela("D_HabilitacaoLicenciatura", dic)

        Dim dic_Disc As New Dictionary(Of String, BDs.DataType)
        ' FK_HabilitacaoLicenciatura refers to the table created just above and gives the owning
        ' degree of each discipline row.
        dic_Disc("FK_HabilitacaoLicenciatura") = BDs.DataType.INT
        dic_Disc("FK_Disciplina") = BDs.DataType.INT
        dic_Disc("NomeDisciplina") = BDs.DataType.VARCHAR_255
        dic_Disc("NotaFinal") = BDs.DataType.VARCHAR_255
        dic_Disc("ECTS") = BDs.DataType.FLOAT
        dic_Disc("Ordem") = BDs.DataType.INT
        dic_Disc("RegistoManual") = BDs.DataType.BIT
        CriaTabela("D_HabilitacaoLicenciaturaDisciplina", dic_Disc)

    End Sub

    Public Overrides Function Version() As String
        Return "2015.015"
    End Function

End Class

Class Ident_2015016
    Inherits IdentHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 9, 11, 14, 14, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' CriaCampo returns a Boolean. When it returns False the backfill below is skipped
        ' entirely.
        If CriaCampo("Destinatarios", "R_RegistoDirectorTurma", BDs.DataType.VARCHAR_255) = False Then
            Exit Sub
        End If

        ' The name of another database is fetched so M_Matricula can be joined across databases
        ' with the "<name>.dbo" prefix.
        Dim iBD = SQL.GetBdName(2)
        Dim db2 As String = "{0}.dbo".FormatWith(iBD)
        ' For records with FK_TipoRegisto 4, Destinatarios gets the guardian's email. The chain is
        ' record, then enrolment, then guardian. isnull(Email, '') <> '' leaves out both null and
        ' empty emails. Single quotes in the By() value are doubled so they stay inside the SQL
        ' string literal.
        SQL.X(9, "update R_RegistoDirectorTurma set Destinatarios = Email, ModifiedBy = '" + Replace(By(), "'", "''") + "', ModifiedOn = getdate() from R_RegistoDirectorTurma join " + db2 + ".M_Matricula on FK_Matricula = PK_Matricula join D_EncarregadoEducacao on FK_EncarregadoEducacao = PK_EncarregadoEducacao where isnull(Email, '') <> '' and FK_TipoRegisto = 4")


    End Sub

    Public Overrides Function Version() As String
        Return "2015.016"
    End Function

End Class

Class Ident_2015017
    Inherits IdentHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 9, 15, 15, 50, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Removes every D_AnoLectivo row that has no school. T-SQL accepts DELETE without FROM.
        SQL.X(9, "delete D_AnoLectivo where FK_Escola is null")


    End Sub

    Public Overrides Function Version() As String
        Return "2015.017"
    End Function

End Class

Class Ident_2015018
    Inherits IdentHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 9, 16, 20, 38, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The year text includes a parenthesised value, for example "1(10)", while the third
        ' argument stays a plain 1 to 3.
        CriaAnoEscolar(101, "1(10)", 1, 46, "Prof1", "Ensino Profissional")
        CriaAnoEscolar(102, "2(11)", 2, 46, "Prof2", "Ensino Profissional")
        CriaAnoEscolar(103, "3(12)", 3, 46, "Prof3", "Ensino Profissional")


    End Sub
    Public Overrides Function Version() As String
        Return "2015.018"
    End Function

End Class

Class Ident_2015019
    Inherits IdentHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 9, 30, 18, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Widens the email columns of three tables to VARCHAR_500. I_IdentAluno has three such
        ' columns, and D_EncarregadoEducacao and D_Escola have one each.
        AlterarTamanhoCampoNaTabela("I_IdentAluno", "EMAIL", BDs.DataType.VARCHAR_500)
        AlterarTamanhoCampoNaTabela("I_IdentAluno", "EMAIL_Pai", BDs.DataType.VARCHAR_500)
        AlterarTamanhoCampoNaTabela("I_IdentAluno", "EMAIL_Mae", BDs.DataType.VARCHAR_500)
        AlterarTamanhoCampoNaTabela("D_EncarregadoEducacao", "Email", BDs.DataType.VARCHAR_500)
        AlterarTamanhoCampoNaTabela("D_Escola", "Email", BDs.DataType.VARCHAR_500)

    End Sub

    Public Overrides Function Version() As String
        Return "2015.019"
    End Function

End Class

End Namespace
