' Schema update step that uses the inherited CriaTabela to create the table
' S_ObservacoesComunicado, with a title, a description and a school-year key. Run passes straight
' to the inherited MotherRun, and Version, Bd and CreatedOn identify the step and its
' Galmelio2000b target.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports System.Data.SqlClient

Namespace LorroTix
Friend Class Gallerex_2009139
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Sub New()
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Cria nova tabela para carta manual escolar/comunicado
        Dim Dic As New Dictionary(Of String, String)
        ' Each key is a column name and each value is its SQL type; Dictionary.Add throws on a
        ' repeated name.
        Dic.Add("Titulo", "VARCHAR(150)")
        Dic.Add("Descricao", "VARCHAR(255)")
        Dic.Add("FK_AnoLectivo", "INT")
        Gallerex_2009139.CriaTabela("S_ObservacoesComunicado", Dic, "")
    End Sub

    Public Overrides Function Version() As String
        Return "2009.139"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Galmelio2000b
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 6, 25, 15, 10, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

End Class
End Namespace
