' Registers eighteen school-year entries through CriaAnoEscolar, then adds the INT key columns
' FK_Provincia, FK_Municipio and FK_Comuna, plus extra text columns, to I_IdentAluno, D_Escola and
' D_EncarregadoEducacao in the INOVAR_MAIS database. Run passes the school key to the inherited
' MotherRun. ChildRun calls the private CriaAnos first and then the column steps, grouped by
' table. Column types here are given as literal SQL type text rather than BDs.DataType values.
Imports InovarMais.Core

Namespace LorroTix
    Class Ident_2015001
        Inherits IdentHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2015, 01, 09, 10, 38, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaAnos()
            ' I_IdentAluno receives the three key columns twice, once plain and once with a
            ' Residencia suffix, plus NomeAbreviado and three NumIDAngola text columns.
            CriaCampo("FK_Provincia", "I_IdentAluno", "INT NULL", Nothing)
            CriaCampo("FK_Municipio", "I_IdentAluno", "INT NULL", Nothing)
            CriaCampo("FK_Comuna", "I_IdentAluno", "INT NULL", Nothing)
            CriaCampo("FK_ProvinciaResidencia", "I_IdentAluno", "INT NULL", Nothing)
            CriaCampo("FK_MunicipioResidencia", "I_IdentAluno", "INT NULL", Nothing)
            CriaCampo("FK_ComunaResidencia", "I_IdentAluno", "INT NULL", Nothing)
            ' NomeAbreviado is much wider, at VARCHAR(1000), than the VARCHAR(250) text columns
            ' around it.
            CriaCampo("NomeAbreviado", "I_IdentAluno", "VARCHAR(1000)", Nothing)
            CriaCampo("NumIDAngola", "I_IdentAluno", "VARCHAR(250)", Nothing)
            CriaCampo("Residencia2", "I_IdentAluno", "VARCHAR(250)", Nothing)
            CriaCampo("NumIDAngolaPai", "I_IdentAluno", "VARCHAR(250)", Nothing)
            CriaCampo("NumIDAngolaMae", "I_IdentAluno", "VARCHAR(250)", Nothing)

            ' D_Escola gets the same three plain key columns as students but no Residencia set.
            CriaCampo("Morada2", "D_Escola", "VARCHAR(250)", Nothing)
            CriaCampo("NumIDAngola", "D_Escola", "VARCHAR(250)", Nothing)
            CriaCampo("FK_Provincia", "D_Escola", "INT NULL", Nothing)
            CriaCampo("FK_Municipio", "D_Escola", "INT NULL", Nothing)
            CriaCampo("FK_Comuna", "D_Escola", "INT NULL", Nothing)
            CriaCampo("TipoOrgaoGestao", "D_Escola", "VARCHAR(250)", Nothing)
            CriaCampo("TipoServicoAdministrativo", "D_Escola", "VARCHAR(250)", Nothing)

            ' D_EncarregadoEducacao gets only the plain key trio and Residencia2.
            CriaCampo("FK_Provincia", "D_EncarregadoEducacao", "INT NULL", Nothing)
            CriaCampo("FK_Municipio", "D_EncarregadoEducacao", "INT NULL", Nothing)
            CriaCampo("FK_Comuna", "D_EncarregadoEducacao", "INT NULL", Nothing)
            CriaCampo("Residencia2", "D_EncarregadoEducacao", "VARCHAR(250)", Nothing)
        End Sub

        Public Overrides Function Version() As String
            Return "2015.001"
        End Function
        ''' <summary>
        ''' Each call passes a running number from 63 to 80, a short code, a position that restarts
        ''' at 1 inside each group, a fourth value shared by all entries with the same last label,
        ''' and two labels. The groups with fourth value 36 and 37 hold six entries each, and those
        ''' with 38 and 39 hold three each.
        ''' </summary>
        Private Sub CriaAnos()
            CriaAnoEscolar(63, "P0", 1, 36, "PRE 0", "Ensino Pré-Escolar")
            CriaAnoEscolar(64, "P1", 2, 36, "PRE 1", "Ensino Pré-Escolar")
            CriaAnoEscolar(65, "P2", 3, 36, "PRE 2", "Ensino Pré-Escolar")
            CriaAnoEscolar(66, "P3", 4, 36, "PRE 3", "Ensino Pré-Escolar")
            CriaAnoEscolar(67, "P4", 5, 36, "PRE 4", "Ensino Pré-Escolar")
            CriaAnoEscolar(68, "P5", 6, 36, "PRE 5", "Ensino Pré-Escolar")

            CriaAnoEscolar(69, "1", 1, 37, "1ª classe", "Ensino Primário")
            CriaAnoEscolar(70, "2", 2, 37, "2ª classe", "Ensino Primário")
            CriaAnoEscolar(71, "3", 3, 37, "3ª classe", "Ensino Primário")
            CriaAnoEscolar(72, "4", 4, 37, "4ª classe", "Ensino Primário")
            CriaAnoEscolar(73, "5", 5, 37, "5ª classe", "Ensino Primário")
            CriaAnoEscolar(74, "6", 6, 37, "6ª classe", "Ensino Primário")

            CriaAnoEscolar(75, "7", 1, 38, "7ª classe", "1º Ciclo Ensino Secundário")
            CriaAnoEscolar(76, "8", 2, 38, "8ª classe", "1º Ciclo Ensino Secundário")
            CriaAnoEscolar(77, "9", 3, 38, "9ª classe", "1º Ciclo Ensino Secundário")
            ' The position restarts at 1 here because the fourth value changes from 38 to 39.
            CriaAnoEscolar(78, "10", 1, 39, "10ª classe", "2º Ciclo Ensino Secundário")
            CriaAnoEscolar(79, "11", 2, 39, "11ª classe", "2º Ciclo Ensino Secundário")
            CriaAnoEscolar(80, "12", 3, 39, "12ª classe", "2º Ciclo Ensino Secundário")
        End Sub
    End Class
End Namespace
