' Holds one accident-list row for a student: row id, number, date, student key and name, process
' number and two flags. The id, number, student key, name and Atropelamento are read-only after
' construction. Data, Numero_Processo and ProcessoConcluido can still be changed through their
' setters.
Namespace LorroTix.DALSASE
Public Class LinhaSinistro
    Private _IdLinhaSinistro As Integer
    Private _Numero As Integer
    Private _Data As Date
    Private _FK_Aluno As Integer
    Private _Numero_Processo As Integer
    Private _NomeAluno As String
    Private _Atropelamento As Boolean
    Private _ProcessoConcluido As Boolean

    ''' <summary>
    ''' There is no setter, so the row id can only come from the constructor.
    ''' </summary>
    Public ReadOnly Property IdLinhaSinistro As Integer
        Get
            Return _IdLinhaSinistro
        End Get
    End Property

    Public ReadOnly Property Numero As Integer
        Get
            Return _Numero
        End Get
    End Property

    Public Property Data As Date
        Get
            Return _Data
        End Get
        Set(value As Date)
            _Data = value
        End Set
    End Property

    Public ReadOnly Property FK_Aluno As Integer
        Get
            Return _FK_Aluno
        End Get
    End Property

    Public Property Numero_Processo As Integer
        Get
            Return _Numero_Processo
        End Get
        Set(value As Integer)
            _Numero_Processo = value
        End Set
    End Property

    Public ReadOnly Property NomeAluno As String
        Get
            Return _NomeAluno
        End Get
    End Property

    Public ReadOnly Property Atropelamento As Boolean
        Get
            Return _Atropelamento
        End Get
    End Property

    Public Property ProcessoConcluido As Boolean
        Get
            Return _ProcessoConcluido
        End Get
        Set(value As Boolean)
            _ProcessoConcluido = value
        End Set
    End Property

    ''' <summary>
    ''' nomeLinha fills NomeAluno and idAlunoLinha fills FK_Aluno. After this call, those values,
    ''' Numero and Atropelamento can no longer change.
    ''' </summary>
    Sub New(idLinhaSinistro As Integer, numeroLinha As Integer, dataLinha As Date, idAlunoLinha As Integer, NumeroProcessoAluno As Integer, nomeLinha As String, atropelamentoLinha As Boolean, ProcessoConcluido As Boolean)
        _IdLinhaSinistro = idLinhaSinistro
        _Numero = numeroLinha
        _Data = dataLinha
        _FK_Aluno = idAlunoLinha
        _Numero_Processo = NumeroProcessoAluno
        _NomeAluno = nomeLinha
        _Atropelamento = atropelamentoLinha
        _ProcessoConcluido = ProcessoConcluido
    End Sub
End Class
End Namespace
