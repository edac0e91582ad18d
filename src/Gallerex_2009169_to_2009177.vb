' A sequence of Gallerex update steps. Each step inherits GallerexHelper, identifies itself
' through Version, and enters through Run, which delegates to MotherRun so its ChildRun runs once
' per school. The 2009.169 and 2009.170 steps add columns with defaults. Step 2009.172 moves three
' M_Encargo dates that fall in the year after their economic year to a fixed year-end date, and
' logs each key with its old date in D_LOG. Step 2009.173 reads those log rows to reach the same
' records again, so it depends on 2009.172's log text. Step 2009.176 detaches imported monthly
' milk rows, and step 2009.177 adds and numbers a per-sector order column.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports System.Linq


Namespace LorroTix
Partial Friend Class Gallerex_2009169
  Inherits GallerexHelper
  Implements IUpdateBD

#Region "Metodos da Interface"

  ''' <summary>
  ''' Inserir os métodos
  ''' </summary>
  Public Overrides Sub ChildRun(pkEscola As Integer)

    ' CriaCampo adds each column only if it is missing and fills existing NULL cells with the SQL
    ' empty string, because the quotes are part of the default text.
    CriaCampo("Testemunha1Telefone", "SE_SinistroAtropelamentoDetalhes", "VARCHAR(100)", "''")
    CriaCampo("Testemunha2Telefone", "SE_SinistroAtropelamentoDetalhes", "VARCHAR(100)", "''")
    CriaCampo("Testemunha3Telefone", "SE_SinistroAtropelamentoDetalhes", "VARCHAR(100)", "''")
    CriaCampo("CausaProvavelAcidente", "SE_SinistroAtropelamentoDetalhes", "VARCHAR(255)", "''")

  End Sub

  ''' <summary>
  ''' Numero da alteração efectuada
  ''' inserir sempre o valor da variável v_atualizacao
  ''' </summary>
  Public Overrides Function Version() As String
    ' This string is what D_Versao stores for the school. It must differ between steps, because
    ' MotherRun skips any step whose string is already recorded.
    Return "2009.169"
  End Function

  ''' <summary>
  ''' The helper methods write through their own BD_GALLEREX constant, not through this property.
  ''' </summary>
  Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
    Get
      Return [Shared].BdItem.Gallerex
    End Get
  End Property


  Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2016, 9, 26, 12, 53, 0)
    End Get

  End Property


  ''' <summary>
  ''' Going through MotherRun rather than ChildRun keeps the version check and the version record
  ''' around the work.
  ''' </summary>
  Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

#End Region

End Class

Partial Friend Class Gallerex_2009170
  Inherits GallerexHelper
  Implements IUpdateBD

