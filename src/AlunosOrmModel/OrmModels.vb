' Maps database tables in the dbo schema to ServiceStack OrmLite entity classes. Schema and Alias
' set each class's table, StringLength limits column sizes, and Ignore keeps a property out of the
' mapping. The classes inherit a shared base type that supplies the Id used by the IsNew checks.
' Records link through integer Id properties: a recovery season (EpocaRecupArtistico) has exams
' (EpocaRecupProvaArtistico), and exams have enrolments (EpocaRecupInscricaoArtistico).
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.AlunosOrmModel
    ''' <summary>
    ''' The table name comes from Alias, not from the class name, so renaming the class does not
    ''' change the table it reads or writes.
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("D_ExportacaoFinalistasIGEFELog")>
    Public Class ExportacaoFinalistasIGEFELog
        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property IdEscola As Integer
        Public Property AnoLetivo As Integer

        <StringLength(255)>
        Public Property VersaoSoftware As String

        Public Property Enviou As Boolean
        Public Property EnviouComSucesso As Boolean
        ''' <summary>
        ''' Dados and RelatorioEnvio are byte arrays, so they map to binary columns with no length
        ''' set here.
        ''' </summary>
        Public Property Dados As Byte()
        Public Property RelatorioEnvio As Byte()
        Public Property RelatorioEnvioFicheiro As String

        <StringLength(255)>
        Public Property Utilizador As String

        <StringLength(255)>
        Public Property IP As String

        <StringLength(255)>
        Public Property Erro As String

    End Class
End Namespace

Namespace LorroTix.AlunosOrmModel
    <Schema("dbo")>
    <[Alias]("M_EpocaRecupInscricaoArtistico")>
    Public Class EpocaRecupInscricaoArtistico
        Inherits OrmBase
        ''' <summary>
        ''' Holds the Id of the EpocaRecupProvaArtistico row that this enrolment belongs to.
        ''' </summary>
        Public Property IdEpocaRecupProvaArtistico As Integer
        Public Property IdAluno As Integer
        Public Property [Data] As Date
        Public Property Hora As String
        Public Property Avaliacao As String

        ''' <summary>
        ''' Returns True only while the inherited Id is still 0. Callers can use it to choose
        ''' between an insert and an update.
        ''' </summary>
        Public Function IsNew() As Boolean
            Return Me.Id = 0
        End Function
    End Class
End Namespace

Namespace LorroTix.AlunosOrmModel
    <Schema("dbo")>
    <[Alias]("M_EpocaRecupProvaArtistico")>
    Public Class EpocaRecupProvaArtistico
        Inherits OrmBase
        ''' <summary>
        ''' Holds the Id of the parent EpocaRecupArtistico season.
        ''' </summary>
        Public Property IdEpocaRecupArtistico As Integer
        Public Property [Data] As Date
        Public Property Hora As String
        Public Property Nome As String
        Public Property IdDisciplina As Integer
        Public Property IdGrau As Integer
        Public Property Individual As Boolean
        Public Property TempoProva As String
        Public Property IntervaloProvas As String
        Public Property IdSala As Integer
        ''' <summary>
        ''' By default OrmLite stores complex properties such as lists as serialized text in one
        ''' column, not in a separate link table.
        ''' </summary>
        Public Property ListaIdDocentesPresidentes As List(Of Integer)
        Public Property ListaIdDocentes As List(Of Integer)

        Public Function IsNew() As Boolean
            Return Me.Id = 0
        End Function


        ''' <summary>
        ''' A Nome that is not empty always wins. If Nome is Nothing or empty, the name is built
        ''' from the discipline's full name and the grade number. For example, with IdGrau 11 it
        ''' returns the discipline's NomeExtenso followed by " (3)".
        ''' </summary>
        Public Function BuildName() As String

            If String.IsNullOrEmpty(Me.Nome) Then
                Dim d As New DALENSINOBASICO.Disciplina(Me.IdDisciplina)
                Return d.NomeExtenso & " (" & Me.GetGrauPeloIdAno & ")"
            Else
                Return Me.Nome
            End If
        End Function

        ''' <summary>
        ''' Maps IdGrau 9 to 16 onto 1 to 8, which is IdGrau minus 8. Any other value returns 0, so
        ''' BuildName would then show "(0)".
        ''' </summary>
        Public Function GetGrauPeloIdAno() As Integer
            If Me.IdGrau = 9 Then
                Return 1
            ElseIf Me.IdGrau = 10 Then
                Return 2
            ElseIf Me.IdGrau = 11 Then
                Return 3
            ElseIf Me.IdGrau = 12 Then
                Return 4
            ElseIf Me.IdGrau = 13 Then
                Return 5
            ElseIf Me.IdGrau = 14 Then
                Return 6
            ElseIf Me.IdGrau = 15 Then
                Return 7
            ElseIf Me.IdGrau = 16 Then
                Return 8
            Else
                Return 0
            End If
        End Function

    End Class
