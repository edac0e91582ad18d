' Exposes columns of the Pessoal record as typed properties that read and write through the
' SubSonic ActiveRecord base's GetColumnValue and SetColumnValue, so no column value is held in
' fields of this partial class. Most nullable columns come as a pair. The value property, marked
' as an XML attribute, turns a database null into 0, False or 1 January 1900. The XML-ignored
' ...HasValue property reports and controls whether the column is null. Callers that must tell a
' stored zero from a missing value read the HasValue property first, because writing the value
' property always makes the column non-null. String columns have no pair and pass through as
' stored.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
Partial Public Class Pessoal
    Inherits ActiveRecord(Of Pessoal)

#Region " Members "

    ''' <summary>
    ''' Only the nullness of the Falecimento column is handled here. XmlIgnore keeps this flag out
    ''' of XML output, as it does for each ...HasValue property in this region.
    ''' </summary>
    <XmlIgnore()> _
    Public Property FalecimentoHasValue() As Boolean
        Get
            ' True exactly when the stored column is non-null. A stored 1 January 1900 still
            ' reports True, since only nullness is tested and not the date itself.
            If MyBase.GetColumnValue(Of Nullable(Of System.DateTime))(Pessoal.Columns.Falecimento).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read before branching so that turning the flag on can leave an
            ' existing date alone.
            Dim c As Nullable(Of System.DateTime) = MyBase.GetColumnValue(Of Nullable(Of System.DateTime))(Pessoal.Columns.Falecimento)
            ' False clears the column to a database null whatever it held. Any stored date is
            ' discarded, and the getter above then reports False.
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Falecimento, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Reached only when the flag is turned on over a null column, where it stores 1
                ' January 1900 as a placeholder. Turning the flag on while a date is present
                ' changes nothing, so setting True twice never overwrites a real date.
                MyBase.SetColumnValue(Pessoal.Columns.Falecimento, New System.DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the value half of an integer pair, serialized as the XML attribute Vinculo. It
    ''' reports 0 when the column is null, so a reader that sees 0 cannot tell an empty column from
    ''' a stored zero without VinculoHasValue.
    ''' </summary>
    <XmlAttribute("Vinculo")> _
    Public Property Vinculo As Integer
        Get
            ' Reading the column as Nullable(Of Integer) lets the null case be detected here and
            ' mapped to 0, instead of the caller having to handle a missing value.
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Vinculo)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any assignment, including 0, stores a non-null value. After Vinculo = 0,
            ' VinculoHasValue reads True even though the getter returns the same 0 it gave for a
            ' null column.
            MyBase.SetColumnValue(Pessoal.Columns.Vinculo, value)
        End Set
    End Property


    ''' <summary>
    ''' Controls the nullness of Vinculo separately from its value. Setting this to False is the way
    ''' in this region to put the column back to null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VinculoHasValue() As Boolean
        Get
            ' Only nullness is tested, so a stored 0 and a stored 7 both report True.
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Vinculo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Vinculo)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Vinculo, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Switching the flag on over a null column stores 0. That matches what the Vinculo
                ' getter already returned, so the visible value stays 0 and only the flag changes
                ' from False to True.
                MyBase.SetColumnValue(Pessoal.Columns.Vinculo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Deleted column reads as False. When serialized to XML the getter runs, so a null
    ''' column is written as Deleted="false" rather than left out.
    ''' </summary>
    <XmlAttribute("Deleted")> _
    Public Property Deleted As Boolean
        Get
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.Deleted)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            MyBase.SetColumnValue(Pessoal.Columns.Deleted, value)
        End Set
    End Property


    ''' <summary>
    ''' Lets callers distinguish a Deleted column that was never set from one explicitly set to
    ''' False, which the Deleted getter reports identically.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.Deleted).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.Deleted)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Deleted, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Turning the flag on over a null column stores False, the same result the Deleted
                ' getter already gave, so no reader of Deleted sees a change.
                MyBase.SetColumnValue(Pessoal.Columns.Deleted, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date columns use 1 January 1900 for a missing value because the property type is a
    ''' non-nullable DateTime and cannot carry Nothing.
    ''' </summary>
    <XmlAttribute("DataEntradaEscola")> _
    Public Property DataEntradaEscola As System.DateTime
        Get
            Dim c As System.DateTime
            ' d holds the raw nullable column value; c is filled on both branches before the
            ' single return.
            Dim d As Nullable(Of System.DateTime) = MyBase.GetColumnValue(Of Nullable(Of System.DateTime))(Pessoal.Columns.DataEntradaEscola)
            If Not d.HasValue Then
                ' A null column returns 1900-01-01, and any stored date returns unchanged. Code
                ' that compares dates against this getter sees the placeholder as a real, very
                ' early date, so use DataEntradaEscolaHasValue to exclude it.
                c = New System.DateTime(1900, 1, 1)
            Else
                c = d.Value
            End If
            Return c
        End Get
        Set(ByVal value As System.DateTime)
            ' Assigning 1 January 1900 here stores it as a real value. The getter then returns the
            ' same date as for a null column, but DataEntradaEscolaHasValue reports True.
            MyBase.SetColumnValue(Pessoal.Columns.DataEntradaEscola, value)
        End Set
    End Property


    ''' <summary>
    ''' Setting this to False and then True leaves the column at the 1900 placeholder, not at the
    ''' date it held before it was cleared.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataEntradaEscolaHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of System.DateTime))(Pessoal.Columns.DataEntradaEscola).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of System.DateTime) = MyBase.GetColumnValue(Of Nullable(Of System.DateTime))(Pessoal.Columns.DataEntradaEscola)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.DataEntradaEscola, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Uses the same 1 January 1900 placeholder as the getter. Flipping the flag on
                ' over a null column therefore leaves DataEntradaEscola reading 1900-01-01 while
                ' the flag goes from False to True.
                MyBase.SetColumnValue(Pessoal.Columns.DataEntradaEscola, New System.DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the Vinculo pattern: null reads as 0, and any write, including 0, marks the column
    ''' as present.
    ''' </summary>
    <XmlAttribute("Nacionalidade")> _
    Public Property Nacionalidade As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Nacionalidade)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.Nacionalidade, value)
        End Set
    End Property


    ''' <summary>
    ''' Clearing this flag and setting it back to True leaves Nacionalidade at 0, because the
    ''' earlier value is lost once the column is set to null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NacionalidadeHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Nacionalidade).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Nacionalidade)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Nacionalidade, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Nacionalidade, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Distrito, Concelho and Freguesia are three independent integer columns, each defaulting to 0
    ''' on its own when null. Nothing in these properties relates one to another, so each must be
    ''' set and cleared separately.
    ''' </summary>
    <XmlAttribute("Distrito")> _
    Public Property Distrito As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Distrito)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.Distrito, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property DistritoHasValue() As Boolean
        Get
            ' Reports only whether Distrito is stored. A Distrito of 0 with this flag True is an
            ' explicit zero, while 0 with the flag False is a null column.
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Distrito).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Distrito)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Distrito, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Distrito, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Concelho")> _
    Public Property Concelho As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Concelho)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.Concelho, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property ConcelhoHasValue() As Boolean
        Get
            ' Concelho's flag tests its own column only; clearing Distrito leaves it unaffected.
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Concelho).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Concelho)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Concelho, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Concelho, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Freguesia")> _
    Public Property Freguesia As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Freguesia)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.Freguesia, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property FreguesiaHasValue() As Boolean
        Get
            ' A Freguesia written as 0 reports True here, just as any other stored number does.
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Freguesia).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Freguesia)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Freguesia, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Freguesia, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Provimento is an integer column separate from the string CodProvimentoME at the end of this
    ''' region. Setting one does not change the other.
    ''' </summary>
    <XmlAttribute("Provimento")> _
    Public Property Provimento As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Provimento)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.Provimento, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property ProvimentoHasValue() As Boolean
        Get
            ' Reports nullness only, so a caller checking whether Provimento was filled in should
            ' use this flag rather than compare the value with 0.
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Provimento).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Provimento)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Provimento, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Provimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Escola follows the same integer pattern: null reads as 0, and the companion flag below
    ''' decides whether 0 was stored or is only the default.
    ''' </summary>
    <XmlAttribute("Escola")> _
    Public Property Escola As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Escola)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.Escola, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property EscolaHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Escola).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Escola)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Escola, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Escola, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Situacao holds an integer while DescricaoSituacao below is a separate string column. The two
    ''' are stored independently, and neither setter updates the other.
    ''' </summary>
    <XmlAttribute("Situacao")> _
    Public Property Situacao As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Situacao)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.Situacao, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property SituacaoHasValue() As Boolean
        Get
            ' Tests the Situacao column alone; a DescricaoSituacao text has no bearing on the
            ' result.
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Situacao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Situacao)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Situacao, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Situacao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns have no HasValue companion and no placeholder. The getter returns the column
    ''' as the base reports it, so a null column is not replaced by an empty string here.
    ''' </summary>
    <XmlAttribute("DescricaoSituacao")> _
    Public Property DescricaoSituacao As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.DescricaoSituacao)
        End Get
        Set(ByVal value As String)
            ' The value is stored as given, with no trimming and no conversion between Nothing and
            ' an empty string.
            MyBase.SetColumnValue(Pessoal.Columns.DescricaoSituacao, value)
        End Set
    End Property

    ''' <summary>
    ''' A Boolean pair like Deleted: a null column reads as False, and the companion flag tells a
    ''' stored False from a missing one.
    ''' </summary>
    <XmlAttribute("SubstituicaoTemporaria")> _
    Public Property SubstituicaoTemporaria As Boolean
        Get
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.SubstituicaoTemporaria)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            MyBase.SetColumnValue(Pessoal.Columns.SubstituicaoTemporaria, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property SubstituicaoTemporariaHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.SubstituicaoTemporaria).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Clearing with False and then setting True again yields False, even if the column
            ' previously held True, because the clear discards the stored value first.
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.SubstituicaoTemporaria)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.SubstituicaoTemporaria, Nothing)
            ElseIf value And Not c.HasValue Then
                ' The ElseIf branch runs only when the flag is turned on and the column is null,
                ' so an existing True or False is left alone.
                MyBase.SetColumnValue(Pessoal.Columns.SubstituicaoTemporaria, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Acumulacao is held as a string, unlike the integer columns around it. Its content is not
    ''' parsed or checked here.
    ''' </summary>
    <XmlAttribute("Acumulacao")> _
    Public Property Acumulacao As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.Acumulacao)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal.Columns.Acumulacao, value)
        End Set
    End Property

    ''' <summary>
    ''' HorasLectivas and HorasNLectivas are stored separately and no total is kept. A caller adding
    ''' them gets 0 for either null column; for example, 22 and a null column sum to 22.
    ''' </summary>
    <XmlAttribute("HorasLectivas")> _
    Public Property HorasLectivas As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.HorasLectivas)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.HorasLectivas, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property HorasLectivasHasValue() As Boolean
        Get
            ' Use this before treating HorasLectivas as a count, since the getter cannot tell a
            ' null column from a stored 0.
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.HorasLectivas).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.HorasLectivas)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.HorasLectivas, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.HorasLectivas, 0)
            End If
        End Set
    End Property

    <XmlAttribute("HorasNLectivas")> _
    Public Property HorasNLectivas As Integer
        Get
            ' Same null-to-0 mapping as HorasLectivas, applied to its own column.
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.HorasNLectivas)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.HorasNLectivas, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property HorasNLectivasHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.HorasNLectivas).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.HorasNLectivas)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.HorasNLectivas, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.HorasNLectivas, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False, so XML output writes a never-set column as DescontaSS="false". Reading
    ''' that XML back assigns False through the setter, which leaves the column stored as an
    ''' explicit False with DescontaSSHasValue True.
    ''' </summary>
    <XmlAttribute("DescontaSS")> _
    Public Property DescontaSS As Boolean
        Get
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.DescontaSS)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            MyBase.SetColumnValue(Pessoal.Columns.DescontaSS, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property DescontaSSHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.DescontaSS).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.DescontaSS)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.DescontaSS, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.DescontaSS, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Another Boolean pair that maps null to False. The flag below is the only way to see whether
    ''' a value was ever stored.
    ''' </summary>
    <XmlAttribute("AbonadoNestaEscola")> _
    Public Property AbonadoNestaEscola As Boolean
        Get
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.AbonadoNestaEscola)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            MyBase.SetColumnValue(Pessoal.Columns.AbonadoNestaEscola, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property AbonadoNestaEscolaHasValue() As Boolean
        Get
            ' Only nullness is tested, so a stored False reports True here.
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.AbonadoNestaEscola).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.AbonadoNestaEscola)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.AbonadoNestaEscola, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.AbonadoNestaEscola, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept as a string, so any leading zeros or non-digit characters in the stored value come back
    ''' unchanged. No numeric conversion is applied.
    ''' </summary>
    <XmlAttribute("NumArquivo")> _
    Public Property NumArquivo As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.NumArquivo)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal.Columns.NumArquivo, value)
        End Set
    End Property

    ''' <summary>
    ''' A second integer column alongside Vinculo. The two have their own columns and flags, and a
    ''' value in one says nothing about the other.
    ''' </summary>
    <XmlAttribute("SegundoVinculo")> _
    Public Property SegundoVinculo As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.SegundoVinculo)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.SegundoVinculo, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property SegundoVinculoHasValue() As Boolean
        Get
            ' Clearing Vinculo does not touch this flag, and clearing this one does not touch
            ' Vinculo.
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.SegundoVinculo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.SegundoVinculo)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.SegundoVinculo, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.SegundoVinculo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' CLPre, CL1Ciclo, CL2Ciclo, CL3Ciclo and CLSec form a run of five integer columns with
    ''' identical handling. Summing their getters treats each null column as 0; for example, 5,
    ''' null, 3, null and 0 give 8.
    ''' </summary>
    <XmlAttribute("CLPre")> _
    Public Property CLPre As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.CLPre)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.CLPre, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property CLPreHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.CLPre).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.CLPre)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.CLPre, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.CLPre, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' CL1Ciclo uses its own column and flag; nothing in this property reads the other columns of
    ''' the run.
    ''' </summary>
    <XmlAttribute("CL1Ciclo")> _
    Public Property CL1Ciclo As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.CL1Ciclo)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.CL1Ciclo, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property CL1CicloHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.CL1Ciclo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.CL1Ciclo)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.CL1Ciclo, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.CL1Ciclo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' CL2Ciclo follows the same null-to-0 rule as the rest of the run.
    ''' </summary>
    <XmlAttribute("CL2Ciclo")> _
    Public Property CL2Ciclo As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.CL2Ciclo)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.CL2Ciclo, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property CL2CicloHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.CL2Ciclo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.CL2Ciclo)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.CL2Ciclo, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.CL2Ciclo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' CL3Ciclo follows the same null-to-0 rule as the rest of the run.
    ''' </summary>
    <XmlAttribute("CL3Ciclo")> _
    Public Property CL3Ciclo As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.CL3Ciclo)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.CL3Ciclo, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property CL3CicloHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.CL3Ciclo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.CL3Ciclo)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.CL3Ciclo, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.CL3Ciclo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' CLSec closes the run of five. Each member must be cleared through its own HasValue flag.
    ''' </summary>
    <XmlAttribute("CLSec")> _
    Public Property CLSec As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.CLSec)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.CLSec, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property CLSecHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.CLSec).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.CLSec)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.CLSec, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.CLSec, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' ApoioPre, Apoio1Ciclo, Apoio2Ciclo, Apoio3Ciclo and ApoioSec follow the same pattern as the
    ''' CL run. Each has its own HasValue flag, so clearing one leaves every other column untouched.
    ''' </summary>
    <XmlAttribute("ApoioPre")> _
    Public Property ApoioPre As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.ApoioPre)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.ApoioPre, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property ApoioPreHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.ApoioPre).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.ApoioPre)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.ApoioPre, Nothing)
            ElseIf value And Not c.HasValue Then
                ' As in the other integer flags, turning this on over a null column stores 0, and
                ' the ApoioPre getter keeps returning 0.
                MyBase.SetColumnValue(Pessoal.Columns.ApoioPre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Apoio1Ciclo")> _
    Public Property Apoio1Ciclo As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Apoio1Ciclo)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.Apoio1Ciclo, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property Apoio1CicloHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Apoio1Ciclo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Apoio1Ciclo)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Apoio1Ciclo, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Apoio1Ciclo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Apoio2Ciclo")> _
    Public Property Apoio2Ciclo As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Apoio2Ciclo)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.Apoio2Ciclo, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property Apoio2CicloHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Apoio2Ciclo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Apoio2Ciclo)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Apoio2Ciclo, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Apoio2Ciclo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Apoio3Ciclo")> _
    Public Property Apoio3Ciclo As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Apoio3Ciclo)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.Apoio3Ciclo, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property Apoio3CicloHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Apoio3Ciclo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Apoio3Ciclo)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Apoio3Ciclo, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Apoio3Ciclo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' ApoioSec is the last integer column in this region. Null reads as 0 here too.
    ''' </summary>
    <XmlAttribute("ApoioSec")> _
    Public Property ApoioSec As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.ApoioSec)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.ApoioSec, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property ApoioSecHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.ApoioSec).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.ApoioSec)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.ApoioSec, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.ApoioSec, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' InicioContrato and TermoContrato both return 1 January 1900 when null. A comparison between
    ''' them therefore sees equal dates when both are missing, and a null start against a recent end
    ''' date appears to span more than a century, so check both HasValue flags before computing a
    ''' span.
    ''' </summary>
    <XmlAttribute("InicioContrato")> _
    Public Property InicioContrato As System.DateTime
        Get
            Dim c As System.DateTime
            Dim d As Nullable(Of System.DateTime) = MyBase.GetColumnValue(Of Nullable(Of System.DateTime))(Pessoal.Columns.InicioContrato)
            If Not d.HasValue Then
                c = New System.DateTime(1900, 1, 1)
            Else
                c = d.Value
            End If
            Return c
        End Get
        Set(ByVal value As System.DateTime)
            ' An explicit 1 January 1900 is stored as a real value, and InicioContratoHasValue
            ' reports True for it.
            MyBase.SetColumnValue(Pessoal.Columns.InicioContrato, value)
        End Set
    End Property


    <XmlIgnore()> _
    Public Property InicioContratoHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of System.DateTime))(Pessoal.Columns.InicioContrato).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of System.DateTime) = MyBase.GetColumnValue(Of Nullable(Of System.DateTime))(Pessoal.Columns.InicioContrato)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.InicioContrato, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Uses the same placeholder as the getter, so turning the flag on over a null
                ' column keeps InicioContrato reading 1 January 1900.
                MyBase.SetColumnValue(Pessoal.Columns.InicioContrato, New System.DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same date handling as InicioContrato, applied to its own column; neither property checks
    ''' that the end follows the start.
    ''' </summary>
    <XmlAttribute("TermoContrato")> _
    Public Property TermoContrato As System.DateTime
        Get
            Dim c As System.DateTime
            Dim d As Nullable(Of System.DateTime) = MyBase.GetColumnValue(Of Nullable(Of System.DateTime))(Pessoal.Columns.TermoContrato)
            If Not d.HasValue Then
                c = New System.DateTime(1900, 1, 1)
            Else
                c = d.Value
            End If
            Return c
        End Get
        Set(ByVal value As System.DateTime)
            MyBase.SetColumnValue(Pessoal.Columns.TermoContrato, value)
        End Set
    End Property


    ''' <summary>
    ''' Clearing this flag discards the stored end date. Setting it to True afterwards restores only
    ''' the 1900 placeholder, not the earlier date.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TermoContratoHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of System.DateTime))(Pessoal.Columns.TermoContrato).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of System.DateTime) = MyBase.GetColumnValue(Of Nullable(Of System.DateTime))(Pessoal.Columns.TermoContrato)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.TermoContrato, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Reached only when turning the flag on over a null column. A TermoContrato
                ' already holding a date is left unchanged.
                MyBase.SetColumnValue(Pessoal.Columns.TermoContrato, New System.DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' A string column like DescricaoSituacao, Acumulacao and NumArquivo: it has no HasValue
    ''' companion and no placeholder. Its XML attribute name matches the property name, so renaming
    ''' the property alone leaves the XML attribute name as it was.
    ''' </summary>
    <XmlAttribute("CodProvimentoME")> _
    Public Property CodProvimentoME As String
        Get
            ' Returned without trimming or case change, so comparisons against it must match the
            ' stored text exactly.
            Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.CodProvimentoME)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal.Columns.CodProvimentoME, value)
        End Set
    End Property

#End Region

End Class
End Namespace
