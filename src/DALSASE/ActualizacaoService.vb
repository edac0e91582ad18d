' Keeps a per-instance, ordered list of update dates together with a cached database version
' number and a flag for whether the version table exists. The constructor fills the date list in a
' fixed order, and the Datas property hands that same list to callers. DaVersaoBD loads the
' version once through DaVersaoBaseDados and reuses it afterwards. CriaTabelaVersao creates the
' D_Versao table at most once per instance and then records whether the table is actually present.
Imports LorroTix.SubSonicHelper.Schema
Imports i9.DAL

Namespace LorroTix.DALSASE
    Partial Class ActualizacaoService

        ''' <summary>
        ''' Built once per instance when the object is created, not on each use.
        ''' </summary>
        Dim CnnUtilizadores As String = SubSonicHelper.ConnString.SubsonicProviderHelpers.BuildConnectionUtilizadores()
        ''' <summary>
        ''' Shared, so every instance reads and writes the same error list; nothing here clears it.
        ''' </summary>
        Shared ListaErrosActualizacaoWeb As List(Of String) = New List(Of String)

        ''' <summary>
        ''' Filled only by the constructor; a new instance always starts with the same entries in
        ''' the same order.
        ''' </summary>
        Private _Datas As List(Of DateTime) = New List(Of DateTime)
        ''' <summary>
        ''' Zero means the version has not been loaded yet; DaVersaoBD relies on this to decide
        ''' whether to query.
        ''' </summary>
        Private _VersaoBaseDados As Integer
        ''' <summary>
        ''' Stays False until CriaTabelaVersao confirms the table, so a failed check lets a later
        ''' call try again.
        ''' </summary>
        Private _existeTabelaVersao As Boolean = False

        ''' <summary>
        ''' Entries are appended one by one, so list position follows the order of these lines
        ''' rather than a sort of the dates; a new date added at the end becomes the last index.
        ''' </summary>
        Public Sub New()
            _Datas.Add(New Date(2010, 1, 1))
            _Datas.Add(New Date(2010, 8, 2))
            _Datas.Add(New Date(2010, 12, 2))
            _Datas.Add(New Date(2011, 9, 5))
            _Datas.Add(New Date(2011, 9, 12))
            _Datas.Add(New Date(2011, 9, 26))
            _Datas.Add(New Date(2011, 10, 4))
            _Datas.Add(New Date(2011, 10, 11))
            _Datas.Add(New Date(2011, 10, 13))
            _Datas.Add(New Date(2011, 10, 17))
            _Datas.Add(New Date(2011, 10, 28))
            _Datas.Add(New Date(2011, 11, 2))
            _Datas.Add(New Date(2011, 11, 8))
            _Datas.Add(New Date(2011, 11, 16))
            _Datas.Add(New Date(2011, 11, 22))
            _Datas.Add(New Date(2011, 11, 23))
            ' Same day as the entry above but with a time of 16:33, so the two are distinct
            ' DateTime values and both stay in the list.
            _Datas.Add(New Date(2011, 11, 23, 16, 33, 0))
            _Datas.Add(New Date(2011, 11, 24))
            _Datas.Add(New Date(2011, 11, 29))
            _Datas.Add(New Date(2011, 12, 2))
            _Datas.Add(New Date(2012, 3, 1))
            _Datas.Add(New Date(2012, 3, 2))


            _Datas.Add(New Date(2012, 3, 15))
            _Datas.Add(New Date(2012, 3, 16))
            _Datas.Add(New Date(2012, 3, 17))
            _Datas.Add(New Date(2012, 3, 23))
            _Datas.Add(New Date(2012, 4, 9)) ' DIA 180...
            _Datas.Add(New Date(2012, 7, 3)) ' fim do ano lectivo termina os escolaridade_aluno
            ' Added after 3 July 2012, so by position it comes later even though its date is
            ' earlier.
            _Datas.Add(New Date(2012, 3, 3)) ' 050 terminar justificações para limpar as fraccoes
            _Datas.Add(New Date(2012, 7, 23))
            _Datas.Add(New Date(2012, 7, 24))
            _Datas.Add(New Date(2012, 8, 1))
            _Datas.Add(New Date(2012, 8, 2))
            _Datas.Add(New Date(2012, 8, 3))
            _Datas.Add(New Date(2012, 8, 4))
            _Datas.Add(New Date(2012, 8, 5))
            _Datas.Add(New Date(2012, 8, 6))
            _Datas.Add(New Date(2012, 8, 7))
            _Datas.Add(New Date(2012, 8, 27))
            _Datas.Add(New Date(2012, 8, 28))
            _Datas.Add(New Date(2012, 8, 31))
            _Datas.Add(New Date(2012, 9, 4))
            _Datas.Add(New Date(2012, 9, 5))
            _Datas.Add(New Date(2012, 9, 6))
            _Datas.Add(New Date(2012, 9, 7))
            _Datas.Add(New Date(2012, 9, 12))
            _Datas.Add(New Date(2012, 9, 14))
            _Datas.Add(New Date(2012, 9, 17))
            _Datas.Add(New Date(2012, 9, 18))
            _Datas.Add(New Date(2012, 9, 21))
            _Datas.Add(New Date(2012, 9, 24))
            _Datas.Add(New Date(2012, 9, 25))
            ' Differs from the 25 September entry above only by the 18:00 time, giving a separate
            ' entry.
            _Datas.Add(New Date(2012, 9, 25, 18, 0, 0))
            _Datas.Add(New Date(2012, 10, 1))
            _Datas.Add(New Date(2012, 10, 2))
            _Datas.Add(New Date(2012, 10, 2, 15, 0, 0))
            _Datas.Add(New Date(2012, 10, 3))
            _Datas.Add(New Date(2012, 10, 4))
            _Datas.Add(New Date(2012, 10, 8))
            _Datas.Add(New Date(2012, 10, 15))
            _Datas.Add(New Date(2012, 10, 15, 18, 0, 0))
            _Datas.Add(New Date(2012, 10, 18))
            _Datas.Add(New Date(2012, 10, 22))
            _Datas.Add(New Date(2012, 10, 23))
            _Datas.Add(New Date(2012, 10, 24))

            _Datas.Add(New Date(2012, 10, 25))

            ' An explicit zero time is equal to the date-only form used in the other entries.
            _Datas.Add(New Date(2012, 11, 7, 0, 0, 0))
            _Datas.Add(New Date(2012, 11, 8, 0, 0, 0))
            _Datas.Add(New Date(2012, 11, 9, 0, 0, 0)) 'herdeiros
            _Datas.Add(New Date(2012, 11, 12, 0, 0, 0))
            _Datas.Add(New Date(2012, 11, 13, 0, 0, 0))
            _Datas.Add(New Date(2012, 11, 13, 20, 0, 0))
            _Datas.Add(New Date(2012, 11, 20, 0, 0, 0))


            _Datas.Add(New Date(2012, 11, 21)) ' FracaoID em ESCOLARIDADE_ALUNO
            _Datas.Add(New Date(2012, 11, 28)) ' Coloca webCode em ESCOLARIDADE_ALUNO e ESCOLARIDADE_NOTAS
            _Datas.Add(New Date(2012, 11, 30)) ' Coloca webCode em ESCOLARIDADE_ALUNO e ESCOLARIDADE_NOTAS
            _Datas.Add(New Date(2012, 12, 19)) ' Coloca Child Ignore Warnings = false, nas colunas de chave primaria
            _Datas.Add(New Date(2012, 12, 28))
            _Datas.Add(New Date(2013, 2, 1)) ' Coloca na tabela Turma campos IdEscola e IdMod
            ' Sits after 1 February 2013 in position although its date is earlier.
            _Datas.Add(New Date(2013, 1, 31)) ' Insert da acta zero
            _Datas.Add(New Date(2013, 2, 21)) ' Comentario é nvarchar
            _Datas.Add(New Date(2013, 3, 8)) ' FP-372 COMENTARIOS PONTOS CHAVE
            _Datas.Add(New Date(2013, 3, 11)) ' OBSERVACAO DE AULA COM ID_PUB NO LOCAL DO ID_PROF
            _Datas.Add(New Date(2013, 3, 14)) ' UEA PARA AVALIAÇÃO
            _Datas.Add(New Date(2013, 3, 15)) ' UEA PARA AVALIAÇÃO
            _Datas.Add(New Date(2013, 3, 20)) ' TABELAS DE AVALIAÇÃO
            _Datas.Add(New Date(2013, 3, 22))
            _Datas.Add(New Date(2013, 4, 1))
            _Datas.Add(New Date(2013, 4, 3))
            _Datas.Add(New Date(2013, 4, 8))
            _Datas.Add(New Date(2013, 4, 15))
            _Datas.Add(New Date(2013, 4, 19))
            _Datas.Add(New Date(2013, 5, 10))
            _Datas.Add(New Date(2013, 5, 28))
            _Datas.Add(New Date(2013, 6, 6)) ' Corre rotina de ESCOLARIDADE_ALUNO.IDTURMA para os alunos que possuem ID_curso = 4 (CEF).
            _Datas.Add(New Date(2013, 6, 7)) ' Insert de propriedades
            _Datas.Add(New Date(2013, 6, 19)) ' Recriar chaves estrangeiras
            _Datas.Add(New Date(2013, 6, 20)) ' Recriar chaves estrangeiras
            _Datas.Add(New Date(2013, 6, 24)) ' Parkle imagens
            _Datas.Add(New Date(2013, 6, 26)) ' Triggers na migração de períodos
            _Datas.Add(New Date(2013, 6, 27)) ' Corrige erros de migração no ESCOLARIDADE_NOTAS
            _Datas.Add(New Date(2013, 7, 17)) ' triggers de periodos para todas as escolas


        End Sub

        ''' <summary>
        ''' Returns the field itself, not a copy, so a caller that adds or removes items changes
        ''' this instance's list.
        ''' </summary>
        Public ReadOnly Property Datas() As List(Of DateTime)
            Get
                Return _Datas
            End Get
        End Property

        ''' <summary>
        ''' Reads 0 until DaVersaoBD has stored a non-zero value.
        ''' </summary>
        Public ReadOnly Property VersaoBaseDados() As Integer
            Get
                Return _VersaoBaseDados
            End Get
        End Property

        ''' <summary>
        ''' The first call queries with its idEscola and caches the result. If that call uses school
        ''' 5 and a later one uses school 7, the later call still returns the school 5 value,
        ''' because the parameter is ignored once the cache is set.
        ''' </summary>
        Private Function DaVersaoBD(ByVal idEscola As Integer) As Integer

            ' A result of 0 is never cached, so each later call queries again.
            If VersaoBaseDados = 0 Then _VersaoBaseDados = DaVersaoBaseDados(idEscola)

            Return _VersaoBaseDados

        End Function

#Region "Criacao de tabelas"

        ''' <summary>
        ''' Checking the flag first avoids a second CriaTabela call on an instance that has already
        ''' confirmed the table.
        ''' </summary>
        Private Sub CriaTabelaVersao()
            If (_existeTabelaVersao = True) Then Exit Sub
            CriaTabela("D_Versao")
            ' The flag comes from a fresh existence check, not from the create call, so it is only
            ' True when the table is seen.
            _existeTabelaVersao = VerificaExisteTabela("D_Versao")
        End Sub

#End Region

    End Class
End Namespace
