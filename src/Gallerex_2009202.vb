' Ensures three sectors exist in E_Sector: the parent Outros apoios with code 90 and the
' subsectors 90#01 and 90#02. Each newly created sector also gets an availability row for economic
' year 2022, as Gallerex update step 2009.202. ChildRun checks each description with GetIdSetor
' and calls CriaSetor only when it is missing. CriaSetor inserts the sector, reads its key back by
' description and passes it to CriaDispSetor, which does nothing when the key is 0 or the row for
' that year already exists.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Gallerex_2009202
    Inherits GallerexHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualizacao 2009.202"


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Gallerex

        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 11, 9, 21, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2009.202"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        'Criar Setores
        '"90#02" Outros apoios – Refeições do Parlamento Jovem
        '"90#01" Outros apoios – Refeições do Desporto Escolar

        Dim PkSetor As Integer

        ' The parent is handled first, so it is present before its two subsectors are added.
        PkSetor = GetIdSetor("Outros apoios")

        If PkSetor = 0 Then
            CriaSetor("O", "O", "O", "Outros apoios", "90")
        End If


        ' Descriptions are matched exactly, so the dash in this text must be the same character as
        ' in the stored row. Otherwise the lookup misses and a second sector with this description
        ' is inserted.
        PkSetor = GetIdSetor("Outros apoios – Refeições do Desporto Escolar")

        If PkSetor = 0 Then
            CriaSetor("ORDE", "O", "O-RDE", "Outros apoios – Refeições do Desporto Escolar", "90#01")
        End If


        PkSetor = GetIdSetor("Outros apoios – Refeições do Parlamento Jovem")

        If PkSetor = 0 Then
            CriaSetor("ORPJ", "O", "O-RPJ", "Outros apoios – Refeições do Parlamento Jovem", "90#02")
        End If


    End Sub

    Private Sub CriaSetor(TipoSetor As String, GrupoSetor As String, AbreviaturaSector As String, Descricao As String, SubSetor As String)
        Dim Sql As String

        Sql = "INSERT INTO E_Sector (AbreviaturaSector,DescricaoSector,TipoSector,GrupoSector,SectorActivo,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy,SubSector) "
        Sql &= "VALUES('" & AbreviaturaSector & "','" & Descricao & "','" & TipoSetor & "','" & GrupoSetor & "',1,GETDATE(),'" & _LogVersao & "',GETDATE(),'" & _LogVersao & "','" & SubSetor & "')"

        Core.SQL.X(Bd, Sql)

        ' The new key is found by its description. If no row is found, the key is 0 and
        ' CriaDispSetor does nothing.
        Dim PkSetor As Integer = GetIdSetor(Descricao)

        ' Availability is added only here, so a sector that already existed when ChildRun checked
        ' it gets no 2022 row from this step.
        CriaDispSetor(PkSetor, 2022)

    End Sub

    Private Function GetIdSetor(Descricao As String) As Integer
        Dim Sql As String

        Sql = "SELECT PK_Sector FROM E_Sector WHERE DescricaoSector='{0}'".FormatWith(Descricao)

        Dim dt As DataTable = Core.SQL.Q(Bd, Sql)

        If dt.Rows.Count = 0 Then
            Return 0
        Else
            Return dt.Rows(0).Try("PK_Sector", 0)
        End If

    End Function

    Private Function ExisteDispSetor(FkSetor As Integer, AnoEconomico As Integer) As Boolean
        Dim Sql As String

        Sql = "SELECT PK_DisponibilidadeSector FROM E_DisponibilidadeSectorAnoEconomico WHERE FK_Sector={0} AND AnoEconomico={1}"
        Sql = Sql.FormatWith(FkSetor, AnoEconomico)

        Dim dt As DataTable = Core.SQL.Q(Bd, Sql)

        ' Any matching row counts, whatever its Disponivel value.
        Return dt.Rows.Count > 0
    End Function

    Private Sub CriaDispSetor(IdSetor As Integer, AnoEconomico As Integer)
        If IdSetor = 0 Then Exit Sub
        ' This check keeps a repeated call from adding a second row for the same sector and
        ' economic year.
        If ExisteDispSetor(IdSetor, AnoEconomico) Then Exit Sub

        Dim Sql As String

        Sql = "INSERT INTO E_DisponibilidadeSectorAnoEconomico (FK_Sector,AnoEconomico,Disponivel,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy) "
        Sql &= "VALUES ({0},{1},1,GETDATE(),'" & _LogVersao & "',GETDATE(),'" & _LogVersao & "')"
        Sql = Sql.FormatWith(IdSetor, AnoEconomico)

        Core.SQL.X(Bd, Sql)
    End Sub

End Class

End Namespace
