Imports System.Data.SqlClient
Imports InovarMais.Core.[Shared]

Namespace LorroTix
''' <summary>
''' Upgrade for the Aluno database. It only resizes one column.
''' </summary>
Class Regular_2012428
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    ''' <summary>
    ''' Bd always returns BdItem.Aluno, the same database whose table is resized in ChildRun.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Aluno
        End Get
    End Property

    ''' <summary>
    ''' The version repeats the class name's digits with a dot after the first four, so 2012428
    ''' gives 2012.428.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.428"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2022, 10, 10, 12, 10, 0)
        End Get
    End Property

#End Region 'Properties

#Region "Methods"

    ''' <summary>
    ''' Run does not call ChildRun itself; it passes pkEscola to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is ignored, because the resize changes the column for the whole table and not per
    ''' school.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' OrdemTrabalho in M_ReuniaoEncarregadoEducacaoOrdemTrabalho is set to VARCHAR_2000.
        AlterarTamanhoCampoNaTabela("M_ReuniaoEncarregadoEducacaoOrdemTrabalho", "OrdemTrabalho", BDs.DataType.VARCHAR_2000)

    End Sub

#End Region 'Methods

End Class
End Namespace
