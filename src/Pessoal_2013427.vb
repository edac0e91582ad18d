' Applies a database update to the Pessoal database. The update is skipped when the Versao table
' already holds this version string. ChildRun first sets TaxaEntidadeSS on matching Vencimentos
' rows through CheckSS. It then extends the JSON menu-permission model stored under
' 'ConfigMenuPessoal' with a new profile. For that profile it registers an application profile in
' the users database through CriaNovoTipoUtilizadorPrograma and copies every SUPERVISOR menu entry
' under the new name. Run hands control to the inherited MotherRun, and the nested
' configuracaodeAcesso class is the shape each JSON entry is read into and written back from.
Imports System.Data.SqlClient
Imports ServiceStack.Text
Imports LorroTix.PessoalHelper

Namespace LorroTix
Class Pessoal_2013427
    Inherits PessoalHelper
    Implements IUpdateBD

#Region "Implementação da Interface IUpdateBD"

    ''' <summary>
    ''' Written into ModifiedBY on the Vencimentos rows that CheckSS changes.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.427"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 12, 26, 18, 20, 0)
        End Get
    End Property

    ''' <summary>
    ''' Compared against Versao.Ver in ChildRun; any matching row makes ChildRun return before doing
    ''' anything.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.427"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim Subdt As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter(Of String)("Version", Version))
        If Subdt.Rows.Count > 0 Then
            Exit Sub
        End If

        ' Runs before the menu model is read, so the Vencimentos change happens even when the
        ' 'ConfigMenuPessoal' row is absent.
        CheckSS()

        'Para cada entidade adicionar o perfil necessário
        sql = "SELECT Model FROM _ModelPressistence WHERE Pk_ModelPressistence='ConfigMenuPessoal'"
        Dim dt As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Especifica, sql, InovarMais.Core.SQL.EmptyParam)
        If dt.Rows.Count > 0 Then
            Dim Modelo As String = InovarMais.Core.Extensions.Data.DataRows.Try(dt.Rows(0), "Model", "")

            Dim Json As List(Of configuracaodeAcesso)
            Dim Actualizar As Boolean
            Dim listaAcessosGlobaisSupervisor As List(Of configuracaodeAcesso)

            'Desserializar
            Json = JsonSerializer.DeserializeFromString(Of List(Of configuracaodeAcesso))(Modelo)
            Actualizar = False

            'Adicionar o Json o novo programa
            listaAcessosGlobaisSupervisor = Json.FindAll(Function(x) x.NomePerfil.ToUpper = "SUPERVISOR")

            ' Each profile listed here that is missing from the model gets its own copy of all
            ' SUPERVISOR entries.
            Dim listaperfiscriar As New List(Of String)(New String() {"Vencimentos Global"})

            ' FindAll built the supervisor list before any additions, as a separate list, so
            ' adding to Json inside this loop does not disturb the inner iteration. Names are
            ' compared upper-cased, so an existing 'VENCIMENTOS GLOBAL' entry counts as present.
            ' Every entry needs a non-null NomePerfil for these comparisons.
            For Each Perfil As String In listaperfiscriar
                If Not Json.Exists(Function(x) x.NomePerfil.ToUpper() = Perfil.ToUpper) Then
                    'Create Utilizador se for necessário
                    CriaNovoTipoUtilizadorPrograma(Perfil)

                    For Each item As configuracaodeAcesso In listaAcessosGlobaisSupervisor
                        ' This is an exact, case-sensitive match on the parent menu text. Entries
                        ' under it get create, edit and delete with SoLeitura off, so Visivel and
                        ' AcessoTotal are both True. All other menus get every flag False, so
                        ' their Visivel is False.
                        If item.DescMenuPai = "Vencimentos" Then
                            Json.Add(New configuracaoDeAcesso(item.IdSubMenu, item.DescSubMenu, item.FkMenuPai, item.DescMenuPai, Perfil, True, True, True, False, item.CodigoMenuSub))
                        Else
                            Json.Add(New configuracaoDeAcesso(item.IdSubMenu, item.DescSubMenu, item.FkMenuPai, item.DescMenuPai, Perfil, False, False, False, False, item.CodigoMenuSub))
                        End If
                    Next
                    ' Set only when a profile was added, so an unchanged model is never rewritten.
                    Actualizar = True
                End If
            Next

            'Actualizar?
            If Actualizar = True Then
                Dim nJson As String = JsonSerializer.SerializeToString(Of List(Of configuracaodeAcesso))(Json)
                sql = "UPDATE _ModelPressistence SET Model=@JSON WHERE Pk_ModelPressistence='ConfigMenuPessoal'"
                InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Especifica, sql, InovarMais.Core.SQL.Parameter(Of String)("JSON", nJson))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Ensures the users database has a PerfilDaAplicacao named Nome under application
    ''' 'GESTPESSOALACORES', plus a PerfisManuais row for it. Both name checks are case-insensitive:
    ''' the column goes through the ODBC UCASE escape and the parameter is upper-cased. Nothing is
    ''' inserted if the profile exists, or if the application row is missing or its key is null.
    ''' </summary>
    Public Sub CriaNovoTipoUtilizadorPrograma(Nome As String)
        Dim strConnInovarMais As String = LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.BuildConnectionUtilizadores
        'Utilizadores InovarMais - Criar novo Perfil de Aplicação (PerfilDaAplicacao) e Perfil Manual (PerfisManuais)
        Dim sql As String = "SELECT PK_PerfilDaAplicacao "
        sql &= "FROM Aplicacao INNER JOIN PerfilDaAplicacao ON Aplicacao.PK_Aplicacao = PerfilDaAplicacao.FK_Aplicacao "
        sql &= "WHERE ({ fn UCASE(Aplicacao.Nome) } = 'GESTPESSOALACORES') AND ({ fn UCASE(PerfilDaAplicacao.Nome) } = @Nome) "
        sql &= "GROUP BY PK_PerfilDaAplicacao "
        Dim dt2 As DataTable = InovarMais.Core.SQL.Q(strConnInovarMais, sql, InovarMais.Core.SQL.Parameter(Of String)("Nome", UCase(Nome)))
        If dt2.Rows.Count = 0 Then
            sql = "SELECT PK_Aplicacao "
            sql &= "FROM Aplicacao "
            sql &= "WHERE ({ fn UCASE(Aplicacao.Nome) } = 'GESTPESSOALACORES') "
            sql &= "GROUP BY PK_Aplicacao "
            Dim dttemp As DataTable = InovarMais.Core.SQL.Q(strConnInovarMais, sql, InovarMais.Core.SQL.EmptyParam)
            If dttemp.Rows.Count <> 0 Then
                If dttemp.Rows(0)(0) IsNot DBNull.Value Then
                    Dim idApp As Integer = CInt(dttemp.Rows(0)(0))
                    sql = "INSERT INTO PerfilDaAplicacao (Nome, FK_Aplicacao) VALUES (@Nome, " & idApp & ") "
                    InovarMais.Core.SQL.X(strConnInovarMais, sql, InovarMais.Core.SQL.Parameter(Of String)("Nome", Nome))

                    ' The new key is read back by name and application before PerfisManuais is
                    ' linked to it.
                    sql = "SELECT PK_PerfilDaAplicacao "
                    sql &= "FROM PerfilDaAplicacao "
                    sql &= "WHERE Nome = @Nome and FK_Aplicacao = " & idApp
                    Dim dtInserted As DataTable = InovarMais.Core.SQL.Q(strConnInovarMais, sql, InovarMais.Core.SQL.Parameter(Of String)("Nome", Nome))
                    If dtInserted.Rows.Count <> 0 Then
                        If dtInserted.Rows(0)(0) IsNot DBNull.Value Then
                            Dim idPerfil As Integer = CInt(dtInserted.Rows(0)(0))
                            sql = "INSERT INTO PerfisManuais (FK_PerfilDaAplicacao) VALUES (" & idPerfil & ") "
                            InovarMais.Core.SQL.X(strConnInovarMais, sql, InovarMais.Core.SQL.EmptyParam)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds Vencimentos rows for the year and Mes codes in the query whose TaxaEntidadeSS is 0
    ''' although a linked discount row has nonzero ValorDesconto. It sets 23.75 on each. DISTINCT
    ''' stops a row with several discount lines from being updated twice. Updated rows no longer
    ''' match TaxaEntidadeSS = 0, so a repeat run finds nothing.
    ''' </summary>
    Private Sub CheckSS()
        Dim sql As String
        Dim dS As DataTable

        sql = "SELECT DISTINCT Vencimentos.PK_Vencimento "
        sql &= "FROM Vencimentos INNER JOIN "
        sql &= "VencimentosDescontosSegSocial ON Vencimentos.PK_Vencimento = VencimentosDescontosSegSocial.FK_Vencimento "
        sql &= "WHERE (Vencimentos.Ano = 2025) AND (Vencimentos.Mes IN (212, 312, 412, 512)) AND (VencimentosDescontosSegSocial.ValorDesconto <> 0) AND (Vencimentos.TaxaEntidadeSS = 0)"
        dS = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
        For Each dr As DataRow In dS.Rows
            sql = "UPDATE Vencimentos SET TaxaEntidadeSS = 23.75, ModifiedBY = '" & _LogVersao & "' WHERE (PK_Vencimento = " & InovarMais.Core.Extensions.Data.DataRows.Try(dr, "PK_Vencimento", 0) & ")"
            InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
        Next

    End Sub

#End Region

#Region "Class configuraçãoDeAcesso"
    'Classe que guarda as configurações no JSON
    Public Class configuracaodeAcesso
        Public Property IdSubMenu As Integer
        Public Property DescSubMenu As String
        Public Property FkMenuPai As Integer
        Public Property DescMenuPai As String
        Public Property NomePerfil As String
        Public Property PCriar As Boolean
        Public Property PEditar As Boolean
        Public Property PApagar As Boolean
        Public Property SoLeitura As Boolean
        Public Property CodigoMenuSub As String

        ''' <summary>
        ''' False only when create, edit, delete and SoLeitura are all off. For example, all four
        ''' False gives False, and only SoLeitura True gives True.
        ''' </summary>
        Public ReadOnly Property Visivel As Boolean
            Get
                Return If(Not PCriar AndAlso Not PApagar AndAlso Not PEditar, If(SoLeitura, True, False), True)
            End Get
        End Property

        Public ReadOnly Property AcessoTotal As Boolean
            Get
                ' True only when create, edit and delete are all on; SoLeitura plays no part.
                Return If(PApagar AndAlso PEditar AndAlso PCriar, True, False)
            End Get
        End Property

        ''' <summary>
        ''' Sets the auto-property backing fields directly. Argument order is create, edit, delete,
        ''' then read-only, which is the order ChildRun passes them in.
        ''' </summary>
        Public Sub New(idsubmenu As Integer, descsubmenu As String, fkmenupai As Integer, descmenupai As String, nomeperfil As String, pcriar As Boolean, peditar As Boolean, papagar As Boolean, soleitura As Boolean, codigosubmenu As String)
            _IdSubMenu = idsubmenu
            _DescSubMenu = descsubmenu
            _FkMenuPai = fkmenupai
            _DescMenuPai = descmenupai
            _NomePerfil = nomeperfil
            _PCriar = pcriar
            _PEditar = peditar
            _PApagar = papagar
            _SoLeitura = soleitura
            _CodigoMenuSub = codigosubmenu
        End Sub

    End Class
#End Region
End Class
End Namespace
