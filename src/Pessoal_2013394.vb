' Adds a reply-to e-mail column to Config and twelve progression columns to Pessoal, a date, an
' index and a day count for each of the stages 1T to 4T, then fills some of them. After the Versao
' check, ChildRun reads the school's name and address from Escola and sets EmailResponderPara on
' each Config row that lacks one. EmailValido decides whether that row's own alternative sender
' address becomes the reply-to. Finally, UpdatePessoal_TS places each qualifying Escalao change
' into the stage whose yearly window holds its date.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Imports i9.Services
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data


Namespace LorroTix
Class Pessoal_2013394
    Inherits PessoalHelper
    Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.394"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 4, 15, 8, 40, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.394"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim Rst As DataTable
        Dim Qry As String

        Qry = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Rst = SQL.Q(Bd, Qry, SQL.Parameter("Version", Version))

        If Rst.Rows.Count > 0 Then Exit Sub

        CriaCampo("EmailResponderPara", "Config", "VARCHAR(200) NULL", "''")

        CriaCampo("TS_Prog1T_Data", "Pessoal", "DATETIME NULL", Nothing)
        CriaCampo("TS_Prog1T_Indice", "Pessoal", "VARCHAR(50) NULL", "''")
        CriaCampo("TS_Prog1T_Dias", "Pessoal", "INT NULL", "0")
        CriaCampo("TS_Prog2T_Data", "Pessoal", "DATETIME NULL", Nothing)
        CriaCampo("TS_Prog2T_Indice", "Pessoal", "VARCHAR(50) NULL", "''")
        CriaCampo("TS_Prog2T_Dias", "Pessoal", "INT NULL", "0")
        CriaCampo("TS_Prog3T_Data", "Pessoal", "DATETIME NULL", Nothing)
        CriaCampo("TS_Prog3T_Indice", "Pessoal", "VARCHAR(50) NULL", "''")
        CriaCampo("TS_Prog3T_Dias", "Pessoal", "INT NULL", "0")
        CriaCampo("TS_Prog4T_Data", "Pessoal", "DATETIME NULL", Nothing)
        CriaCampo("TS_Prog4T_Indice", "Pessoal", "VARCHAR(50) NULL", "''")
        CriaCampo("TS_Prog4T_Dias", "Pessoal", "INT NULL", "0")

        ' Both values stay empty when Escola has no row, and the Config updates below then write
        ' empty strings.
        Dim NomeEscola As String = ""
        Dim RemetenteDefault As String = ""

        Qry = "SELECT NomeEscola, NomeEscolaImpressao, EMAIL FROM Escola"
        Rst = SQL.Q(Bd, Qry, EmptyParam)
        If Rst.Rows.Count > 0 Then
            ' The print name wins. The plain NomeEscola is used only when the print name is blank
            ' or only spaces.
            NomeEscola = Rst.Rows(0).Try(Of String)("NomeEscolaImpressao", "")
            If Trim(NomeEscola) = "" Then
                NomeEscola = Rst.Rows(0).Try(Of String)("NomeEscola", "")
            End If
            RemetenteDefault = Rst.Rows(0).Try(Of String)("EMAIL", "")
        End If

        ' Only rows whose EmailResponderPara is NULL or empty are selected, so a reply-to that is
        ' already set is never overwritten.
        Qry = "SELECT PK_Config, RemetenteAlternativoEmail FROM Config WHERE (ISNULL(EmailResponderPara,'') = '')"
        Rst = SQL.Q(Bd, Qry, EmptyParam)
        For Each R As DataRow In Rst.Rows
            Dim PKconfig As Integer = R.Try("PK_Config", 0)
            Dim RemetenteAlternativo As String = R.Try(Of String)("RemetenteAlternativoEmail", "")
            If EmailValido(RemetenteAlternativo) Then
                Qry = "UPDATE Config SET EmailResponderPara = @Remetente, RemetenteAlternativoEmail = @Escola WHERE (PK_Config = @PK)"
                SQL.X(Bd, Qry, SQL.Parameter("Remetente", RemetenteAlternativo), SQL.Parameter("Escola", NomeEscola), SQL.Parameter("PK", PKconfig))
            Else
                Qry = "UPDATE Config SET EmailResponderPara = @Remetente, RemetenteAlternativoEmail = @Escola WHERE (PK_Config = @PK)"
                SQL.X(Bd, Qry, SQL.Parameter("Remetente", RemetenteDefault), SQL.Parameter("Escola", NomeEscola), SQL.Parameter("PK", PKconfig))
            End If
        Next
        ' Preencher os campos de datas de progressão de escalão previstas para compatibilidade com os ultimos modelos de TS
        UpdatePessoal_TS()
    End Sub


    ''' <summary>
    ''' Selects one row per PessoalEscaloes change dated on or after the cut-off, for non-deleted
    ''' Pessoal rows with DOCENTE = 'S' that entered the career before it. Each date is tested
    ''' against four consecutive yearly windows, and only the matching stage gets its _Data and
    ''' _Indice set. A date past the last window sets nothing, and when one person has several
    ''' changes in the same window, the row processed last overwrites the earlier ones.
    ''' </summary>
    Private Sub UpdatePessoal_TS()
        Dim Qry As String = "SELECT Pessoal.PK_Pessoal, Escaloes.Indice, PessoalEscaloes.DataAlteracao " &
            "From Pessoal INNER JOIN " &
                "PessoalEscaloes ON Pessoal.PK_Pessoal = PessoalEscaloes.IDFuncionario INNER JOIN " &
                "Escaloes ON Escaloes.PK_Escaloes = PessoalEscaloes.IDEscalao " &
            "WHERE  (ISNULL(Pessoal.Deleted, 0) = 0) AND (Pessoal.DOCENTE = 'S') AND (Pessoal.DataIngressoCarreira < '20240901') AND (PessoalEscaloes.DataAlteracao >= '20240901')"
        Dim Rst As DataTable = SQL.Q(Bd, Qry, EmptyParam)
        For Each R As DataRow In Rst.Rows
            Dim PKPessoal As Integer = R.Try("PK_Pessoal", 0)
            ' .Date drops the time, so a change late on a window's last day still falls inside
            ' that window.
            Dim Data As Date = R.Try(Of Date)("DataAlteracao", #1/1/1900#).Date
            ' Indice is read as an integer and then written into the VARCHAR _Indice column.
            Dim Indice As Integer = R.Try("Indice", 0)
            ' The four windows do not overlap, so at most one of the four updates runs for each
            ' row.
            If Data >= #09/01/2024# AndAlso Data <= #06/30/2025# Then
                Qry = "UPDATE Pessoal SET TS_Prog1T_Data = @Data, TS_Prog1T_Indice = @Indice  WHERE (PK_Pessoal = @PK)"
                SQL.X(Bd, Qry, SQL.Parameter("Data", Data), SQL.Parameter("Indice", Indice), SQL.Parameter("PK", PKPessoal))
            End If
            If Data >= #07/01/2025# AndAlso Data <= #06/30/2026# Then
                Qry = "UPDATE Pessoal SET TS_Prog2T_Data = @Data, TS_Prog2T_Indice = @Indice  WHERE (PK_Pessoal = @PK)"
                SQL.X(Bd, Qry, SQL.Parameter("Data", Data), SQL.Parameter("Indice", Indice), SQL.Parameter("PK", PKPessoal))
            End If
            If Data >= #07/01/2026# AndAlso Data <= #06/30/2027# Then
                Qry = "UPDATE Pessoal SET TS_Prog3T_Data = @Data, TS_Prog3T_Indice = @Indice  WHERE (PK_Pessoal = @PK)"
                SQL.X(Bd, Qry, SQL.Parameter("Data", Data), SQL.Parameter("Indice", Indice), SQL.Parameter("PK", PKPessoal))
            End If
            If Data >= #07/01/2027# AndAlso Data <= #06/30/2028# Then
                Qry = "UPDATE Pessoal SET TS_Prog4T_Data = @Data, TS_Prog4T_Indice = @Indice  WHERE (PK_Pessoal = @PK)"
                SQL.X(Bd, Qry, SQL.Parameter("Data", Data), SQL.Parameter("Indice", Indice), SQL.Parameter("PK", PKPessoal))
            End If
        Next
    End Sub

    Private Function EmailValido(email As String) As Boolean
        email = Trim(email)
        If email = "" Then Return False
        Dim P() As String = email.Split("@"c)
        If P.Length < 2 Then Return False
        Return P(1).Contains(".")
    End Function
End Class
End Namespace
