Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports System.Data.SqlClient

Namespace LorroTix
''' <summary>
''' Creates the textbook stock movement table and an initial-units column. Gallerex_2009141 later adds
''' FK_Escola to this table.
''' </summary>
Friend Class Gallerex_2009137
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Sub New()
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Cria nova tabela para registar entrada e saida do manual
        Dim CSE As New Dictionary(Of String, String)
        CSE.Add("DataMovimento", "DATETIME")
        CSE.Add("FK_Manual", "INT")
        CSE.Add("TipoMovimento", "VARCHAR(50)")
        CSE.Add("Quantidade", "FLOAT")
        ' Rows record date, textbook, movement type and quantity.
        Gallerex_2009137.CriaTabela("ME_RegistoManualEntradaSaida", CSE, "")

        ' Adicionar Campo no Manual Escolar
        If Gallerex_2009137.VerificaExisteTabela("ME_ManualEscolar") Then
            CriaCampo("UnidadesIniciais", "ME_ManualEscolar", "INT NULL", "0")
        End If

    End Sub

    Public Overrides Function Version() As String
        Return "2009.137"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Galmelio2000b
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 6, 16, 15, 20, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

End Class
End Namespace
