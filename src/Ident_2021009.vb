' Creates the D_LogUpdateEscalaoPeloSIGA table in the Ident database with nine columns, given as
' BDs.DataType values to the inherited CriaTabela helper. Run forwards to MotherRun.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021009
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Keys are column names and values are their types. Dictionary.Add rejects a duplicate
        ' name with an exception before any table is created.
        Dim lstCampos As New Dictionary(Of String, BDs.DataType)
        lstCampos.Add("AnoLetivo", BDs.DataType.INT)
        lstCampos.Add("FK_Aluno", BDs.DataType.INT)
        lstCampos.Add("FK_MatriculaRegular", BDs.DataType.INT)
        lstCampos.Add("FK_MatriculaProfissional", BDs.DataType.INT)
        lstCampos.Add("FK_CandidaturaGallerex", BDs.DataType.INT)
        lstCampos.Add("EscalaoInicial", BDs.DataType.VARCHAR_50)
        lstCampos.Add("FK_EscalaoGallerexInicial", BDs.DataType.INT)
        lstCampos.Add("EscalaoSIGA", BDs.DataType.VARCHAR_50)
        ' EscalaoNEESIGA is the only BIT column; the two Escalao text columns are VARCHAR_50 and
        ' the other six are INT.
        lstCampos.Add("EscalaoNEESIGA", BDs.DataType.BIT)

        ' An empty string is passed as the third argument, unlike the named value in
        ' Ident_2021002.
        CriaTabela("D_LogUpdateEscalaoPeloSIGA", lstCampos, "")


    End Sub


    Public Overrides Function Version() As String
        Return "2021.009"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 6, 16, 12, 50, 00)
        End Get
    End Property

End Class
End Namespace
