' Holds four update steps for the Imagens database. Each is a class whose Run passes pkEscola to
' the inherited MotherRun and whose ChildRun does the work. The first three create Pessoal_
' tables, each mapping an FK_ column, NomeFicheiro and an IMAGE column Ficheiro, with the key
' column name as the third CriaTabela argument. The fourth renames the FK_ column of the table
' made by the third.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Imagens_2024003
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2024, 6, 21, 10, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2024.003"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim lista As New Dictionary(Of String, String) From {
            {"FK_AvaliacaoDesempenho", "INT NULL"},
            {"NomeFicheiro", "VARCHAR(100) NULL"},
            {"Ficheiro", "IMAGE NULL"}
        }
        ' Unlike the maps in earlier steps, each type text here spells out NULL, so CriaTabela
        ' receives the nullability inside the value.
        CriaTabela("Pessoal_AvaliacaoDesempenho", lista, "PK_Pessoal_AvalDesempenho")
    End Sub
End Class


''' <summary>
''' Same shape as Imagens_2024003, for the Pessoal_DocHabilitacao table keyed by
''' PK_PessoalDocHabilitacao.
''' </summary>
Friend Class Imagens_2024004
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2024, 7, 1, 12, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2024.004"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim lista As New Dictionary(Of String, String) From {
            {"FK_PessoalHabilitacao", "INT NULL"},
            {"NomeFicheiro", "VARCHAR(100) NULL"},
            {"Ficheiro", "IMAGE NULL"}
        }
        CriaTabela("Pessoal_DocHabilitacao", lista, "PK_PessoalDocHabilitacao")
    End Sub
End Class


''' <summary>
''' Creates Pessoal_AvaliacaoDesempAulasOBS with FK_PessoalAvaliacaoDesempAulasObs as its link
''' column. Imagens_2024006 renames that column, so this step has to come before it.
''' </summary>
Friend Class Imagens_2024005
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2024, 09, 27, 15, 10, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2024.005"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim lista As New Dictionary(Of String, String) From {
            {"FK_PessoalAvaliacaoDesempAulasObs", "INT NULL"},
            {"NomeFicheiro", "VARCHAR(100) NULL"},
            {"Ficheiro", "IMAGE NULL"}
        }
        CriaTabela("Pessoal_AvaliacaoDesempAulasOBS", lista, "PK_PessoalAvaliacaoDesempAulasOBS")
    End Sub
End Class

''' <summary>
''' Renames a column only, acting on the table and column that Imagens_2024005 creates.
''' </summary>
Friend Class Imagens_2024006
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2024, 10, 1, 16, 55, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2024.006"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' Arguments are the table, the current column name and the new name. Once renamed,
        ' FK_PessoalAvaliacaoDesempAulasObs no longer exists in the table, so code reading it must
        ' use FK_PessoalAulasObservadas.
        AlteraNomeCampoNaTabela("Pessoal_AvaliacaoDesempAulasOBS", "FK_PessoalAvaliacaoDesempAulasObs", "FK_PessoalAulasObservadas")
    End Sub
End Class
End Namespace
