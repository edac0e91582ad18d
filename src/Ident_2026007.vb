Namespace LorroTix
''' <summary>
''' Step 2026.007 widens Candidatura.Observacoes to VARCHAR(MAX), which removes the fixed length
''' limit.
''' </summary>
Friend Class Ident_2026007
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            ' Targets the MSSQL database kind, which fits the SQL Server type name VARCHAR(MAX)
            ' used in ChildRun.
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 7, 2, 12, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        ' Matches the numeric suffix of the class name.
        Return "2026.007"
    End Function

    ''' <summary>
    ''' Shadows hides any Run the base class has, so calls made through IUpdateBD run this method,
    ''' which hands the same school key to the base MotherRun.
    ''' </summary>
    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Widening the Observacoes column is the whole step; pkEscola is received but not used
        ' here.
        AlterarTamanhoCampoNaTabela("Candidatura", "Observacoes", "VARCHAR(MAX)")
    End Sub

End Class
End Namespace
