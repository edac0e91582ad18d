Imports SubSonic
Imports LorroTix.SubSonicHelper

Imports LorroTix.SubSonicHelper.ConnString

Namespace LorroTix.DALSASE
Partial Class ActualizacaoService

#Region "Subsectores"

    ''' <summary>
    ''' Seeds 61 sub-sector rows into E_Sector in one batch: 8 lodging, 5 municipal, 3 merit grant,
    ''' 8 curricular, 8 books, 8 other, 8 special material, 8 transport and 5 accident insurance.
    ''' Every row is active (SectorActivo = 1) and flagged as a sub-sector (SubSector = 1).
    ''' </summary>
    Private Sub CriaRegistosSubSectores()

        ' All statements go into one string and reach the database in a single ExecuteSQL call.
        ' Each statement ends with a semicolon so the batch stays valid when they are
        ' concatenated.
        Dim sb As String = ""
        ' The guard looks up only the description of the first row in the batch. If that text is
        ' changed here or in the insert below, the two no longer match and every run inserts the
        ' whole batch again. A non-zero key means the batch counts as applied and nothing is
        ' inserted.
        Dim jahajustado As Boolean = DB.Select(Sector.Columns.Pk_Sector).From(Sector.Schema).Where(Sector.Columns.DescricaoSector).IsEqualTo("Aux. Econ. D.I. (Alojamento) - Pré-Escolar").ExecuteScalar(Of Integer)() <> 0
        ' The early return skips the entire method, so the presence of one row decides all 61. If
        ' the first row exists but later rows were deleted, none of them are restored. If the
        ' first row was deleted but the other 60 remain, every row is inserted again, which
        ' duplicates those 60. Because the check runs first, no SQL is built when the database is
        ' already seeded.
        If jahajustado Then Return


        ' This description is the guard key checked above, so it must stay identical to the
        ' literal in the lookup.
        sb = "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DA', 'Aux. Econ. D.I. (Alojamento) - Pré-Escolar', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' Every insert names its columns explicitly and leaves Pk_Sector out, so the key of each
        ' row comes from the table itself. GETDATE() is evaluated per statement, which means the
        ' CreatedOn and ModifiedOn values of rows in the same batch can differ slightly.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DA', 'Aux. Econ. D.I. (Alojamento) - 1º Ciclo', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DA', 'Aux. Econ. D.I. (Alojamento) - 2º Ciclo Escalão A', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' The Escalão split begins at 2º Ciclo. Pré-Escolar and 1º Ciclo get one row each, while
        ' 2º Ciclo, 3º Ciclo and Ens. Sec. get an A row and a B row each. That gives 2 + 3 × 2 = 8
        ' rows for this family.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DA', 'Aux. Econ. D.I. (Alojamento) - 2º Ciclo Escalão B', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DA', 'Aux. Econ. D.I. (Alojamento) - 3º Ciclo Escalão A', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DA', 'Aux. Econ. D.I. (Alojamento) - 3º Ciclo Escalão B', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DA', 'Aux. Econ. D.I. (Alojamento) - Ens. Sec. Escalão A', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' This is the last of the eight 'AE-DA' rows. Their TipoSector 'AEDT' is also used by the
        ' eight transport rows further down, so filtering on TipoSector 'AEDT' alone returns 16
        ' rows. Separating lodging from transport needs AbreviaturaSector ('AE-DA' versus 'AE-DT')
        ' or the description.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DA', 'Aux. Econ. D.I. (Alojamento) - Ens. Sec. Escalão B', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "

        ' Municipal aid has one row per school level with no Escalão split. That gives 5 rows here
        ' instead of the 8 used by most families.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-AU', 'Aux. Econ. (Autarquias) - Pré-Escolar', 'AEA', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' Values are written as SQL literals with no parameters. None of the descriptions contains
        ' a single quote, so no escaping is needed. A new description containing an apostrophe
        ' would have to double it, or the batch fails to parse.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-AU', 'Aux. Econ. (Autarquias) - 1º Ciclo', 'AEA', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-AU', 'Aux. Econ. (Autarquias) - 2º Ciclo', 'AEA', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-AU', 'Aux. Econ. (Autarquias) - 3º Ciclo', 'AEA', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' The stored level label is 'Ens. Sec.', including its trailing period, and this family
        ' has no Escalão suffix. An exact-match lookup built by appending ' Escalão A' to a level
        ' name therefore finds no municipal row.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-AU', 'Aux. Econ. (Autarquias) - Ens. Sec.', 'AEA', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "

        ' Merit grants exist only for secondary education and have three Escalões, A to C. The
        ' other split families use only A and B.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-B', 'Aux. Econ. (Bolsas de Mérito) - Ens. Sec. Escalão A', 'AEB', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' The merit family 'AE-B' / 'AEB' has no Pré-Escolar, 1º Ciclo, 2º Ciclo or 3º Ciclo rows.
        ' Code that expects every family to cover all five school levels will find only secondary
        ' education here.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-B', 'Aux. Econ. (Bolsas de Mérito) - Ens. Sec. Escalão B', 'AEB', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' This is the only row in the whole batch with Escalão C. Logic that assumes an Escalão is
        ' always A or B has to allow a third value for merit grants.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-B', 'Aux. Econ. (Bolsas de Mérito) - Ens. Sec. Escalão C', 'AEB', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "

        ' Within a family every row shares AbreviaturaSector and TipoSector, and only
        ' DescricaoSector tells the school levels apart. Lookups for a specific level therefore
        ' have to go by description.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-AC', 'Aux. Econ. (Acções Comp. Curricular) - Pré-Escolar', 'AEAC', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' This statement ends with ');' and no space, so the next INSERT follows it directly.
        ' T-SQL still separates the two at the semicolon, and the batch runs unchanged.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-AC', 'Aux. Econ. (Acções Comp. Curricular) - 1º Ciclo', 'AEAC', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1);"
        ' The curricular family 'AE-AC' / 'AEAC' follows the same eight-row layout as lodging. The
        ' 2º Ciclo, 3º Ciclo and Ens. Sec. rows each come as an A and B pair.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-AC', 'Aux. Econ. (Acções Comp. Curricular) - 2º Ciclo Escalão A', 'AEAC', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-AC', 'Aux. Econ. (Acções Comp. Curricular) - 2º Ciclo Escalão B', 'AEAC', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-AC', 'Aux. Econ. (Acções Comp. Curricular) - 3º Ciclo Escalão A', 'AEAC', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-AC', 'Aux. Econ. (Acções Comp. Curricular) - 3º Ciclo Escalão B', 'AEAC', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-AC', 'Aux. Econ. (Acções Comp. Curricular) - Ens. Sec. Escalão A', 'AEAC', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' This is the last 'AE-AC' row. Together with the rows above, the batch now holds 8 + 5 +
        ' 3 + 8 = 24 statements.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-AC', 'Aux. Econ. (Acções Comp. Curricular) - Ens. Sec. Escalão B', 'AEAC', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "


        ' Books and school material use 'AE-LM' / 'AELM'. The eight descriptions keep the same
        ' level and Escalão suffixes as the curricular rows, and only the text inside the
        ' parentheses changes.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-LM', 'Aux. Econ. (Livros e Material Escolar) - Pré-Escolar', 'AELM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-LM', 'Aux. Econ. (Livros e Material Escolar) - 1º Ciclo', 'AELM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-LM', 'Aux. Econ. (Livros e Material Escolar) - 2º Ciclo Escalão A', 'AELM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-LM', 'Aux. Econ. (Livros e Material Escolar) - 2º Ciclo Escalão B', 'AELM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' The 3º Ciclo pair follows the 2º Ciclo pair, keeping the level order used by every
        ' eight-row family.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-LM', 'Aux. Econ. (Livros e Material Escolar) - 3º Ciclo Escalão A', 'AELM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-LM', 'Aux. Econ. (Livros e Material Escolar) - 3º Ciclo Escalão B', 'AELM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-LM', 'Aux. Econ. (Livros e Material Escolar) - Ens. Sec. Escalão A', 'AELM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' This closes the 'AE-LM' family at eight rows, bringing the running total to 32.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-LM', 'Aux. Econ. (Livros e Material Escolar) - Ens. Sec. Escalão B', 'AELM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "



        ' The 'Outros' family uses 'AE-O' / 'AEO'. It has the same eight levels, so a lookup by
        ' level works the same way it does for the books and curricular families.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-O', 'Aux. Econ. (Outros) - Pré-Escolar', 'AEO', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-O', 'Aux. Econ. (Outros) - 1º Ciclo', 'AEO', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-O', 'Aux. Econ. (Outros) - 2º Ciclo Escalão A', 'AEO', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-O', 'Aux. Econ. (Outros) - 2º Ciclo Escalão B', 'AEO', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-O', 'Aux. Econ. (Outros) - 3º Ciclo Escalão A', 'AEO', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-O', 'Aux. Econ. (Outros) - 3º Ciclo Escalão B', 'AEO', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-O', 'Aux. Econ. (Outros) - Ens. Sec. Escalão A', 'AEO', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' This is the last 'AE-O' row, and the batch now holds 40 statements.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-O', 'Aux. Econ. (Outros) - Ens. Sec. Escalão B', 'AEO', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "


        ' The special material family 'AE-DM' / 'AEDM' shares the 'Aux. Econ. D.I.' description
        ' prefix with lodging and transport. Matching on that prefix alone therefore picks up all
        ' three families, 24 rows in total.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DM', 'Aux. Econ. D.I. (Material Específico) - Pré-Escolar', 'AEDM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DM', 'Aux. Econ. D.I. (Material Específico) - 1º Ciclo', 'AEDM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DM', 'Aux. Econ. D.I. (Material Específico) - 2º Ciclo Escalão A', 'AEDM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DM', 'Aux. Econ. D.I. (Material Específico) - 2º Ciclo Escalão B', 'AEDM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DM', 'Aux. Econ. D.I. (Material Específico) - 3º Ciclo Escalão A', 'AEDM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DM', 'Aux. Econ. D.I. (Material Específico) - 3º Ciclo Escalão B', 'AEDM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DM', 'Aux. Econ. D.I. (Material Específico) - Ens. Sec. Escalão A', 'AEDM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' This closes the special material family. The running total is 48, and transport's eight
        ' rows follow.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DM', 'Aux. Econ. D.I. (Material Específico) - Ens. Sec. Escalão B', 'AEDM', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "

        ' The transport rows use 'AE-DT' together with TipoSector 'AEDT', the same type value as
        ' the lodging rows at the top.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DT', 'Aux. Econ. D.I. (Transporte) - Pré-Escolar', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DT', 'Aux. Econ. D.I. (Transporte) - 1º Ciclo', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DT', 'Aux. Econ. D.I. (Transporte) - 2º Ciclo Escalão A', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DT', 'Aux. Econ. D.I. (Transporte) - 2º Ciclo Escalão B', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' The Escalão A and B rows for 3º Ciclo keep the same description pattern as the other
        ' D.I. families. Only the parenthesised name sets them apart.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DT', 'Aux. Econ. D.I. (Transporte) - 3º Ciclo Escalão A', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DT', 'Aux. Econ. D.I. (Transporte) - 3º Ciclo Escalão B', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DT', 'Aux. Econ. D.I. (Transporte) - Ens. Sec. Escalão A', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' This is the final economic-aid row. Every row so far has GrupoSector 'A': 8 + 5 + 3 + 8
        ' + 8 + 8 + 8 + 8 = 56 of the 61.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('AE-DT', 'Aux. Econ. D.I. (Transporte) - Ens. Sec. Escalão B', 'AEDT', 'A', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "


        ' Insurance is the only family seeded with GrupoSector 'S'. All the economic-aid families
        ' above use 'A'.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('S-A', 'Seguros (Acidentes) - Pré-Escolar', 'SA', 'S', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' The insurance family 'S-A' / 'SA' has one row per school level and no Escalão split. It
        ' uses the same five level labels as the municipal family.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('S-A', 'Seguros (Acidentes) - 1º Ciclo', 'SA', 'S', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('S-A', 'Seguros (Acidentes) - 2º Ciclo', 'SA', 'S', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' The 3º Ciclo row is the fourth of the five insurance rows. With the Ens. Sec. row that
        ' follows, the batch reaches 61 statements.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('S-A', 'Seguros (Acidentes) - 3º Ciclo', 'SA', 'S', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1); "
        ' This is the last statement in the batch, so it has no trailing semicolon. A statement
        ' appended after it needs a semicolon added here first.
        sb &= "INSERT INTO E_Sector (AbreviaturaSector, DescricaoSector, TipoSector, GrupoSector, SectorActivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, SubSector) VALUES ('S-A', 'Seguros (Acidentes) - Ens. Sec.', 'SA', 'S', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1) "

        ' Runs against the Gallerex provider connection, the same one the existence check reads
        ' through DB.
        ExecuteSQL(SubsonicProviderHelpers.Gallerex, sb)


    End Sub

    ''' <summary>
    ''' Seeds the four period rows of D_Trimestre, numbered 1 to 4. The periods are not equal thirds
    ''' of a year: 3 covers July and August, and 4 covers September to December.
    ''' </summary>
    Private Sub CriaRegistosTrimestre()

        ' The four period rows are built the same way as the sub-sector rows: one string,
        ' semicolon-separated statements, and one ExecuteSQL call. No existence check runs before
        ' these inserts, so each call sends all four.
        Dim sb As String = ""

        ' Trimestre holds the period number and Descricao the month abbreviations shown for it.
        sb = "INSERT INTO D_Trimestre (Trimestre, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'JAN./FEV./MAR.', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        ' The period number is stored explicitly rather than taken from a generated key. Ordering
        ' by Trimestre therefore gives 1 to 4 whatever keys the rows receive.
        sb &= "INSERT INTO D_Trimestre (Trimestre, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (2, 'ABR./MAI./JUN.', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        ' Period 3 lists only two months, so Descricao can hold two, three or four slash-separated
        ' abbreviations. Each abbreviation, including the last, ends with a period.
        sb &= "INSERT INTO D_Trimestre (Trimestre, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (3, 'JUL./AGO.', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        ' This is the last statement in the batch, so it has no trailing semicolon. A statement
        ' appended after it needs a semicolon added here first.
        sb &= "INSERT INTO D_Trimestre (Trimestre, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (4, 'SET./OUT./NOV./DEZ.', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA') "

        ' Runs all four inserts in one call on the Gallerex provider connection.
        ExecuteSQL(SubsonicProviderHelpers.Gallerex, sb)


    End Sub

#End Region

End Class
End Namespace
