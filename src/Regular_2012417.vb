' Applies a fixed data change to the BdItem._Ehcoll database. It repoints two exam-discipline link
' rows to other disciplines and adds one new link. Run hands the school key to the inherited
' MotherRun, and ChildRun holds the statements.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012417
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem._Ehcoll
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.417"
    End Function

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2021, 10, 1, 11, 44, 0)
        End Get
    End Property

    ''' <summary>
    ''' Passes pkEscola on unchanged and adds no logic of its own.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is unused, so every school gets the same three statements with hard-coded keys, run
    ''' in order.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        SQL.X(BdItem._Ehcoll, "update m_ligacaoexamedisciplinaenes set fk_disciplinaenes = 55 where pk_ligacaoexamedisciplinaenes =  19", SQL.EmptyParam)

        SQL.X(BdItem._Ehcoll, "update m_ligacaoexamedisciplinaenes set fk_disciplinaenes = 59 where pk_ligacaoexamedisciplinaenes =  41", SQL.EmptyParam)

        ' Unlike the updates, running this again adds another link row unless the table rejects
        ' duplicates.
        SQL.X(BdItem._Ehcoll, "insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values (63, 547)", SQL.EmptyParam)
    End Sub
End Class
End Namespace
