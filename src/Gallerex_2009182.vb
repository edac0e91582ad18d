' Data update step for the gallerex database that adds three Escalão C sectors for books and
' school material, each available for economic year 2017, and two FLOAT columns on
' E_AnaliseFinanceiraAuxiliosEconomicos. ChildRun creates the sectors first and the columns
' second. Each sector is looked up by description with GetIdSetor. When it is missing, CriaSetor
' inserts it, reads its key back and adds a 2017 availability row. When it exists, it only gets
' that row through CriaDispSetor, which skips key 0 and any year already present, so a rerun adds
' nothing.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Gallerex_2009182
    Inherits GallerexHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualizacao 2009.182"

    Public Overrides Sub ChildRun(pkEscola As Integer)

        CriaNovosSetores()

        CriaCamposAnaliseFinanceiraAuxiliosEconomicos()

    End Sub

    Private Sub CriaNovosSetores()
        Dim setorId As Integer
        ' The description is the lookup key, so it must match the inserted text exactly, accents
        ' included. A result of 0 means no matching sector.
        setorId = GetIdSetor("Aux. Econ. (Livros e Material Escolar) - 2º Ciclo Escalão C")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Livros e Material Escolar) - 2º Ciclo Escalão C", "10#06#09")
        Else
            CriaDispSetor(setorId, 2017)
        End If

        setorId = GetIdSetor("Aux. Econ. (Livros e Material Escolar) - 3º Ciclo Escalão C")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Livros e Material Escolar) - 3º Ciclo Escalão C", "10#06#10")
        Else
            CriaDispSetor(setorId, 2017)
        End If

        setorId = GetIdSetor("Aux. Econ. (Livros e Material Escolar) - Ens. Sec. Escalão C")
        If (setorId = 0) Then
            CriaSetor("Aux. Econ. (Livros e Material Escolar) - Ens. Sec. Escalão C", "10#06#11")
        Else
            CriaDispSetor(setorId, 2017)
        End If

    End Sub

    ''' <summary>
    ''' Every sector created here has abbreviation AE-LM, type AELM and group A. Gallerex_2009186 later
    ''' withdraws the 2018 availability of this type. CreatedBy/ModifiedBy are 'INOVAR', not this
    ''' step's _LogVersao.
    ''' </summary>
    Private Function CriaSetor(ByVal Descricao As String, ByVal SubSetor As String) As Integer
        Dim sqlText As String

        sqlText = "INSERT INTO E_Sector (AbreviaturaSector,DescricaoSector,TipoSector,GrupoSector,SectorActivo,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy,SubSector) "
        sqlText += "VALUES('AE-LM',@descricao,'AELM','A',1,GETDATE(),'INOVAR',GETDATE(),'INOVAR',@subSetor)"
        SQL.X(BdItem.gallerex, sqlText, SQL.Parameter("descricao", Descricao), SQL.Parameter("subSetor", SubSetor))

        ' The new key is read back by description, not taken from the insert. If several sectors
        ' share the description, GetIdSetor takes the first row returned.
        Dim idSector = GetIdSetor(Descricao)
        CriaDispSetor(idSector, 2017)

        Return idSector

    End Function

    Private Function GetIdSetor(Descricao As String) As Integer

        Dim sqlText As String = "SELECT PK_Sector FROM E_Sector WHERE DescricaoSector=@descricao"
        Dim dt As DataTable = SQL.Q(BdItem.gallerex, sqlText, SQL.Parameter("descricao", Descricao))

        ' Zero stands for "not found": CriaNovosSetores branches on it and CriaDispSetor ignores
        ' it.
        If (dt.Rows.Count = 0) Then Return 0 Else Return dt.Rows(0).Try("PK_Sector", 0)

    End Function

    Private Function ExisteDispSetor(FkSetor As Integer, AnoEconomico As Integer) As Boolean

        ' The key and the year are integers formatted into the text, so the query is sent with no
        ' parameters.
        Dim sqlText As String = "SELECT PK_DisponibilidadeSector FROM E_DisponibilidadeSectorAnoEconomico WHERE FK_Sector={0} AND AnoEconomico={1}"
        sqlText = sqlText.FormatWith(FkSetor, AnoEconomico)
        Dim dt As DataTable = SQL.Q(BdItem.gallerex, sqlText, SQL.EmptyParam)
        Return dt.Rows.Count > 0

    End Function

    Private Sub CriaDispSetor(IdSetor As Integer, AnoEconomico As Integer)

        ' This guard stops a 0 from GetIdSetor from producing an availability row for a sector
        ' that was not found.
        If (IdSetor = 0) Then Exit Sub
        ' Checking first keeps a single row per sector and year when the step runs again.
        If (ExisteDispSetor(IdSetor, AnoEconomico) = True) Then Exit Sub

        Dim sqlText As String

        sqlText = "INSERT INTO E_DisponibilidadeSectorAnoEconomico (FK_Sector,AnoEconomico,Disponivel,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy) "
        sqlText += "VALUES ({0},{1},1,GETDATE(),'INOVAR',GETDATE(),'INOVAR')"
        sqlText = sqlText.FormatWith(IdSetor, AnoEconomico)
        SQL.X(BdItem.gallerex, sqlText, SQL.EmptyParam)

    End Sub

    Private Sub CriaCamposAnaliseFinanceiraAuxiliosEconomicos()
        ' Both columns go through the inherited CriaCampo as FLOAT with a numeric default of 0.
        CriaCampo("SegundoCicloEscalaoC", "E_AnaliseFinanceiraAuxiliosEconomicos", "FLOAT", 0)
        CriaCampo("TerceiroCicloEscalaoC", "E_AnaliseFinanceiraAuxiliosEconomicos", "FLOAT", 0)
    End Sub

    Public Overrides Function Version() As String
        Return "2009.182"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 8, 24, 10, 10, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
