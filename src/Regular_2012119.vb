' Defines update step 2012.119 for the Regular database. It passes a single BIT column,
' ExportaAlunoMISI, for M_Matricula to CriaCampo with "1" as its last argument.
Imports InovarMais.Core


Namespace LorroTix

    ''' <summary>
    ''' Here the column type comes from BDs.DataType.BIT, while earlier steps pass type strings.
    ''' Member order has no effect in a Visual Basic class.
    ''' </summary>
    Friend Class Regular_2012119 : Inherits RegularHelper : Implements IUpdateBD

        Public Overrides Sub ChildRun(pkEscola As Integer)
            'adicionar campo que serve para tirar os alunos da exportação
            CriaCampo("ExportaAlunoMISI", "M_Matricula", BDs.DataType.BIT, "1")
        End Sub

        Public Overrides Function Version() As String
            Return "2012.119"
        End Function

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Regular
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 10, 1, 17, 36, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

    End Class


End Namespace
