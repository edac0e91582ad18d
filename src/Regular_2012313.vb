' Adds the columns NumAta, TextoAta and Aplicacao to M_ReuniaoEncarregadoEducacao through the
' inherited CriaCampo. It also creates M_ReuniaoEncarregadoEducacaoFicheiros with two integer
' columns, FK_FicheirosEquipaPedagogicaActas and FK_ReuniaoEncarregadoEducacao. ChildRun ignores
' pkEscola.
Imports System.Collections.Generic

Namespace LorroTix
    Friend Class Regular_2012313
        Inherits RegularHelper
        Implements IUpdateBD

        ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Ensino
            End Get
        End Property
        ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2018, 3, 5, 15, 47, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaCampo("NumAta", "M_ReuniaoEncarregadoEducacao", BDs.DataType.INT)
            CriaCampo("TextoAta", "M_ReuniaoEncarregadoEducacao", BDs.DataType.VARCHAR_MAX)
            ' Only Aplicacao is passed a fourth argument, 2; the other two calls omit it.
            CriaCampo("Aplicacao", "M_ReuniaoEncarregadoEducacao", BDs.DataType.INT, 2)
            ' Keys are column names and values are their types, and CriaTabela receives the whole
            ' dictionary.
            Dim f As New Dictionary(Of String, BDs.DataType)
            f("FK_FicheirosEquipaPedagogicaActas") = BDs.DataType.INT
            f("FK_ReuniaoEncarregadoEducacao") = BDs.DataType.INT
            CriaTabela("M_ReuniaoEncarregadoEducacaoFicheiros", f)

        End Sub

        Public Overrides Function Version() As String
            Return "2012.313"
        End Function

    End Class
End Namespace
