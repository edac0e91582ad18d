' Exposes a block of columns on the Pessoal SubSonic active record as typed properties, each
' reading and writing its column through GetColumnValue and SetColumnValue keyed by the matching
' Columns entry. Integer, Double and Boolean columns come in pairs. The value property turns a
' null column into the type's default on read and always passes a non-null value on write. Its
' HasValue companion reports whether the column is null and is the only member here that can make
' it null again. String columns are passed straight through without a companion, XmlAttribute
' names each value property's attribute for XML serialization, and XmlIgnore keeps every HasValue
' flag out of the XML.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization


Namespace LorroTix.DALVENC
Partial Public Class Pessoal
    Inherits ActiveRecord(Of Pessoal)

#Region " Data Properties "

    ''' <summary>
    ''' Nullable Integer column exposed as a plain Integer. Reads and writes go through the record's
    ''' column store, so the property holds no field of its own and reflects whatever was last
    ''' loaded or assigned. Pair it with CLPreHasValue whenever null and zero must be told apart,
    ''' since this getter alone cannot show the difference.
    ''' </summary>
    <XmlAttribute("CLPre")> _
        Public Property CLPre() As Integer
        Get
            ' Reading as Nullable(Of Integer) lets a database null come back as an empty nullable
            ' that can be tested, instead of being forced into an Integer first.
            Dim z As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CLPre)
            If z Is Nothing Then
                ' Return Nothing from an Integer property yields 0, so a record whose CLPre is
                ' null and one holding 0 both return 0 here. Anything that only reads this
                ' property, XML serialization included, therefore sees 0 for a null column.
                Return Nothing
            Else
                Return CType(z, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            ' Every assignment passes a real Integer, so writing here can never put the column
            ' back to null; after CLPre = 5, CLPreHasValue reads True. To end up with a null
            ' column, set CLPreHasValue to False after any value assignment, because a later
            ' assignment fills it again.
            SetColumnValue(Columns.CLPre, value)
        End Set
    End Property

    ''' <summary>
    ''' Companion flag for CLPre. XmlIgnore keeps it out of serialized XML, so only the CLPre
    ''' attribute travels and deserializing never runs this setter.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CLPreHasValue() As Boolean
        Get
            ' True exactly when the stored value is not null, which is the only way in this class
            ' to tell a stored 0 from a missing value.
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.CLPre).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first so that setting True can leave an existing number
            ' untouched.
            Dim m As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CLPre)
            If value = False Then
                ' False clears the column to null whatever it held, so the next CLPre read returns
                ' 0 and this flag reads False.
                SetColumnValue(Columns.CLPre, Nothing)
            ElseIf value And Not m.HasValue Then
                ' True seeds 0 only when the column is null; with 7 already stored the setter does
                ' nothing and 7 remains, so setting True a second time changes nothing.
                SetColumnValue(Columns.CLPre, CInt(0))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable-Integer handling as CLPre: the getter maps null to 0, the setter always stores
    ''' the given number, and CL1CicloHasValue is the way to detect or restore null.
    ''' </summary>
    <XmlAttribute("CL1Ciclo")> _
        Public Property CL1Ciclo() As Integer
        Get
            Dim z As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CL1Ciclo)
            If z Is Nothing Then
                ' A null CL1Ciclo reads as 0 here; check CL1CicloHasValue before treating 0 as a
                ' real value.
                Return Nothing
            Else
                Return CType(z, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.CL1Ciclo, value)
        End Set
    End Property

    ''' <summary>
    ''' Kept out of XML like the other flags; False nulls CL1Ciclo, True fills a null with 0 and
    ''' otherwise keeps the current number.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CL1CicloHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.CL1Ciclo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CL1Ciclo)
            If value = False Then
                SetColumnValue(Columns.CL1Ciclo, Nothing)
            ElseIf value And Not m.HasValue Then
                SetColumnValue(Columns.CL1Ciclo, CInt(0))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Integer with the same read-as-0 and write-always-non-null behaviour as CL1Ciclo;
    ''' CL2CicloHasValue controls its null state.
    ''' </summary>
    <XmlAttribute("CL2Ciclo")> _
        Public Property CL2Ciclo() As Integer
        Get
            Dim z As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CL2Ciclo)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.CL2Ciclo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CL2CicloHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.CL2Ciclo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CL2Ciclo)
            If value = False Then
                ' Clearing sets the column to null regardless of the previous number, so CL2Ciclo
                ' reads 0 afterwards.
                SetColumnValue(Columns.CL2Ciclo, Nothing)
            ElseIf value And Not m.HasValue Then
                SetColumnValue(Columns.CL2Ciclo, CInt(0))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable-Integer handling as CL1Ciclo and CL2Ciclo; a null CL3Ciclo reads as 0 and only
    ''' CL3CicloHasValue reveals that it is null.
    ''' </summary>
    <XmlAttribute("CL3Ciclo")> _
        Public Property CL3Ciclo() As Integer
        Get
            Dim z As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CL3Ciclo)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.CL3Ciclo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CL3CicloHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.CL3Ciclo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CL3Ciclo)
            If value = False Then
                SetColumnValue(Columns.CL3Ciclo, Nothing)
            ElseIf value And Not m.HasValue Then
                ' Seeds 0 only when nothing is stored, so a stored 3 survives CL3CicloHasValue =
                ' True.
                SetColumnValue(Columns.CL3Ciclo, CInt(0))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Integer with the same mapping: null reads as 0, any assignment stores a non-null
    ''' number, and CLSecHasValue is needed to tell null from 0.
    ''' </summary>
    <XmlAttribute("CLSec")> _
        Public Property CLSec() As Integer
        Get
            Dim z As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CLSec)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.CLSec, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CLSecHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.CLSec).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CLSec)
            If value = False Then
                ' Setting CLSecHasValue to False is the only way in this class to return CLSec to
                ' null.
                SetColumnValue(Columns.CLSec, Nothing)
            ElseIf value And Not m.HasValue Then
                SetColumnValue(Columns.CLSec, CInt(0))
            End If
        End Set
    End Property

    ''' <summary>
    ''' String column passed straight through in both directions. There is no HasValue companion and
    ''' no default is substituted on read, so callers get exactly what the column store returns for
    ''' this column.
    ''' </summary>
    <XmlAttribute("NumeroBeneficiarioSistSaude")> _
        Public Property NumeroBeneficiarioSistSaude() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroBeneficiarioSistSaude)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroBeneficiarioSistSaude, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable Boolean exposed as a plain Boolean, following the same pairing as the Integer
    ''' columns with IsentoIRSHasValue as its null flag.
    ''' </summary>
    <XmlAttribute("IsentoIRS")> _
    Public Property IsentoIRS As Boolean
        Get
            Dim z As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.IsentoIRS)
            If z Is Nothing Then
                ' Return Nothing from a Boolean property yields False, so a null column and a
                ' stored False both read False; only IsentoIRSHasValue separates them.
                Return Nothing
            Else
                Return CType(z, Boolean)
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Assigning False stores a real False, which makes IsentoIRSHasValue True; it does not
            ' clear the column.
            SetColumnValue(Columns.IsentoIRS, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IsentoIRSHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.IsentoIRS).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.IsentoIRS)
            If value = False Then
                SetColumnValue(Columns.IsentoIRS, Nothing)
            ElseIf value And Not m.HasValue Then
                ' For Boolean columns the seed is False rather than 0, so setting the flag True on
                ' a null column leaves IsentoIRS reading False as before, but now stored rather
                ' than null.
                SetColumnValue(Columns.IsentoIRS, CBool(False))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text column passed through unchanged, with no companion flag and no default on read.
    ''' </summary>
    <XmlAttribute("TipoRendimentoIRS")> _
        Public Property TipoRendimentoIRS() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoRendimentoIRS)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoRendimentoIRS, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable Boolean with the same behaviour as IsentoIRS: null reads False and
    ''' ReduzTaxaCreditoHabitHasValue is the null flag.
    ''' </summary>
    <XmlAttribute("ReduzTaxaCreditoHabit")> _
        Public Property ReduzTaxaCreditoHabit As Boolean
        Get
            Dim z As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ReduzTaxaCreditoHabit)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Boolean)
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.ReduzTaxaCreditoHabit, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ReduzTaxaCreditoHabitHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.ReduzTaxaCreditoHabit).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ReduzTaxaCreditoHabit)
            If value = False Then
                ' False nulls the column; a following read of ReduzTaxaCreditoHabit still returns
                ' False, so only the flag shows the change.
                SetColumnValue(Columns.ReduzTaxaCreditoHabit, Nothing)
            ElseIf value And Not m.HasValue Then
                SetColumnValue(Columns.ReduzTaxaCreditoHabit, CBool(False))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Boolean handled like IsentoIRS and paired with IRSJovemHasValue.
    ''' </summary>
    <XmlAttribute("IRSJovem")> _
        Public Property IRSJovem As Boolean
        Get
            Dim z As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.IRSJovem)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Boolean)
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.IRSJovem, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IRSJovemHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.IRSJovem).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.IRSJovem)
            If value = False Then
                SetColumnValue(Columns.IRSJovem, Nothing)
            ElseIf value And Not m.HasValue Then
                SetColumnValue(Columns.IRSJovem, CBool(False))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double exposed as a plain Double. IRSJovemReducao and IRSJovem are separate columns
    ''' and nothing here ties one to the other, so setting IRSJovem to False or clearing it leaves
    ''' this value as it was.
    ''' </summary>
    <XmlAttribute("IRSJovemReducao")> _
        Public Property IRSJovemReducao As Double
        Get
            Dim z As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IRSJovemReducao)
            If z Is Nothing Then
                ' Return Nothing from a Double property yields 0.0, so a null column reads 0.0;
                ' IRSJovemReducaoHasValue distinguishes null from a stored zero.
                Return Nothing
            Else
                Return CType(z, Double)
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.IRSJovemReducao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IRSJovemReducaoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.IRSJovemReducao).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IRSJovemReducao)
            If value = False Then
                SetColumnValue(Columns.IRSJovemReducao, Nothing)
            ElseIf value And Not m.HasValue Then
                ' Seeds a zero only when the column is null; an existing 12.5 stays 12.5.
                SetColumnValue(Columns.IRSJovemReducao, CInt(0))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Boolean with null reading as False, paired with SubRefeicaoEmCartaoHasValue.
    ''' </summary>
    <XmlAttribute("SubRefeicaoEmCartao")> _
        Public Property SubRefeicaoEmCartao As Boolean
        Get
            Dim z As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.SubRefeicaoEmCartao)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Boolean)
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.SubRefeicaoEmCartao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SubRefeicaoEmCartaoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.SubRefeicaoEmCartao).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.SubRefeicaoEmCartao)
            If value = False Then
                SetColumnValue(Columns.SubRefeicaoEmCartao, Nothing)
            ElseIf value And Not m.HasValue Then
                SetColumnValue(Columns.SubRefeicaoEmCartao, CBool(False))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Boolean with null reading as False, paired with
    ''' VencimentoBaseInferiorTabelaHasValue; assigning either True or False marks the column as
    ''' having a value.
    ''' </summary>
    <XmlAttribute("VencimentoBaseInferiorTabela")> _
        Public Property VencimentoBaseInferiorTabela As Boolean
        Get
            Dim z As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.VencimentoBaseInferiorTabela)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Boolean)
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.VencimentoBaseInferiorTabela, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property VencimentoBaseInferiorTabelaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.VencimentoBaseInferiorTabela).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.VencimentoBaseInferiorTabela)
            If value = False Then
                SetColumnValue(Columns.VencimentoBaseInferiorTabela, Nothing)
            ElseIf value And Not m.HasValue Then
                SetColumnValue(Columns.VencimentoBaseInferiorTabela, CBool(False))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Integer with null reading as 0, paired with IRSAdicionalParcAbaterHasValue.
    ''' </summary>
    <XmlAttribute("IRSAdicionalParcAbater")> _
        Public Property IRSAdicionalParcAbater As Integer
        Get
            Dim z As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IRSAdicionalParcAbater)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IRSAdicionalParcAbater, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IRSAdicionalParcAbaterHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.IRSAdicionalParcAbater).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IRSAdicionalParcAbater)
            If value = False Then
                SetColumnValue(Columns.IRSAdicionalParcAbater, Nothing)
            ElseIf value And Not m.HasValue Then
                ' Seeds 0 on a null column only; a stored number is kept.
                SetColumnValue(Columns.IRSAdicionalParcAbater, CInt(0))
            End If
        End Set
    End Property

    ''' <summary>
    ''' String column passed through as given; the value is text, not a Boolean, and has no
    ''' companion flag.
    ''' </summary>
    <XmlAttribute("ConjugueDeficiente")> _
        Public Property ConjugueDeficiente() As String
        Get
            Return GetColumnValue(Of String)(Columns.ConjugueDeficiente)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ConjugueDeficiente, value)
        End Set
    End Property

    ''' <summary>
    ''' Text column passed through unchanged in both directions.
    ''' </summary>
    <XmlAttribute("CartaoFuncionarioCor")> _
        Public Property CartaoFuncionarioCor() As String
        Get
            Return GetColumnValue(Of String)(Columns.CartaoFuncionarioCor)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CartaoFuncionarioCor, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double with null reading as 0.0; NumHorasHCompletoAlternativoHasValue tells whether
    ''' a figure is actually stored.
    ''' </summary>
    <XmlAttribute("NumHorasHCompletoAlternativo")> _
    Public Property NumHorasHCompletoAlternativo As Double
        Get
            Dim z As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumHorasHCompletoAlternativo)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Double)
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NumHorasHCompletoAlternativo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumHorasHCompletoAlternativoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.NumHorasHCompletoAlternativo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumHorasHCompletoAlternativo)
            If value = False Then
                SetColumnValue(Columns.NumHorasHCompletoAlternativo, Nothing)
            ElseIf value And Not m.HasValue Then
                SetColumnValue(Columns.NumHorasHCompletoAlternativo, CInt(0))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text column passed through unchanged, with no companion flag.
    ''' </summary>
    <XmlAttribute("TelefInstitucional")> _
        Public Property TelefInstitucional() As String
        Get
            Return GetColumnValue(Of String)(Columns.TelefInstitucional)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TelefInstitucional, value)
        End Set
    End Property

    ''' <summary>
    ''' Text column passed through unchanged; no format is checked on either read or write.
    ''' </summary>
    <XmlAttribute("EmailInstitucional")> _
        Public Property EmailInstitucional() As String
        Get
            Return GetColumnValue(Of String)(Columns.EmailInstitucional)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EmailInstitucional, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double with null reading as 0.0; use NumeroMinimoHorasTrabHasValue before treating
    ''' 0.0 as a stored figure.
    ''' </summary>
    <XmlAttribute("NumeroMinimoHorasTrab")> _
    Public Property NumeroMinimoHorasTrab As Double
        Get
            Dim z As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumeroMinimoHorasTrab)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Double)
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NumeroMinimoHorasTrab, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumeroMinimoHorasTrabHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.NumeroMinimoHorasTrab).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumeroMinimoHorasTrab)
            If value = False Then
                SetColumnValue(Columns.NumeroMinimoHorasTrab, Nothing)
            ElseIf value And Not m.HasValue Then
                SetColumnValue(Columns.NumeroMinimoHorasTrab, CInt(0))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Boolean with null reading as False, paired with ExportaDadosSIGAHasValue.
    ''' </summary>
    <XmlAttribute("ExportaDadosSIGA")> _
    Public Property ExportaDadosSIGA As Boolean
        Get
            Dim z As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportaDadosSIGA)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Boolean)
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.ExportaDadosSIGA, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ExportaDadosSIGAHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportaDadosSIGA).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportaDadosSIGA)
            If value = False Then
                SetColumnValue(Columns.ExportaDadosSIGA, Nothing)
            ElseIf value And Not m.HasValue Then
                SetColumnValue(Columns.ExportaDadosSIGA, CBool(False))
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null ValorSubRefeicaoFixo reads as 0.0 here, which a caller cannot tell from a stored 0.0
    ''' without ValorSubRefeicaoFixoHasValue.
    ''' </summary>
    <XmlAttribute("ValorSubRefeicaoFixo")> _
    Public Property ValorSubRefeicaoFixo As Double
        Get
            Dim z As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorSubRefeicaoFixo)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Double)
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorSubRefeicaoFixo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorSubRefeicaoFixoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.ValorSubRefeicaoFixo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorSubRefeicaoFixo)
            If value = False Then
                SetColumnValue(Columns.ValorSubRefeicaoFixo, Nothing)
            ElseIf value And Not m.HasValue Then
                ' Seeds a zero only when the column is null, leaving any stored amount in place.
                SetColumnValue(Columns.ValorSubRefeicaoFixo, CInt(0))
            End If
        End Set
    End Property


    ''' <summary>
    ''' Nullable Boolean with null reading as False, paired with FuncRecibosVerdesHasValue.
    ''' </summary>
    <XmlAttribute("FuncRecibosVerdes")> _
    Public Property FuncRecibosVerdes As Boolean
        Get
            Dim z As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FuncRecibosVerdes)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Boolean)
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.FuncRecibosVerdes, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FuncRecibosVerdesHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.FuncRecibosVerdes).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FuncRecibosVerdes)
            If value = False Then
                SetColumnValue(Columns.FuncRecibosVerdes, Nothing)
            ElseIf value And Not m.HasValue Then
                SetColumnValue(Columns.FuncRecibosVerdes, CBool(False))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double with null reading as 0.0, paired with RecV_HonorariosHasValue.
    ''' </summary>
    <XmlAttribute("RecV_Honorarios")> _
        Public Property RecV_Honorarios As Double
        Get
            Dim z As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RecV_Honorarios)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Double)
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.RecV_Honorarios, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RecV_HonorariosHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.RecV_Honorarios).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RecV_Honorarios)
            If value = False Then
                SetColumnValue(Columns.RecV_Honorarios, Nothing)
            ElseIf value And Not m.HasValue Then
                SetColumnValue(Columns.RecV_Honorarios, CInt(0))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double with null reading as 0.0, paired with RecV_RetencaoFonteHasValue; no
    ''' relation to RecV_Honorarios is computed or enforced in this class.
    ''' </summary>
    <XmlAttribute("RecV_RetencaoFonte")> _
        Public Property RecV_RetencaoFonte As Double
        Get
            Dim z As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RecV_RetencaoFonte)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Double)
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.RecV_RetencaoFonte, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RecV_RetencaoFonteHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.RecV_RetencaoFonte).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RecV_RetencaoFonte)
            If value = False Then
                SetColumnValue(Columns.RecV_RetencaoFonte, Nothing)
            ElseIf value And Not m.HasValue Then
                SetColumnValue(Columns.RecV_RetencaoFonte, CInt(0))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double with null reading as 0.0, paired with RecV_IvaHasValue; like the other RecV_
    ''' columns it is stored independently.
    ''' </summary>
    <XmlAttribute("RecV_Iva")> _
        Public Property RecV_Iva As Double
        Get
            Dim z As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RecV_Iva)
            If z Is Nothing Then
                Return Nothing
            Else
                Return CType(z, Double)
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.RecV_Iva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RecV_IvaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.RecV_Iva).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim m As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RecV_Iva)
            If value = False Then
                SetColumnValue(Columns.RecV_Iva, Nothing)
            ElseIf value And Not m.HasValue Then
                ' False nulls RecV_Iva; True seeds a zero only if the column is null.
                SetColumnValue(Columns.RecV_Iva, CInt(0))
            End If
        End Set
    End Property


#End Region

End Class
End Namespace
