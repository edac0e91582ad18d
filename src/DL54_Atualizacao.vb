' Creates the DL54 tables, then seeds default categories, accommodations and measures for each
' school year in a fixed range. Run creates the tables before seeding because the seeding step
' counts and saves rows in those tables. Each step opens its own connection from
' IdentDataConnection.DBFactory, and CreateTableIfNotExists lets reruns pass over tables that
' already exist.
Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite
Imports InovarMais.Core

Namespace LorroTix
Public Class DL54_Atualizacao
    Public Sub Run()
        CriarDB()
        CriarAcomodacoes_E_Medidas_Oficiais()
    End Sub

    Private Sub CriarDB()
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            db.CreateTableIfNotExists(Of DL54_Sinalizacao)()
            db.CreateTableIfNotExists(Of DL54_Processo)()
            db.CreateTableIfNotExists(Of DL54_Medida)()
            db.CreateTableIfNotExists(Of DL54_ProcessoMedidas)()

            db.CreateTableIfNotExists(Of DL54_Acomodacao)()
            db.CreateTableIfNotExists(Of DL54_AcomodacaoCategoria)()
            db.CreateTableIfNotExists(Of DL54_AcomodacaoAluno)()

            db.CreateTableIfNotExists(Of DL54_Responsavel)()
            db.CreateTableIfNotExists(Of DL54_EquipaEMAEI)()
            db.CreateTableIfNotExists(Of DL54_Estagio)()

            ' The two text columns are widened only when this call creates the table; a table that
            ' already exists keeps its column types.
            If Not db.TableExists("DL54_QuestionarioRespostas") Then
                db.CreateTableIfNotExists(Of DL54_QuestionarioRespostas)()
                db.ExecuteSql("ALTER TABLE DL54_QuestionarioRespostas ALTER COLUMN Respostas VARCHAR(MAX); ALTER TABLE DL54_QuestionarioRespostas ALTER COLUMN Historico VARCHAR(MAX);")
            End If
        End Using
    End Sub

    Private Sub CriarAcomodacoes_E_Medidas_Oficiais()
        Dim User = "Galmelio+AZ"
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            ' The loop runs over both years of the range, including the upper bound.
            For ano = 2018 To 2019 'Ultimo ano letivo
                Dim dicionario = DL54_Defaults.DefaultCategoriasEAcomodacoesOficiais(ano)

                ' The year is copied into a local so the query lambda captures a fixed value
                ' rather than the loop variable.
                Dim WHERE_ANO = ano
                ' Defaults (categories, accommodations and measures) are inserted only when the
                ' year has no measures, so a rerun adds none, and a year holding even one measure
                ' gets no defaults.
                Dim ExistemMedidasNesseAno = db.Count(Of DL54_Medida)(Function(x) x.AnoLetivo = WHERE_ANO)

                If ExistemMedidasNesseAno = 0 Then
                    For Each keyvalue In dicionario
                        Dim categoria = keyvalue.Key
                        ' The category is saved before its items so that categoria.Id can be
                        ' copied into IdCategoria on every item of its list before that list is
                        ' saved.
                        OrmObjectsExtensions.Save(db, categoria, User)
                        Dim WHERE_ID_CATEGORIA = categoria.Id
                        keyvalue.Value.ForEach(Sub(x) x.IdCategoria = WHERE_ID_CATEGORIA)
                        OrmObjectsExtensions.SaveAll(db, keyvalue.Value, User)
                    Next

                    'Medidas
                    OrmObjectsExtensions.SaveAll(db, DL54_Defaults.DefaultMedidasOficiais(ano), User)
                End If
            Next
        End Using

    End Sub
End Class
End Namespace
