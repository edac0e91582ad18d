' Collects the names of the tables in the SubSonicProviderFModulares data source and gives shared
' entry points to them. Tables holds each table name as a string. Schema returns each table's
' TableSchema.Table by asking DataService.GetSchema for that name on the same provider. DB hands
' out SubSonic query builders from a repository over that provider. For FM_AlunosTurmas, the name
' used here is the one that AlunosTurma registers with AddSchema.
Namespace LorroTix.DALFormacoes
    Public Structure Tables
        ''' <summary>
        ''' Present because a Visual Basic Structure needs an instance member; all the table names
        ''' are Shared.
        ''' </summary>
        Dim x As Integer
        Shared Versao As String = "D_Versao"
        Shared AlunosTurma As String = "FM_AlunosTurmas"
        Shared Area As String = "FM_Area"
        Shared Ausencium As String = "FM_Ausencia"
        Shared ConfiguracaoDiverso As String = "FM_ConfiguracaoDiversos"
        Shared DocenteEmUso As String = "FM_DocenteEmUso"
        Shared FModulare As String = "FM_FModulares"
        Shared Inscrico As String = "FM_Inscricoes"
        Shared Preferencium As String = "FM_Preferencia"
        Shared Sumario As String = "FM_Sumario"
        Shared UnidadeFormacaoCurtaDuracao As String = "FM_UnidadeFormacaoCurtaDuracao"
    End Structure

    ''' <summary>
    ''' Each property looks its table up by name on every call instead of holding a reference.
    ''' </summary>
    Public Class Schema
#Region "Tabelas"
        Public Shared ReadOnly Property Versao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_Versao", "SubSonicProviderFModulares")
            End Get
        End Property
        Public Shared ReadOnly Property AlunosTurma() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FM_AlunosTurmas", "SubSonicProviderFModulares")
            End Get
        End Property
        Public Shared ReadOnly Property Area() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FM_Area", "SubSonicProviderFModulares")
            End Get
        End Property
        Public Shared ReadOnly Property Ausencium() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FM_Ausencia", "SubSonicProviderFModulares")
            End Get
        End Property
        Public Shared ReadOnly Property ConfiguracaoDiverso() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FM_ConfiguracaoDiversos", "SubSonicProviderFModulares")
            End Get
        End Property
        Public Shared ReadOnly Property DocenteEmUso() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FM_DocenteEmUso", "SubSonicProviderFModulares")
            End Get
        End Property
        Public Shared ReadOnly Property FModulare() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FM_FModulares", "SubSonicProviderFModulares")
            End Get
        End Property
        Public Shared ReadOnly Property Inscrico() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FM_Inscricoes", "SubSonicProviderFModulares")
            End Get
        End Property
        Public Shared ReadOnly Property Preferencium() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FM_Preferencia", "SubSonicProviderFModulares")
            End Get
        End Property
        Public Shared ReadOnly Property Sumario() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FM_Sumario", "SubSonicProviderFModulares")
            End Get
        End Property
        Public Shared ReadOnly Property UnidadeFormacaoCurtaDuracao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FM_UnidadeFormacaoCurtaDuracao", "SubSonicProviderFModulares")
            End Get
        End Property
#End Region
    End Class

    Public Class DB
        ''' <summary>
        ''' Stays Nothing until the Repository setter is used.
        ''' </summary>
        Private Shared _repository As SubSonic.ISubSonicRepository
        ''' <summary>
        ''' Set once when DB's shared fields are initialized. Every query builder below goes through
        ''' it unless a repository has been assigned.
        ''' </summary>
        Public Shared _provider As SubSonic.DataProvider = SubSonic.DataService.Providers("SubSonicProviderFModulares")

        ''' <summary>
        ''' The private constructor keeps DB to its shared members only.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Until a repository is assigned, each get returns a fresh SubSonicRepository over
        ''' _provider, which is not stored. Once one is assigned, every method below uses it.
        ''' </summary>
        Public Shared Property Repository() As SubSonic.ISubSonicRepository
            Get
                If (_repository Is Nothing) Then
                    Return New SubSonic.SubSonicRepository(_provider)
                End If
                Return _repository
            End Get
            Set(ByVal value As SubSonic.ISubSonicRepository)
                _repository = value
            End Set
        End Property

        ''' <summary>
        ''' Each builder forwards straight to Repository, so each one uses whichever repository is
        ''' current at call time.
        ''' </summary>
        Public Shared Function SelectAllColumnsFrom(Of T As {SubSonic.RecordBase(Of T), New})() As SubSonic.Select
            Return Repository.SelectAllColumnsFrom(Of T)()
        End Function
        Public Shared Function [Select]() As SubSonic.Select
            Return Repository.[Select]()
        End Function
        Public Shared Function [Select](ByVal ParamArray columns As String()) As SubSonic.Select
            Return Repository.[Select](columns)
        End Function
        ''' <summary>
        ''' Overload resolution chooses between the ParamArray forms: Select("a", "b") picks the
        ''' string overload, and aggregate arguments pick this one.
        ''' </summary>
        Public Shared Function [Select](ByVal ParamArray aggregates() As SubSonic.Aggregate) As SubSonic.Select
            Return Repository.[Select](aggregates)
        End Function
        Public Shared Function Update(Of T As {SubSonic.RecordBase(Of T), New})() As SubSonic.Update
            Return Repository.Update(Of T)()
        End Function
        Public Shared Function Insert() As SubSonic.Insert
            Return Repository.Insert()
        End Function
        Public Shared Function Delete() As SubSonic.Delete
            Return Repository.Delete()
        End Function
        Public Shared Function Query() As SubSonic.InlineQuery
            Return Repository.Query()
        End Function
    End Class
End Namespace
