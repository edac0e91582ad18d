' Adds sex and document-type columns to the pupil and guardian tables in the Ident database and
' fills in the sex columns. The columns are created first because the updates that follow write to
' them. Father and mother sex are set to fixed values on every pupil row. The guardian's sex is
' derived from its Tipo code.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports LorroTix
Namespace LorroTix
Class Ident_2019017
    Inherits IdentHelper
    Implements IUpdateBD
    ''' <summary>
    ''' Shadows hides the base CreatedOn, so the IUpdateBD mapping uses this fixed timestamp.
    ''' </summary>
    Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 8, 7, 11, 30, 0)
        End Get
    End Property
    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public Overrides Function Version() As String
        'Apenas 1 Update por dia!!
        Return "2019.017"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("SexoPai", "I_IdentAluno", BDs.DataType.VARCHAR_10)
        CriaCampo("SexoMae", "I_IdentAluno", BDs.DataType.VARCHAR_10)
        CriaCampo("Sexo", "D_EncarregadoEducacao", BDs.DataType.VARCHAR_10)

        CriaCampo("IdTipoDoc", "D_EncarregadoEducacao", BDs.DataType.INT)
        CriaCampo("IdTipoDocPai", "I_IdentAluno", BDs.DataType.INT)
        CriaCampo("IdTipoDocMae", "I_IdentAluno", BDs.DataType.INT)

        SQL.X(BdItem.Ident, "update I_IdentAluno set SexoPai = 'M'")
        SQL.X(BdItem.Ident, "update I_IdentAluno set SexoMae = 'F'")

        ' Odd Tipo codes 1 to 7 map to 'M', and even codes 2 to 8 map to 'F'. Codes 10 and 11 also
        ' get 'F'. A guardian whose Tipo is outside 1 to 11 is not touched by any of these
        ' updates.
        SQL.X(BdItem.Ident, "update D_EncarregadoEducacao set Sexo = 'M' where Tipo in (1, 3, 5, 7)")
        SQL.X(BdItem.Ident, "update D_EncarregadoEducacao set Sexo = 'F' where Tipo in (2, 4, 6, 8)")
        SQL.X(BdItem.Ident, "update D_EncarregadoEducacao set Sexo = 'F' where Tipo in (10, 11)")
        ' Tipo 9 copies the sex of the pupil reached through M_Matricula in the BdItem.Galmelio
        ' database.
        SQL.X(BdItem.Ident, "update D_EncarregadoEducacao " _
              & "set sexo = i.SEXO " _
              & "from D_EncarregadoEducacao ee " _
              & "join " & InovarMais.Core.SQL.GetBdName(BdItem.Galmelio) & ".dbo.M_Matricula on PK_EncarregadoEducacao = FK_EncarregadoEducacao " _
              & "join I_IdentAluno i on FK_Aluno = PK_IdentAluno " _
              & "where Tipo = 9")
    End Sub
End Class
End Namespace
