' Creates the M_FicheiroRegistoDisciplinar table and adds an ObservacoesMedidas column to
' M_RegistoDisciplinar in BD_2, both through inherited helpers.
Imports InovarMais.Core.[Shared]

Namespace LorroTix

#Region "Atualizações para Cadeia Nacional"

#Region "Atualização 2013-10-15"

    Friend Class Regular_2012123
        Inherits RegularHelper : Implements IUpdateBD
        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BD_2
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2013, 10, 15, 18, 0, 0)
            End Get
        End Property

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Keys are column names and values are SQL type text passed as written, so
            ' Fk_RegistoDisciplinar is an int and Fk_Ficheiro a 50-character varchar.
            Dim d As New Dictionary(Of String, String)
            d("Fk_RegistoDisciplinar") = "int"
            d("Fk_Ficheiro") = "varchar(50)"
            CriaTabela("M_FicheiroRegistoDisciplinar", d, "")
            ' Nothing is passed as the last argument here, unlike the "0" given for bit columns
            ' elsewhere.
            CriaCampo("ObservacoesMedidas", "M_RegistoDisciplinar", BDs.DataType.VARCHAR_8000, Nothing)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.123"
        End Function
    End Class

#End Region

#End Region

End Namespace
