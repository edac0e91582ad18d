' Holds a run of Ident schema and data update steps, each a class that inherits IdentHelper and
' implements IUpdateBD in the same way. Bd names the Ident database item, CreatedOn returns a
' constant timestamp, and Version returns the key stored in D_Versao. Run hands off to MotherRun,
' which calls ChildRun only if that key is not yet recorded for the school and records it
' afterwards. The ChildRun bodies add or retype columns, create ORM tables, insert school-year
' rows or rewrite per-class JSON settings. The largest turns each class's term evaluation
' configuration into a semester configuration.
Imports LorroTix.DataAcessFactorys
Imports LorroTix.IdentOrmModel
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite
Imports ServiceStack.Text
Imports SQL = InovarMais.Core.SQL

Namespace LorroTix
''' <summary>
''' Retypes the DisciplinasJSON log column, which Ident_2018013 added as VARCHAR_8000, to TEXT.
''' </summary>
Friend Class Ident_2019012
    Inherits IdentHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Every step in this group returns the Ident database item here for IUpdateBD callers.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.iNovar_Ident
        End Get
    End Property

    ''' <summary>
    ''' Constant timestamp. Whether the step runs is decided by Version through MotherRun, not by
    ''' this value.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2019, 7, 15, 16, 45, 0)
        End Get
    End Property

    ''' <summary>
    ''' Changing this string makes MotherRun treat the step as new and run it again for each school
    ''' that has only the old value recorded.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2019.012"
    End Function

    ''' <summary>
    ''' Going through MotherRun, rather than calling ChildRun directly, keeps the version check and
    ''' recording around the work.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Call Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        AlteraTipoDeCampo("D_HabilitacoesSecundario_Log", "DisciplinasJSON", "TEXT")
    End Sub
End Class


Friend Class Ident_2019007
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.iNovar_Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2019, 5, 14, 11, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2019.007"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Call Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Creates the four circular tables from their ORM models only where they are absent, so
        ' tables left by an earlier partial run do not make this one fail. The Using block
        ' disposes the connection even on error.
        Using c As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()

            'CircularModels
            c.CreateTableIfNotExists(Of AlunosOrmModel.Circular)()
            c.CreateTableIfNotExists(Of AlunosOrmModel.CircularPublicoAlvo)()
            c.CreateTableIfNotExists(Of AlunosOrmModel.CircularLeitura)()
            c.CreateTableIfNotExists(Of AlunosOrmModel.AnexosCircular)()
        End Using
    End Sub
End Class

Friend Class Ident_2019003
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.iNovar_Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2019, 2, 13, 10, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2019.003"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Call Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Creates the RegistoCertificadoAluno table from its ORM model if it does not exist, on a
        ' connection that the Using block disposes.
        Using c As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()

            'RegistoCertificadoAluno
            c.CreateTableIfNotExists(Of IdentOrmModel.RegistoCertificadoAluno)()
        End Using
    End Sub
End Class

Friend Class Ident_2019002
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.iNovar_Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2019, 2, 11, 10, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2019.002"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Call Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adds the EscolaE360 BIT column to D_Escola with "0" as the default.
        CriaCampo("EscolaE360", "D_Escola", BDs.DataType.BIT, "0")
    End Sub

End Class

Friend Class Ident_2019001
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.iNovar_Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2019, 1, 18, 12, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2019.001"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Call Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Adds UsaSemestres with no default. It then sets the column to 1 on every d_escola row,
        ' since the update has no WHERE, but only when the nif read from d_escola is one of the
        ' five listed values; otherwise the column is left as added.
        CriaCampo("UsaSemestres", "D_Escola", BDs.DataType.BIT, Nothing)

        Dim Nif As String = SQL.Q(BdItem.iNovar_Ident, "select nif from d_escola", SQL.EmptyParam).FirstCell(Of String)("")

        ' These five values also open the seven-value list in Ident_2018016.
        If ({"600013901", "600079678", "600074749", "600074579", "600079457"}).Contains(Nif) Then
            SQL.X(BdItem.iNovar_Ident, "update d_escola set UsaSemestres = 1", SQL.EmptyParam)
        End If

    End Sub
End Class

