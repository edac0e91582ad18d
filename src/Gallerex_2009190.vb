' Moves the three per-period charge columns of S_BolsaMerito into rows of a new table,
' S_BolsaMeritoCompromisso, with one row per period. ChildRun creates the table, CriarRegistos
' copies the data, and then the old columns are renamed with a "_unused" suffix. The order
' matters. The copy reads the original column names, so the renames must come after it. The
' renamed columns then act as the marker that the step has already run.
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Namespace LorroTix
Class Gallerex_2009190
    Inherits GallerexHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualizacao 2009.190"

#Region "Events"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BD_SAS
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 11, 29, 09, 20, 0)
        End Get
    End Property

#End Region

#Region "Methods"

    Public Overrides Function Version() As String
        Return "2009.190"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Any one renamed column counts as done, and the whole step stops. The check uses the new
        ' names because renaming is the last action.
        If VerificaExisteCampoTabela("S_BolsaMerito", "FK_Encargo1P_unused") = True Then Exit Sub
        If VerificaExisteCampoTabela("S_BolsaMerito", "FK_Encargo2P_unused") = True Then Exit Sub
        If VerificaExisteCampoTabela("S_BolsaMerito", "FK_Encargo3P_unused") = True Then Exit Sub

        Dim Columns As New Dictionary(Of String, String)
        Columns.Add("FK_BolsaMerito", "INT")
        Columns.Add("Periodo", "INT")
        Columns.Add("Fk_Encargo", "INT")
        CriaTabela("S_BolsaMeritoCompromisso", Columns, "")


        CriarRegistos()

        AlteraNomeCampoNaTabela("S_BolsaMerito", "FK_Encargo1P", "FK_Encargo1P_unused")
        AlteraNomeCampoNaTabela("S_BolsaMerito", "FK_Encargo2P", "FK_Encargo2P_unused")
        AlteraNomeCampoNaTabela("S_BolsaMerito", "FK_Encargo3P", "FK_Encargo3P_unused")

    End Sub

    ''' <summary>
    ''' Runs three INSERT...SELECT statements, one for each period 1 to 3, and each copies
    ''' PK_BolsaMerito with that period's charge key. The &gt;0 filter drops both 0 and NULL keys.
    ''' For example, a row with FK_Encargo1P=5, FK_Encargo2P=0 and FK_Encargo3P=7 yields two rows,
    ''' for periods 1 and 3.
    ''' </summary>
    Private Sub CriarRegistos()

        Dim Query As String
        Query = "INSERT INTO S_BolsaMeritoCompromisso (FK_BolsaMerito, Periodo, Fk_Encargo,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy) "
        Query += "SELECT PK_BolsaMerito, 1, FK_Encargo1P,GETDATE(),'{0}',GETDATE(),'{0}' "
        Query += "FROM S_BolsaMerito "
        Query += "WHERE FK_Encargo1P>0"

        ' {0} appears twice in the text, and both places receive _LogVersao.
        Query = Query.FormatWith(_LogVersao)

        SQL.X(BD_SAS, Query, SQL.EmptyParam)


        Query = "INSERT INTO S_BolsaMeritoCompromisso (FK_BolsaMerito, Periodo, Fk_Encargo,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy) "
        Query += "SELECT PK_BolsaMerito, 2, FK_Encargo2P,GETDATE(),'{0}',GETDATE(),'{0}' "
        Query += "FROM S_BolsaMerito "
        Query += "WHERE FK_Encargo2P>0"

        Query = Query.FormatWith(_LogVersao)

        SQL.X(BD_SAS, Query, SQL.EmptyParam)

        Query = "INSERT INTO S_BolsaMeritoCompromisso (FK_BolsaMerito, Periodo, Fk_Encargo,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy) "
        Query += "SELECT PK_BolsaMerito, 3, FK_Encargo3P,GETDATE(),'{0}',GETDATE(),'{0}' "
        Query += "FROM S_BolsaMerito "
        Query += "WHERE FK_Encargo3P>0"

        Query = Query.FormatWith(_LogVersao)

        SQL.X(BD_SAS, Query, SQL.EmptyParam)

    End Sub

#End Region

End Class
End Namespace
