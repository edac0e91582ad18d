' Adds four day-count columns to Pessoal, an hours column to RegBioAccaoFormacao and a date column
' to PessoalHabilitacoes, then creates the PessoalAccaoFormacaoIndices table. Everything sits
' behind the Versao lookup, so it runs only when this version is absent. Run simply forwards the
' school key to the inherited MotherRun.
Imports InovarMais

Namespace LorroTix
Friend Class Pessoal_2013356
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.356"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(year:=2024, month:=7, day:=29, hour:=21, minute:=45, second:=0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.356"
    End Function

    Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim sql As String
        Dim tbVersao As DataTable

        ' Exit here when the version is already recorded, leaving all columns and the table as
        ' they are.
        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Version", Version))
        If (tbVersao.Rows.Count > 0) Then
            Exit Sub
        End If

        'Tempo de Serviço
        CriaCampo("TS_NumDias1P", "Pessoal", "FLOAT NULL", "0")
        CriaCampo("TS_NumDias2P", "Pessoal", "FLOAT NULL", "0")
        CriaCampo("TS_NumDiasTrans", "Pessoal", "FLOAT NULL", "0")
        CriaCampo("TS_NumDiasArt74", "Pessoal", "FLOAT NULL", "0")

        'Horas Por Utilizar
        CriaCampo("HorasPorUtilizar", "RegBioAccaoFormacao", "FLOAT NULL", "0")
        ' DataEfetivacao gets Nothing as its default, unlike the FLOAT columns above, which are
        ' given "0".
        CriaCampo("DataEfetivacao", "PessoalHabilitacoes", "DATETIME NULL", Nothing)

        Dim campos As New Dictionary(Of String, String)

        ' FK_RegBioAccaoFormacao is declared here as a plain nullable INT holding a
        ' RegBioAccaoFormacao key.
        campos("FK_RegBioAccaoFormacao") = "INT NULL"
        campos("Indice") = "INT NULL"
        campos("Horas") = "FLOAT NULL"
        campos("Comentarios") = "VARCHAR(200) NULL"

        ' The key column name is given separately, so it is not an entry in campos.
        PessoalHelper.CriaTabela("PessoalAccaoFormacaoIndices", campos, "PK_PessoalAccaoFormacaoIndice")

    End Sub

End Class
End Namespace
