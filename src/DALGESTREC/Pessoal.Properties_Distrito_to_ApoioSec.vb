' Exposes columns of the Pessoal record as typed properties over the ActiveRecord column store,
' each one reading through GetColumnValue and writing through SetColumnValue with no field of its
' own. Nullable integer and Boolean columns come in pairs: the value property turns a database
' null into 0 or False, and the matching HasValue property reports whether the column is null or
' changes that. A pair shares only its underlying column, so either member may be set in any order
' and the other sees the change at once. XML serialization writes the value properties as
' attributes and skips every HasValue flag, so a null column is written out as 0 or False.
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALGESTREC
Partial Public Class Pessoal
    Inherits ActiveRecord(Of Pessoal)

#Region "Instance Properties"

    ''' <summary>
    ''' Reports whether the Nacionalidade column holds a value at all. A getter that turns null into
    ''' 0 cannot tell null from a stored 0, so this flag is the only way to see the difference.
    ''' XmlIgnore keeps it out of serialized output.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()>
    Public Property NacionalidadeHasValue() As Boolean
        Get
            ' The column is read as Nullable(Of Integer), so the result depends only on whether it
            ' is null: a stored 0 still gives True.
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Nacionalidade).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Read before any write, so the True branch tests the state the caller started from.
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Nacionalidade)
            ' False clears the column to null whatever it held. For example, 12 becomes Nothing,
            ' and a later integer read of the column gives 0.
            If Not value Then
                SetColumnValue(Pessoal.Columns.Nacionalidade, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.Nacionalidade, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Both a null column and a stored 0 read as 0 here, so code that must tell them apart needs
    ''' DistritoHasValue. The attribute is written with that 0 for a null column. Reading the XML
    ''' back assigns the 0 through the setter, so null does not survive a serialize and deserialize
    ''' round trip.
    ''' </summary>
    <XmlAttribute("Distrito")>
    Public Property Distrito As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Distrito)
            ' Worked case: a null column gives 0, and a stored 14 gives 14.
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            ' Any assignment, 0 included, stores a non-null value, so DistritoHasValue reads True
            ' afterwards.
            SetColumnValue(Pessoal.Columns.Distrito, value)
        End Set
    End Property

    ''' <summary>
    ''' Same shape as NacionalidadeHasValue but bound to Distrito. It is the only property here that
    ''' can put that column back to null, because the Distrito setter takes a plain Integer.
    ''' </summary>
    <XmlIgnore>
    Public Property DistritoHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Distrito).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Distrito)
            If Not value Then
                SetColumnValue(Pessoal.Columns.Distrito, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                ' Setting True on a null Distrito leaves the Distrito getter at 0 either way; only
                ' the flag moves from False to True.
                SetColumnValue(Pessoal.Columns.Distrito, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same defaulting as Distrito. The setter passes any Integer through to SetColumnValue without
    ''' a range check.
    ''' </summary>
    <XmlAttribute("Concelho")>
    Public Property Concelho As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Concelho)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.Concelho, value)
        End Set
    End Property

    ''' <summary>
    ''' Sequence example: with Concelho null, setting this True stores 0. Then Concelho = 3 stores
    ''' 3. Setting True again leaves 3, and setting False returns the column to null.
    ''' </summary>
    <XmlIgnore>
    Public Property ConcelhoHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Concelho).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Concelho)
            If Not value Then
                SetColumnValue(Pessoal.Columns.Concelho, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.Concelho, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0. The Freguesia column is independent of Distrito and Concelho: nothing in
    ''' these properties keeps the three consistent with each other.
    ''' </summary>
    <XmlAttribute("Freguesia")>
    Public Property Freguesia As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Freguesia)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.Freguesia, value)
        End Set
    End Property

    ''' <summary>
    ''' Reading the flag never changes the column. Only the setter writes, and only in the False
    ''' case or when True is set on a null column.
    ''' </summary>
    <XmlIgnore>
    Public Property FreguesiaHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Freguesia).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Freguesia)
            If Not value Then
                SetColumnValue(Pessoal.Columns.Freguesia, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.Freguesia, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer read from a nullable column. The setter does no lookup or validation, so whatever
    ''' number is assigned is exactly what SetColumnValue receives.
    ''' </summary>
    <XmlAttribute("Provimento")>
    Public Property Provimento As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Provimento)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.Provimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False and then True does not bring back an earlier value. For example, 8 becomes
    ''' null and then 0.
    ''' </summary>
    <XmlIgnore>
    Public Property ProvimentoHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Provimento).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Provimento)
            If Not value Then
                SetColumnValue(Pessoal.Columns.Provimento, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.Provimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null column reads as 0 here. Code comparing Escola against a real identifier should check
    ''' EscolaHasValue first, since 0 covers both null and a stored 0.
    ''' </summary>
    <XmlAttribute("Escola")>
    Public Property Escola As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Escola)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.Escola, value)
        End Set
    End Property

    ''' <summary>
    ''' Same pair rules as the other HasValue flags, bound to the Escola column.
    ''' </summary>
    <XmlIgnore>
    Public Property EscolaHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Escola).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Escola)
            If Not value Then
                SetColumnValue(Pessoal.Columns.Escola, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.Escola, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null maps to 0, like the other integer columns. Situacao and DescricaoSituacao are separate
    ''' columns, and neither setter touches the other.
    ''' </summary>
    <XmlAttribute("Situacao")>
    Public Property Situacao As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Situacao)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.Situacao, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null Situacao stores 0, which is then serialized as a real attribute
    ''' value, not as an absent one.
    ''' </summary>
    <XmlIgnore>
    Public Property SituacaoHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Situacao).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Situacao)
            If Not value Then
                SetColumnValue(Pessoal.Columns.Situacao, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.Situacao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the integer and Boolean columns, this string has no default and no HasValue partner.
    ''' The getter returns whatever GetColumnValue yields for the column, and no substitution is
    ''' made for null.
    ''' </summary>
    <XmlAttribute("DescricaoSituacao")>
    Public Property DescricaoSituacao As String
        Get
            Return GetColumnValue(Of String)(Pessoal.Columns.DescricaoSituacao)
        End Get
        Set(ByVal value As String)
            ' Whatever string is assigned, Nothing included, goes straight to SetColumnValue, so
            ' this setter is also how the column is cleared.
            SetColumnValue(Pessoal.Columns.DescricaoSituacao, value)
        End Set
    End Property

    ''' <summary>
    ''' A nullable Boolean column flattened to False when null, so an unset flag and an explicit
    ''' False look the same through this property.
    ''' </summary>
    <XmlAttribute("SubstituicaoTemporaria")>
    Public Property SubstituicaoTemporaria As Boolean
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Boolean))(Pessoal.Columns.SubstituicaoTemporaria)
            ' Null gives False; a stored True or False is returned unchanged.
            Return If(Not columnValue.HasValue, False, columnValue.Value)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Pessoal.Columns.SubstituicaoTemporaria, value)
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as the integer flags, but on a Boolean column.
    ''' </summary>
    <XmlIgnore>
    Public Property SubstituicaoTemporariaHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Boolean))(Pessoal.Columns.SubstituicaoTemporaria).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Boolean))(Pessoal.Columns.SubstituicaoTemporaria)
            If Not value Then
                SetColumnValue(Pessoal.Columns.SubstituicaoTemporaria, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                ' For Boolean columns the True-on-null case fills in False rather than 0, so the
                ' stored value stays Boolean.
                SetColumnValue(Pessoal.Columns.SubstituicaoTemporaria, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain string column with the same pass-through get and set as DescricaoSituacao. It is
    ''' unrelated to SegundoVinculo, which is a separate integer column.
    ''' </summary>
    <XmlAttribute("Acumulacao")>
    Public Property Acumulacao As String
        Get
            Return GetColumnValue(Of String)(Pessoal.Columns.Acumulacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Pessoal.Columns.Acumulacao, value)
        End Set
    End Property

    ''' <summary>
    ''' Assigning False stores an explicit False. That flips ApoioEducativoHasValue to True even
    ''' though this getter returns False before and after.
    ''' </summary>
    <XmlAttribute("ApoioEducativo")>
    Public Property ApoioEducativo As Boolean
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Boolean))(Pessoal.Columns.ApoioEducativo)
            Return If(Not columnValue.HasValue, False, columnValue.Value)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Pessoal.Columns.ApoioEducativo, value)
        End Set
    End Property

    ''' <summary>
    ''' Worked case: a null column gives this getter False and ApoioEducativo False. After setting
    ''' this True, the getter gives True, while ApoioEducativo still gives False.
    ''' </summary>
    <XmlIgnore>
    Public Property ApoioEducativoHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Boolean))(Pessoal.Columns.ApoioEducativo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Boolean))(Pessoal.Columns.ApoioEducativo)
            If Not value Then
                SetColumnValue(Pessoal.Columns.ApoioEducativo, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.ApoioEducativo, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A nullable integer where null reads as 0, so any total built from this getter counts an
    ''' unset column as 0. No sign or range check is applied on set.
    ''' </summary>
    <XmlAttribute("HorasLectivas")>
    Public Property HorasLectivas As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.HorasLectivas)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.HorasLectivas, value)
        End Set
    End Property

    ''' <summary>
    ''' Clearing this flag makes HorasLectivas read 0, the same as an explicitly stored 0.
    ''' </summary>
    <XmlIgnore>
    Public Property HorasLectivasHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.HorasLectivas).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.HorasLectivas)
            If Not value Then
                SetColumnValue(Pessoal.Columns.HorasLectivas, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.HorasLectivas, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Worked sum: with HorasLectivas at 22 and this column null, adding the two getters gives 22,
    ''' because the null counts as 0.
    ''' </summary>
    <XmlAttribute("HorasNLectivas")>
    Public Property HorasNLectivas As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.HorasNLectivas)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.HorasNLectivas, value)
        End Set
    End Property

    ''' <summary>
    ''' Same pair rules as HorasLectivasHasValue, applied only to the HorasNLectivas column.
    ''' </summary>
    <XmlIgnore>
    Public Property HorasNLectivasHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.HorasNLectivas).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.HorasNLectivas)
            If Not value Then
                SetColumnValue(Pessoal.Columns.HorasNLectivas, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.HorasNLectivas, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0. The value is kept apart from the Escola column; no property here copies or
    ''' checks one against the other.
    ''' </summary>
    <XmlAttribute("IDEscolaSituacao")>
    Public Property IDEscolaSituacao As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.IDEscolaSituacao)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.IDEscolaSituacao, value)
        End Set
    End Property

    ''' <summary>
    ''' A stored 0 and a null column both give IDEscolaSituacao 0, but only the stored 0 makes this
    ''' flag True.
    ''' </summary>
    <XmlIgnore>
    Public Property IDEscolaSituacaoHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.IDEscolaSituacao).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.IDEscolaSituacao)
            If Not value Then
                SetColumnValue(Pessoal.Columns.IDEscolaSituacao, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.IDEscolaSituacao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null column gives False. Assigning either Boolean makes the column non-null. DescontaSS and
    ''' TaxaSS are separate columns, and neither setter updates the other.
    ''' </summary>
    <XmlAttribute("DescontaSS")>
    Public Property DescontaSS As Boolean
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Boolean))(Pessoal.Columns.DescontaSS)
            Return If(Not columnValue.HasValue, False, columnValue.Value)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Pessoal.Columns.DescontaSS, value)
        End Set
    End Property

    ''' <summary>
    ''' Set False to return DescontaSS to null. Set True on a null column to store an explicit
    ''' False.
    ''' </summary>
    <XmlIgnore>
    Public Property DescontaSSHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Boolean))(Pessoal.Columns.DescontaSS).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Boolean))(Pessoal.Columns.DescontaSS)
            If Not value Then
                SetColumnValue(Pessoal.Columns.DescontaSS, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.DescontaSS, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as an Integer, with no scaling or rounding in this property. A null column reads as 0.
    ''' </summary>
    <XmlAttribute("TaxaSS")>
    Public Property TaxaSS As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.TaxaSS)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.TaxaSS, value)
        End Set
    End Property

    ''' <summary>
    ''' Worked case: TaxaSS stored as 11, then this flag set False, then TaxaSS read back gives 0
    ''' and this flag gives False.
    ''' </summary>
    <XmlIgnore>
    Public Property TaxaSSHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.TaxaSS).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.TaxaSS)
            If Not value Then
                SetColumnValue(Pessoal.Columns.TaxaSS, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.TaxaSS, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same Boolean defaulting as DescontaSS: null and False both read as False.
    ''' </summary>
    <XmlAttribute("BIVitalicio")>
    Public Property BIVitalicio As Boolean
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Boolean))(Pessoal.Columns.BIVitalicio)
            Return If(Not columnValue.HasValue, False, columnValue.Value)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Pessoal.Columns.BIVitalicio, value)
        End Set
    End Property

    ''' <summary>
    ''' True on a null column stores False, so the serialized attribute shows False either way; only
    ''' this ignored flag differs.
    ''' </summary>
    <XmlIgnore>
    Public Property BIVitalicioHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Boolean))(Pessoal.Columns.BIVitalicio).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Boolean))(Pessoal.Columns.BIVitalicio)
            If Not value Then
                SetColumnValue(Pessoal.Columns.BIVitalicio, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.BIVitalicio, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0. The setter stores the Integer as given, with no check against any list of
    ''' allowed codes.
    ''' </summary>
    <XmlAttribute("TipoCarreira")>
    Public Property TipoCarreira As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.TipoCarreira)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.TipoCarreira, value)
        End Set
    End Property

    ''' <summary>
    ''' Same pair rules as the other integer flags, bound to TipoCarreira.
    ''' </summary>
    <XmlIgnore>
    Public Property TipoCarreiraHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.TipoCarreira).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.TipoCarreira)
            If Not value Then
                SetColumnValue(Pessoal.Columns.TipoCarreira, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.TipoCarreira, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Boolean read through the same null-to-False rule, so an unset column and False both report
    ''' False.
    ''' </summary>
    <XmlAttribute("AbonadoNestaEscola")>
    Public Property AbonadoNestaEscola As Boolean
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Boolean))(Pessoal.Columns.AbonadoNestaEscola)
            Return If(Not columnValue.HasValue, False, columnValue.Value)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Pessoal.Columns.AbonadoNestaEscola, value)
        End Set
    End Property

    ''' <summary>
    ''' Only the setter's False branch can make the AbonadoNestaEscola column null again.
    ''' </summary>
    <XmlIgnore>
    Public Property AbonadoNestaEscolaHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Boolean))(Pessoal.Columns.AbonadoNestaEscola).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Boolean))(Pessoal.Columns.AbonadoNestaEscola)
            If Not value Then
                SetColumnValue(Pessoal.Columns.AbonadoNestaEscola, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.AbonadoNestaEscola, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null maps to 0 like the other integer codes.
    ''' </summary>
    <XmlAttribute("TipoVencEscaloes")>
    Public Property TipoVencEscaloes As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.TipoVencEscaloes)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.TipoVencEscaloes, value)
        End Set
    End Property

    ''' <summary>
    ''' True keeps any stored TipoVencEscaloes, for example 2 stays 2, and fills 0 only when the
    ''' column was null.
    ''' </summary>
    <XmlIgnore>
    Public Property TipoVencEscaloesHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.TipoVencEscaloes).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.TipoVencEscaloes)
            If Not value Then
                SetColumnValue(Pessoal.Columns.TipoVencEscaloes, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.TipoVencEscaloes, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept as text, not as an integer, so leading zeros or non-digit characters are stored and
    ''' returned unchanged.
    ''' </summary>
    <XmlAttribute("NumArquivo")>
    Public Property NumArquivo As String
        Get
            Return GetColumnValue(Of String)(Pessoal.Columns.NumArquivo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Pessoal.Columns.NumArquivo, value)
        End Set
    End Property

    ''' <summary>
    ''' Integer with the usual null-to-0 read; nothing here links it to Acumulacao.
    ''' </summary>
    <XmlAttribute("SegundoVinculo")>
    Public Property SegundoVinculo As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.SegundoVinculo)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.SegundoVinculo, value)
        End Set
    End Property

    ''' <summary>
    ''' Same pair rules as the other integer flags, bound to SegundoVinculo.
    ''' </summary>
    <XmlIgnore>
    Public Property SegundoVinculoHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.SegundoVinculo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.SegundoVinculo)
            If Not value Then
                SetColumnValue(Pessoal.Columns.SegundoVinculo, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.SegundoVinculo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' First of five parallel integer columns read the same way: CLPre, CL1Ciclo, CL2Ciclo,
    ''' CL3Ciclo and CLSec. Each one maps null to 0 on its own.
    ''' </summary>
    <XmlAttribute("CLPre")>
    Public Property CLPre As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.CLPre)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.CLPre, value)
        End Set
    End Property

    ''' <summary>
    ''' Clearing this flag affects only CLPre; the other four columns in the group keep their
    ''' values.
    ''' </summary>
    <XmlIgnore>
    Public Property CLPreHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.CLPre).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.CLPre)
            If Not value Then
                SetColumnValue(Pessoal.Columns.CLPre, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.CLPre, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Worked sum across the group: CLPre 4, CL1Ciclo null, CL2Ciclo 6 and the rest null give 4 + 0
    ''' + 6 + 0 + 0 = 10.
    ''' </summary>
    <XmlAttribute("CL1Ciclo")>
    Public Property CL1Ciclo As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.CL1Ciclo)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.CL1Ciclo, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null CL1Ciclo stores 0, which adds nothing to a sum but now serializes as
    ''' a stored value.
    ''' </summary>
    <XmlIgnore>
    Public Property CL1CicloHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.CL1Ciclo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.CL1Ciclo)
            If Not value Then
                SetColumnValue(Pessoal.Columns.CL1Ciclo, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.CL1Ciclo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same read and write as CL1Ciclo, bound to its own column.
    ''' </summary>
    <XmlAttribute("CL2Ciclo")>
    Public Property CL2Ciclo As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.CL2Ciclo)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.CL2Ciclo, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property CL2CicloHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.CL2Ciclo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.CL2Ciclo)
            If Not value Then
                SetColumnValue(Pessoal.Columns.CL2Ciclo, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.CL2Ciclo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0; any Integer, negative ones included, is stored unchanged.
    ''' </summary>
    <XmlAttribute("CL3Ciclo")>
    Public Property CL3Ciclo As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.CL3Ciclo)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.CL3Ciclo, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property CL3CicloHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.CL3Ciclo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.CL3Ciclo)
            If Not value Then
                SetColumnValue(Pessoal.Columns.CL3Ciclo, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.CL3Ciclo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last column of the group that starts at CLPre, read and written the same way.
    ''' </summary>
    <XmlAttribute("CLSec")>
    Public Property CLSec As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.CLSec)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.CLSec, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property CLSecHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.CLSec).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.CLSec)
            If Not value Then
                SetColumnValue(Pessoal.Columns.CLSec, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.CLSec, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer code with the usual null-to-0 read and unchecked write.
    ''' </summary>
    <XmlAttribute("TipoADSE")>
    Public Property TipoADSE As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.TipoADSE)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.TipoADSE, value)
        End Set
    End Property

    ''' <summary>
    ''' Same pair rules as the other integer flags, bound to TipoADSE.
    ''' </summary>
    <XmlIgnore>
    Public Property TipoADSEHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.TipoADSE).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.TipoADSE)
            If Not value Then
                SetColumnValue(Pessoal.Columns.TipoADSE, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.TipoADSE, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' First of the four integer columns ApoioPre, Apoio1Ciclo, Apoio2Ciclo and ApoioSec, plus
    ''' Apoio3Ciclo, all handled the same way. They are independent of the matching CL columns, and
    ''' no setter here copies between the two groups.
    ''' </summary>
    <XmlAttribute("ApoioPre")>
    Public Property ApoioPre As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.ApoioPre)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.ApoioPre, value)
        End Set
    End Property

    ''' <summary>
    ''' Worked case: ApoioPre stored as 3, this flag set True, value still 3; flag set False, value
    ''' now reads 0.
    ''' </summary>
    <XmlIgnore>
    Public Property ApoioPreHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.ApoioPre).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.ApoioPre)
            If Not value Then
                SetColumnValue(Pessoal.Columns.ApoioPre, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.ApoioPre, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null maps to 0, so a group total treats unset columns as 0.
    ''' </summary>
    <XmlAttribute("Apoio1Ciclo")>
    Public Property Apoio1Ciclo As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Apoio1Ciclo)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.Apoio1Ciclo, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property Apoio1CicloHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Apoio1Ciclo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Apoio1Ciclo)
            If Not value Then
                SetColumnValue(Pessoal.Columns.Apoio1Ciclo, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.Apoio1Ciclo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same read and write as Apoio1Ciclo, bound to its own column.
    ''' </summary>
    <XmlAttribute("Apoio2Ciclo")>
    Public Property Apoio2Ciclo As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Apoio2Ciclo)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.Apoio2Ciclo, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property Apoio2CicloHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Apoio2Ciclo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Apoio2Ciclo)
            If Not value Then
                SetColumnValue(Pessoal.Columns.Apoio2Ciclo, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.Apoio2Ciclo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same read and write as Apoio1Ciclo, bound to its own column.
    ''' </summary>
    <XmlAttribute("Apoio3Ciclo")>
    Public Property Apoio3Ciclo As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Apoio3Ciclo)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.Apoio3Ciclo, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property Apoio3CicloHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Apoio3Ciclo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.Apoio3Ciclo)
            If Not value Then
                SetColumnValue(Pessoal.Columns.Apoio3Ciclo, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.Apoio3Ciclo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last integer column of the Apoio group: null reads as 0, and any assigned Integer is stored
    ''' as given.
    ''' </summary>
    <XmlAttribute("ApoioSec")>
    Public Property ApoioSec As Integer
        Get
            Dim columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.ApoioSec)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Pessoal.Columns.ApoioSec, value)
        End Set
    End Property

    ''' <summary>
    ''' As with every HasValue flag here, XmlIgnore keeps it out of the XML, so after a round trip
    ''' this reads True for any attribute that was present.
    ''' </summary>
    <XmlIgnore>
    Public Property ApoioSecHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.ApoioSec).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim OrigValue = GetColumnValue(Of System.Nullable(Of Integer))(Pessoal.Columns.ApoioSec)
            If Not value Then
                SetColumnValue(Pessoal.Columns.ApoioSec, Nothing)
            ElseIf value And (Not OrigValue.HasValue) Then
                SetColumnValue(Pessoal.Columns.ApoioSec, 0)
            End If
        End Set
    End Property

#End Region

End Class
End Namespace
