Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2018014
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Fixed value, rebuilt on each call rather than read from the clock.
            Return New Date(2018, 12, 05, 16, 45, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.014"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is not read here; the same schema changes are made for any key.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Adds one BIT column to a table that this step does not create.
        CriaCampo("Transversal", "D_DominiosParaCriteriosProfissional", BDs.DataType.BIT)

        ' The keys become the column names of the new table.
        Dim campos = New Dictionary(Of String, BDs.DataType)
        ' Indexer assignment overwrites on a repeated key, so a name written twice would give one
        ' column with the last type.
        campos("FK_Modulo") = BDs.DataType.INT
        campos("FK_Turma") = BDs.DataType.INT
        campos("FK_Disciplina") = BDs.DataType.INT
        campos("Publicado") = BDs.DataType.BIT

        ' The whole dictionary is handed over in one call, so every column in it is defined when
        ' the table is created.
        CriaTabela("M_RoteiroSybenia", campos)

        ' FK_RoteiroSybenia refers to M_RoteiroSybenia, which is created first, above.
        Dim campos2 = New Dictionary(Of String, BDs.DataType)
        campos2("FK_RoteiroSybenia") = BDs.DataType.INT
        campos2("FK_Dominio") = BDs.DataType.INT
        campos2("Objetivo") = BDs.DataType.VARCHAR_500
        ' The two free-text fields get the 8000 size, while Objetivo is capped at 500.
        campos2("Descritores") = BDs.DataType.VARCHAR_8000
        campos2("Instrumentos") = BDs.DataType.VARCHAR_8000
        ' Each of the two tables carries its own Publicado flag.
        campos2("Publicado") = BDs.DataType.BIT
        campos2("Ordem") = BDs.DataType.INT

        CriaTabela("M_RoteiroSybeniaDetalhe", campos2)

    End Sub


End Class
End Namespace