''' <summary>
''' Builds a semester evaluation configuration for each class of the listed schools from that
''' class's term configuration, and stores both side by side in the class's DadosExtra JSON.
''' </summary>
Friend Class Ident_2018016
    Inherits IdentHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Criação da config de semestres para os anos letivos de 2018/2019
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.iNovar_Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2019, 1, 16, 12, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.016"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Call Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Schools whose nif is not one of the seven values return at once, and MotherRun still
        ' records the version for them.
        Dim Nif As String = SQL.Q(BdItem.iNovar_Ident, "select nif from d_escola", SQL.EmptyParam).FirstCell(Of String)("")

        If Not ({"600013901", "600079678", "600074749", "600074579", "600079457", "600083780", "600018105"}).Contains(Nif) Then Return

        ' Only the first Classica organisation of that year is used. Without one there are no
        ' periods to map, so the step ends.
        Dim oOrgClassica As Organizacao = OrganizacaoFactory.GetByAnoLetivo(2018).FirstOrDefault(Function(x) x.Tipo = Organizacao.TipoOrganizacao.Classica)

        If oOrgClassica Is Nothing Then Return

        'Criar uma estrutura para migrar para cada turma
        Dim StructBase As New DataStructRegular.ConfigTurmaAvaliacaoSemestres
        ' The template carries the organisation id, all its periods and an empty ConfigExtra list;
        ' per-class values are filled into clones of it below.
        StructBase.IdOrganizacao = oOrgClassica.Id
        StructBase.Periodos = OrganizacaoFactory.GetAllPeriodos((New Integer() {oOrgClassica.Id}).ToList())
        StructBase.ConfigExtra = New List(Of DataStructRegular.ConfigTurmaAvaliacaoSemestres.ConfigComplementarPeriodos)

        'Selecionar as turmas do progarma classico e atualizar
        Dim Turmas As DataTable = SQL.Q(BdItem.INovar, "select pk_turma, dadosextra from m_turma where anolectivo = 2018", SQL.EmptyParam)
        ' Classes are read from and written back to the INovar database, not Ident. One UPDATE per
        ' converted class is collected here, and all are sent together at the end.
        Dim SQLs As New List(Of String)

        For Each Turma As DataRow In Turmas.Rows

            Dim IdTurma As Integer = Turma.Try("Pk_Turma", 0)
            Dim DadosExtra As String = Turma.Try("DadosExtra")

            ' DadosExtra is a JSON object of string values. Its ConfigAvaliacoes value holds JSON
            ' of its own, which is parsed a second time below.
            Dim DadosExtraDic As Dictionary(Of String, String) = DadosExtra.FromJson(Of Dictionary(Of String, String))()

            ' A class is skipped when DadosExtra does not parse, when it already has
            ' ConfigAvaliacoesSemestres (so a rerun leaves converted classes alone), when it has
            ' no ConfigAvaliacoes, or when that value does not parse.
            If DadosExtraDic Is Nothing Then Continue For
            If DadosExtraDic.ContainsKey("ConfigAvaliacoesSemestres") Then Continue For
            If Not DadosExtraDic.ContainsKey("ConfigAvaliacoes") Then Continue For

            Dim ConfigStr As String = DadosExtraDic("ConfigAvaliacoes")
            Dim ConfigTurmaDS As DataStructRegular.ConfigTurmaAvaliacao = ConfigStr.FromJson(Of DataStructRegular.ConfigTurmaAvaliacao)()

            If ConfigTurmaDS Is Nothing Then Continue For

            'Com os Dados da turma criar a estrutura semestral
            Dim ConfigTurmaAvaliacaoSemestres As DataStructRegular.ConfigTurmaAvaliacaoSemestres = StructBase.DeepClone()

            ' Each class works on its own DeepClone of the template, so the dates and flags set in
            ' this loop do not carry over to the next class.
            ConfigTurmaAvaliacaoSemestres.UsaProposta = ConfigTurmaDS.UsaProposta

            ' Intercalar periods are skipped here and filled instead from the classical period
            ' they are based on, matched by IdOrganizacaoPeriodoBase; only their end date is set.
            ' A period whose PeriodoClassico is not 1, 2 or 3 keeps the template values.
            For Each Per As OrganizacaoPeriodo In ConfigTurmaAvaliacaoSemestres.Periodos

                If Per.Intercalar Then Continue For

                ' Example: a period with PeriodoClassico 1 gets Inicio1P and Fim1P, plus a
                ' ConfigExtra entry with Publicar1P, Bloquear1P, PublicarSinteses1P and
                ' BloquearSinteses1P. An intercalar period based on it gets Fim = Intercalar1P and
                ' the first-period intercalar flags in its own entry.
                If Per.PeriodoClassico = 1 Then

                    Per.Inicio = ConfigTurmaDS.Inicio1P
                    Per.Fim = ConfigTurmaDS.Fim1P

                    'Primeiro periodo
                    Dim configPeriodo = ConfigTurmaAvaliacaoSemestres.ConfigExtra.FirstOrDefault(Function(x) x.IdPeriodo = Per.Id)
                    ' An entry already keyed by this period id is reused, otherwise one is added,
                    ' so each period id has at most one ConfigExtra entry.
                    If configPeriodo Is Nothing Then
                        configPeriodo = New DataStructRegular.ConfigTurmaAvaliacaoSemestres.ConfigComplementarPeriodos()
                        ConfigTurmaAvaliacaoSemestres.ConfigExtra.Add(configPeriodo)
                    End If

                    configPeriodo.IdPeriodo = Per.Id

                    configPeriodo.Publicar = ConfigTurmaDS.Publicar1P
                    configPeriodo.Bloquear = ConfigTurmaDS.Bloquear1P
                    configPeriodo.PublicarSinteses = ConfigTurmaDS.PublicarSinteses1P
                    configPeriodo.BloquearSinteses = ConfigTurmaDS.BloquearSinteses1P

                    'Intercalar
                    Dim IntercalarPerClassico = ConfigTurmaAvaliacaoSemestres.Periodos.FirstOrDefault(Function(x) x.IdOrganizacaoPeriodoBase = Per.Id)
                    If IntercalarPerClassico IsNot Nothing Then
                        IntercalarPerClassico.Fim = ConfigTurmaDS.Intercalar1P

                        Dim configIntercalar = ConfigTurmaAvaliacaoSemestres.ConfigExtra.FirstOrDefault(Function(x) x.IdPeriodo = IntercalarPerClassico.Id)
                        If configIntercalar Is Nothing Then
                            configIntercalar = New DataStructRegular.ConfigTurmaAvaliacaoSemestres.ConfigComplementarPeriodos()
                            ConfigTurmaAvaliacaoSemestres.ConfigExtra.Add(configIntercalar)
                        End If
                        configIntercalar.IdPeriodo = IntercalarPerClassico.Id
                        configIntercalar.Publicar = ConfigTurmaDS.Publicar1PIntercalar
                        configIntercalar.Bloquear = ConfigTurmaDS.Bloquear1PIntercalar
                        configIntercalar.PublicarSinteses = ConfigTurmaDS.PublicarSintesesIntercalares1P
                        configIntercalar.BloquearSinteses = ConfigTurmaDS.BloquearSinteses1PIntercalar

                    End If

                End If

                ' Same steps as the first period, reading the 2P fields.
                If Per.PeriodoClassico = 2 Then

                    Per.Inicio = ConfigTurmaDS.Inicio2P
                    Per.Fim = ConfigTurmaDS.Fim2P

                    'Segundo Periodo
                    Dim configPeriodo = ConfigTurmaAvaliacaoSemestres.ConfigExtra.FirstOrDefault(Function(x) x.IdPeriodo = Per.Id)
                    If configPeriodo Is Nothing Then
                        configPeriodo = New DataStructRegular.ConfigTurmaAvaliacaoSemestres.ConfigComplementarPeriodos()
                        ConfigTurmaAvaliacaoSemestres.ConfigExtra.Add(configPeriodo)
                    End If

                    configPeriodo.IdPeriodo = Per.Id

                    configPeriodo.Publicar = ConfigTurmaDS.Publicar2P
                    configPeriodo.Bloquear = ConfigTurmaDS.Bloquear2P
                    configPeriodo.PublicarSinteses = ConfigTurmaDS.PublicarSinteses2P
                    configPeriodo.BloquearSinteses = ConfigTurmaDS.BloquearSinteses2P

                    'Intercalar
                    Dim IntercalarPerClassico = ConfigTurmaAvaliacaoSemestres.Periodos.FirstOrDefault(Function(x) x.IdOrganizacaoPeriodoBase = Per.Id)
                    If IntercalarPerClassico IsNot Nothing Then
                        IntercalarPerClassico.Fim = ConfigTurmaDS.Intercalar2P

                        Dim configIntercalar = ConfigTurmaAvaliacaoSemestres.ConfigExtra.FirstOrDefault(Function(x) x.IdPeriodo = IntercalarPerClassico.Id)
                        If configIntercalar Is Nothing Then
                            configIntercalar = New DataStructRegular.ConfigTurmaAvaliacaoSemestres.ConfigComplementarPeriodos()
                            ConfigTurmaAvaliacaoSemestres.ConfigExtra.Add(configIntercalar)
                        End If
                        configIntercalar.IdPeriodo = IntercalarPerClassico.Id
                        configIntercalar.Publicar = ConfigTurmaDS.Publicar2PIntercalar
                        configIntercalar.Bloquear = ConfigTurmaDS.Bloquear2PIntercalar
                        configIntercalar.PublicarSinteses = ConfigTurmaDS.PublicarSintesesIntercalares2P
                        configIntercalar.BloquearSinteses = ConfigTurmaDS.BloquearSinteses2PIntercalar

                    End If


                End If


                ' Same steps again, with the 3P fields.
                If Per.PeriodoClassico = 3 Then

                    Per.Inicio = ConfigTurmaDS.Inicio3P
                    Per.Fim = ConfigTurmaDS.Fim3P

                    'Terceiro Periodo
                    Dim configPeriodo = ConfigTurmaAvaliacaoSemestres.ConfigExtra.FirstOrDefault(Function(x) x.IdPeriodo = Per.Id)
                    If configPeriodo Is Nothing Then
                        configPeriodo = New DataStructRegular.ConfigTurmaAvaliacaoSemestres.ConfigComplementarPeriodos()
                        ConfigTurmaAvaliacaoSemestres.ConfigExtra.Add(configPeriodo)
                    End If

                    configPeriodo.IdPeriodo = Per.Id

                    configPeriodo.Publicar = ConfigTurmaDS.Publicar3P
                    configPeriodo.Bloquear = ConfigTurmaDS.Bloquear3P
                    configPeriodo.PublicarSinteses = ConfigTurmaDS.PublicarSinteses3P
                    configPeriodo.BloquearSinteses = ConfigTurmaDS.BloquearSinteses3P

                    'Intercalar
                    Dim IntercalarPerClassico = ConfigTurmaAvaliacaoSemestres.Periodos.FirstOrDefault(Function(x) x.IdOrganizacaoPeriodoBase = Per.Id)
                    If IntercalarPerClassico IsNot Nothing Then
                        IntercalarPerClassico.Fim = ConfigTurmaDS.Intercalar3P

                        Dim configIntercalar = ConfigTurmaAvaliacaoSemestres.ConfigExtra.FirstOrDefault(Function(x) x.IdPeriodo = IntercalarPerClassico.Id)
                        If configIntercalar Is Nothing Then
                            configIntercalar = New DataStructRegular.ConfigTurmaAvaliacaoSemestres.ConfigComplementarPeriodos()
                            ConfigTurmaAvaliacaoSemestres.ConfigExtra.Add(configIntercalar)
                        End If
                        configIntercalar.IdPeriodo = IntercalarPerClassico.Id
                        configIntercalar.Publicar = ConfigTurmaDS.Publicar3PIntercalar
                        configIntercalar.Bloquear = ConfigTurmaDS.Bloquear3PIntercalar
                        configIntercalar.PublicarSinteses = ConfigTurmaDS.PublicarSintesesIntercalares3P
                        configIntercalar.BloquearSinteses = ConfigTurmaDS.BloquearSinteses3PIntercalar

                    End If

                End If

            Next

            ' The semester configuration goes under a new key as a JSON string, and
            ' ConfigAvaliacoes stays as it was.
            DadosExtraDic("ConfigAvaliacoesSemestres") = ConfigTurmaAvaliacaoSemestres.ToJson()
            ' Single quotes in the serialised dictionary are doubled because the JSON is inlined
            ' into the statement.
            SQLs.Add("update m_turma set dadosextra = '" & DadosExtraDic.ToJson().Replace("'", "''") & "' where pk_turma = " & IdTurma)

        Next

        ' With no class converted, nothing is sent. Otherwise all updates go in one call, joined
        ' by ";".
        If SQLs.Count = 0 Then Return

        SQL.X(BdItem.INovar, String.Join(";", SQLs), SQL.EmptyParam)

    End Sub