#Region "Metodos da Interface"

  ''' <summary>
  ''' Inserir os métodos
  ''' </summary>
  Public Overrides Sub ChildRun(pkEscola As Integer)

    ' Right after the column is added, every row's cell is NULL, so the "0" default gives every
    ' existing charge a 0 key.
    CriaCampo("FK_EncargoEstornado", "M_Encargo", "INT", "0")

  End Sub

  ''' <summary>
  ''' Numero da alteração efectuada
  ''' inserir sempre o valor da variável v_atualizacao
  ''' </summary>
  Public Overrides Function Version() As String
    Return "2009.170"
  End Function

  Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
    Get
      Return [Shared].BdItem.Gallerex
    End Get
  End Property

  Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2016, 11, 10, 10, 30, 0)
    End Get
  End Property

  Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

#End Region

End Class

Partial Friend Class Gallerex_2009172
  Inherits GallerexHelper
  Implements IUpdateBD

  ''' <summary>
  ''' Written as CreatedBy and ModifiedBy on the D_LOG rows this step inserts.
  ''' </summary>
  Dim _LogVersao As String = "Atualizacao 2009.172"

  ''' <summary>
  ''' Inserir os métodos
  ''' </summary>
  Public Overrides Sub ChildRun(pkEscola As Integer)

    ' Each of the three calls changes a different date column and writes its own log row, so they
    ' do not depend on each other's results.
    VerificaEstornoEncargos_DataCompromisso()
    VerificaEstornoEncargos_DataRDF()
    VerificaEstornoEncargos_DataRequisicao()

  End Sub

  ''' <summary>
  ''' Estorna a data de compromisso de 2017 para 31-12-2016
  ''' </summary>
  Private Sub VerificaEstornoEncargos_DataCompromisso()
    ' Collects one "key;old date" entry for each record changed by this method.
    Dim _Log As New List(Of String)
    Dim SQL As String = "SELECT PK_Encargo, DataDeCompromisso FROM M_Encargo WHERE (AnoEconomico = 2016) AND (YEAR(DataDeCompromisso) = 2017)"
    ' The local string named SQL hides the SQL name inside this method, which is why Q and X are
    ' used here without a qualifier.
    Dim dt As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)

    For Each r As DataRow In dt.Rows
      ' A key that cannot be read becomes 0, and the UPDATE below then targets PK_Encargo = 0.
      Dim pk_encargo As Integer = r.Try(Of Integer)("PK_Encargo", 0)
      '' Grava registo no log para fazer o estorno! '' 
      Dim OldData As String = r.Try(Of Date)("DataDeCompromisso", New Date(1900, 1, 1)).To_ddmmyyyy_ZeroPadded

      ' Each record is updated on its own by key, with the fixed date written as a quoted literal
      ' built by ToSqlDate. Only records matched by the SELECT are touched.
      SQL = "UPDATE M_Encargo SET DataDeCompromisso = '" & New Date(2016, 12, 31).ToSqlDate & "' WHERE (PK_Encargo = " & pk_encargo & ") "
      X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)

      ' Entries are joined with "#" into ValorInicial, as in "1234;05-01-2017#1240;11-01-2017",
      ' which is the format Gallerex_2009173 splits apart.
      _Log.Add(pk_encargo & ";" & OldData)
    Next

    ' All changed records go into a single log row, with the whole "#"-joined list in
    ' ValorInicial. DescricaoLog names the column that was changed.
    If _Log.Count > 0 Then
      SQL = "INSERT INTO D_LOG (DescricaoLog, FK_TabelaRegisto, ValorInicial, Alteracoes, AnoEconomcio, AnoLetivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, NomeFicheiro, Ficheiro) "
      SQL &= "VALUES ('ESTORNO COMPROMISSOS DATA COMPROMISSO', 0,'" & String.Join("#", _Log) & "', '', 2016, '2016/17', GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "', '', NULL) "
      X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)
    End If

  End Sub

  ''' <summary>
  ''' Estorna a data de RDF de 2017 para 31-12-2016
  ''' </summary>
  Private Sub VerificaEstornoEncargos_DataRDF()
    Dim _Log As New List(Of String)
    ' Same flow as the commitment-date method, applied to DataRDF.
    Dim SQL As String = "SELECT PK_Encargo, DataRDF FROM M_Encargo WHERE (AnoEconomico = 2016) AND (YEAR(DataRDF) = 2017)"
    Dim dt As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)

    For Each r As DataRow In dt.Rows
      Dim pk_encargo As Integer = r.Try(Of Integer)("PK_Encargo", 0)
      '' Grava registo no log para fazer o estorno! '' 
      Dim OldData As String = r.Try(Of Date)("DataRDF", New Date(1900, 1, 1)).To_ddmmyyyy_ZeroPadded

      ' Only DataRDF is changed. Other date columns on the same record are left to their own
      ' methods.
      SQL = "UPDATE M_Encargo SET DataRDF = '" & New Date(2016, 12, 31).ToSqlDate & "' WHERE (PK_Encargo = " & pk_encargo & ") "
      X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)

      _Log.Add(pk_encargo & ";" & OldData)
    Next

    If _Log.Count > 0 Then
      SQL = "INSERT INTO D_LOG (DescricaoLog, FK_TabelaRegisto, ValorInicial, Alteracoes, AnoEconomcio, AnoLetivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, NomeFicheiro, Ficheiro) "
      ' The DescricaoLog text here is the one Gallerex_2009173 searches for when it revisits the
      ' RDF changes.
      SQL &= "VALUES ('ESTORNO COMPROMISSOS DATA RDF', 0,'" & String.Join("#", _Log) & "', '', 2016, '2016/17', GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "', '', NULL) "
      X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)
    End If

  End Sub

  ''' <summary>
  ''' Estorna a data de requisicao de 2017 para 31-12-2016
  ''' </summary>
  Private Sub VerificaEstornoEncargos_DataRequisicao()
    Dim _Log As New List(Of String)
    ' Same flow again, for DataRequisicao.
    Dim SQL As String = "SELECT PK_Encargo, DataRequisicao FROM M_Encargo WHERE (AnoEconomico = 2016) AND (YEAR(DataRequisicao) = 2017)"
    Dim dt As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)

    For Each r As DataRow In dt.Rows
      Dim pk_encargo As Integer = r.Try(Of Integer)("PK_Encargo", 0)
      '' Grava registo no log para fazer o estorno! '' 
      Dim OldData As String = r.Try(Of Date)("DataRequisicao", New Date(1900, 1, 1)).To_ddmmyyyy_ZeroPadded

      SQL = "UPDATE M_Encargo SET DataRequisicao = '" & New Date(2016, 12, 31).ToSqlDate & "' WHERE (PK_Encargo = " & pk_encargo & ") "
      X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)

      _Log.Add(pk_encargo & ";" & OldData)
    Next

    If _Log.Count > 0 Then
      SQL = "INSERT INTO D_LOG (DescricaoLog, FK_TabelaRegisto, ValorInicial, Alteracoes, AnoEconomcio, AnoLetivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, NomeFicheiro, Ficheiro) "
      ' The log text "ESTORNO COMPROMISSOS DATA REQUISICAO" is the key that Gallerex_2009173 reads
      ' back.
      SQL &= "VALUES ('ESTORNO COMPROMISSOS DATA REQUISICAO', 0,'" & String.Join("#", _Log) & "', '', 2016, '2016/17', GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "', '', NULL) "
      X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)
    End If

  End Sub


  ''' <summary>
  ''' Numero da alteração efectuada
  ''' inserir sempre o valor da variável v_atualizacao
  ''' </summary>
  Public Overrides Function Version() As String
    Return "2009.172"
  End Function

  Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
    Get
      Return [Shared].BdItem.Gallerex
    End Get
  End Property

  Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2017, 1, 4, 11, 20, 0)
    End Get
  End Property

  Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

