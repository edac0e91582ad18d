' Upgrades the database reached through the Gallerex provider with a series of upgrade steps. Most
' steps add nullable columns through CriaCampo or new tables through CriaTabela. One step seeds a
' sector row and then its yearly availability row. The remaining members are lookup helpers, a
' per-school version recorder, and a step that moves AlunosServidos values into AlunosServidosPre
' before dropping the old column and its default constraint.
Imports LorroTix.SubSonicHelper.ConnString
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix.DALSASE
    Partial Friend Class ActualizacaoService

#Region "CoreBase 5.0.1A"
        Private Sub Actualiza_2013_06_20()
            CriaCampo("MediaConsumoOAN", "LE_LeiteEscolar", "FLOAT NULL")
            CriaCampo("RequisitarOAN", "LE_LeiteEscolar", "FLOAT NULL")
            CriaCampo("ExistenciaFinalOAN", "LE_LeiteEscolar", "FLOAT NULL")

            CriaCampo("PacotesRecebidosOAN", "LE_LeiteEscolarDiario", "FLOAT NULL")
            CriaCampo("PreEscolarOAN", "LE_LeiteEscolarDiario", "FLOAT NULL")
            CriaCampo("PrimeiroCicloOAN", "LE_LeiteEscolarDiario", "FLOAT NULL")
            CriaCampo("ExistenciaOAN", "LE_LeiteEscolarDiario", "FLOAT NULL")
        End Sub
        Private Sub Actualiza_2013_06_24()
            CriaTabela("D_ArmazemLeiteEscolarUtilizador")
            CriaTabela("S_ContaCorrenteOutraBonificacao")
            ' The foreign key column is nullable, so existing movement rows remain valid without a
            ' value.
            CriaCampo("FK_ContaCorrenteOutraBonificacao", "S_MovimentosContaCorrente", "INT NULL")
        End Sub
        Private Sub Actualiza_2013_06_26()
            Dim campo As String = "DecretoLeiBolsaMerito"
            Dim tabela As String = "D_Configuracoes"
            Dim enumTipoCampo As String = "VARCHAR(300) NULL"

            CriaCampo(campo, tabela, enumTipoCampo)
        End Sub
        Private Sub Actualiza_2013_06_27()
            Dim strSql As String = "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector)" & " VALUES (" & "'S-V', 'Seguros (Viagens)', 'SV', 'S', 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA', '50#01#06'); "
            SQL.X(SubsonicProviderHelpers.Gallerex, strSql, SQL.EmptyParam)
            strSql = " SELECT PK_Sector " & " FROM E_Sector " & " WHERE TipoSector = 'SV'"
            ' The new sector's key is read back by its TipoSector 'SV' and concatenated into the
            ' next INSERT, so the sector insert must run before this lookup.
            Dim PkSector As Integer = SQL.Q(SubsonicProviderHelpers.Gallerex, strSql, SQL.EmptyParam).FirstCell(Of Integer)(0)
            ' This links the new sector to economic year 2013 and marks it available (Disponivel =
            ' 1).
            strSql = "INSERT INTO E_DisponibilidadeSectorAnoEconomico (FK_Sector, AnoEconomico, Disponivel, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy)" & " VALUES (" & PkSector & ", 2013, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "
            SQL.X(SubsonicProviderHelpers.Gallerex, strSql, SQL.EmptyParam)
        End Sub
        Private Sub Actualiza_2013_07_17()
            Dim campo As String = "NIFEscola"
            Dim tabela As String = "D_Configuracoes"
            Dim enumTipoCampo As String = "VARCHAR(50) NULL"

            CriaCampo(campo, tabela, enumTipoCampo)
        End Sub
        Private Function GetIDSetoBaseByIDSetor(ByVal IDSetor As Integer) As Integer
            ' The lookup takes two steps: it reads the given sector's GrupoSector, then finds the
            ' sector whose TipoSector equals that group. For example, a sector with GrupoSector
            ' 'S' resolves to the sector whose TipoSector is 'S'.
            Dim Grupo As String = SQL.Q(SubsonicProviderHelpers.Gallerex, " SELECT GrupoSector " & " FROM E_Sector " & " WHERE PK_Sector = " & IDSetor, SQL.EmptyParam).FirstCell(Of String)(String.Empty)

            ' Replace doubles any single quote in the group value so that it stays inside the SQL
            ' string literal.
            Return SQL.Q(SubsonicProviderHelpers.Gallerex, " SELECT PK_Sector " & " FROM E_Sector " & " WHERE TipoSector = '" & Replace(Grupo, "'", "''") & "'", SQL.EmptyParam).FirstCell(Of Integer)(0)
        End Function
        Private Function GetArmazemBase(ByVal IDSetor As Integer) As Integer
            ' Only warehouses with keys 1 to 5 are considered, filtered on the base sector
            ' resolved from the given sector.
            Return SQL.Q(SubsonicProviderHelpers.Gallerex, " SELECT PK_Armazem " & " FROM D_Armazem " & " WHERE PK_Armazem IN(1,2,3,4,5) " & " AND FK_Setor =  " & GetIDSetoBaseByIDSetor(IDSetor), SQL.EmptyParam).FirstCell(Of Integer)(0)
        End Function
        Private Sub GravaVersao(ByVal IDEscola As Integer, ByVal Versao As String)
            ' A row already exists for this school and version, so nothing is written.
            If VerificaVersaoWebExiste(Versao, IDEscola) Then Return

            ' The new record receives the school key and the version text before Save writes it.
            Dim Nova As New Versao(0)
            Nova.Fk_Escola = IDEscola
            Nova.VersaoX = Versao
            Nova.Save()
        End Sub
        Private Sub GuardaNumeroAlunosServidosDepoisApagaos()
            ' This guard allows the step to run again: once the column has been dropped, later
            ' calls return here without doing anything.
            If Not VerificaExisteCampoTabela("LE_LeiteEscolarRelatorioDiario", "AlunosServidos") Then Return

            ' The values are copied into AlunosServidosPre first, so they survive the column drop
            ' that follows.
            Dim sql As String = "UPDATE LE_LeiteEscolarRelatorioDiario "
            sql += "SET AlunosServidosPre = AlunosServidos"
            ExecuteSQL(SubsonicProviderHelpers.Gallerex, sql)

            ' SQL Server refuses to drop a column that still has a default constraint bound to it.
            ' This batch finds the constraint on this table whose name starts with DF_ and
            ' contains _AlunosServidos. It drops that constraint through dynamic SQL only when one
            ' is found.
            sql = " DECLARE @name nvarchar(250), @sql nvarchar(1000) SELECT @name = O.name FROM sysobjects AS O LEFT JOIN sysobjects AS T ON O.parent_obj = T.id WHERE ISNULL(objectproperty(O.id,'IsMSShipped'),1) = 0 AND O.name NOT LIKE '%dtproper%' AND O.name NOT LIKE 'dt[_]%' AND T.name = 'LE_LeiteEscolarRelatorioDiario' AND O.name LIKE 'DF_%' AND O.name LIKE '%_AlunosServidos%' IF NOT @name IS NULL BEGIN SELECT @sql = 'ALTER TABLE [LE_LeiteEscolarRelatorioDiario] DROP CONSTRAINT [' + @name + ']' EXECUTE sp_executesql @sql END"
            ExecuteSQL(SubsonicProviderHelpers.Gallerex, sql)

            sql = "ALTER TABLE LE_LeiteEscolarRelatorioDiario "
            sql += "DROP COLUMN AlunosServidos"
            ' The drop must come last, after both the copy and the constraint removal.
            ExecuteSQL(SubsonicProviderHelpers.Gallerex, sql)
        End Sub
#End Region

    End Class
End Namespace
