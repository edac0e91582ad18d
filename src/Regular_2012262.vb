' Adds columns to three existing Colegio tables through the inherited CriaCampo helper.
' M_OfertaTurno and M_Turma each receive the same twelve columns: an INT count and a BIT flag for
' each of 1P, 2P and 3P, under both the Previstas and the Intercalares prefixes. D_Configuracao
' gets one BIT column, and P_NovosLimitesParaSumarios gets PodeMarcarFaltas only when it is
' missing.
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012262
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return BdItem.Colegio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 10, 26, 12, 24, 00)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        ' pkEscola is forwarded unchanged, and ChildRun below never reads it.
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)


        ' The arguments are column name, table and type. The fourth argument is Nothing here,
        ' unlike the PodeMarcarFaltas call below, which passes "0".
        CriaCampo("Previstas1P", "M_OfertaTurno", BDs.DataType.INT, Nothing)
        CriaCampo("Previstas2P", "M_OfertaTurno", BDs.DataType.INT, Nothing)
        CriaCampo("Previstas3P", "M_OfertaTurno", BDs.DataType.INT, Nothing)

        ' Each INT count above has a matching BIT column with the Bloqueadas suffix for the same
        ' period.
        CriaCampo("Previstas1PBloqueadas", "M_OfertaTurno", BDs.DataType.BIT, Nothing)
        CriaCampo("Previstas2PBloqueadas", "M_OfertaTurno", BDs.DataType.BIT, Nothing)
        CriaCampo("Previstas3PBloqueadas", "M_OfertaTurno", BDs.DataType.BIT, Nothing)

        CriaCampo("Intercalares1P", "M_OfertaTurno", BDs.DataType.INT, Nothing)
        CriaCampo("Intercalares2P", "M_OfertaTurno", BDs.DataType.INT, Nothing)
        CriaCampo("Intercalares3P", "M_OfertaTurno", BDs.DataType.INT, Nothing)
        CriaCampo("Intercalares1PBloqueadas", "M_OfertaTurno", BDs.DataType.BIT, Nothing)
        CriaCampo("Intercalares2PBloqueadas", "M_OfertaTurno", BDs.DataType.BIT, Nothing)
        CriaCampo("Intercalares3PBloqueadas", "M_OfertaTurno", BDs.DataType.BIT, Nothing)

        ' This block mirrors the M_OfertaTurno block column for column, changing only the table
        ' name.
        CriaCampo("Previstas1P", "M_Turma", BDs.DataType.INT, Nothing)
        CriaCampo("Previstas2P", "M_Turma", BDs.DataType.INT, Nothing)
        CriaCampo("Previstas3P", "M_Turma", BDs.DataType.INT, Nothing)

        CriaCampo("Previstas1PBloqueadas", "M_Turma", BDs.DataType.BIT, Nothing)
        CriaCampo("Previstas2PBloqueadas", "M_Turma", BDs.DataType.BIT, Nothing)
        CriaCampo("Previstas3PBloqueadas", "M_Turma", BDs.DataType.BIT, Nothing)

        CriaCampo("Intercalares1P", "M_Turma", BDs.DataType.INT, Nothing)
        CriaCampo("Intercalares2P", "M_Turma", BDs.DataType.INT, Nothing)
        CriaCampo("Intercalares3P", "M_Turma", BDs.DataType.INT, Nothing)
        CriaCampo("Intercalares1PBloqueadas", "M_Turma", BDs.DataType.BIT, Nothing)
        CriaCampo("Intercalares2PBloqueadas", "M_Turma", BDs.DataType.BIT, Nothing)
        CriaCampo("Intercalares3PBloqueadas", "M_Turma", BDs.DataType.BIT, Nothing)


        ' A single BIT column on the configuration table, added with no existence check.
        CriaCampo("FSEControlaNIBs", "D_Configuracao", BDs.DataType.BIT, Nothing)


        ' The column name is held in f so that the existence check and the creation use the same
        ' text.
        Dim f = "PodeMarcarFaltas"
        ' Only this column is guarded by VerificaExisteCampoTabela, so a rerun skips it. None of
        ' the other CriaCampo calls in this method has such a check.
        If Not VerificaExisteCampoTabela("P_NovosLimitesParaSumarios", f) Then
            CriaCampo(f, "P_NovosLimitesParaSumarios", BDs.DataType.BIT, "0")
        End If


    End Sub


    Public Overrides Function Version() As String
        Return "2012.262"
    End Function

End Class
End Namespace
