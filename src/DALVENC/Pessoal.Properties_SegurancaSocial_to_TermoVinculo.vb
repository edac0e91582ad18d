' Exposes one column of a Pessoal row per public property, from SegurancaSocial through
' TermoVinculo, each reading and writing through the SubSonic ActiveRecord base's GetColumnValue
' and SetColumnValue, so no value is held in a field of this partial class. String columns pass
' straight through. Integer, Boolean and DateTime columns are read as nullables and flattened to
' 0, False or 1 January 1900 when the column is null. Each nullable column has a companion
' HasValue property that reports whether the column is non-null and can clear it to null or fill
' it with that same placeholder. The plain properties go to XML as attributes named after their
' column, while the HasValue companions are marked XmlIgnore, so XML carries only the flattened
' value.
Option Strict On
Option Explicit On

Imports SubSonic

Namespace LorroTix.DALVENC
Partial Public Class Pessoal
    Inherits ActiveRecord(Of Pessoal)

    ''' <summary>
    ''' String columns are returned exactly as the base hands them back, so a null column reads as
    ''' Nothing. String columns have no HasValue companion, so callers test the result for Nothing
    ''' themselves.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("SegurancaSocial")>
    Public Property SegurancaSocial() As String
        Get
            Return GetColumnValue(Of String)(Columns.SegurancaSocial)
        End Get
        Set(ByVal value As String)
            ' Whatever is passed, including Nothing, goes to the base unchanged; no trimming,
            ' length check or conversion happens here.
            SetColumnValue(Columns.SegurancaSocial, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("TipoContrato")>
    Public Property TipoContrato() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoContrato)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoContrato, value)
        End Set
    End Property

    ''' <summary>
    ''' Integer columns are read as Integer? so a database null does not throw, and
    ''' GetValueOrDefault then turns null into 0. This getter therefore returns the same result for
    ''' a null column and a stored 0; IDGrauAcademicoHasValue is what tells them apart.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("IDGrauAcademico")>
    Public Property IDGrauAcademico() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.IDGrauAcademico)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            ' Assigning any Integer, 0 included, stores a non-null value. After IDGrauAcademico =
            ' 0, the getter still returns 0 but IDGrauAcademicoHasValue now reads True.
            SetColumnValue(Columns.IDGrauAcademico, value)
        End Set
    End Property

    ''' <summary>
    ''' Reads and edits only the null state of the IDGrauAcademico column, never its number.
    ''' XmlIgnore keeps it out of serialized XML, so the written attribute shows 0 both for a null
    ''' column and for a stored zero.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore>
    Public Property IDGrauAcademicoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.IDGrauAcademico).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read before any change so the branch below can decide whether a
            ' placeholder must be written.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.IDGrauAcademico)
            ' False clears the column to null whatever it held. For example, 7 becomes null, and
            ' the getter then yields 0.
            If Not value Then
                SetColumnValue(Columns.IDGrauAcademico, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.IDGrauAcademico, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' On XML deserialization the serializer calls this setter with the attribute's number. A
    ''' Vinculo that was null when written out as 0 therefore comes back as a stored 0, and
    ''' VinculoHasValue turns True.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Vinculo")>
    Public Property Vinculo() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Vinculo)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Vinculo, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property VinculoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Vinculo).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Same read-then-decide order as the other companions. Skipping this read would make
            ' the True case overwrite an existing Vinculo with 0.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Vinculo)
            If Not value Then
                SetColumnValue(Columns.Vinculo, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Vinculo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Deleted column reads as False, so a record whose flag was never set behaves the same
    ''' as one set explicitly to False. DeletedHasValue is the only way to see the difference.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Deleted")>
    Public Property Deleted() As Boolean
        Get
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.Deleted)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            ' Storing False makes the column non-null. DeletedHasValue then reads True even though
            ' Deleted returns the same False as before.
            SetColumnValue(Columns.Deleted, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property DeletedHasValue() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.Deleted).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.Deleted)
            If Not value Then
                SetColumnValue(Columns.Deleted, Nothing)
            ElseIf value And Not result.HasValue Then
                ' Boolean columns use False as their placeholder, the same default the getter
                ' uses. Turning DeletedHasValue on over a null column therefore does not change
                ' what Deleted returns.
                SetColumnValue(Columns.Deleted, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime columns fall back to 1 January 1900 rather than DateTime.MinValue. A null column
    ''' and a stored 1900-01-01 both read as that date, and DataEntradaEscolaHasValue separates
    ''' them.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("DataEntradaEscola")>
    Public Property DataEntradaEscola() As DateTime
        Get
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEntradaEscola)
            Return result.GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            ' Any DateTime passed is stored, 1900-01-01 included, and the companion then reports
            ' that date as a real value.
            SetColumnValue(Columns.DataEntradaEscola, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property DataEntradaEscolaHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.DataEntradaEscola).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEntradaEscola)
            If Not value Then
                SetColumnValue(Columns.DataEntradaEscola, Nothing)
            ElseIf value And Not result.HasValue Then
                ' The placeholder written here is the same date the getter returns for null. After
                ' setting DataEntradaEscolaHasValue to True on a null column, DataEntradaEscola
                ' still yields 1900-01-01 while the companion now reads True.
                SetColumnValue(Columns.DataEntradaEscola, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("Nacionalidade")>
    Public Property Nacionalidade() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Nacionalidade)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Nacionalidade, value)
        End Set
    End Property

    ''' <summary>
    ''' Example: with Nacionalidade null, setting NacionalidadeHasValue to True stores 0. A second
    ''' True leaves that 0 alone, and False then stores null again, while the getter returns 0
    ''' throughout.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore>
    Public Property NacionalidadeHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Nacionalidade).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Nacionalidade)
            If Not value Then
                SetColumnValue(Columns.Nacionalidade, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Nacionalidade, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Distrito, Concelho and Freguesia are separate columns. Nothing in these accessors keeps them
    ''' consistent with one another, so setting one never changes the others.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Distrito")>
    Public Property Distrito() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Distrito)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Distrito, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property DistritoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Distrito).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Distrito)
            If Not value Then
                ' Clearing Distrito to null leaves Concelho and Freguesia as they are.
                SetColumnValue(Columns.Distrito, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Distrito, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("Concelho")>
    Public Property Concelho() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Concelho)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Concelho, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property ConcelhoHasValue() As Boolean
        Get
            ' Nothing is cached here; each call asks the base record again. The result reflects
            ' the latest SetColumnValue on Concelho, whether that came from Concelho or from this
            ' companion.
            Return GetColumnValue(Of Integer?)(Columns.Concelho).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Concelho)
            If Not value Then
                SetColumnValue(Columns.Concelho, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Concelho, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("Freguesia")>
    Public Property Freguesia() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Freguesia)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Freguesia, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property FreguesiaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Freguesia).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Freguesia)
            If Not value Then
                SetColumnValue(Columns.Freguesia, Nothing)
            ElseIf value And Not result.HasValue Then
                ' As with every Integer companion here, the fill value 0 matches the getter's null
                ' default, so Freguesia reads the same before and after this line.
                SetColumnValue(Columns.Freguesia, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("Provimento")>
    Public Property Provimento() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Provimento)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            ' No range check is made, so negative numbers or any other Integer are stored as
            ' given.
            SetColumnValue(Columns.Provimento, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property ProvimentoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Provimento).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Provimento)
            If Not value Then
                SetColumnValue(Columns.Provimento, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Provimento, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("Escola")>
    Public Property Escola() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Escola)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Escola, value)
        End Set
    End Property

    ''' <summary>
    ''' EscolaHasValue can turn False → True only by writing 0. A caller that needs a real school
    ''' number must assign Escola directly, which also makes the column non-null.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore>
    Public Property EscolaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Escola).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Escola)
            If Not value Then
                SetColumnValue(Columns.Escola, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Escola, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Situacao and DescricaoSituacao are independent columns. Setting Situacao does not update the
    ''' description, and clearing SituacaoHasValue does not clear it.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Situacao")>
    Public Property Situacao() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Situacao)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Situacao, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property SituacaoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Situacao).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Situacao)
            If Not value Then
                SetColumnValue(Columns.Situacao, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Situacao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' DescricaoSituacao is a string column with no companion, so a null description comes back as
    ''' Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("DescricaoSituacao")>
    Public Property DescricaoSituacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoSituacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoSituacao, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("SubstituicaoTemporaria")>
    Public Property SubstituicaoTemporaria() As Boolean
        Get
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.SubstituicaoTemporaria)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.SubstituicaoTemporaria, value)
        End Set
    End Property

    ''' <summary>
    ''' Same three-way rule as the Integer companions, with False as the fill value. False clears
    ''' the column, True fills only a null, and True over an existing True or False changes nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore>
    Public Property SubstituicaoTemporariaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.SubstituicaoTemporaria).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.SubstituicaoTemporaria)
            If Not value Then
                SetColumnValue(Columns.SubstituicaoTemporaria, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.SubstituicaoTemporaria, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the Boolean flags around it, Acumulacao is a string column with no HasValue
    ''' companion. A null reads back as Nothing and is written as given.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Acumulacao")>
    Public Property Acumulacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Acumulacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Acumulacao, value)
        End Set
    End Property

    ''' <summary>
    ''' A null ApoioEducativo reads as False, the same as an explicit False; ApoioEducativoHasValue
    ''' distinguishes them.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("ApoioEducativo")>
    Public Property ApoioEducativo() As Boolean
        Get
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.ApoioEducativo)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.ApoioEducativo, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property ApoioEducativoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.ApoioEducativo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.ApoioEducativo)
            If Not value Then
                SetColumnValue(Columns.ApoioEducativo, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.ApoioEducativo, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' HorasLectivas and HorasNLectivas are separate Integer columns. No total, ceiling or sign
    ''' check is applied in either setter.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("HorasLectivas")>
    Public Property HorasLectivas() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivas)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.HorasLectivas, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property HorasLectivasHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.HorasLectivas).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' The read happens before the branch so that True over a stored count, for example 22,
            ' keeps 22 instead of resetting to 0.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivas)
            If Not value Then
                SetColumnValue(Columns.HorasLectivas, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.HorasLectivas, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("HorasNLectivas")>
    Public Property HorasNLectivas() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.HorasNLectivas)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.HorasNLectivas, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property HorasNLectivasHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.HorasNLectivas).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.HorasNLectivas)
            If Not value Then
                SetColumnValue(Columns.HorasNLectivas, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.HorasNLectivas, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' IDEscolaSituacao is read and written independently of the Escola column. Changing one does
    ''' not touch the other.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("IDEscolaSituacao")>
    Public Property IDEscolaSituacao() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.IDEscolaSituacao)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDEscolaSituacao, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property IDEscolaSituacaoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.IDEscolaSituacao).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.IDEscolaSituacao)
            If Not value Then
                SetColumnValue(Columns.IDEscolaSituacao, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.IDEscolaSituacao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null DescontaSS reads as False. TaxaSS is not touched by this flag, so a False or null
    ''' DescontaSS leaves any stored TaxaSS in place.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("DescontaSS")>
    Public Property DescontaSS() As Boolean
        Get
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.DescontaSS)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.DescontaSS, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property DescontaSSHasValue() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.DescontaSS).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.DescontaSS)
            If Not value Then
                SetColumnValue(Columns.DescontaSS, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.DescontaSS, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' TaxaSS is an Integer column flattened to 0 when null. A stored 0 and a null rate look the
    ''' same through this getter until TaxaSSHasValue is checked.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("TaxaSS")>
    Public Property TaxaSS() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.TaxaSS)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TaxaSS, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property TaxaSSHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.TaxaSS).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.TaxaSS)
            If Not value Then
                SetColumnValue(Columns.TaxaSS, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.TaxaSS, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null BIVitalicio reads as False, and assigning False makes the column non-null without
    ''' changing what the getter returns.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("BIVitalicio")>
    Public Property BIVitalicio() As Boolean
        Get
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.BIVitalicio)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.BIVitalicio, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property BIVitalicioHasValue() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.BIVitalicio).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.BIVitalicio)
            If Not value Then
                SetColumnValue(Columns.BIVitalicio, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.BIVitalicio, False)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("TipoCarreira")>
    Public Property TipoCarreira() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.TipoCarreira)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoCarreira, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting TipoCarreiraHasValue to False clears the column to null even if it held a number;
    ''' the getter then returns 0.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore>
    Public Property TipoCarreiraHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.TipoCarreira).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.TipoCarreira)
            If Not value Then
                SetColumnValue(Columns.TipoCarreira, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.TipoCarreira, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null AbonadoNestaEscola reads as False, so code testing only this getter treats unset and
    ''' False alike.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("AbonadoNestaEscola")>
    Public Property AbonadoNestaEscola() As Boolean
        Get
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.AbonadoNestaEscola)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.AbonadoNestaEscola, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property AbonadoNestaEscolaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.AbonadoNestaEscola).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.AbonadoNestaEscola)
            If Not value Then
                SetColumnValue(Columns.AbonadoNestaEscola, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.AbonadoNestaEscola, False)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("TipoVencEscaloes")>
    Public Property TipoVencEscaloes() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.TipoVencEscaloes)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoVencEscaloes, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rule as the other Integer companions. It reports null only from the column itself, not
    ''' from whether TipoVencEscaloes currently reads 0.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore>
    Public Property TipoVencEscaloesHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.TipoVencEscaloes).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.TipoVencEscaloes)
            If Not value Then
                SetColumnValue(Columns.TipoVencEscaloes, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.TipoVencEscaloes, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NumArquivo is held as a string, so any leading zeros or other characters are kept exactly as
    ''' assigned. A null column reads as Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("NumArquivo")>
    Public Property NumArquivo() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumArquivo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumArquivo, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("CentroCustos")>
    Public Property CentroCustos() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.CentroCustos)
            Return result.GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.CentroCustos, value)
        End Set
    End Property

    ''' <summary>
    ''' CentroCustosHasValue False with CentroCustos reading 0 means the column is null. True with 0
    ''' means a stored zero.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore>
    Public Property CentroCustosHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.CentroCustos).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.CentroCustos)
            If Not value Then
                SetColumnValue(Columns.CentroCustos, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.CentroCustos, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' No order between InicioVinculo and TermoVinculo is checked here. A TermoVinculo earlier than
    ''' InicioVinculo is stored as given.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("InicioVinculo")>
    Public Property InicioVinculo() As DateTime
        Get
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.InicioVinculo)
            Return result.GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.InicioVinculo, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property InicioVinculoHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.InicioVinculo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.InicioVinculo)
            If Not value Then
                SetColumnValue(Columns.InicioVinculo, Nothing)
            ElseIf value And Not result.HasValue Then
                ' Filling a null InicioVinculo writes 1900-01-01, the same date the getter already
                ' reports for null, so only InicioVinculoHasValue changes.
                SetColumnValue(Columns.InicioVinculo, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null TermoVinculo reads as 1900-01-01, which is earlier than any later date. A comparison
    ''' using this getter alone sees a null end as an early date, so check TermoVinculoHasValue
    ''' first.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("TermoVinculo")>
    Public Property TermoVinculo() As DateTime
        Get
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.TermoVinculo)
            Return result.GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.TermoVinculo, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public Property TermoVinculoHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.TermoVinculo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.TermoVinculo)
            If Not value Then
                SetColumnValue(Columns.TermoVinculo, Nothing)
            ElseIf value And Not result.HasValue Then
                ' As with the other date columns, this placeholder equals the getter's null
                ' default. Turning TermoVinculoHasValue on over a null column turns the 1900-01-01
                ' it already reported into a stored date.
                SetColumnValue(Columns.TermoVinculo, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

End Class
End Namespace