End Class

Friend Class Ident_2018013
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.iNovar_Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2018, 12, 3, 12, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.013"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Call Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adds DisciplinasJSON as VARCHAR_8000 with no default; Ident_2019012 later turns it into
        ' TEXT.
        CriaCampo("DisciplinasJSON", "D_HabilitacoesSecundario_Log", BDs.DataType.VARCHAR_8000, Nothing)
    End Sub
End Class

Friend Class Ident_2018009
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.iNovar_Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2018, 9, 6, 16, 45, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.009"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Call Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Runs only when the Mega database is reachable. Otherwise nothing is inserted, yet
        ' MotherRun still records the version, so these rows are not tried again.
        If SQL.CanConnectTo(BdItem.Mega) Then

            ' Reads the Mega key of the "Ensino Recorrente" level, passing 0 as the fallback for
            ' FirstCell.
            Dim idMegaL As Integer = SQL.Q(BdItem.Mega, "select pk_nivelensino from nivelensino where designacao = 'Ensino Recorrente'", SQL.EmptyParam).FirstCell(Of Integer)(0)

            ' Adds years 10º, 11º and 12º with orders 1 to 3 under that level. The statements give
            ' no column list, so the values follow the table's column order. Unlike
            ' CriaAnoEscolar, they do not look for an existing row; the version guard is what
            ' keeps them from being added twice.
            SQL.X(BdItem.iNovar_Ident, "insert into D_NomeAnoEscolar values ('10', 1, " & idMegaL & ", '10º', 'Ensino Recorrente')", SQL.EmptyParam)
            SQL.X(BdItem.iNovar_Ident, "insert into D_NomeAnoEscolar values ('11', 2, " & idMegaL & ", '11º', 'Ensino Recorrente')", SQL.EmptyParam)
            SQL.X(BdItem.iNovar_Ident, "insert into D_NomeAnoEscolar values ('12', 3, " & idMegaL & ", '12º', 'Ensino Recorrente')", SQL.EmptyParam)

        End If

    End Sub
