' Keeps per-instance state for ActualizacaoService: a fixed list of timestamps built in the
' constructor, a database version number fetched once and then cached, a guard so the D_Versao
' table setup runs only until it is confirmed, and read-only access to a history string. Nothing
' here is shared between instances. A new ActualizacaoService starts with version 0 and the table
' flag False, so it queries the version and checks the table again. The timestamp list is rebuilt
' from the same literals each time an instance is constructed.
Imports LorroTix.TORMERIO
Imports LorroTix.Utils._loginDB
Imports InovarMais.Utils
Imports SubSonic
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.Common

Imports System.Net.Mail
Imports System.Web
Imports InovarMais.Integracao

Imports InovarMais.Core.Classes.Avaliacoes
Imports Newtonsoft.Json
Imports System.Security.Cryptography


Namespace LorroTix.TORMERIO
    Partial Friend Class ActualizacaoService
        Private _pkEscola As Integer
        Private ListaErrosActualizacaoWeb As List(Of String)

        ''' <summary>
        ''' Read-only view of the private historico field; it returns Nothing until some code in the
        ''' class assigns that field.
        ''' </summary>
        Public ReadOnly Property _Historico As String
            Get
                Return historico
            End Get
        End Property

        ''' <summary>
        ''' The initializer runs before the body of Sub New, so the list already exists when the
        ''' constructor starts adding to it.
        ''' </summary>
        Private _Datas As List(Of Date) = New List(Of Date)
        ''' <summary>
        ''' Fills _Datas with hard-coded DateTime literals in the order written, with Kind left
        ''' Unspecified. Nothing sorts or deduplicates the list afterwards, so its position order is
        ''' exactly this sequence. Two entries can share a day with different times, as with 13
        ''' April 2012 at 10:00 and 15:30.
        ''' </summary>
        Sub New()
            _Datas.Add(New DateTime(2010, 1, 1, 0, 0, 0))
            _Datas.Add(New DateTime(2010, 5, 26, 0, 0, 0))
            _Datas.Add(New DateTime(2010, 6, 1, 17, 40, 0))
            _Datas.Add(New DateTime(2010, 6, 7, 11, 10, 0))
            _Datas.Add(New DateTime(2010, 6, 9, 16, 35, 0))
            _Datas.Add(New DateTime(2010, 6, 23, 15, 38, 0))
            _Datas.Add(New DateTime(2010, 6, 24, 9, 46, 0))
            _Datas.Add(New DateTime(2010, 6, 25, 17, 45, 0))
            _Datas.Add(New DateTime(2010, 7, 8, 10, 31, 0))
            _Datas.Add(New DateTime(2010, 7, 16, 19, 38, 0))
            _Datas.Add(New DateTime(2010, 7, 28, 12, 25, 0))
            _Datas.Add(New DateTime(2010, 8, 3, 15, 12, 0))
            _Datas.Add(New DateTime(2010, 9, 13, 16, 30, 0))
            _Datas.Add(New DateTime(2010, 9, 14, 14, 53, 0))
            _Datas.Add(New DateTime(2010, 10, 18, 14, 35, 0))
            _Datas.Add(New DateTime(2010, 11, 11, 16, 46, 0))
            _Datas.Add(New DateTime(2011, 1, 24, 17, 30, 0))
            _Datas.Add(New DateTime(2011, 2, 14, 11, 12, 0))
            _Datas.Add(New DateTime(2011, 3, 16, 15, 5, 0))
            _Datas.Add(New DateTime(2011, 3, 28, 19, 40, 0))
            _Datas.Add(New DateTime(2011, 3, 29, 16, 30, 0))
            _Datas.Add(New DateTime(2011, 4, 11, 15, 5, 0))
            _Datas.Add(New DateTime(2011, 4, 27, 17, 0, 0))
            _Datas.Add(New DateTime(2011, 4, 29, 16, 0, 0))
            _Datas.Add(New DateTime(2011, 5, 9, 16, 30, 0))
            _Datas.Add(New DateTime(2011, 6, 9, 16, 0, 0))
            _Datas.Add(New DateTime(2011, 6, 28, 14, 20, 0))
            _Datas.Add(New DateTime(2011, 7, 1, 11, 0, 0))
            _Datas.Add(New DateTime(2011, 7, 14, 18, 10, 0))
            _Datas.Add(New DateTime(2011, 7, 19, 11, 0, 0))
            _Datas.Add(New DateTime(2011, 7, 26, 15, 20, 0))
            _Datas.Add(New DateTime(2011, 7, 28, 20, 30, 0))
            _Datas.Add(New DateTime(2011, 7, 29, 9, 30, 0))
            _Datas.Add(New DateTime(2011, 8, 2, 13, 50, 0))
            _Datas.Add(New DateTime(2011, 8, 3, 9, 55, 0))
            _Datas.Add(New DateTime(2011, 8, 5, 11, 35, 0))
            _Datas.Add(New DateTime(2011, 8, 31, 16, 33, 0))
            _Datas.Add(New DateTime(2011, 9, 1, 18, 45, 0))
            _Datas.Add(New DateTime(2011, 9, 8, 9, 0, 0))
            _Datas.Add(New DateTime(2011, 9, 8, 18, 23, 0))
            _Datas.Add(New DateTime(2011, 9, 22, 15, 17, 0))
            _Datas.Add(New DateTime(2011, 9, 26, 19, 1, 0))
            _Datas.Add(New DateTime(2011, 9, 29, 15, 30, 0))
            _Datas.Add(New DateTime(2011, 10, 7, 12, 20, 0))
            _Datas.Add(New DateTime(2011, 10, 11, 18, 30, 0))
            _Datas.Add(New DateTime(2011, 10, 26, 14, 30, 0))
            _Datas.Add(New DateTime(2011, 10, 28, 11, 10, 0))
            _Datas.Add(New DateTime(2011, 10, 31, 15, 0, 0))
            _Datas.Add(New DateTime(2011, 11, 3, 10, 10, 0))
            _Datas.Add(New DateTime(2011, 11, 16, 15, 40, 0))
            _Datas.Add(New DateTime(2011, 11, 17, 10, 0, 0))
            _Datas.Add(New DateTime(2011, 12, 21, 18, 20, 0))

            _Datas.Add(New DateTime(2012, 1, 3, 17, 10, 0))
            _Datas.Add(New DateTime(2012, 1, 6, 9, 50, 0))
            _Datas.Add(New DateTime(2012, 1, 23, 11, 30, 0))
            _Datas.Add(New DateTime(2012, 1, 25, 10, 10, 0))
            _Datas.Add(New DateTime(2012, 1, 26, 9, 0, 0))
            _Datas.Add(New DateTime(2012, 1, 27, 14, 35, 0))
            _Datas.Add(New DateTime(2012, 2, 15, 12, 15, 0))
            _Datas.Add(New DateTime(2012, 2, 23, 17, 0, 0))
            _Datas.Add(New DateTime(2012, 3, 27, 17, 0, 0))
            _Datas.Add(New DateTime(2012, 4, 13, 10, 0, 0))
            _Datas.Add(New DateTime(2012, 4, 13, 15, 30, 0))
            _Datas.Add(New DateTime(2012, 4, 19, 18, 30, 0))
            _Datas.Add(New DateTime(2012, 4, 26, 17, 0, 0))
            _Datas.Add(New DateTime(2012, 4, 30, 14, 40, 0))

            ' These three April 2012 entries come after the 30 April 2012 entry, so the list is
            ' not in ascending order here. Code that needs chronological order or a binary search
            ' has to sort a copy first.
            _Datas.Add(New DateTime(2012, 4, 5, 14, 30, 0))

            _Datas.Add(New DateTime(2012, 4, 15, 17, 55, 0))

            _Datas.Add(New DateTime(2012, 4, 21, 12, 15, 0))

            _Datas.Add(New DateTime(2012, 6, 19, 11, 30, 0))
            _Datas.Add(New DateTime(2012, 6, 20, 16, 46, 0))
            _Datas.Add(New DateTime(2012, 6, 26, 19, 0, 0))
            _Datas.Add(New DateTime(2012, 6, 28, 18, 30, 0))
            _Datas.Add(New DateTime(2012, 7, 3, 14, 30, 0))
            _Datas.Add(New DateTime(2012, 7, 4, 16, 50, 0))
            _Datas.Add(New DateTime(2012, 7, 6, 17, 40, 0))
            _Datas.Add(New DateTime(2012, 7, 7, 16, 50, 0))
            _Datas.Add(New DateTime(2012, 7, 9, 12, 30, 0))
            _Datas.Add(New DateTime(2012, 7, 13, 12, 0, 0))
            _Datas.Add(New DateTime(2012, 7, 16, 11, 50, 0))
            _Datas.Add(New DateTime(2012, 7, 19, 10, 0, 0))
            _Datas.Add(New DateTime(2012, 7, 19, 17, 0, 0))
            _Datas.Add(New DateTime(2012, 7, 20, 10, 40, 0))
            _Datas.Add(New DateTime(2012, 7, 31, 11, 40, 0))
            _Datas.Add(New DateTime(2012, 8, 2, 17, 30, 0))
            _Datas.Add(New DateTime(2012, 8, 7, 12, 0, 0))
            _Datas.Add(New DateTime(2012, 8, 29, 16, 47, 0))
            _Datas.Add(New DateTime(2012, 9, 6, 19, 27, 0))

            _Datas.Add(New DateTime(2013, 2, 7, 9, 15, 0))
            _Datas.Add(New DateTime(2013, 3, 11, 11, 40, 0))
            _Datas.Add(New DateTime(2013, 3, 14, 16, 20, 0))
            _Datas.Add(New DateTime(2013, 3, 25, 15, 21, 0))
            _Datas.Add(New DateTime(2013, 3, 26, 20, 30, 0))
            _Datas.Add(New DateTime(2013, 4, 2, 18, 0, 0))
            _Datas.Add(New DateTime(2013, 4, 4, 12, 0, 0))
            _Datas.Add(New DateTime(2013, 4, 8, 18, 30, 0))
            _Datas.Add(New DateTime(2013, 4, 10, 20, 20, 0))
            _Datas.Add(New DateTime(2013, 5, 3, 10, 0, 0))
            _Datas.Add(New DateTime(2013, 5, 8, 12, 40, 0))
            _Datas.Add(New DateTime(2013, 5, 13, 12, 40, 0))
            _Datas.Add(New DateTime(2013, 5, 16, 18, 10, 0))
            _Datas.Add(New DateTime(2013, 6, 24, 10, 30, 0))
            _Datas.Add(New DateTime(2013, 7, 8, 19, 35, 0))
            _Datas.Add(New DateTime(2013, 7, 9, 9, 0, 0))
            _Datas.Add(New DateTime(2013, 7, 11, 16, 0, 0))
            _Datas.Add(New DateTime(2013, 7, 19, 16, 0, 0))

        End Sub

        ''' <summary>
        ''' Returns the same List instance held in _Datas, not a copy, so a caller that adds or
        ''' removes items changes the list every later caller of Datas sees.
        ''' </summary>
        Public ReadOnly Property Datas As List(Of DateTime)
            Get
                Return _Datas
            End Get
        End Property

        ''' <summary>
        ''' Backing value for the cached version; 0 means not yet loaded.
        ''' </summary>
        Private _VersaoBaseDados As Integer
        Public ReadOnly Property VersaoBaseDados() As Integer
            Get
                Return _VersaoBaseDados
            End Get
        End Property

        ''' <summary>
        ''' Lazy cache: on the first call, while _VersaoBaseDados is 0, it asks DaVersaoBaseDados
        ''' for idEscola and stores the answer. Later calls return the stored value and ignore
        ''' idEscola, so calling with school 5 and then school 7 returns school 5's version both
        ''' times. If the lookup itself returns 0, the cache never fills and each call queries
        ''' again.
        ''' </summary>
        Private Function DaVersaoBD(ByVal idEscola As Integer) As Integer
            If VersaoBaseDados = 0 Then _VersaoBaseDados = DaVersaoBaseDados(idEscola)
            Return _VersaoBaseDados
        End Function

        ''' <summary>
        ''' Set only from the result of VerificaExisteTabela, never set directly to True, so it
        ''' stays False until the check confirms the table.
        ''' </summary>
        Dim _existeTabelaVersao As Boolean = False
        ''' <summary>
        ''' Calls CriaTabela for D_Versao and then records what VerificaExisteTabela reports. If
        ''' that check returns False, the next call goes through CriaTabela and the check again.
        ''' Once it returns True, every later call on this instance exits at once without touching
        ''' the database.
        ''' </summary>
        Private Sub CriaTabelaVersao()
            If _existeTabelaVersao Then Exit Sub
            CriaTabela("D_Versao")
            _existeTabelaVersao = VerificaExisteTabela("D_Versao")
        End Sub

        ''' <summary>
        ''' Backing text for _Historico; Dim at class level makes it a Private field of this
        ''' instance.
        ''' </summary>
        Dim historico As String
    End Class
End Namespace
