' Creates two tables in the Ident database through the inherited CriaTabela helper:
' D_HabilitacoesArtistico with thirteen columns and D_HabilitacoesDisciplinasNotasArt with nine.
' Both column sets are Dictionary(Of String, BDs.DataType) maps from column name to type. A single
' existence check on the first table decides whether either table is created.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021015
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' If D_HabilitacoesArtistico already exists, the whole method returns, so
        ' D_HabilitacoesDisciplinasNotasArt is created only on a run that also creates the first
        ' table. The second argument here is an empty string.
        If VerificaExisteTabela("D_HabilitacoesArtistico", "") Then Exit Sub

        Dim lstCampos = New Dictionary(Of String, BDs.DataType)
        lstCampos.Add("FK_Disciplina", BDs.DataType.INT)
        lstCampos.Add("DisciplinaTexto", BDs.DataType.VARCHAR_255)
        lstCampos.Add("AnoLetivo", BDs.DataType.INT)
        ' Nota is stored as VARCHAR_10 text rather than a number, and NotaExame as VARCHAR_255.
        lstCampos.Add("Nota", BDs.DataType.VARCHAR_10)
        lstCampos.Add("Grau", BDs.DataType.INT)
        lstCampos.Add("FK_Habilitacoes_Basico", BDs.DataType.INT)
        lstCampos.Add("FK_Habilitacoes_Secundario", BDs.DataType.INT)
        lstCampos.Add("ExameAcumulacao", BDs.DataType.BIT)
        lstCampos.Add("Data", BDs.DataType.DATETIME)
        lstCampos.Add("Ordem", BDs.DataType.INT)
        lstCampos.Add("NotaExame", BDs.DataType.VARCHAR_255)
        lstCampos.Add("PG", BDs.DataType.VARCHAR_50)
        lstCampos.Add("Data_PG", BDs.DataType.DATETIME)

        CriaTabela("D_HabilitacoesArtistico", lstCampos, "")

        ' A separate dictionary, lstCampos1, holds the second table's columns. Nota10, Nota11,
        ' Nota12, NotaPG, CIF and CFD are all VARCHAR_10.
        Dim lstCampos1 = New Dictionary(Of String, BDs.DataType)
        lstCampos1.Add("FK_Habilitacoes_Secundario", BDs.DataType.INT)
        lstCampos1.Add("FK_Disciplina", BDs.DataType.INT)
        lstCampos1.Add("NomeDisciplina", BDs.DataType.VARCHAR_255)
        lstCampos1.Add("Nota10", BDs.DataType.VARCHAR_10)
        lstCampos1.Add("Nota11", BDs.DataType.VARCHAR_10)
        lstCampos1.Add("Nota12", BDs.DataType.VARCHAR_10)
        lstCampos1.Add("NotaPG", BDs.DataType.VARCHAR_10)
        lstCampos1.Add("CIF", BDs.DataType.VARCHAR_10)
        lstCampos1.Add("CFD", BDs.DataType.VARCHAR_10)

        ' This table is created after the first one, with the same empty third argument.
        CriaTabela("D_HabilitacoesDisciplinasNotasArt", lstCampos1, "")

    End Sub


    Public Overrides Function Version() As String
        Return "2021.015"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 09, 17, 12, 50, 00)
        End Get
    End Property

End Class
End Namespace
