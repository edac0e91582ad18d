' Schema update steps that each add columns or tables to the database identified as BdItem.Data.
' Every class pairs the IUpdateBD members (Bd, CreatedOn, Run) with an IdentHelper subclass that
' supplies a Version string and a ChildRun override. Run never does the work itself: it hands the
' school key to the inherited MotherRun, while ChildRun (or the Migrate it calls) holds the step's
' own changes. Columns are added through the inherited CriaCampo, tables either through the
' inherited CriaTabela or through OrmLite's CreateTableIfNotExists on ORM model types.
Imports InovarMais.Core
Imports ServiceStack.OrmLite

Namespace LorroTix

    ''' <summary>
    ''' Gives D_HabilitacoesCEFTipo4eCFC the same book, page, diploma, certificate, PIT, link and
    ''' DL54 columns that Ident_2022005, Ident_2022004 and Ident_2022007 give to the three other
    ''' Habilitacoes tables, with the same data types.
    ''' </summary>
    Friend Class Ident_2022015
        Inherits IdentHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Names the database this step targets; every class here returns BdItem.Data, and Migrate
        ''' also hard-codes its targets, so changing this value alone does not move the work
        ''' elsewhere.
        ''' </summary>
        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Data
            End Get
        End Property

        ''' <summary>
        ''' Fixed timestamp of this step, exposed through IUpdateBD alongside the Version string.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 10, 14, 15, 15, 0)
            End Get
        End Property

        ''' <summary>
        ''' The version string follows the class name's suffix, so Ident_2022015 reports "2022.015".
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2022.015"
        End Function

        ''' <summary>
        ''' Only forwards the school key to the inherited MotherRun; the step's own changes live in
        ''' ChildRun.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Overrides the base hook; the school key is not passed on, because every change made here
        ''' is schema-wide.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Migrate()
        End Sub

        Public Overloads Sub Migrate()
            ' Each call passes the column name, the table name, a BDs.DataType and Nothing as the
            ' fourth argument.
            CriaCampo("Livro", "D_HabilitacoesCEFTipo4eCFC", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("Folha", "D_HabilitacoesCEFTipo4eCFC", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("NumeroDocumentoDiploma", "D_HabilitacoesCEFTipo4eCFC", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("CodigoDocumentoDiploma", "D_HabilitacoesCEFTipo4eCFC", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("PasseJovemDiploma", "D_HabilitacoesCEFTipo4eCFC", BDs.DataType.VARCHAR_4000, Nothing)
            CriaCampo("NumeroDocumentoCertificado", "D_HabilitacoesCEFTipo4eCFC", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("CodigoDocumentoCertificado", "D_HabilitacoesCEFTipo4eCFC", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("PasseJovemCertificado", "D_HabilitacoesCEFTipo4eCFC", BDs.DataType.VARCHAR_4000, Nothing)

            ' VARCHAR_MAX is used only for the PIT experience-area text; the other text columns
            ' are 255 or 4000 wide.
            CriaCampo("AreaExperienciasDesenvolvidasPIT", "D_HabilitacoesCEFTipo4eCFC", BDs.DataType.VARCHAR_MAX, Nothing)

            CriaCampo("LinkCertificado", "D_HabilitacoesCEFTipo4eCFC", BDs.DataType.VARCHAR_4000, Nothing)
            CriaCampo("LinkDiploma", "D_HabilitacoesCEFTipo4eCFC", BDs.DataType.VARCHAR_4000, Nothing)
            ' A BIT flag, added here with the same name and type that Ident_2022007 uses for the
            ' other three Habilitacoes tables.
            CriaCampo("CertificadoDiplomaDL54", "D_HabilitacoesCEFTipo4eCFC", BDs.DataType.BIT, Nothing)

        End Sub

    End Class

    ''' <summary>
    ''' Creates five ORM-mapped tables for the V2 assessment criteria and subdomains directly in
    ''' ChildRun, with no Migrate method.
    ''' </summary>
    Friend Class Ident_2021019
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Data
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2021, 11, 2, 11, 45, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2021.019"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' The Using block disposes the connection once the table checks end, including when
            ' one of them throws.
            Using db = IdentDataConnection.DBFactory.OpenDbConnection()
                ' CreateTableIfNotExists builds each table from its OrmLite model type and skips
                ' any table that already exists, so running the step again leaves existing tables
                ' and rows alone.
                db.CreateTableIfNotExists(Of IdentOrmModel.CriteriosAvalV2)
                db.CreateTableIfNotExists(Of IdentOrmModel.CriteriosAvalV2Instrumentos)
                db.CreateTableIfNotExists(Of IdentOrmModel.CriteriosAvalV2Avaliacao)
                db.CreateTableIfNotExists(Of IdentOrmModel.SubDominios)
                db.CreateTableIfNotExists(Of IdentOrmModel.CriteriosAvalV2AnoLetivo)
            End Using

        End Sub

    End Class

    ''' <summary>
    ''' Creates the MyBrivozaAutorizacao table from its ORM model, again through
    ''' CreateTableIfNotExists.
    ''' </summary>
    Friend Class Ident_2022011
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Data
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 9, 15, 16, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2022.011"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Migrate()
        End Sub

        Public Overloads Sub Migrate()

            Using db = IdentDataConnection.DBFactory.OpenDbConnection()
                ' An existing table is left unchanged, so this step cannot alter columns of a
                ' table created earlier.
                db.CreateTableIfNotExists(Of IdentOrmModel.MyBrivozaAutorizacao)
            End Using

        End Sub
    End Class

    ''' <summary>
    ''' Adds the MyBrivozaID column to I_IdentAluno.
    ''' </summary>
    Friend Class Ident_2022010
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Data
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 9, 12, 16, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2022.010"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Migrate()
        End Sub

        Public Overloads Sub Migrate()

            ' Here the type is a literal SQL type string, where the other steps pass a
            ' BDs.DataType value, so CriaCampo takes either form.
            CriaCampo("MyBrivozaID", "I_IdentAluno", "VARCHAR(100)", Nothing)

        End Sub
    End Class

    ''' <summary>
    ''' Adds the IGEFE_Automatico bit to d_Escola, whose fourth argument depends on whether the
    ''' IGEFE database already holds exports.
    ''' </summary>
    Friend Class Ident_2022008
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Data
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 8, 29, 16, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2022.008"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Migrate()
        End Sub

        Public Overloads Sub Migrate()

            ' Stays 0 unless the count below is positive; for example, 3 export rows give 1, and 0
            ' rows or any failure give 0.
            Dim tem As Integer = 0
            ' The query runs against BdItem.Igefe, not the Data database this step targets, and
            ' the empty Catch makes any failure of it (such as a missing table) fall back to 0.
            Try
                ' Existe ExportacaoIGEFE ?
                If InovarMais.Core.Extensions.Data.DataTables.FirstCell(Of Integer)(SQL.Q(InovarMais.Core.Shared.BdItem.Igefe, "Select count(*) as tot from D_ExportacaoIGEFE", SQL.EmptyParam), 0) > 0 Then
                    tem = 1
                End If
            Catch
            End Try
            ' Passes tem as the fourth argument where the other CriaCampo calls pass Nothing.
            CriaCampo("IGEFE_Automatico", "d_Escola", BDs.DataType.BIT, tem)

        End Sub
    End Class

    ''' <summary>
    ''' Adds the CertificadoDiplomaDL54 bit column to the third-cycle CEF, third-cycle and secondary
    ''' Habilitacoes tables.
    ''' </summary>
    Friend Class Ident_2022007
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Data
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 7, 15, 16, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2022.007"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Migrate()
        End Sub

        Public Overloads Sub Migrate()
            ' The same column name and type go to each of the three tables in the array's order.
            For Each tabela As String In {"D_Habilitacoes3CicloCEF", "D_Habilitacoes3Ciclo", "D_HabilitacoesSecundario"}
                CriaCampo("CertificadoDiplomaDL54", tabela, BDs.DataType.BIT, Nothing)
            Next

        End Sub
    End Class

    ''' <summary>
    ''' Runs exactly the same table creation and column additions as Ident_2022004, in the same
    ''' order.
    ''' </summary>
    Friend Class Ident_2022005
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Data
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 5, 20, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2022.005"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Migrate()
        End Sub

        Public Overloads Sub Migrate()

            ' Both tables are created only if absent, so this repeat of Ident_2022004's calls
            ' leaves those tables as they are.
            Using db = IdentDataConnection.DBFactory.OpenDbConnection()
                db.CreateTableIfNotExists(Of IdentOrmModel.RegistoCidadaniaDesenvolvimento)
                db.CreateTableIfNotExists(Of IdentOrmModel.RegistoAprendizagemIntegradaConteudosLingua)
            End Using

            ' Livro and Folha go only to D_Habilitacoes3CicloCEF; the loop below does not add them
            ' to the other two tables.
            CriaCampo("Livro", "D_Habilitacoes3CicloCEF", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("Folha", "D_Habilitacoes3CicloCEF", BDs.DataType.VARCHAR_255, Nothing)

            ' Each of the three tables receives seven columns: number, code and text fields for
            ' both diploma and certificate, plus the PIT text.
            For Each tabela As String In {"D_Habilitacoes3CicloCEF", "D_Habilitacoes3Ciclo", "D_HabilitacoesSecundario"}
                CriaCampo("NumeroDocumentoDiploma", tabela, BDs.DataType.VARCHAR_255, Nothing)
                CriaCampo("CodigoDocumentoDiploma", tabela, BDs.DataType.VARCHAR_255, Nothing)
                CriaCampo("PasseJovemDiploma", tabela, BDs.DataType.VARCHAR_4000, Nothing)
                CriaCampo("NumeroDocumentoCertificado", tabela, BDs.DataType.VARCHAR_255, Nothing)
                CriaCampo("CodigoDocumentoCertificado", tabela, BDs.DataType.VARCHAR_255, Nothing)
                CriaCampo("PasseJovemCertificado", tabela, BDs.DataType.VARCHAR_4000, Nothing)

                CriaCampo("AreaExperienciasDesenvolvidasPIT", tabela, BDs.DataType.VARCHAR_MAX, Nothing)

            Next

        End Sub
    End Class

    ''' <summary>
    ''' Creates the citizenship-development and integrated-learning registry tables, then adds book,
    ''' page, diploma, certificate and PIT columns to the Habilitacoes tables.
    ''' </summary>
    Friend Class Ident_2022004
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Data
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 5, 16, 11, 15, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2022.004"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Migrate()
        End Sub

        Public Overloads Sub Migrate()

            Using db = IdentDataConnection.DBFactory.OpenDbConnection()
                db.CreateTableIfNotExists(Of IdentOrmModel.RegistoCidadaniaDesenvolvimento)
                db.CreateTableIfNotExists(Of IdentOrmModel.RegistoAprendizagemIntegradaConteudosLingua)
            End Using

            ' As in Ident_2022005, book and page columns are added to the CEF table alone.
            CriaCampo("Livro", "D_Habilitacoes3CicloCEF", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("Folha", "D_Habilitacoes3CicloCEF", BDs.DataType.VARCHAR_255, Nothing)

            For Each tabela As String In {"D_Habilitacoes3CicloCEF", "D_Habilitacoes3Ciclo", "D_HabilitacoesSecundario"}
                CriaCampo("NumeroDocumentoDiploma", tabela, BDs.DataType.VARCHAR_255, Nothing)
                CriaCampo("CodigoDocumentoDiploma", tabela, BDs.DataType.VARCHAR_255, Nothing)
                CriaCampo("PasseJovemDiploma", tabela, BDs.DataType.VARCHAR_4000, Nothing)
                CriaCampo("NumeroDocumentoCertificado", tabela, BDs.DataType.VARCHAR_255, Nothing)
                CriaCampo("CodigoDocumentoCertificado", tabela, BDs.DataType.VARCHAR_255, Nothing)
                CriaCampo("PasseJovemCertificado", tabela, BDs.DataType.VARCHAR_4000, Nothing)

                CriaCampo("AreaExperienciasDesenvolvidasPIT", tabela, BDs.DataType.VARCHAR_MAX, Nothing)
            Next

        End Sub

    End Class


    ''' <summary>
    ''' A data-only step: it adds no schema and changes only d_organizacaoperiodo rows.
    ''' </summary>
    Friend Class Ident_2022001
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Data
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 1, 28, 11, 45, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2022.001"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The empty Catch means a failing update does not raise out of ChildRun.
            Try
                ' Rows marked intercalar = 1 get periodoclassico set to 0; the <> 0 filter skips
                ' rows already at 0, so a second run matches no rows.
                SQL.X(InovarMais.Core.Shared.BdItem.Data, "update d_organizacaoperiodo set periodoclassico=0 where intercalar = 1 and periodoClassico<>0", SQL.EmptyParam)
            Catch
            End Try
        End Sub

    End Class

    ''' <summary>
    ''' Creates the D_TipoFiltro table and its D_TipoFiltroValores detail table through the
    ''' inherited CriaTabela.
    ''' </summary>
    Friend Class Ident_2022002
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Data
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 4, 6, 10, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2022.002"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' Maps column name to literal SQL type for CriaTabela; assigning through the indexer
            ' replaces an existing entry instead of adding a duplicate.
            Dim campos As New Dictionary(Of String, String)

            campos("Descricao") = "VARCHAR(255)"
            ' The third argument names the primary key column, which is not listed among the
            ' dictionary's fields.
            CriaTabela("D_TipoFiltro", campos, "PK_TipoFiltro")
            ' Clearing is needed because the dictionary is reused; without it D_TipoFiltroValores
            ' would also receive the Descricao column.
            campos.Clear()

            ' FK_TipoFiltro is a plain INT entry; the dictionary carries only names and types,
            ' with no reference to D_TipoFiltro.
            campos("FK_TipoFiltro") = "INT"
            campos("ColunaVis") = "BIT"
            campos("ColunaPos") = "INT"
            campos("ColunaCol") = "VARCHAR(100)"
            campos("ColunaVal") = "VARCHAR(200)"
            campos("ColunaOp") = "INT"
            campos("ColunaOrd") = "INT"
            ' At this point the dictionary holds exactly the seven columns added after the Clear
            ' above.
            CriaTabela("D_TipoFiltroValores", campos, "PK_TipoFiltroValor")

        End Sub

    End Class

End Namespace
