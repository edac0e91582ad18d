' Makes sure a sector with a given description exists in E_Sector and has an availability row in
' E_DisponibilidadeSectorAnoEconomico for a fixed economic year. Run hands off to the inherited
' MotherRun, and the overridden ChildRun holds this step's work. The sector is looked up by
' description. If it is missing, it is inserted, its key is read back by description, and
' availability is added. If it exists, only availability is added. Each path checks before
' writing, so a rerun adds nothing.
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Class Gallerex_2009187
    Inherits GallerexHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Written to CreatedBy and ModifiedBy of every row this step inserts, so those rows can be
    ''' traced to this step.
    ''' </summary>
    Private _LogVersao As String = "Atualizacao 2009.187"

    Public Overrides Sub ChildRun(pkEscola As Integer)

        CriaSetorRefeitorioMunicipio()

    End Sub

    ''' <summary>
    ''' The 0 from GetIdSetor means not found and selects the create path. Any other key only gets
    ''' its availability row, which CriaDispSetor skips if it is already there.
    ''' </summary>
    Private Sub CriaSetorRefeitorioMunicipio()
        Dim idSetor As Integer
        idSetor = GetIdSetor("Refeitório Municipio")

        If idSetor = 0 Then
            CriaSetor("Refeitório Municipio", "40#03", "R-M", "RM", "R", True)
        Else
            CriaDispSetor(idSetor, 2018)
        End If

    End Sub


    ''' <summary>
    ''' The key is not returned by the insert itself but found by querying the description again. If
    ''' that query finds nothing, the result is 0 and CriaDispSetor returns at once.
    ''' </summary>
    Private Function CriaSetor(Descricao As String, SubSetor As String, AbreviaturaSector As String, TipoSector As String, GrupoSector As String, AssocDispSetor As Boolean) As Integer

        Dim Query As String

        Query = "INSERT INTO E_Sector (AbreviaturaSector,DescricaoSector,TipoSector,GrupoSector,SectorActivo,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy,SubSector) "
        Query += "VALUES('{0}','{1}','{2}','{3}',1,GETDATE(),'{4}',GETDATE(),'{5}','{6}')"

        Query = Query.FormatWith(AbreviaturaSector, Descricao, TipoSector, GrupoSector, _LogVersao, _LogVersao, SubSetor)

        SQL.X(BD_SAS, Query, SQL.EmptyParam)

        Dim Pk_id As Integer
        Pk_id = GetIdSetor(Descricao)

        If AssocDispSetor Then
            CriaDispSetor(Pk_id, 2018)
        End If

        Return Pk_id


    End Function


    ''' <summary>
    ''' Returns 0 when no row matches. If several sectors share the description, the first returned
    ''' row wins.
    ''' </summary>
    Private Function GetIdSetor(Descricao As String) As Integer

        Dim Query As String
        Query = "SELECT PK_Sector FROM E_Sector WHERE DescricaoSector='{0}'"
        Query = Query.FormatWith(Descricao)

        Dim DtSector As DataTable = SQL.Q(BD_SAS, Query, SQL.EmptyParam)

        If DtSector.Rows.Count = 0 Then Return 0
        Return DtSector.Rows(0).Try("PK_Sector", 0)

    End Function


    Private Function ExisteDispSetor(FkSetor As Integer, AnoEconomico As Integer) As Boolean

        Dim Query As String

        Query = "SELECT PK_DisponibilidadeSector FROM E_DisponibilidadeSectorAnoEconomico WHERE FK_Sector={0} AND AnoEconomico={1}"

        Query = Query.FormatWith(FkSetor, AnoEconomico)

        Dim dt As DataTable = SQL.Q(BD_SAS, Query, SQL.EmptyParam)

        Return (dt.Rows.Count > 0)

    End Function

    ''' <summary>
    ''' Skips a 0 key, which means a failed lookup. It also skips a sector and year pair that
    ''' already has a row, so no duplicates are made.
    ''' </summary>
    Private Sub CriaDispSetor(IdSetor As Integer, AnoEconomico As Integer)

        If IdSetor = 0 Then Exit Sub

        If ExisteDispSetor(IdSetor, AnoEconomico) = True Then Exit Sub

        Dim Query As String

        Query = "INSERT INTO E_DisponibilidadeSectorAnoEconomico (FK_Sector,AnoEconomico,Disponivel,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy) "
        Query += "VALUES ({0},{1},1,GETDATE(),'{2}',GETDATE(),'{3}')"

        Query = Query.FormatWith(IdSetor, AnoEconomico, _LogVersao, _LogVersao)

        SQL.X(BD_SAS, Query, SQL.EmptyParam)

    End Sub

    Public Overrides Function Version() As String
        Return "2009.187"
    End Function

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BD_SAS
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 3, 13, 9, 28, 0)
        End Get
    End Property

    ''' <summary>
    ''' Only passes pkEscola on. ChildRun receives it but does not use it.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


End Class
End Namespace
