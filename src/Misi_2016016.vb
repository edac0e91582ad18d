Imports InovarMais.Core


Namespace LorroTix
    Friend Class Misi_2016016
        Inherits MisiHelper
        Implements IUpdateBD
        ''' <summary>
        ''' Targets BdItem.Sdic, like every update shown.
        ''' </summary>
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Sdic
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' A constant, identical on every read.
                Return New Date(2017, 8, 10, 14, 40, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' pkEscola is not read. The last argument is 2, the same as in 2016.011 and unlike the 4
        ''' of 2016.015.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Three units for "Operador/a de Distribuição". As in the other CriaUFCD updates,
            ' "341" is the first three characters of "341339". Passing "0349" as text keeps its
            ' leading zero.
            CriaUFCD("0349", "Ambiente, Segurança, Higiene e Saúde no Trabalho - conceitos básicos", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)
            ' The codes are not consecutive (0349, 0357 and 0397), and the third argument runs 25,
            ' 50, 25, totalling 100 for the three rows.
            CriaUFCD("0357", "Reclamações - tratamento e encaminhamento", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)
            CriaUFCD("0397", "Atendimento e serviço pós-venda", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)
        End Sub

        Public Overrides Function Version() As String
            ' The dotted form of the class-name suffix 2016016.
            Return "2016.016"
        End Function

    End Class
End Namespace
