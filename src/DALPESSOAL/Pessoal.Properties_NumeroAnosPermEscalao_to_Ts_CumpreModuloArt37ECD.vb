' Exposes columns of the Pessoal ActiveRecord as typed properties that read and write through the
' base class's GetColumnValue and SetColumnValue, keyed by the Pessoal.Columns entries. Nullable
' columns come in pairs. The value property returns a fixed default (False, 0, 0.0 or 1 January
' 1900) when the column is null, and it always stores a non-null value. Its HasValue companion
' reports whether the column is non-null; setting it either clears the column to null or seeds
' that same default, but only when the column is still null. String properties pass the column
' through with no default. Value properties serialize as XML attributes while the HasValue
' companions are XmlIgnore'd, so XML carries the defaulted value and not whether the column was
' null; between the two members of a pair, the last write decides the stored state.
Imports SubSonic.Schema
Imports SubSonic
Imports SubSonic.utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization
Imports LorroTix.Validacoes

Namespace LorroTix.DALPESSOAL
Partial Public Class Pessoal
    Inherits ActiveRecord(Of Pessoal)

#Region " Default Settings "
#End Region

#Region " Ctors "
#End Region

#Region " Schema and Query Accessor  "
#End Region

#Region " Props "

    ''' <summary>
    ''' Null-state flag for the RecebeDuodecimosSFN column, read as a nullable Boolean. Reading it
    ''' tells whether the column holds any Boolean. Writing it either clears the column or seeds it
    ''' with False.
    ''' </summary>
    <XmlIgnore()>
    Public Property RecebeDuodecimosSFNHasValue() As Boolean
        Get
            ' A stored False still counts as present, so this returns True for both True and
            ' False; only a null column gives False.
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.RecebeDuodecimosSFN).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read before branching because only the True branch needs it, to
            ' decide whether a seed write is allowed; the clearing branch ignores it.
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.RecebeDuodecimosSFN)
            ' Setting False clears the column to null whatever it held. For example, a stored True
            ' becomes null, and the flag then reads False.
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.RecebeDuodecimosSFN, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Setting True writes False only when the column is null, so a stored True or
                ' False survives. Repeating the assignment writes at most once.
                MyBase.SetColumnValue(Pessoal.Columns.RecebeDuodecimosSFN, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Serialized as an XML attribute through this getter, so a null column is written to XML as 0
    ''' and the null state is not carried.
    ''' </summary>
    <XmlAttribute("NumeroAnosPermEscalao")>
    Public Property NumeroAnosPermEscalao() As Integer
        Get
            ' Reading as Nullable(Of Integer) keeps null distinguishable, so the branch below can
            ' substitute 0 instead of passing the null on.
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.NumeroAnosPermEscalao)
            ' A null column and a stored 0 both return 0 here; only NumeroAnosPermEscalaoHasValue
            ' tells them apart.
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Every assignment, including 0, stores a non-null value, so
            ' NumeroAnosPermEscalaoHasValue reads True afterwards.
            MyBase.SetColumnValue(Pessoal.Columns.NumeroAnosPermEscalao, value)
        End Set
    End Property

    ''' <summary>
    ''' Null-state flag for NumeroAnosPermEscalao; XmlIgnore keeps it out of the serialized form,
    ''' which carries only the defaulted number.
    ''' </summary>
    <XmlIgnore()>
    Public Property NumeroAnosPermEscalaoHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.NumeroAnosPermEscalao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.NumeroAnosPermEscalao)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.NumeroAnosPermEscalao, Nothing)
            ElseIf value And Not c.HasValue Then
                ' The seed is 0, the same value the getter returns for null. Turning the flag on
                ' for a null column therefore changes whether a value is stored, not what
                ' NumeroAnosPermEscalao reads.
                MyBase.SetColumnValue(Pessoal.Columns.NumeroAnosPermEscalao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads False for a null column, so a False result does not show whether a value was ever
    ''' recorded.
    ''' </summary>
    <XmlAttribute("ProfessorTitular")>
    Public Property ProfessorTitular() As Boolean
        Get
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.ProfessorTitular)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Assigning False stores an explicit False rather than null; to return the column to
            ' null, set ProfessorTitularHasValue to False instead.
            MyBase.SetColumnValue(Pessoal.Columns.ProfessorTitular, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for ProfessorTitular nullness. Order of writes matters: setting ProfessorTitular to
    ''' True and then this flag to False leaves the column null, while the reverse order leaves
    ''' True.
    ''' </summary>
    <XmlIgnore()>
    Public Property ProfessorTitularHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.ProfessorTitular).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.ProfessorTitular)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.ProfessorTitular, Nothing)
            ElseIf value And Not c.HasValue Then
                ' For a null column this stores False, the answer the getter already gave, so only
                ' the stored state changes.
                MyBase.SetColumnValue(Pessoal.Columns.ProfessorTitular, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String column passed through unchanged in both directions. No default is substituted and no
    ''' check is applied here, unlike the typed properties.
    ''' </summary>
    <XmlAttribute("TelemovelInstitucional")>
    Public Property TelemovelInstitucional() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.TelemovelInstitucional)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal.Columns.TelemovelInstitucional, value)
        End Set
    End Property

    ''' <summary>
    ''' Plain string pass-through with the same behaviour as TelemovelInstitucional; any format
    ''' checking has to happen before assignment.
    ''' </summary>
    <XmlAttribute("EmailInstitucional")>
    Public Property EmailInstitucional() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.EmailInstitucional)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal.Columns.EmailInstitucional, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False, and every assignment stores a non-null Boolean.
    ''' </summary>
    <XmlAttribute("RecebeSubFeriasMultimoeda")>
    Public Property RecebeSubFeriasMultimoeda() As Boolean
        Get
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.RecebeSubFeriasMultimoeda)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            MyBase.SetColumnValue(Pessoal.Columns.RecebeSubFeriasMultimoeda, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the shared flag pattern. For example, with the column null, setting this True stores
    ''' False, RecebeSubFeriasMultimoeda still reads False, and this flag now reads True.
    ''' </summary>
    <XmlIgnore()>
    Public Property RecebeSubFeriasMultimoedaHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.RecebeSubFeriasMultimoeda).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.RecebeSubFeriasMultimoeda)
            If Not value Then
                ' Clearing also runs when the column is already null; it just writes null again.
                MyBase.SetColumnValue(Pessoal.Columns.RecebeSubFeriasMultimoeda, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.RecebeSubFeriasMultimoeda, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same handling as RecebeSubFeriasMultimoeda: a null column reads False, and assignments
    ''' always store a non-null Boolean.
    ''' </summary>
    <XmlAttribute("RecebeSubNatalMultimoeda")>
    Public Property RecebeSubNatalMultimoeda() As Boolean
        Get
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.RecebeSubNatalMultimoeda)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            MyBase.SetColumnValue(Pessoal.Columns.RecebeSubNatalMultimoeda, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullness flag for RecebeSubNatalMultimoeda, excluded from XML by XmlIgnore so only the
    ''' defaulted Boolean is serialized.
    ''' </summary>
    <XmlIgnore()>
    Public Property RecebeSubNatalMultimoedaHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.RecebeSubNatalMultimoeda).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.RecebeSubNatalMultimoeda)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.RecebeSubNatalMultimoeda, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Seeding happens only from null; a stored True is never overwritten by turning
                ' the flag on.
                MyBase.SetColumnValue(Pessoal.Columns.RecebeSubNatalMultimoeda, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String passed through as stored; a null column is not turned into an empty string here.
    ''' </summary>
    <XmlAttribute("DescricaoCessacaoFuncoes")>
    Public Property DescricaoCessacaoFuncoes() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.DescricaoCessacaoFuncoes)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal.Columns.DescricaoCessacaoFuncoes, value)
        End Set
    End Property

    ''' <summary>
    ''' Kept as a string, so any leading zeros or non-digit characters are preserved exactly as
    ''' assigned.
    ''' </summary>
    <XmlAttribute("NumeroBeneficiarioSistSaude")>
    Public Property NumeroBeneficiarioSistSaude() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.NumeroBeneficiarioSistSaude)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal.Columns.NumeroBeneficiarioSistSaude, value)
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False when null. Callers that must treat a missing value differently from False
    ''' need IRSArt12AHasValue.
    ''' </summary>
    <XmlAttribute("IRSArt12A")>
    Public Property IRSArt12A() As Boolean
        Get
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.IRSArt12A)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            MyBase.SetColumnValue(Pessoal.Columns.IRSArt12A, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for IRSArt12A. Setting it False after assigning IRSArt12A = True discards the True and
    ''' leaves the column null.
    ''' </summary>
    <XmlIgnore()>
    Public Property IRSArt12AHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.IRSArt12A).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.IRSArt12A)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.IRSArt12A, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.IRSArt12A, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False, so a record with nothing stored behaves exactly like one explicitly set
    ''' to False for any caller reading only this property.
    ''' </summary>
    <XmlAttribute("ExportaDadosSIGA")>
    Public Property ExportaDadosSIGA() As Boolean
        Get
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.ExportaDadosSIGA)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            MyBase.SetColumnValue(Pessoal.Columns.ExportaDadosSIGA, value)
        End Set
    End Property

    ''' <summary>
    ''' Seeding with False when the flag is turned on keeps ExportaDadosSIGA reading False, so the
    ''' flag can be set without changing the exported decision.
    ''' </summary>
    <XmlIgnore()>
    Public Property ExportaDadosSIGAHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.ExportaDadosSIGA).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.ExportaDadosSIGA)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.ExportaDadosSIGA, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.ExportaDadosSIGA, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False; any assignment stores a non-null Boolean.
    ''' </summary>
    <XmlAttribute("ReduzTaxaCreditoHabit")>
    Public Property ReduzTaxaCreditoHabit() As Boolean
        Get
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.ReduzTaxaCreditoHabit)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            MyBase.SetColumnValue(Pessoal.Columns.ReduzTaxaCreditoHabit, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for ReduzTaxaCreditoHabit. After clearing, ReduzTaxaCreditoHabit reads False until a
    ''' value is assigned or this flag is turned back on.
    ''' </summary>
    <XmlIgnore()>
    Public Property ReduzTaxaCreditoHabitHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.ReduzTaxaCreditoHabit).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.ReduzTaxaCreditoHabit)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.ReduzTaxaCreditoHabit, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.ReduzTaxaCreditoHabit, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null and stored False both read False here.
    ''' </summary>
    <XmlAttribute("IRSJovem")>
    Public Property IRSJovem() As Boolean
        Get
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.IRSJovem)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            MyBase.SetColumnValue(Pessoal.Columns.IRSJovem, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for IRSJovem. Turning it on for a null column stores False, and turning it off clears
    ''' whatever IRSJovem held.
    ''' </summary>
    <XmlIgnore()>
    Public Property IRSJovemHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.IRSJovem).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.IRSJovem)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.IRSJovem, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.IRSJovem, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Double column that reads 0.0 when null. A stored 0.0 looks identical, so
    ''' IRSJovemReducaoHasValue is the only way to tell the two apart.
    ''' </summary>
    <XmlAttribute("IRSJovemReducao")>
    Public Property IRSJovemReducao() As Double
        Get
            Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.IRSJovemReducao)
            If Not c.HasValue Then
                Return 0.0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The Double is stored as given with no range enforced here, so negative or very large
            ' values are written unchanged.
            MyBase.SetColumnValue(Pessoal.Columns.IRSJovemReducao, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for IRSJovemReducao, excluded from XML, so the serialized attribute shows 0 for a null
    ''' column.
    ''' </summary>
    <XmlIgnore()>
    Public Property IRSJovemReducaoHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.IRSJovemReducao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.IRSJovemReducao)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.IRSJovemReducao, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Seeds the literal 0, which reads back through the getter as 0.0, the same value
                ' a null column gives.
                MyBase.SetColumnValue(Pessoal.Columns.IRSJovemReducao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer column; null reads as 0.
    ''' </summary>
    <XmlAttribute("IRSAdicionalParcAbater")>
    Public Property IRSAdicionalParcAbater() As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.IRSAdicionalParcAbater)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.IRSAdicionalParcAbater, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for IRSAdicionalParcAbater. Example: with the column holding 150, setting this True
    ''' leaves 150, while setting it False makes the column null and IRSAdicionalParcAbater then
    ''' reads 0.
    ''' </summary>
    <XmlIgnore()>
    Public Property IRSAdicionalParcAbaterHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.IRSAdicionalParcAbater).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.IRSAdicionalParcAbater)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.IRSAdicionalParcAbater, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.IRSAdicionalParcAbater, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the Boolean flags, this column is typed String and passed through as is, with no
    ''' default substituted.
    ''' </summary>
    <XmlAttribute("ConjugueDeficiente")>
    Public Property ConjugueDeficiente() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.ConjugueDeficiente)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal.Columns.ConjugueDeficiente, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0. Code that treats 0 as empty handles a null and a stored 0 the same way;
    ''' only Fk_QZPNovoHasValue separates them.
    ''' </summary>
    <XmlAttribute("Fk_QZPNovo")>
    Public Property Fk_QZPNovo() As Integer
        Get
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Fk_QZPNovo)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal.Columns.Fk_QZPNovo, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for Fk_QZPNovo. Clearing it makes Fk_QZPNovo read 0 again, indistinguishable by value
    ''' from a stored 0.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_QZPNovoHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Fk_QZPNovo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Fk_QZPNovo)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Fk_QZPNovo, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Seeding with 0 for a null column stores 0 explicitly, so the flag then reads
                ' True while Fk_QZPNovo still reads 0.
                MyBase.SetColumnValue(Pessoal.Columns.Fk_QZPNovo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns 1 January 1900 when the column is null rather than Nothing or DateTime.MinValue.
    ''' Date arithmetic on an unset record, such as years elapsed since this date, therefore yields
    ''' a large number instead of failing, unless the caller checks DataIngressoCarreiraHasValue
    ''' first.
    ''' </summary>
    <XmlAttribute("DataIngressoCarreira")>
    Public Property DataIngressoCarreira() As DateTime
        Get
            Dim c As DateTime
            Dim d As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.DataIngressoCarreira)
            If Not d.HasValue Then
                ' The sentinel has no time part, so comparing with New DateTime(1900, 1, 1)
                ' detects the default. A genuinely stored 1 January 1900 would compare equal too.
                c = New DateTime(1900, 1, 1)
            Else
                c = d.Value
            End If
            Return c
        End Get
        Set(ByVal value As DateTime)
            MyBase.SetColumnValue(Pessoal.Columns.DataIngressoCarreira, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for DataIngressoCarreira; it is the reliable test for an unset date, since the getter
    ''' never returns null.
    ''' </summary>
    <XmlIgnore()>
    Public Property DataIngressoCarreiraHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.DataIngressoCarreira).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.DataIngressoCarreira)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.DataIngressoCarreira, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Seeds the same 1900-01-01 sentinel the getter returns for null. After this the
                ' sentinel is a stored value, and the flag reads True even though the date looks
                ' unset.
                MyBase.SetColumnValue(Pessoal.Columns.DataIngressoCarreira, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Double column that keeps fractional values as stored; null reads as 0.0.
    ''' </summary>
    <XmlAttribute("Ts_NumDias1P")>
    Public Property Ts_NumDias1P() As Double
        Get
            Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_NumDias1P)
            If Not c.HasValue Then
                Return 0.0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Double)
            MyBase.SetColumnValue(Pessoal.Columns.Ts_NumDias1P, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for Ts_NumDias1P. Example: assigning 12.5 makes this True; setting this False then
    ''' clears the column, and Ts_NumDias1P reads 0.0.
    ''' </summary>
    <XmlIgnore()>
    Public Property Ts_NumDias1PHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_NumDias1P).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_NumDias1P)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_NumDias1P, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_NumDias1P, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same Double pattern as Ts_NumDias1P; a null column reads 0.0.
    ''' </summary>
    <XmlAttribute("Ts_NumDias2P")>
    Public Property Ts_NumDias2P() As Double
        Get
            Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_NumDias2P)
            If Not c.HasValue Then
                Return 0.0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Double)
            MyBase.SetColumnValue(Pessoal.Columns.Ts_NumDias2P, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for Ts_NumDias2P; turning it on for a null column stores 0, which reads back as 0.0.
    ''' </summary>
    <XmlIgnore()>
    Public Property Ts_NumDias2PHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_NumDias2P).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_NumDias2P)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_NumDias2P, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_NumDias2P, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads 0.0, so sums over several of these Double columns treat unset entries as zero
    ''' without any extra check.
    ''' </summary>
    <XmlAttribute("Ts_NumDiasTrans")>
    Public Property Ts_NumDiasTrans() As Double
        Get
            Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_NumDiasTrans)
            If Not c.HasValue Then
                Return 0.0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Double)
            MyBase.SetColumnValue(Pessoal.Columns.Ts_NumDiasTrans, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for Ts_NumDiasTrans, excluded from XML so the attribute shows 0 when the column is
    ''' null.
    ''' </summary>
    <XmlIgnore()>
    Public Property Ts_NumDiasTransHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_NumDiasTrans).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_NumDiasTrans)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_NumDiasTrans, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_NumDiasTrans, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Double column; null reads 0.0, and assignments store the value unchanged.
    ''' </summary>
    <XmlAttribute("Ts_NumDiasArt74")>
    Public Property Ts_NumDiasArt74() As Double
        Get
            Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_NumDiasArt74)
            If Not c.HasValue Then
                Return 0.0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Double)
            MyBase.SetColumnValue(Pessoal.Columns.Ts_NumDiasArt74, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for Ts_NumDiasArt74. Clearing discards any stored amount, and seeding only fills a null
    ''' column.
    ''' </summary>
    <XmlIgnore()>
    Public Property Ts_NumDiasArt74HasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_NumDiasArt74).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_NumDiasArt74)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_NumDiasArt74, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_NumDiasArt74, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False, so records with nothing stored are treated as False by callers that
    ''' read only this property.
    ''' </summary>
    <XmlAttribute("ExportarParaIGEFE")>
    Public Property ExportarParaIGEFE() As Boolean
        Get
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.ExportarParaIGEFE)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            MyBase.SetColumnValue(Pessoal.Columns.ExportarParaIGEFE, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for ExportarParaIGEFE. Seeding False when turned on keeps the read value unchanged
    ''' while making the column non-null.
    ''' </summary>
    <XmlIgnore()>
    Public Property ExportarParaIGEFEHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.ExportarParaIGEFE).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.ExportarParaIGEFE)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.ExportarParaIGEFE, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.ExportarParaIGEFE, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String passed through as stored, so identifier text keeps its exact form, including leading
    ''' zeros.
    ''' </summary>
    <XmlAttribute("Igefe_IDPessoaUnica")>
    Public Property Igefe_IDPessoaUnica() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.Igefe_IDPessoaUnica)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal.Columns.Igefe_IDPessoaUnica, value)
        End Set
    End Property

    ''' <summary>
    ''' Plain string pass-through; no trimming or validation is done here.
    ''' </summary>
    <XmlAttribute("Igefe_UORespDados")>
    Public Property Igefe_UORespDados() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.Igefe_UORespDados)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal.Columns.Igefe_UORespDados, value)
        End Set
    End Property

    ''' <summary>
    ''' String pass-through like the other Igefe_ columns; the value is stored exactly as assigned.
    ''' </summary>
    <XmlAttribute("Igefe_NumMecanDGRHE")>
    Public Property Igefe_NumMecanDGRHE() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.Igefe_NumMecanDGRHE)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal.Columns.Igefe_NumMecanDGRHE, value)
        End Set
    End Property

    ''' <summary>
    ''' Returns 1 January 1900 when null. A check such as whether this date is before today would
    ''' therefore be true for an unset record unless DataParaProximaProgressaoHasValue is tested
    ''' first.
    ''' </summary>
    <XmlAttribute("DataParaProximaProgressao")>
    Public Property DataParaProximaProgressao() As DateTime
        Get
            Dim c As DateTime
            Dim d As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.DataParaProximaProgressao)
            If Not d.HasValue Then
                ' Same sentinel as DataIngressoCarreira, so both dates report unset the same way.
                c = New DateTime(1900, 1, 1)
            Else
                c = d.Value
            End If
            Return c
        End Get
        Set(ByVal value As DateTime)
            MyBase.SetColumnValue(Pessoal.Columns.DataParaProximaProgressao, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for DataParaProximaProgressao; it is the dependable test for an unset date, because the
    ''' getter always returns a date.
    ''' </summary>
    <XmlIgnore()>
    Public Property DataParaProximaProgressaoHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.DataParaProximaProgressao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.DataParaProximaProgressao)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.DataParaProximaProgressao, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Seeding stores the 1900-01-01 sentinel, after which the column is non-null but
                ' still reads as the default date.
                MyBase.SetColumnValue(Pessoal.Columns.DataParaProximaProgressao, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False; assignments store an explicit Boolean.
    ''' </summary>
    <XmlAttribute("DocenteContrAposAposent")>
    Public Property DocenteContrAposAposent() As Boolean
        Get
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.DocenteContrAposAposent)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            MyBase.SetColumnValue(Pessoal.Columns.DocenteContrAposAposent, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for DocenteContrAposAposent. Turning it off clears the column to null; turning it on
    ''' stores False only if the column was null.
    ''' </summary>
    <XmlIgnore()>
    Public Property DocenteContrAposAposentHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.DocenteContrAposAposent).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.DocenteContrAposAposent)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.DocenteContrAposAposent, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.DocenteContrAposAposent, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String column passed through unchanged, with no default for null.
    ''' </summary>
    <XmlAttribute("MyBrivozaID")>
    Public Property MyBrivozaID() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.MyBrivozaID)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal.Columns.MyBrivozaID, value)
        End Set
    End Property

    ''' <summary>
    ''' Double column; null reads 0.0, the same value as a stored zero.
    ''' </summary>
    <XmlAttribute("Ts_CalculoCongelamento1P")>
    Public Property Ts_CalculoCongelamento1P() As Double
        Get
            Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_CalculoCongelamento1P)
            If Not c.HasValue Then
                Return 0.0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Double)
            MyBase.SetColumnValue(Pessoal.Columns.Ts_CalculoCongelamento1P, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for Ts_CalculoCongelamento1P. Seeding writes 0 for a null column, so values computed
    ''' from the getter stay the same.
    ''' </summary>
    <XmlIgnore()>
    Public Property Ts_CalculoCongelamento1PHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_CalculoCongelamento1P).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_CalculoCongelamento1P)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_CalculoCongelamento1P, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_CalculoCongelamento1P, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same Double handling as Ts_CalculoCongelamento1P; null reads 0.0.
    ''' </summary>
    <XmlAttribute("Ts_CalculoCongelamento2P")>
    Public Property Ts_CalculoCongelamento2P() As Double
        Get
            Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_CalculoCongelamento2P)
            If Not c.HasValue Then
                Return 0.0
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Double)
            MyBase.SetColumnValue(Pessoal.Columns.Ts_CalculoCongelamento2P, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for Ts_CalculoCongelamento2P, excluded from XML, so the attribute shows 0 for a null
    ''' column.
    ''' </summary>
    <XmlIgnore()>
    Public Property Ts_CalculoCongelamento2PHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_CalculoCongelamento2P).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_CalculoCongelamento2P)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_CalculoCongelamento2P, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_CalculoCongelamento2P, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False, so an unset record does not count as True here.
    ''' </summary>
    <XmlAttribute("Ts_BeneficiaDL74")>
    Public Property Ts_BeneficiaDL74() As Boolean
        Get
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.Ts_BeneficiaDL74)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            MyBase.SetColumnValue(Pessoal.Columns.Ts_BeneficiaDL74, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for Ts_BeneficiaDL74. Turning it on for a null column stores False.
    ''' </summary>
    <XmlIgnore()>
    Public Property Ts_BeneficiaDL74HasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.Ts_BeneficiaDL74).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.Ts_BeneficiaDL74)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_BeneficiaDL74, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_BeneficiaDL74, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False; each assignment stores a non-null Boolean.
    ''' </summary>
    <XmlAttribute("Ts_FormacaoB18002577F")>
    Public Property Ts_FormacaoB18002577F() As Boolean
        Get
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.Ts_FormacaoB18002577F)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            MyBase.SetColumnValue(Pessoal.Columns.Ts_FormacaoB18002577F, value)
        End Set
    End Property

    ''' <summary>
    ''' Flag for Ts_FormacaoB18002577F. Clearing it after assigning True leaves the column null, and
    ''' the property then reads False.
    ''' </summary>
    <XmlIgnore()>
    Public Property Ts_FormacaoB18002577FHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.Ts_FormacaoB18002577F).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.Ts_FormacaoB18002577F)
            If Not value Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_FormacaoB18002577F, Nothing)
            ElseIf value And Not c.HasValue Then
                MyBase.SetColumnValue(Pessoal.Columns.Ts_FormacaoB18002577F, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Serialized as an XML attribute from this getter, so a null column appears in XML as False.
    ''' </summary>
    <XmlAttribute("Ts_CumpreModuloArt37ECD")>
    Public Property Ts_CumpreModuloArt37ECD() As Boolean
        Get
            ' Reads through Nullable(Of Boolean) so a null column can be mapped to False below
            ' instead of being passed on.
            Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.Ts_CumpreModuloArt37ECD)
            If Not c.HasValue Then
                Return False
            Else
                Return c.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Any assignment, including False, stores a non-null Boolean; callers reading only
            ' this property cannot tell a null column from a stored False.
            MyBase.SetColumnValue(Pessoal.Columns.Ts_CumpreModuloArt37ECD, value)
        End Set
    End Property

#End Region

End Class
End Namespace
