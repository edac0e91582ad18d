' Schema and data update with version string 2026.009. It creates the HoraExtraImportada table
' from its OrmLite model, then copies this school's rows from the old HorasExtraImportadas table
' in the FicheiroAlunos database into it. Each old row's NIF comes from Pessoal through a join and
' is resolved to a PK_Professor in D_Professor, with one lookup per distinct NIF. Rows without a
' usable NIF are skipped. Optional ids that are not above zero become nulls before each new record
' is saved.
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Ident_2026009
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.DeGlobal
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.009"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 07, 09, 15, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Criar tabela HoraExtraImportada
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            ' The table is created before any of the early exits below, so it exists even when
            ' there is nothing to migrate. CreateTableIfNotExists lets this step run again without
            ' error.
            db.CreateTableIfNotExists(Of IdentOrmModel.HoraExtraImportada)()
        End Using

        ' Migração de dados da tabela antiga HorasExtraImportadas
        If Not InovarMais.Core.SQL.CanConnectTo(InovarMais.Core.Shared.BdItem.FicheiroAlunos) Then Exit Sub

        ' If the source database can't be reached, or the old table is missing from it, the method
        ' ends with only the new table created.
        Dim tabelaExiste = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.FicheiroAlunos, "SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'HorasExtraImportadas'", InovarMais.Core.SQL.EmptyParam)
        If tabelaExiste.Rows.Count = 0 Then Exit Sub

        ' Buscar dados antigos
        Dim dados = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.FicheiroAlunos, "SELECT h.Id, h.IdPessoal, p.CF AS Nif, " &
                                     "       h.Data, h.Letiva, h.Noturna, h.PrimeiraHoraSemana, " &
                                     "       h.Importado, h.AtribuidaHorario, h.Paga, " &
                                     "       h.AnoProcessamento, h.MesProcessamento, h.Estado, h.ValorCabimentar, " &
                                     "       h.IdTurma, h.IdDisciplina, h.Categoria, h.NumeroTurno, " &
                                     "       h.FkTipoDisciplina, h.GrupoApoio, h.IdAtividadeNaoLectiva, " &
                                     "       h.IdProfessorAtividadeNaoLectiva, h.IdHoraAgse, h.AppItem, " &
                                     "       h.IdGrupoOpcaoDisciplinar, " &
                                     "       h.CreatedBy, h.CreatedOn, h.ModifiedBy, h.ModifiedOn, " &
                                     "       h.DeletedBy, h.DeletedOn " &
                                     "FROM HorasExtraImportadas h " &
                                     "LEFT JOIN Pessoal p ON h.IdPessoal = p.PK_Pessoal " &
                                     "WHERE h.IdEscola = @pkEscola",
                                     InovarMais.Core.SQL.Parameter("pkEscola", pkEscola))

        ' The LEFT JOIN keeps hours whose IdPessoal has no Pessoal row, and their Nif is null. The
        ' NIF check in the loop decides whether such rows are copied.
        If dados.Rows.Count = 0 Then Exit Sub

        ' Cache de lookup NIF (string) -> IdProfessor (interno)
        Dim cacheNif As New Dictionary(Of String, Integer)

        ' One connection is shared by every insert. The D_Professor lookups go through the Core
        ' SQL helper instead of this connection.
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            For Each row As DataRow In dados.Rows
                Dim nif = InovarMais.Core.Extensions.Data.DataRows.Try(row, "Nif", "")

                ' An empty NIF or "0" counts as missing, and such rows are not copied, so the new
                ' table can end up with fewer rows than the source query returned.
                If String.IsNullOrEmpty(nif) OrElse nif = "0" Then
                    ' Sem NIF válido, ignorar
                    Continue For
                End If

                ' Resolver nif -> IdProfessor (interno)
                Dim idProfessor As Integer = 0
                ' Misses are cached as well: a NIF with no D_Professor row is stored as 0, so each
                ' distinct NIF is queried at most once. For example, 40 hours spread over 3
                ' teachers cost 3 lookups.
                If Not cacheNif.TryGetValue(nif, idProfessor) Then
                    Dim resultadoProfessor = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.DeGlobal,
                        "SELECT PK_Professor FROM D_Professor WHERE NumeroContribuinte = @nif",
                        InovarMais.Core.SQL.Parameter("nif", nif))

                    ' If several professors share the NIF, the first returned row is used. If none
                    ' match, the row is still copied with IdProfessor 0.
                    idProfessor = If(resultadoProfessor.Rows.Count > 0,
                                     InovarMais.Core.Extensions.Data.DataRows.Try(resultadoProfessor.Rows(0), "PK_Professor", 0),
                                     0)
                    cacheNif(nif) = idProfessor
                End If

                ' Construir objeto
                Dim idTurma = InovarMais.Core.Extensions.Data.DataRows.Try(Of Integer?)(row, "IdTurma", 0)
                Dim idDisciplina = InovarMais.Core.Extensions.Data.DataRows.Try(Of Integer?)(row, "IdDisciplina", 0)
                Dim idAtividadeNaoLectiva = InovarMais.Core.Extensions.Data.DataRows.Try(Of Integer?)(row, "IdAtividadeNaoLectiva", 0)
                Dim idProfessorAtividadeNaoLectiva = InovarMais.Core.Extensions.Data.DataRows.Try(Of Integer?)(row, "IdProfessorAtividadeNaoLectiva", 0)
                ' The four optional ids are read as nullable with default 0, and any value not
                ' above 0 is stored as Nothing. For example, IdTurma 0 becomes null while 12 stays
                ' 12. IdHoraAgse and IdGrupoOpcaoDisciplinar keep whatever the source holds.
                Dim novo As New IdentOrmModel.HoraExtraImportada With {
                    .IdProfessor = idProfessor,
                    .Nif = nif,
                    .Data = InovarMais.Core.Extensions.Data.DataRows.Try(Of Date)(row, "Data"),
                    .Letiva = InovarMais.Core.Extensions.Data.DataRows.Try(Of Boolean)(row, "Letiva", False),
                    .Noturna = InovarMais.Core.Extensions.Data.DataRows.Try(Of Boolean)(row, "Noturna", False),
                    .PrimeiraHoraSemana = InovarMais.Core.Extensions.Data.DataRows.Try(Of Boolean)(row, "PrimeiraHoraSemana", False),
                    .Importado = InovarMais.Core.Extensions.Data.DataRows.Try(Of Boolean)(row, "Importado", False),
                    .AtribuidaHorario = InovarMais.Core.Extensions.Data.DataRows.Try(Of Boolean)(row, "AtribuidaHorario", False),
                    .Paga = InovarMais.Core.Extensions.Data.DataRows.Try(Of Boolean)(row, "Paga", False),
                    .AnoProcessamento = InovarMais.Core.Extensions.Data.DataRows.Try(row, "AnoProcessamento", 0),
                    .MesProcessamento = InovarMais.Core.Extensions.Data.DataRows.Try(row, "MesProcessamento", 0),
                    .Estado = InovarMais.Core.Extensions.Data.DataRows.Try(row, "Estado", 0),
                    .ValorCabimentar = InovarMais.Core.Extensions.Data.DataRows.Try(Of Double)(row, "ValorCabimentar", 0.0),
                    .IdTurma = If(idTurma > 0, idTurma, CType(Nothing, Integer?)),
                    .IdDisciplina = If(idDisciplina > 0, idDisciplina, CType(Nothing, Integer?)),
                    .Categoria = InovarMais.Core.Extensions.Data.DataRows.Try(Of String)(row, "Categoria", ""),
                    .NumeroTurno = InovarMais.Core.Extensions.Data.DataRows.Try(row, "NumeroTurno", 0),
                    .FkTipoDisciplina = InovarMais.Core.Extensions.Data.DataRows.Try(row, "FkTipoDisciplina", 0),
                    .GrupoApoio = InovarMais.Core.Extensions.Data.DataRows.Try(Of String)(row, "GrupoApoio", ""),
                    .IdAtividadeNaoLectiva = If(idAtividadeNaoLectiva > 0, idAtividadeNaoLectiva, CType(Nothing, Integer?)),
                    .IdProfessorAtividadeNaoLectiva = If(idProfessorAtividadeNaoLectiva > 0, idProfessorAtividadeNaoLectiva, CType(Nothing, Integer?)),
                    .IdHoraAgse = InovarMais.Core.Extensions.Data.DataRows.Try(Of Long?)(row, "IdHoraAgse", Nothing),
                    .AppItem = InovarMais.Core.Extensions.Data.DataRows.Try(row, "AppItem", 0),
                    .IdGrupoOpcaoDisciplinar = InovarMais.Core.Extensions.Data.DataRows.Try(Of Integer?)(row, "IdGrupoOpcaoDisciplinar", Nothing),
                    .CreatedBy = InovarMais.Core.Extensions.Data.DataRows.Try(Of String)(row, "CreatedBy", ""),
                    .CreatedOn = InovarMais.Core.Extensions.Data.DataRows.Try(Of DateTime?)(row, "CreatedOn", Nothing),
                    .ModifiedBy = InovarMais.Core.Extensions.Data.DataRows.Try(Of String)(row, "ModifiedBy", ""),
                    .ModifiedOn = InovarMais.Core.Extensions.Data.DataRows.Try(Of DateTime?)(row, "ModifiedOn", Nothing),
                    .DeletedBy = InovarMais.Core.Extensions.Data.DataRows.Try(Of String)(row, "DeletedBy", ""),
                    .DeletedOn = InovarMais.Core.Extensions.Data.DataRows.Try(Of DateTime?)(row, "DeletedOn", Nothing)
                }
                ' Save runs once per kept row on the shared connection, with no batching or
                ' transaction around the loop.
                db.Save(novo)
            Next
        End Using
    End Sub
End Class
End Namespace
