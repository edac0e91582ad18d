' Update step for the Imagens database, tagged version 2016.001, that defines a
' LogRenovacaoMatricula table through the inherited CriaTabela helper. Run is the IUpdateBD entry
' point and hands the school key to the base class's MotherRun, while ChildRun holds this step's
' own schema work.
Imports InovarMais.Core


Namespace LorroTix
    Friend Class Imagens_2016001
        Inherits ImagensHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Imagens
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 4, 27, 14, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Maps each column name to its BDs.DataType, one entry per column. Keys are unique, so
            ' assigning a name a second time would keep only the last type.
            Dim d As New Dictionary(Of String, BDs.DataType)
            d("FK_Renovacao") = BDs.DataType.INT
            d("FK_Matricula") = BDs.DataType.INT
            d("Codigo") = BDs.DataType.VARCHAR_255
            d("Ficheiro") = BDs.DataType.IMAGE
            Me.CriaTabela("LogRenovacaoMatricula", d, "")
        End Sub

        Public Overrides Function Version() As String
            Return "2016.001"
        End Function

    End Class
End Namespace
