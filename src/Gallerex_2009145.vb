' Relinks entry/exit records in ME_RegistoManualEntradaSaida from a manual-plus-school pair to a
' single yearly-manual id, then retires yearly manuals with no school that nothing uses. ChildRun
' fixes the order: the new FK_ManualEscolarAnoLetivo field is requested before ProcessarLinhas
' writes it, and FK_Manual and FK_Escola are renamed only after their values have been read.
' ProcessarLinhas reads records from Bd but takes its lookup from GallerexComum through
' DaDicManuais, and both sides meet on the text key "manual#school". LimpaManuaisSemEscola then
' sign-flips the yearly manuals with school 0 that no student-manual row references.
Imports InovarMais.Core.Extensions.Data
Namespace LorroTix
Friend Class Gallerex_2009145
    Inherits GallerexHelper
    Implements IUpdateBD
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("FK_ManualEscolarAnoLetivo", "ME_RegistoManualEntradaSaida", "INT", 0)
        ProcessarLinhas()
        ' ProcessarLinhas selects FK_Manual and FK_Escola by their old names, so it must run
        ' before these renames.
        AlteraNomeCampoNaTabela("ME_RegistoManualEntradaSaida", "FK_Manual", "FK_Manual_Unused")
        AlteraNomeCampoNaTabela("ME_RegistoManualEntradaSaida", "FK_Escola", "FK_Escola_Unused")
        LimpaManuaisSemEscola()
    End Sub
    Public Sub ProcessarLinhas()
        Dim sql = "select PK_RegistoManualEntradaSaida,FK_Manual,FK_Escola from ME_RegistoManualEntradaSaida"
        Dim dt = InovarMais.Core.SQL.Q(Bd, sql, InovarMais.Core.SQL.EmptyParam)
        ' With no records there is nothing to relink, so the GallerexComum lookup is never loaded.
        If dt.Rows.Count = 0 Then
            Exit Sub
        End If
        'criar um dicionario com a chave Manual+Escola e o id dom manual escolar anoletivo
        Dim dic As Dictionary(Of String, Integer) = DaDicManuais()
        For Each dr As DataRow In dt.Rows
            Dim IdRegisto = dr.Try("PK_RegistoManualEntradaSaida", 0)
            ' A key read as 0 gives no row to target with the update, so the record is skipped.
            If IdRegisto = 0 Then
                Continue For
            End If
            Dim FK_Manual = dr.Try("FK_Manual", 0)
            Dim FK_Escola = dr.Try("FK_Escola", 0)
            ' This must match the key format in DaDicManuais exactly. For example, manual 12 and
            ' school 3 give "12#3", and a school read as 0 gives "12#0", which matches a yearly
            ' manual with no school.
            Dim Chave As String = CStr(FK_Manual) & "#" & CStr(FK_Escola)
            Dim IdManual As Integer = 0
            ' TryGetValue leaves IdManual at 0 when the key is absent, so an unmatched record
            ' keeps its current FK_ManualEscolarAnoLetivo.
            dic.TryGetValue(Chave, IdManual)
            If IdManual > 0 Then
                AtualizaLinha(IdRegisto, IdManual)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The lookup is read from the shared GallerexComum database, not from Bd. Rows with key 0 or
    ''' manual 0 are skipped. When a key repeats, the first row read wins.
    ''' </summary>
    Public Function DaDicManuais() As Dictionary(Of String, Integer)
        Dim dic As Dictionary(Of String, Integer) = New Dictionary(Of String, Integer)
        Dim sql As String = "select PK_ManualEscolarAnoLetivo,FK_ManualEscolar,FK_EscolaAgrupamento from ME_ManualEscolarAnoLetivo"
        Dim dt = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.GallerexComum, sql, InovarMais.Core.SQL.EmptyParam)
        For Each dr As DataRow In dt.Rows
            Dim pk = dr.Try("PK_ManualEscolarAnoLetivo", 0)
            If pk = 0 Then
                Continue For
            End If
            Dim FK_ManualEscolar = dr.Try("FK_ManualEscolar", 0)
            If FK_ManualEscolar = 0 Then
                Continue For
            End If
            Dim FK_EscolaAgrupamento = dr.Try("FK_EscolaAgrupamento", 0)
            Dim Chave As String = CStr(FK_ManualEscolar) & "#" & CStr(FK_EscolaAgrupamento)
            If Not dic.ContainsKey(Chave) Then
                dic.Add(Chave, pk)
            End If
        Next

        Return dic
    End Function


    ''' <summary>
    ''' Writes one record's yearly-manual link and stamps ModifiedOn with the server time and
    ''' ModifiedBy with this update's label. Both ids are integers joined straight into the
    ''' statement.
    ''' </summary>
    Public Sub AtualizaLinha(IdRegisto As Integer, IdManualEscolarAnoLetivo As Integer)
        Dim sqlUpd As String = "update ME_RegistoManualEntradaSaida " &
                               " set FK_ManualEscolarAnoLetivo=" & CStr(IdManualEscolarAnoLetivo) & ",ModifiedOn=GETDATE(),ModifiedBy='Atualização Gallerex 2009.145' " &
                               " where PK_RegistoManualEntradaSaida=" & CStr(IdRegisto)
        InovarMais.Core.SQL.X(Bd, sqlUpd, InovarMais.Core.SQL.EmptyParam)

    End Sub

    ''' <summary>
    ''' Yearly manuals with school 0 come from GallerexComum, and their usage is checked in Bd. Each
    ''' unused one has its FK_ManualEscolar negated, so for example 57 becomes -57, and it no longer
    ''' yields the key "57#0".
    ''' </summary>
    Private Sub LimpaManuaisSemEscola()
        Dim sql As String = "SELECT PK_ManualEscolarAnoLetivo FROM ME_ManualEscolarAnoLetivo WHERE (FK_EscolaAgrupamento = 0) "
        Dim dt = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.GallerexComum, sql, InovarMais.Core.SQL.EmptyParam)
        ' The list starts with -1 so the IN clause always has a member. For example, ids 4 and 9
        ' give "(-1, 4, 9)".
        Dim inClausule As String = "(-1"
        Dim lista As List(Of Integer) = New List(Of Integer)
        For Each dr As DataRow In dt.Rows
            Dim id As Integer = dr.Try("PK_ManualEscolarAnoLetivo", 0)
            inClausule += ", " & CStr(id)
            lista.Add(id)
        Next
        inClausule += ")"
        'Se não recolheu nenhum manual, não há nada a fazer
        If lista.Count = 0 Then
            Exit Sub
        End If
        sql = "SELECT FK_ManualEscolarAnoLetivo FROM ME_ManualEscolarAluno WHERE (FK_ManualEscolarAnoLetivo IN " + inClausule + ") GROUP BY FK_ManualEscolarAnoLetivo"
        ' Usage is read from Bd, while the yearly entries themselves live in GallerexComum.
        dt = InovarMais.Core.SQL.Q(Bd, sql, InovarMais.Core.SQL.EmptyParam)
        Dim ListaUsados As List(Of Integer) = New List(Of Integer)
        For Each dr As DataRow In dt.Rows
            ListaUsados.Add(dr.Try("FK_ManualEscolarAnoLetivo", 0))
        Next
        For i = 0 To lista.Count - 1
            If ListaUsados.Contains(lista(i)) Then
                Continue For
            End If
            ' Multiplying by -1 keeps the magnitude, so the former manual id remains readable as
            ' the absolute value.
            sql = "UPDATE ME_ManualEscolarAnoLetivo SET FK_ManualEscolar = -1 * FK_ManualEscolar WHERE (PK_ManualEscolarAnoLetivo = " +
                    CStr(lista(i)) + ")"
            InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.GallerexComum, sql, InovarMais.Core.SQL.EmptyParam)
        Next
    End Sub


    Public Overrides Function Version() As String
        Return "2009.145"
    End Function


    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2014, 7, 17, 18, 10, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class
End Namespace