End Class

Friend Class Ident_2018004
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.iNovar_Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2018, 7, 11, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.004"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Call Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adds the BloquearNumOrdemTurma BIT column to D_AnoLectivo with no default.
        CriaCampo("BloquearNumOrdemTurma", "D_AnoLectivo", BDs.DataType.BIT, Nothing)
    End Sub
End Class

Friend Class Ident_2018003
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.iNovar_Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2018, 6, 20, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.003"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Call Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adds the same VARCHAR(75) SaltedHash column to both LoginDoALuno and
        ' U_UtilizadorExterno, giving the type as literal SQL text instead of a BDs.DataType
        ' value.
        CriaCampo("SaltedHash", "LoginDoALuno", "VARCHAR(75)", Nothing)
        CriaCampo("SaltedHash", "U_UtilizadorExterno", "VARCHAR(75)", Nothing)
    End Sub
End Class

Friend Class Ident_2018002
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.iNovar_Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2018, 5, 29, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.002"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Call Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adds ErroEnvio to E_EmailEnviado as VARCHAR_4000 with no default.
        CriaCampo("ErroEnvio", "E_EmailEnviado", BDs.DataType.VARCHAR_4000, Nothing)
    End Sub
End Class

Friend Class Ident_2018001
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.iNovar_Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2018, 4, 19, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.001"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Call Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Hands this step to AnonimizadorBDs.UpdateScript, which does all of this version's work.
        Call AnonimizadorBDs.UpdateScript(Me)
    End Sub
End Class

End Namespace
