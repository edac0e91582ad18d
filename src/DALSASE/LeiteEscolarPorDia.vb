' Records, for one school and one date, a packet count and four student counts. The constructor
' sets all of them at once, and the read-write properties change any of them later with no
' validation or change notification.
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALSASE
Public Class LeiteEscolarPorDia

    Dim _Id As Integer
    ''' <summary>
    ''' The school is stored as a plain integer, not as an Escola object, so callers must look up
    ''' any school details themselves.
    ''' </summary>
    Dim _Escola As Integer
    ''' <summary>
    ''' A Date also carries a time of day and nothing here trims it, so two records meant for the
    ''' same day compare unequal if one was given a time.
    ''' </summary>
    Dim _Data As Date
    Dim _ContagemPacotes As Integer
    Dim _ContagemAlunosPre As Integer
    Dim _ContagemAlunos1Ciclo As Integer
    Dim _ContagemAlunos2Ciclo As Integer
    Dim _ContagemAlunos3Ciclo As Integer

    Property Id As Integer
        Get
            Return _Id
        End Get
        Set(value As Integer)
            _Id = value
        End Set
    End Property


    Property Escola As Integer
        Get
            Return _Escola
        End Get
        Set(value As Integer)
            _Escola = value
        End Set
    End Property

    Property Data As Date
        Get
            Return _Data
        End Get
        Set(value As Date)
            _Data = value
        End Set
    End Property

    Property ContagemPacotes As Integer
        Get
            Return _ContagemPacotes
        End Get
        Set(value As Integer)
            _ContagemPacotes = value
        End Set
    End Property


    Property ContagemAlunosPre As Integer
        Get
            Return _ContagemAlunosPre
        End Get
        Set(value As Integer)
            _ContagemAlunosPre = value
        End Set
    End Property

    Property ContagemAlunos1Ciclo As Integer
        Get
            Return _ContagemAlunos1Ciclo
        End Get
        Set(value As Integer)
            _ContagemAlunos1Ciclo = value
        End Set
    End Property
    Property ContagemAlunos2Ciclo As Integer
        Get
            Return _ContagemAlunos2Ciclo
        End Get
        Set(value As Integer)
            _ContagemAlunos2Ciclo = value
        End Set
    End Property
    Property ContagemAlunos3Ciclo As Integer
        Get
            Return _ContagemAlunos3Ciclo
        End Get
        Set(value As Integer)
            _ContagemAlunos3Ciclo = value
        End Set
    End Property

    ''' <summary>
    ''' Declaring this constructor removes the parameterless one, so every instance needs all eight
    ''' values. VB names are case-insensitive and parameters hide members, so each parameter hides
    ''' the property of the same name, and each value is written straight to its underscore field.
    ''' </summary>
    Sub New(Id As Integer, escola As Integer, Data As Date, ContagemPacotes As Integer, ContagemAlunosPre As Integer, ContagemAlunos1Ciclo As Integer, ContagemAlunos2Ciclo As Integer, ContagemAlunos3Ciclo As Integer)
        _Id = Id
        _Escola = escola
        _Data = Data

        _ContagemPacotes = ContagemPacotes
        _ContagemAlunosPre = ContagemAlunosPre
        _ContagemAlunos1Ciclo = ContagemAlunos1Ciclo
        _ContagemAlunos2Ciclo = ContagemAlunos2Ciclo
        _ContagemAlunos3Ciclo = ContagemAlunos3Ciclo
    End Sub

End Class
End Namespace