End Namespace

Namespace LorroTix.AlunosOrmModel
    <Schema("dbo")>
    <[Alias]("M_EpocaRecupArtistico")>
    Public Class EpocaRecupArtistico
        Inherits OrmBase
        Public Property Nome As String
        Public Property TipoEpoca As Integer
        Public Property AnoLetivo As Integer

        Public Function IsNew() As Boolean
            Return Me.Id = 0
        End Function
    End Class
End Namespace

Namespace LorroTix.AlunosOrmModel
    <Schema("dbo")>
    <[Alias]("C_CursoAreaEducacaoFormacaoArtistico")>
    Public Class CursoAreaEducacaoFormacaoArtistico
        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property Codigo_Interno As Integer

        <StringLength(10)>
        Public Property CodigoAEF As String

        <StringLength(50)>
        Public Property NomeAEF As String

    End Class
End Namespace

Namespace LorroTix.AlunosOrmModel
    <Schema("dbo")>
    <[Alias]("D_ExcluirAvaliacao")>
    Public Class ExcluirAvaliacao
        Inherits OrmBaseWithStatus
        Public Property IdMatrizCurricular As Integer
        Public Property AnoLetivo As Integer
        ''' <summary>
        ''' The flag applies to one curriculum matrix in one school year.
        ''' </summary>
        Public Property Excluir As Boolean
    End Class
End Namespace

Namespace LorroTix.AlunosOrmModel
    <Schema("dbo")>
    <[Alias]("M_ObsTurmaMomento")>
    Public Class ObsTurmaMomento
        Inherits OrmBase
        Public Property IdTurma As Integer
        Public Property IdMomento As Integer
        Public Property Observacao As String

        ''' <summary>
        ''' Ignore means OrmLite neither reads nor writes this property. It stays Nothing after a
        ''' load unless the calling code fills it, for example from IdMomento.
        ''' </summary>
        <Ignore>
        Public Property Momento As LorroTix.IdentOrmModel.OrganizacaoPeriodo
    End Class

    <Schema("dbo")>
    <[Alias]("M_PrevistasSemestral")>
    Public Class PrevistasSemestral
        Inherits OrmBase

        ''' <summary>
        ''' The key here is the offer/shift Id. PrevistasGlobalSemestral has the same shape but uses
        ''' the class Id instead.
        ''' </summary>
        Public Property IdOfertaTurno As Integer
        Public Property IdMomento As Integer

        Public Property Contagem As Integer

        Public Property Bloqueado As Boolean

    End Class

    <Schema("dbo")>
    <[Alias]("M_PrevistasGlobalSemestral")>
    Public Class PrevistasGlobalSemestral
        Inherits OrmBase

        Public Property IdTurma As Integer
        Public Property IdMomento As Integer

        Public Property Contagem As Integer

        Public Property Bloqueado As Boolean

    End Class

    <Schema("dbo")>
    <[Alias]("M_RascunhoCriteriosSemestral")>
    Public Class RascunhoCriteriosSemestral
        Inherits OrmBase

        Public Property IdMomento As Integer
        Public Property IdAluno As Integer
        Public Property IdDisciplina As Integer
        Public Property IdGrupo As Integer
        Public Property IdTipo As Integer
        Public Property IdTurma As Integer
        Public Property Criterio As String
        ''' <summary>
        ''' The final criterion and its draft text are kept side by side for the same moment,
        ''' student, discipline, group, type and class.
        ''' </summary>
        Public Property CriterioRascunho As String


    End Class
End Namespace
