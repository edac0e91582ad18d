' Data update step for the gallerex database that sets up sectors for economic year 2018. ChildRun
' first creates the D.I. specific-material Escalão C sectors, or adds 2018 availability to them.
' It does the same for three Aux. Econ. families (study visits, books, school material), each made
' of a parent row and children by school level. It then withdraws 2018 availability from the AELM
' type, and finally asks CriaCampo for two FLOAT columns on E_AnaliseFinanceiraRefeitorio. The
' sector helpers mirror those of Gallerex_2009182, but they take abbreviation, type, group and an
' availability flag as arguments, and they stamp rows with this step's _LogVersao.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Gallerex_2009186
    Inherits GallerexHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Used as CreatedBy and ModifiedBy on the inserted sectors and availability rows, and as
    ''' ModifiedBy on the withdrawn rows.
    ''' </summary>
    Dim _LogVersao As String = "Atualizacao 2009.186"

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Sectors and their 2018 rows are written before the AELM withdrawal. That withdrawal
        ' matches none of the types inserted here (AEDM, AEACV, AEL, AEME), so the two steps never
        ' touch the same rows.
        CriaNovosSetores()
        RetiraDisponibilidadeSetorLivrosMatEscolar()
        CriaCampo("VendaSenhasGestaoConc", "E_AnaliseFinanceiraRefeitorio", "FLOAT", "0")
        CriaCampo("TaxasAdicionaisGestaoConc", "E_AnaliseFinanceiraRefeitorio", "FLOAT", "0")
    End Sub

    Private Sub CriaNovosSetores()
        Dim setorId As Integer
        ' Each block follows one pattern: look up the sector by its exact description. If it is
        ' missing, CriaSetor inserts it and, when its last argument is True, adds a 2018
        ' availability row. If it is present, CriaDispSetor adds that row unless one exists. For
        ' example, on a second run the key for 10#03#09 is found, ExisteDispSetor returns True,
        ' and nothing is written.
        setorId = GetIdSetor("Aux. Econ. D.I. (Material Específico) - 2º ciclo Escalão C")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. D.I. (Material Específico) - 2º ciclo Escalão C", "10#03#09", "AE-DM", "AEDM", "A", True)
        Else
            ' An existing D.I. sector only gains a 2018 row; its abbreviation, type and sub-sector
            ' are neither compared nor changed.
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. D.I. (Material Específico) - 3º ciclo Escalão C")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. D.I. (Material Específico) - 3º ciclo Escalão C", "10#03#10", "AE-DM", "AEDM", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. D.I. (Material Específico) - Secundário Escalão C")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. D.I. (Material Específico) - Secundário Escalão C", "10#03#11", "AE-DM", "AEDM", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        ' Parent of the study-visit family (sub-sector 10#09). It is created with False, so it
        ' gets no 2018 availability row, and because there is no Else branch an existing parent is
        ' left untouched.
        setorId = GetIdSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo)")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo)", "10#09", "AE-ACV", "AEACV", "A", False)
        End If
        ' Children 10#09#01 to 10#09#08 cover pre-school, 1º ciclo, and then Escalão A and B for
        ' 2º ciclo, 3º ciclo and secondary. Unlike books and school material, this family has no
        ' Escalão C.
        setorId = GetIdSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - Pré-Escolar")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - Pré-Escolar", "10#09#01", "AE-ACV", "AEACV", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - 1º Ciclo")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - 1º Ciclo", "10#09#02", "AE-ACV", "AEACV", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - 2º Ciclo Escalão A")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - 2º Ciclo Escalão A", "10#09#03", "AE-ACV", "AEACV", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - 2º Ciclo Escalão B")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - 2º Ciclo Escalão B", "10#09#04", "AE-ACV", "AEACV", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - 3º Ciclo Escalão A")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - 3º Ciclo Escalão A", "10#09#05", "AE-ACV", "AEACV", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - 3º Ciclo Escalão B")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - 3º Ciclo Escalão B", "10#09#06", "AE-ACV", "AEACV", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - Ens. Sec. Escalão A")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - Ens. Sec. Escalão A", "10#09#07", "AE-ACV", "AEACV", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - Ens. Sec. Escalão B")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Acções Comp. Curricular - Visitas de Estudo) - Ens. Sec. Escalão B", "10#09#08", "AE-ACV", "AEACV", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        ' The books parent 10#10 follows the same rule as the study-visit parent: it gets no
        ' availability row, and nothing is done when it already exists.
        setorId = GetIdSetor("Aux. Econ. (Livros)")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Livros)", "10#10", "AE-L", "AEL", "A", False)
        End If
        ' Book children run from 10#10#01 to 10#10#11: pre-school, 1º ciclo, and Escalão A, B and
        ' C for each of 2º ciclo, 3º ciclo and secondary, so 2 + 3×3 = 11 sectors.
        setorId = GetIdSetor("Aux. Econ. (Livros) - Pré-Escolar")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Livros) - Pré-Escolar", "10#10#01", "AE-L", "AEL", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Livros) - 1º Ciclo")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Livros) - 1º Ciclo", "10#10#02", "AE-L", "AEL", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Livros) - 2º Ciclo Escalão A")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Livros) - 2º Ciclo Escalão A", "10#10#03", "AE-L", "AEL", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Livros) - 2º Ciclo Escalão B")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Livros) - 2º Ciclo Escalão B", "10#10#04", "AE-L", "AEL", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        ' These Escalão C book sectors, of type AEL, are separate rows from the AELM Escalão C
        ' sectors of Gallerex_2009182, whose 2018 availability is withdrawn below.
        setorId = GetIdSetor("Aux. Econ. (Livros) - 2º Ciclo Escalão C")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Livros) - 2º Ciclo Escalão C", "10#10#05", "AE-L", "AEL", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Livros) - 3º Ciclo Escalão A")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Livros) - 3º Ciclo Escalão A", "10#10#06", "AE-L", "AEL", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Livros) - 3º Ciclo Escalão B")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Livros) - 3º Ciclo Escalão B", "10#10#07", "AE-L", "AEL", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Livros) - 3º Ciclo Escalão C")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Livros) - 3º Ciclo Escalão C", "10#10#08", "AE-L", "AEL", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Livros) - Ens. Sec. Escalão A")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Livros) - Ens. Sec. Escalão A", "10#10#09", "AE-L", "AEL", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Livros) - Ens. Sec. Escalão B")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Livros) - Ens. Sec. Escalão B", "10#10#10", "AE-L", "AEL", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Livros) - Ens. Sec. Escalão C")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Livros) - Ens. Sec. Escalão C", "10#10#11", "AE-L", "AEL", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        ' The school-material parent 10#11 is again created without availability and left alone
        ' when it exists.
        setorId = GetIdSetor("Aux. Econ. (Material Escolar)")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Material Escolar)", "10#11", "AE-ME", "AEME", "A", False)
        End If
        ' The material children mirror the book list one for one, with sub-sectors 10#11#01 to
        ' 10#11#11, all of type AEME.
        setorId = GetIdSetor("Aux. Econ. (Material Escolar) - Pré-Escolar")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Material Escolar) - Pré-Escolar", "10#11#01", "AE-ME", "AEME", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Material Escolar) - 1º Ciclo")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Material Escolar) - 1º Ciclo", "10#11#02", "AE-ME", "AEME", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Material Escolar) - 2º Ciclo Escalão A")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Material Escolar) - 2º Ciclo Escalão A", "10#11#03", "AE-ME", "AEME", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Material Escolar) - 2º Ciclo Escalão B")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Material Escolar) - 2º Ciclo Escalão B", "10#11#04", "AE-ME", "AEME", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Material Escolar) - 2º Ciclo Escalão C")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Material Escolar) - 2º Ciclo Escalão C", "10#11#05", "AE-ME", "AEME", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Material Escolar) - 3º Ciclo Escalão A")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Material Escolar) - 3º Ciclo Escalão A", "10#11#06", "AE-ME", "AEME", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Material Escolar) - 3º Ciclo Escalão B")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Material Escolar) - 3º Ciclo Escalão B", "10#11#07", "AE-ME", "AEME", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Material Escolar) - 3º Ciclo Escalão C")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Material Escolar) - 3º Ciclo Escalão C", "10#11#08", "AE-ME", "AEME", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Material Escolar) - Ens. Sec. Escalão A")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Material Escolar) - Ens. Sec. Escalão A", "10#11#09", "AE-ME", "AEME", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Material Escolar) - Ens. Sec. Escalão B")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Material Escolar) - Ens. Sec. Escalão B", "10#11#10", "AE-ME", "AEME", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

        setorId = GetIdSetor("Aux. Econ. (Material Escolar) - Ens. Sec. Escalão C")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Material Escolar) - Ens. Sec. Escalão C", "10#11#11", "AE-ME", "AEME", "A", True)
        Else
            CriaDispSetor(setorId, 2018)
        End If

    End Sub

    Private Function CriaSetor(ByVal Descricao As String, ByVal SubSetor As String, ByVal AbreviaturaSector As String, ByVal TipoSector As String, ByVal GrupoSector As String, AssocDispSetor As Boolean) As Integer
        ' Every value except SectorActivo=1 and the timestamps goes in as a parameter, so
        ' descriptions with accents or quotes are stored unchanged.
        Dim sqlText As String

        sqlText = "INSERT INTO E_Sector (AbreviaturaSector,DescricaoSector,TipoSector,GrupoSector,SectorActivo,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy,SubSector) "
        sqlText += "VALUES(@abreviatura,@descricao,@tipo,@grupo,1,GETDATE(),@criadoPor,GETDATE(),@modificadoPor,@subSetor)"
        ' Both audit columns take _LogVersao, where Gallerex_2009182 writes a fixed user name.
        SQL.X(BdItem.gallerex, sqlText, SQL.Parameter("abreviatura", AbreviaturaSector), SQL.Parameter("descricao", Descricao), SQL.Parameter("tipo", TipoSector), SQL.Parameter("grupo", GrupoSector), SQL.Parameter("criadoPor", _LogVersao), SQL.Parameter("modificadoPor", _LogVersao), SQL.Parameter("subSetor", SubSetor))

        ' The key is read back by description. When several rows share it, the first row returned
        ' wins; the result is 0 if no row is found.
        Dim idSector = GetIdSetor(Descricao)
        ' Parents pass False and stay without any availability row. Children pass True and get a
        ' 2018 row marked Disponivel=1.
        If (AssocDispSetor) Then
            CriaDispSetor(idSector, 2018)
        End If

        Return idSector

    End Function

    Private Function GetIdSetor(Descricao As String) As Integer

        Dim sqlText As String = "SELECT PK_Sector FROM E_Sector WHERE DescricaoSector=@descricao"
        Dim dt As DataTable = SQL.Q(BdItem.gallerex, sqlText, SQL.Parameter("descricao", Descricao))

        ' 0 means "not found": CriaNovosSetores branches on it and CriaDispSetor refuses it.
        If (dt.Rows.Count = 0) Then Return 0 Else Return dt.Rows(0).Try("PK_Sector", 0)

    End Function

    Private Function ExisteDispSetor(FkSetor As Integer, AnoEconomico As Integer) As Boolean

        ' Any row for the pair counts, whatever its Disponivel value, so a sector disabled for
        ' 2018 is not given a second row.
        Dim sqlText As String = "SELECT PK_DisponibilidadeSector FROM E_DisponibilidadeSectorAnoEconomico WHERE FK_Sector={0} AND AnoEconomico={1}"
        sqlText = sqlText.FormatWith(FkSetor, AnoEconomico)
        ' Only integers are formatted in, so the query is sent with SQL.EmptyParam.
        Dim dt As DataTable = SQL.Q(BdItem.gallerex, sqlText, SQL.EmptyParam)
        Return dt.Rows.Count > 0

    End Function

    Private Sub CriaDispSetor(IdSetor As Integer, AnoEconomico As Integer)

        ' Skipping key 0 keeps a failed lookup from producing an availability row that points at
        ' no sector.
        If (IdSetor = 0) Then Exit Sub
        ' One row per sector and year: a rerun of this step inserts nothing new.
        If (ExisteDispSetor(IdSetor, AnoEconomico) = True) Then Exit Sub

        Dim sqlText As String

        sqlText = "INSERT INTO E_DisponibilidadeSectorAnoEconomico (FK_Sector,AnoEconomico,Disponivel,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy) "
        ' Key, year and _LogVersao are formatted into the text. For key 57 and year 2018 this
        ' gives VALUES (57,2018,1,GETDATE(),'Atualizacao 2009.186',GETDATE(),'Atualizacao
        ' 2009.186').
        sqlText += "VALUES ({0},{1},1,GETDATE(),'{2}',GETDATE(),'{3}')"
        sqlText = sqlText.FormatWith(IdSetor, AnoEconomico, _LogVersao, _LogVersao)
        SQL.X(BdItem.gallerex, sqlText, SQL.EmptyParam)

    End Sub

    ''' <summary>
    ''' Sets Disponivel=0 on every 2018 availability row whose sector has TipoSector 'AELM', the
    ''' type created by Gallerex_2009182. Rows are kept, not deleted. Other years, and AELM sectors with
    ''' no 2018 row, are left as they are.
    ''' </summary>
    Private Sub RetiraDisponibilidadeSetorLivrosMatEscolar()
        ' A single UPDATE joined on FK_Sector=PK_Sector: the type test reads E_Sector, while the
        ' columns written belong to the availability table.
        Dim sqlText As String
        sqlText = "UPDATE E_DisponibilidadeSectorAnoEconomico "
        ' The table-qualified SET targets keep the change on the availability rows, even though
        ' E_Sector is listed first in FROM.
        sqlText += "SET E_DisponibilidadeSectorAnoEconomico.Disponivel=0,E_DisponibilidadeSectorAnoEconomico.ModifiedOn=GETDATE(),E_DisponibilidadeSectorAnoEconomico.ModifiedBy='{0}' "
        sqlText += "FROM E_Sector INNER JOIN E_DisponibilidadeSectorAnoEconomico "
        sqlText += "ON FK_Sector=PK_Sector "
        ' Every 2018 AELM row matches, including rows already disabled, so a rerun rewrites
        ' ModifiedOn and ModifiedBy on the same rows.
        sqlText += "WHERE AnoEconomico=2018 AND E_Sector.TipoSector='AELM'"
        sqlText = sqlText.FormatWith(_LogVersao)
        SQL.X(BdItem.gallerex, sqlText, SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2009.186"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 2, 15, 14, 5, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' The IUpdateBD entry point only hands pkEscola to the inherited MotherRun.
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