End Class

Partial Friend Class Gallerex_2009173
  Inherits GallerexHelper
  Implements IUpdateBD

  ''' <summary>
  ''' Written as CreatedBy and ModifiedBy on the V2 log rows.
  ''' </summary>
  Dim _LogVersao As String = "Atualizacao 2009.173"

  ''' <summary>
  ''' Inserir os métodos
  ''' </summary>
  Public Overrides Sub ChildRun(pkEscola As Integer)

    ' These methods act only on records listed in Gallerex_2009172's log rows. If that step wrote
    ' none, nothing is changed here.
    VerificaEstornoEncargos_DataCompromisso()
    VerificaEstornoEncargos_DataRDF()
    VerificaEstornoEncargos_DataRequisicao()

  End Sub

  ''' <summary>
  ''' Estorna a data de compromisso de 31-12-2016 para 30-12-2016
  ''' </summary>
  Private Sub VerificaEstornoEncargos_DataCompromisso()
    Dim _Log As New List(Of String)
    ' Reads the log rows written by Gallerex_2009172, matching on its exact DescricaoLog text and
    ' AnoEconomcio, so both strings must stay identical for this step to find anything.
    ' Gallerex_2009172 writes a log row only when it changed at least one record, so every row read
    ' here has at least one entry.
    Dim SQL As String = "select ValorInicial from D_LOG where (DescricaoLog='ESTORNO COMPROMISSOS DATA COMPROMISSO') and (AnoEconomcio=2016)"
    Dim dt As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)

    For Each r As DataRow In dt.Rows
      ' Splits the stored list into "key;date" entries. "1234;05-01-2017#1240;11-01-2017" gives
      ' two entries.
      Dim DataGuardada = Split(r.Try(Of String)("ValorInicial", ""), "#")
      For Each drg In DataGuardada
        Dim Aux = Split(drg, ";")
        ' Only the key is used. The stored old date after the ";" plays no part here.
        Dim pk_encargo As Integer = CInt(Aux(0))

        ' Sets the fixed date whatever the record holds now. If several log rows list the same
        ' key, the repeated updates write the same value.
        SQL = "UPDATE M_Encargo SET DataDeCompromisso = '" & New Date(2016, 12, 30).ToSqlDate & "' WHERE (PK_Encargo = " & pk_encargo & ") "
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)
        ' The previous value is logged as the date Gallerex_2009172 wrote, not read from the
        ' record.
        _Log.Add(pk_encargo & ";" & "31-12-2016")
      Next
    Next

    If _Log.Count > 0 Then
      SQL = "INSERT INTO D_LOG (DescricaoLog, FK_TabelaRegisto, ValorInicial, Alteracoes, AnoEconomcio, AnoLetivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, NomeFicheiro, Ficheiro) "
      ' The " V2" suffix keeps these rows out of the queries above, which match the description
      ' text exactly.
      SQL &= "VALUES ('ESTORNO COMPROMISSOS DATA COMPROMISSO V2', 0,'" & String.Join("#", _Log) & "', '', 2016, '2016/17', GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "', '', NULL) "
      X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)
    End If

  End Sub

  ''' <summary>
  ''' Estorna a data de RDF de 31-12-2016 para 30-12-2016
  ''' </summary>
  Private Sub VerificaEstornoEncargos_DataRDF()
    Dim _Log As New List(Of String)
    ' Same flow as the commitment-date method, reading the RDF log rows.
    Dim SQL As String = "select ValorInicial from D_LOG where (DescricaoLog='ESTORNO COMPROMISSOS DATA RDF') and (AnoEconomcio=2016)"
    Dim dt As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)

    For Each r As DataRow In dt.Rows
      Dim DataGuardada = Split(r.Try(Of String)("ValorInicial", ""), "#")
      For Each drg In DataGuardada
        Dim Aux = Split(drg, ";")
        Dim pk_encargo As Integer = CInt(Aux(0))

        SQL = "UPDATE M_Encargo SET DataRDF = '" & New Date(2016, 12, 30).ToSqlDate & "' WHERE (PK_Encargo = " & pk_encargo & ") "
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)

        ' As above, the logged previous value is Gallerex_2009172's fixed date.
        _Log.Add(pk_encargo & ";" & "31-12-2016")
      Next
    Next

    If _Log.Count > 0 Then
      SQL = "INSERT INTO D_LOG (DescricaoLog, FK_TabelaRegisto, ValorInicial, Alteracoes, AnoEconomcio, AnoLetivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, NomeFicheiro, Ficheiro) "
      SQL &= "VALUES ('ESTORNO COMPROMISSOS DATA RDF V2', 0,'" & String.Join("#", _Log) & "', '', 2016, '2016/17', GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "', '', NULL) "
      X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)
    End If

  End Sub

  ''' <summary>
  ''' Estorna a data de requisicao de 31-12-2016 para 30-12-2016
  ''' </summary>
  Private Sub VerificaEstornoEncargos_DataRequisicao()
    Dim _Log As New List(Of String)
    ' Same flow, reading the requisition log rows.
    Dim SQL As String = "select ValorInicial from D_LOG where (DescricaoLog='ESTORNO COMPROMISSOS DATA REQUISICAO') and (AnoEconomcio=2016)"
    Dim dt As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)

    For Each r As DataRow In dt.Rows
      Dim DataGuardada = Split(r.Try(Of String)("ValorInicial", ""), "#")
      For Each drg In DataGuardada
        Dim Aux = Split(drg, ";")
        Dim pk_encargo As Integer = CInt(Aux(0))

        SQL = "UPDATE M_Encargo SET DataRequisicao = '" & New Date(2016, 12, 30).ToSqlDate & "' WHERE (PK_Encargo = " & pk_encargo & ") "
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)

        _Log.Add(pk_encargo & ";" & "31-12-2016")
      Next
    Next

    If _Log.Count > 0 Then
      SQL = "INSERT INTO D_LOG (DescricaoLog, FK_TabelaRegisto, ValorInicial, Alteracoes, AnoEconomcio, AnoLetivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, NomeFicheiro, Ficheiro) "
      ' " V2" again separates this row from the rows read at the start of the method.
      SQL &= "VALUES ('ESTORNO COMPROMISSOS DATA REQUISICAO V2', 0,'" & String.Join("#", _Log) & "', '', 2016, '2016/17', GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "', '', NULL) "
      X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)
    End If

  End Sub

  ''' <summary>
  ''' Numero da alteração efectuada
  ''' inserir sempre o valor da variável v_atualizacao
  ''' </summary>
  Public Overrides Function Version() As String
    Return "2009.173"
  End Function

  Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
    Get
      Return [Shared].BdItem.Gallerex
    End Get
  End Property

  Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2017, 1, 5, 18, 20, 0)
    End Get
  End Property

  Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

End Class

Partial Friend Class Gallerex_2009176
  Inherits GallerexHelper
  Implements IUpdateBD

  ''' <summary>
  ''' Written into ModifiedBy of the monthly rows this step changes.
  ''' </summary>
  Dim _LogVersao As String = "Atualizacao 2009.176"

  ''' <summary>
  ''' Inserir os métodos
  ''' </summary>
  Public Overrides Sub ChildRun(pkEscola As Integer)

    ' Picks the milk records of AnoLectivo 2016 from month 3 onward that still carry the
    ' importer's ModifiedBy text.
    Dim SQL As String = "SELECT PK_LeiteEscolar FROM LE_LeiteEscolar WHERE (AnoLectivo = 2016) AND (Mes >= 3) AND (ModifiedBy = 'IMPORTADOR INOVAR +AZ (JPM)') "
    Dim dt As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)
    Dim llIDS As List(Of Integer) = CType(dt.Distinct("PK_LeiteEscolar"), IEnumerable(Of Integer)).ToList
    ' With no keys there is nothing to change. This return also keeps BuildIN from producing its
    ' "(-1)" fallback.
    If llIDS.Count = 0 Then Exit Sub

    ' Negating the key detaches the monthly rows while keeping the link: 57 becomes -57, and
    ' negating again restores it. Only rows still marked by the importer match. Because ModifiedBy
    ' is overwritten, a second run cannot negate them back. For keys {12, 57}, BuildIN gives "(12,
    ' 57)".
    SQL = "UPDATE LE_LeiteEscolarMensal SET FK_LeiteEscolar = -1 * FK_LeiteEscolar, ModifiedON = GETDATE(), ModifiedBy = '" & _LogVersao & "' WHERE (FK_LeiteEscolar IN " & BuildIN(llIDS, "") & ") AND (ModifiedBy = 'IMPORTADOR INOVAR +AZ (JPM)') "
    X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)

  End Sub

  ''' <summary>
  ''' Numero da alteração efectuada
  ''' inserir sempre o valor da variável v_atualizacao
  ''' </summary>
  Public Overrides Function Version() As String
    Return "2009.176"
  End Function

  Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
    Get
      Return [Shared].BdItem.Gallerex
    End Get
  End Property

  Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2017, 3, 10, 12, 22, 0)
    End Get
  End Property

  Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

End Class

Partial Friend Class Gallerex_2009177
  Inherits GallerexHelper
  Implements IUpdateBD

  Dim _LogVersao As String = "Atualizacao 2009.177"

  ''' <summary>
  ''' Inserir os métodos
  ''' </summary>
  Public Overrides Sub ChildRun(pkEscola As Integer)
    ' CriaCampo returns False when NumeroOrdem already exists, so numbering happens only on the
    ' run that creates the column, and later values are never renumbered.
    If Not CriaCampo("NumeroOrdem", "D_Armazem", "INT NULL", "0") Then Exit Sub
    Dim SQL As String = "SELECT * FROM D_Armazem "
    ' All warehouses are loaded once. The numbering below works from this in-memory table and not
    ' from fresh reads.
    Dim dt As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)
    Dim llSetores As List(Of Integer) = CType(dt.Distinct("FK_Setor"), IEnumerable(Of Integer)).ToList

    For Each nSetor In llSetores
      Dim nItem As Integer = 0
      ' Each sector's rows are taken in ascending PK order, with the counter restarting at 1 for
      ' each sector. Sector 4 with PKs 10, 3 and 7 gets 3→1, 7→2 and 10→3.
      For Each d As DataRow In dt.Select("FK_Setor = " & nSetor, "PK_Armazem ASC")
        nItem += 1
        Dim nPK As Integer = d.Try(Of Integer)("PK_Armazem", 0)
        ' One UPDATE per warehouse, keyed by PK and stamped with this step's ModifiedBy text.
        SQL = "UPDATE D_Armazem SET NumeroOrdem = " & nItem & ", ModifiedON = GETDATE(), ModifiedBy = '" & _LogVersao & "' WHERE (PK_Armazem = " & nPK & ") "
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, SQL, EmptyParam)
      Next
    Next
  End Sub

  ''' <summary>
  ''' Numero da alteração efectuada
  ''' inserir sempre o valor da variável v_atualizacao
  ''' </summary>
  Public Overrides Function Version() As String
    ' Must stay different from every other step's string, because D_Versao lookups match it
    ' exactly.
    Return "2009.177"
  End Function

  Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
    Get
      Return [Shared].BdItem.Gallerex
    End Get
  End Property

  Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2017, 4, 20, 14, 0, 0)
    End Get
  End Property

  Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    ' Same entry path as the other steps: MotherRun decides whether ChildRun runs at all.
    MotherRun(pkEscola)
  End Sub

End Class


End Namespace
