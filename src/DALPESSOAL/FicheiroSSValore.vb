Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL

''' <summary>
''' Active record for one row of dbo.FicheiroSSValores. Each nullable number, date or flag column is
''' exposed in two ways. The first is a non-nullable property that returns 0, False or 1 January
''' 1900 in place of NULL. The second is a matching HasValue property that reads or sets the NULL
''' state.
''' </summary>
<Serializable()> _
Public Class FicheiroSSValore
    Inherits ActiveRecord(Of FicheiroSSValore)
#Region ".ctors and Default Settings"

#Region "Schema and Query Accessor  "

    ''' <summary>
    ''' The query is bound to Schema, which builds the table schema on first use, so this can be
    ''' called before any instance exists.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Builds a SubSonic Query over the table description returned by Schema, so the query
        ' targets dbo.FicheiroSSValores through the SubSonicProviderInovarPessoal provider that
        ' GetTableSchema registers. The returned query carries no conditions of its own, so
        ' callers add them before running it.
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' The XML attribute names copy the property spelling, so serialized output uses Pk_ and Fk_
    ''' while the database columns use PK_ and FK_. Code that maps XML names back to columns has to
    ''' account for that difference.
    ''' </summary>
    <XmlAttribute("Pk_FicheiroSSValor")> _
    Public Property [Pk_FicheiroSSValor]() As Integer
        Get
            ' The key is read as a plain Integer, with no NULL fallback and no HasValue partner.
            ' This matches the schema, which declares PK_FicheiroSSValor with IsNullable False.
            Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroSSValor)
        End Get
        Set(ByVal value As Integer)
            ' Assigning the key changes only the in-memory value and does not load the row. Update
            ' pairs this assignment with IsNew = False so that Save targets the stored row with
            ' this key.
            SetColumnValue(Columns.Pk_FicheiroSSValor, value)
        End Set
    End Property

    <XmlAttribute("Fk_FicheiroSS")> _
    Public Property [Fk_FicheiroSS]() As Integer
        Get
            ' A NULL column reads as 0, so this getter cannot tell NULL apart from a stored zero.
            ' Check Fk_FicheiroSSHasValue when that difference matters.
            Dim varfk_FicheiroSS as Integer?
            ' The value is read as Integer? so that a NULL column can be detected here, before the
            ' fallback is chosen, instead of being converted straight to a non-nullable Integer.
            varfk_FicheiroSS= GetColumnValue(Of Integer?) ( Columns.Fk_FicheiroSS)
            If Not varfk_FicheiroSS.HasValue Then
                Return 0
            Else
                ' For example, a stored 42 returns 42, while a stored 0 and a NULL both return 0.
                Return varfk_FicheiroSS.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Assigning 0 stores a real zero, not NULL. Only the HasValue setter clears the
            ' column.
            SetColumnValue(Columns.Fk_FicheiroSS, value)
        End Set
    End Property
    ''' <summary>
    ''' HasValue properties are excluded from XML. A serialized record carries 0, False or
    ''' 1900-01-01 for NULL columns, and the NULL information is lost.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_FicheiroSSHasValue]() As Boolean
        Get
            Dim varfk_FicheiroSS as Integer?
            varfk_FicheiroSS= GetColumnValue(Of Integer?)( Columns.Fk_FicheiroSS)
            ' Only the NULL state is tested, and a stored 0 still reports True. This property is
            ' how a real zero is told apart from a missing value.
            If varfk_FicheiroSS.HasValue() Then 
                Return True 
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varfk_FicheiroSS as Integer?
            ' The current value is fetched even when value is False, although only the True branch
            ' uses it.
            varfk_FicheiroSS= GetColumnValue(Of Integer?) ( Columns.Fk_FicheiroSS)
            ' Setting HasValue to False writes NULL. Setting it to True writes 0 only when the
            ' column is currently NULL, and an existing value is left alone.
            If not value Then
                ' Passing Nothing marks the column NULL. Afterwards Fk_FicheiroSS reads 0 and
                ' Fk_FicheiroSSHasValue reads False.
                SetColumnValue(Columns.Fk_FicheiroSS, Nothing)
            ElseIf value and Not varfk_FicheiroSS.HasValue Then
                ' Inside this ElseIf, value is already known to be True, so the test comes down to
                ' the column being NULL. For example, a column holding 7 stays 7 when HasValue is
                ' set to True, while a NULL column becomes 0.
                SetColumnValue(Columns.Fk_FicheiroSS, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fk_Vencimento follows the same pattern as Fk_FicheiroSS. NULL reads as 0 through the typed
    ''' property, and the HasValue partner below is the way to see or create NULL.
    ''' </summary>
    <XmlAttribute("Fk_Vencimento")> _
    Public Property [Fk_Vencimento]() As Integer
        Get
            Dim varfk_Vencimento as Integer?
            varfk_Vencimento= GetColumnValue(Of Integer?) ( Columns.Fk_Vencimento)
            If Not varfk_Vencimento.HasValue Then
                Return 0
            Else
                Return varfk_Vencimento.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Writing 0 stores a real zero, and Fk_VencimentoHasValue then reads True.
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [Fk_VencimentoHasValue]() As Boolean
        Get
            Dim varfk_Vencimento as Integer?
            ' A stored 0 counts as a value here. The result is False only when the column is NULL.
            varfk_Vencimento= GetColumnValue(Of Integer?)( Columns.Fk_Vencimento)
            If varfk_Vencimento.HasValue() Then 
                Return True 
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varfk_Vencimento as Integer?
            ' The current value decides whether the True branch writes anything. A non-NULL value
            ' is kept.
            varfk_Vencimento= GetColumnValue(Of Integer?) ( Columns.Fk_Vencimento)
            If not value Then
                ' Clearing through HasValue is the way to make this column NULL, because the typed
                ' setter above takes a non-nullable Integer.
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
            ElseIf value and Not varfk_Vencimento.HasValue Then
                ' The 0 written here equals the getter's NULL fallback, so Fk_Vencimento reads 0
                ' both before and after the switch.
                SetColumnValue(Columns.Fk_Vencimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fk_Pessoal uses the same NULL-as-0 read. Its HasValue partner sets NULL or fills in 0 the
    ''' same way as for the other two FK properties.
    ''' </summary>
    <XmlAttribute("Fk_Pessoal")> _
    Public Property [Fk_Pessoal]() As Integer
        Get
            Dim varfk_Pessoal as Integer?
            ' The nullable read is what lets the next line tell a NULL link apart from a stored
            ' number.
            varfk_Pessoal= GetColumnValue(Of Integer?) ( Columns.Fk_Pessoal)
            If Not varfk_Pessoal.HasValue Then
                Return 0
            Else
                Return varfk_Pessoal.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Like the other typed setters, this one cannot write NULL. Use Fk_PessoalHasValue =
            ' False for that.
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [Fk_PessoalHasValue]() As Boolean
        Get
            Dim varfk_Pessoal as Integer?
            varfk_Pessoal= GetColumnValue(Of Integer?)( Columns.Fk_Pessoal)
            ' This returns True for a stored 0 and False only for NULL.
            If varfk_Pessoal.HasValue() Then 
                Return True 
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varfk_Pessoal as Integer?
            varfk_Pessoal= GetColumnValue(Of Integer?) ( Columns.Fk_Pessoal)
            If not value Then
                ' After this, Fk_Pessoal reads 0, and the column is NULL when the record is saved.
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value and Not varfk_Pessoal.HasValue Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String properties have no HasValue partner and no fallback. The getter returns what
    ''' GetColumnValue(Of String) yields, so, unlike the number, date and flag properties, nothing
    ''' replaces a NULL with a placeholder.
    ''' </summary>
    <XmlAttribute("NomeBeneficiario")> _
    Public Property [NomeBeneficiario]() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeBeneficiario)
        End Get
        Set(ByVal value As String)
            ' The value goes to SetColumnValue unchanged. The schema declares this column as
            ' AnsiString with a width of 255, and this setter does not trim the text or check its
            ' length.
            SetColumnValue(Columns.NomeBeneficiario, value)
        End Set
    End Property

    ''' <summary>
    ''' NumeroProcesso is an Integer column with the same NULL-to-0 read as the FK properties, so a
    ''' process number of 0 and a missing one look the same here.
    ''' </summary>
    <XmlAttribute("NumeroProcesso")> _
    Public Property [NumeroProcesso]() As Integer
        Get
            Dim varnumeroProcesso as Integer?
            ' As with the other nullable numbers, the value is read as Integer? first so that the
            ' NULL case can take the 0 branch below.
            varnumeroProcesso= GetColumnValue(Of Integer?) ( Columns.NumeroProcesso)
            If Not varnumeroProcesso.HasValue Then
                Return 0
            Else
                Return varnumeroProcesso.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Writing 0 stores a real zero, and NumeroProcessoHasValue then reads True even though
            ' the typed getter shows the same 0 as for NULL.
            SetColumnValue(Columns.NumeroProcesso, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [NumeroProcessoHasValue]() As Boolean
        Get
            Dim varnumeroProcesso as Integer?
            varnumeroProcesso= GetColumnValue(Of Integer?)( Columns.NumeroProcesso)
            ' This returns True for any stored number, including 0, and False for NULL.
            If varnumeroProcesso.HasValue() Then 
                Return True 
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnumeroProcesso as Integer?
            ' This read is used only by the True branch, which writes 0 when the column is
            ' currently NULL.
            varnumeroProcesso= GetColumnValue(Of Integer?) ( Columns.NumeroProcesso)
            If not value Then
                SetColumnValue(Columns.NumeroProcesso, Nothing)
            ElseIf value and Not varnumeroProcesso.HasValue Then
                SetColumnValue(Columns.NumeroProcesso, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NumeroSS is stored as text of up to 50 characters. Values with leading zeros or non-digit
    ''' characters are kept as given and are not parsed into a number.
    ''' </summary>
    <XmlAttribute("NumeroSS")> _
    Public Property [NumeroSS]() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroSS)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroSS, value)
        End Set
    End Property

    <XmlAttribute("DataNascimento")> _
    Public Property [DataNascimento]() As DateTime
        Get
            Dim VardataNascimento As DateTime?
            ' Reading DateTime? lets the getter detect NULL before it substitutes the placeholder
            ' date.
            VardataNascimento = GetColumnValue(Of DateTime?)(Columns.DataNascimento)
            If Not VardataNascimento.HasValue Then
                ' NULL reads as 1 January 1900, so a birth date actually stored as that day looks
                ' the same here. Use DataNascimentoHasValue to tell the two apart.
                Return New DateTime(1900, 1, 1)
            Else
                Return VardataNascimento.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' The DateTime is written as given, including its time of day. This setter does not
            ' cut it down to a date.
            SetColumnValue(Columns.DataNascimento, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [DataNascimentoHasValue]() As Boolean
        Get
            Dim VardataNascimento As DateTime?
            ' This is the same nullable read as the getter above, but here only its NULL state is
            ' returned.
            VardataNascimento = GetColumnValue(Of DateTime?)(Columns.DataNascimento)
            ' A stored 1900-01-01 reports True here, even though the typed getter returns the same
            ' date as for NULL.
            If VardataNascimento.HasValue() Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim VardataNascimento As DateTime?
            ' The current value matters only when value is True: an existing birth date is kept,
            ' and only a NULL one is filled in.
            VardataNascimento = GetColumnValue(Of DateTime?)(Columns.DataNascimento)
            If Not value Then
                SetColumnValue(Columns.DataNascimento, Nothing)
            ElseIf value And Not VardataNascimento.HasValue Then
                ' Making the column non-null stores the same 1900-01-01 placeholder that the
                ' getter returns for NULL. A read therefore gives the same date before and after
                ' the change.
                SetColumnValue(Columns.DataNascimento, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' MesReferencia is kept as text of up to 50 characters, not as a date, so its format is
    ''' whatever the caller writes.
    ''' </summary>
    <XmlAttribute("MesReferencia")> _
    Public Property [MesReferencia]() As String
        Get
            Return GetColumnValue(Of String)(Columns.MesReferencia)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MesReferencia, value)
        End Set
    End Property

    ''' <summary>
    ''' Natureza is text of up to 50 characters, with no placeholder for NULL.
    ''' </summary>
    <XmlAttribute("Natureza")> _
    Public Property [Natureza]() As String
        Get
            Return GetColumnValue(Of String)(Columns.Natureza)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Natureza, value)
        End Set
    End Property

    ''' <summary>
    ''' Sinal is text of up to 50 characters, and this class does not interpret its content.
    ''' </summary>
    <XmlAttribute("Sinal")> _
    Public Property [Sinal]() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sinal)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sinal, value)
        End Set
    End Property

    <XmlAttribute("NumeroDias")> _
    Public Property [NumeroDias]() As Double
        Get
            Dim varnumeroDias as Double?
            ' The Double? read is what separates a NULL day count from a stored number before the
            ' 0.0 fallback applies.
            varnumeroDias= GetColumnValue(Of Double?) ( Columns.NumeroDias)
            If Not varnumeroDias.HasValue Then
                ' A NULL day count reads as 0.0, the same as a stored zero.
                Return 0.0
            Else
                Return varnumeroDias.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' A fractional value such as 2.5 is stored as 2.5, because both the property and the
            ' column are Double.
            SetColumnValue(Columns.NumeroDias, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [NumeroDiasHasValue]() As Boolean
        Get
            Dim varnumeroDias as Double?
            ' This is the same nullable read as in the getter, used here to report only whether a
            ' value exists.
            varnumeroDias= GetColumnValue(Of Double?)( Columns.NumeroDias)
            ' A stored 0.0 reports True, and only NULL reports False.
            If varnumeroDias.HasValue() Then 
                Return True 
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnumeroDias as Double?
            varnumeroDias= GetColumnValue(Of Double?) ( Columns.NumeroDias)
            If not value Then
                SetColumnValue(Columns.NumeroDias, Nothing)
            ElseIf value and Not varnumeroDias.HasValue Then
                ' The 0 written here equals the getter's 0.0 fallback for NULL, so NumeroDias
                ' reads zero both before and after HasValue is set to True.
                SetColumnValue(Columns.NumeroDias, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Remuneracao111Valor, Remuneracao242Valor, Remuneracao and Remuneracao123Valor share the same
    ''' Double pattern. NULL reads as 0.0, and each HasValue partner either clears the column or
    ''' fills it with 0.
    ''' </summary>
    <XmlAttribute("Remuneracao111Valor")> _
    Public Property [Remuneracao111Valor]() As Double
        Get
            Dim varremuneracao111Valor as Double?
            ' Reading as Double? keeps the NULL state visible until the fallback decision on the
            ' next line.
            varremuneracao111Valor= GetColumnValue(Of Double?) ( Columns.Remuneracao111Valor)
            If Not varremuneracao111Valor.HasValue Then
                Return 0.0
            Else
                Return varremuneracao111Valor.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' Any Double, including negative numbers, is stored as passed. This class does not
            ' check a range.
            SetColumnValue(Columns.Remuneracao111Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [Remuneracao111ValorHasValue]() As Boolean
        Get
            Dim varremuneracao111Valor as Double?
            ' This returns True for a stored 0.0 and False only for NULL.
            varremuneracao111Valor= GetColumnValue(Of Double?)( Columns.Remuneracao111Valor)
            If varremuneracao111Valor.HasValue() Then 
                Return True 
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varremuneracao111Valor as Double?
            varremuneracao111Valor= GetColumnValue(Of Double?) ( Columns.Remuneracao111Valor)
            If not value Then
                ' After clearing, Remuneracao111Valor reads 0.0 and Remuneracao111ValorHasValue
                ' reads False.
                SetColumnValue(Columns.Remuneracao111Valor, Nothing)
            ElseIf value and Not varremuneracao111Valor.HasValue Then
                SetColumnValue(Columns.Remuneracao111Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao242Valor")> _
    Public Property [Remuneracao242Valor]() As Double
        Get
            Dim varremuneracao242Valor as Double?
            ' This uses the same nullable read as the other remuneration columns.
            varremuneracao242Valor= GetColumnValue(Of Double?) ( Columns.Remuneracao242Valor)
            If Not varremuneracao242Valor.HasValue Then
                Return 0.0
            Else
                Return varremuneracao242Valor.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao242Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [Remuneracao242ValorHasValue]() As Boolean
        Get
            Dim varremuneracao242Valor as Double?
            ' This reports whether Remuneracao242Valor holds a number, zero included.
            varremuneracao242Valor= GetColumnValue(Of Double?)( Columns.Remuneracao242Valor)
            If varremuneracao242Valor.HasValue() Then 
                Return True 
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varremuneracao242Valor as Double?
            ' The existing value is read so that setting HasValue to True leaves a stored amount
            ' untouched.
            varremuneracao242Valor= GetColumnValue(Of Double?) ( Columns.Remuneracao242Valor)
            If not value Then
                SetColumnValue(Columns.Remuneracao242Valor, Nothing)
            ElseIf value and Not varremuneracao242Valor.HasValue Then
                SetColumnValue(Columns.Remuneracao242Valor, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Remuneracao is stored next to the numbered remuneration columns. This class does not compute
    ''' it from them, so each one is set on its own.
    ''' </summary>
    <XmlAttribute("Remuneracao")> _
    Public Property [Remuneracao]() As Double
        Get
            Dim varremuneracao as Double?
            ' NULL and a stored 0.0 both come out of this getter as 0.0.
            varremuneracao= GetColumnValue(Of Double?) ( Columns.Remuneracao)
            If Not varremuneracao.HasValue Then
                Return 0.0
            Else
                Return varremuneracao.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [RemuneracaoHasValue]() As Boolean
        Get
            Dim varremuneracao as Double?
            ' This checks the NULL state of Remuneracao only and ignores its amount.
            varremuneracao= GetColumnValue(Of Double?)( Columns.Remuneracao)
            If varremuneracao.HasValue() Then 
                Return True 
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varremuneracao as Double?
            varremuneracao= GetColumnValue(Of Double?) ( Columns.Remuneracao)
            If not value Then
                SetColumnValue(Columns.Remuneracao, Nothing)
            ElseIf value and Not varremuneracao.HasValue Then
                SetColumnValue(Columns.Remuneracao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' TaxaFuncionario and TaxaEntidade are separate Double columns. This class does not check
    ''' their range or relate them to Remuneracao.
    ''' </summary>
    <XmlAttribute("TaxaFuncionario")> _
    Public Property [TaxaFuncionario]() As Double
        Get
            Dim vartaxaFuncionario as Double?
            ' The nullable read separates a missing rate from a stored 0.0 before the fallback
            ' applies.
            vartaxaFuncionario= GetColumnValue(Of Double?) ( Columns.TaxaFuncionario)
            If Not vartaxaFuncionario.HasValue Then
                Return 0.0
            Else
                Return vartaxaFuncionario.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaFuncionario, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [TaxaFuncionarioHasValue]() As Boolean
        Get
            Dim vartaxaFuncionario as Double?
            ' This returns True for a stored 0.0 rate and False for NULL.
            vartaxaFuncionario= GetColumnValue(Of Double?)( Columns.TaxaFuncionario)
            If vartaxaFuncionario.HasValue() Then 
                Return True 
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim vartaxaFuncionario as Double?
            vartaxaFuncionario= GetColumnValue(Of Double?) ( Columns.TaxaFuncionario)
            If not value Then
                SetColumnValue(Columns.TaxaFuncionario, Nothing)
            ElseIf value and Not vartaxaFuncionario.HasValue Then
                SetColumnValue(Columns.TaxaFuncionario, 0)
            End If
        End Set
    End Property

    <XmlAttribute("TaxaEntidade")> _
    Public Property [TaxaEntidade]() As Double
        Get
            Dim vartaxaEntidade as Double?
            ' This is the same NULL-to-0.0 read as TaxaFuncionario.
            vartaxaEntidade= GetColumnValue(Of Double?) ( Columns.TaxaEntidade)
            If Not vartaxaEntidade.HasValue Then
                Return 0.0
            Else
                Return vartaxaEntidade.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaEntidade, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [TaxaEntidadeHasValue]() As Boolean
        Get
            Dim vartaxaEntidade as Double?
            ' This reports whether TaxaEntidade holds any number, including 0.0.
            vartaxaEntidade= GetColumnValue(Of Double?)( Columns.TaxaEntidade)
            If vartaxaEntidade.HasValue() Then 
                Return True 
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim vartaxaEntidade as Double?
            vartaxaEntidade= GetColumnValue(Of Double?) ( Columns.TaxaEntidade)
            ' With False the column is set to NULL whatever it held. With True the next branch
            ' checks for NULL.
            If not value Then
                SetColumnValue(Columns.TaxaEntidade, Nothing)
            ElseIf value and Not vartaxaEntidade.HasValue Then
                SetColumnValue(Columns.TaxaEntidade, 0)
            End If
        End Set
    End Property

    <XmlAttribute("RegistoManual")> _
    Public Property [RegistoManual]() As Boolean
        Get
            Dim varregistoManual as Boolean?
            ' The flag is read as Boolean?, so NULL can be detected before it is folded into
            ' False.
            varregistoManual= GetColumnValue(Of Boolean?) ( Columns.RegistoManual)
            If Not varregistoManual.HasValue Then
                ' NULL reads as False, the same as an explicit False.
                Return False
            Else
                Return varregistoManual.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Writing False stores an explicit False, and RegistoManualHasValue then reads True. A
            ' NULL flag reads False through the same getter but reports HasValue False.
            SetColumnValue(Columns.RegistoManual, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [RegistoManualHasValue]() As Boolean
        Get
            Dim varregistoManual as Boolean?
            varregistoManual= GetColumnValue(Of Boolean?)( Columns.RegistoManual)
            ' This returns True for a stored True or False and returns False only for NULL.
            If varregistoManual.HasValue() Then 
                Return True 
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varregistoManual as Boolean?
            ' The current state decides whether the True branch writes False. A stored True is
            ' left as it is.
            varregistoManual= GetColumnValue(Of Boolean?) ( Columns.RegistoManual)
            If not value Then
                SetColumnValue(Columns.RegistoManual, Nothing)
            ElseIf value and Not varregistoManual.HasValue Then
                ' Making the flag non-null stores False, which matches what the getter returned
                ' while the flag was NULL.
                SetColumnValue(Columns.RegistoManual, False)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property [CreatedOn]() As DateTime
        Get
            Dim vardateCreated As DateTime?
            ' The creation date is read as DateTime? so that NULL can be told apart before the
            ' placeholder is returned.
            vardateCreated = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not vardateCreated.HasValue Then
                ' CreatedOn uses the same 1900-01-01 placeholder for NULL as the other date
                ' columns.
                Return New DateTime(1900, 1, 1)
            Else
                Return vardateCreated.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Insert and Update both pass the caller's creation date through this setter.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [CreatedOnHasValue]() As Boolean
        Get
            Dim vardateCreated As DateTime?
            ' A stored 1900-01-01 reports True here, while NULL reports False.
            vardateCreated = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If vardateCreated.HasValue() Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim vardateCreated As DateTime?
            vardateCreated = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                ' Setting CreatedOnHasValue to False is how the creation date becomes NULL. Insert
                ' and Update cannot do this because they call the non-nullable setter.
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not vardateCreated.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' CreatedBy is plain text with no fallback. Insert and Update fill it from their arguments,
    ''' not from the identity name they pass to Save.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property [CreatedBy]() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' ModifiedOn reads 1900-01-01 for NULL, like CreatedOn and DataNascimento.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property [ModifiedOn]() As DateTime
        Get
            Dim vardateModified As DateTime?
            ' This is the nullable read that lets the getter choose between the stored date and
            ' the 1900-01-01 placeholder.
            vardateModified = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not vardateModified.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return vardateModified.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [ModifiedOnHasValue]() As Boolean
        Get
            Dim vardateModified As DateTime?
            ' This reports whether a modification date is stored, including a stored 1900-01-01.
            vardateModified = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If vardateModified.HasValue() Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim vardateModified As DateTime?
            vardateModified = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not vardateModified.HasValue Then
                ' Filling a NULL ModifiedOn writes the same 1900-01-01 placeholder that the getter
                ' already showed.
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' ModifiedBy is AnsiString text of up to 255 characters, with no fallback for NULL.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property [ModifiedBy]() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Remuneracao123Valor comes after the audit columns in the schema, at index 22, but it reads
    ''' and writes by the same rules as the other remuneration columns.
    ''' </summary>
    <XmlAttribute("Remuneracao123Valor")> _
    Public Property [Remuneracao123Valor]() As Double
        Get
            Dim varremuneracao123Valor as Double?
            ' NULL and a stored 0.0 both come out of this getter as 0.0.
            varremuneracao123Valor= GetColumnValue(Of Double?) ( Columns.Remuneracao123Valor)
            If Not varremuneracao123Valor.HasValue Then
                Return 0.0
            Else
                Return varremuneracao123Valor.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao123Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [Remuneracao123ValorHasValue]() As Boolean
        Get
            Dim varremuneracao123Valor as Double?
            ' This returns True for any stored amount, including 0.0.
            varremuneracao123Valor= GetColumnValue(Of Double?)( Columns.Remuneracao123Valor)
            If varremuneracao123Valor.HasValue() Then 
                Return True 
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varremuneracao123Valor as Double?
            varremuneracao123Valor= GetColumnValue(Of Double?) ( Columns.Remuneracao123Valor)
            If not value Then
                SetColumnValue(Columns.Remuneracao123Valor, Nothing)
            ElseIf value and Not varremuneracao123Valor.HasValue Then
                SetColumnValue(Columns.Remuneracao123Valor, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' AlteracaoManual reads NULL as False, like RegistoManual.
    ''' </summary>
    <XmlAttribute("AlteracaoManual")> _
    Public Property [AlteracaoManual]() As Boolean
        Get
            Dim varalteracaoManual as Boolean?
            ' The Boolean? read keeps NULL apart from a stored False until the fallback on the
            ' next line.
            varalteracaoManual= GetColumnValue(Of Boolean?) ( Columns.AlteracaoManual)
            If Not varalteracaoManual.HasValue Then
                Return False
            Else
                Return varalteracaoManual.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.AlteracaoManual, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [AlteracaoManualHasValue]() As Boolean
        Get
            Dim varalteracaoManual as Boolean?
            ' This returns True for a stored True or False and returns False only for NULL.
            varalteracaoManual= GetColumnValue(Of Boolean?)( Columns.AlteracaoManual)
            If varalteracaoManual.HasValue() Then 
                Return True 
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varalteracaoManual as Boolean?
            ' The current state is read so that setting HasValue to True leaves a stored True or
            ' False unchanged.
            varalteracaoManual= GetColumnValue(Of Boolean?) ( Columns.AlteracaoManual)
            If not value Then
                SetColumnValue(Columns.AlteracaoManual, Nothing)
            ElseIf value and Not varalteracaoManual.HasValue Then
                ' As with RegistoManual, filling a NULL flag stores False, which matches what the
                ' getter already returned.
                SetColumnValue(Columns.AlteracaoManual, False)
            End If
        End Set
    End Property

#End Region


    ''' <summary>
    ''' SetDefaults is not declared in this class. The parameterless, key and column constructors
    ''' call this wrapper, and the Boolean constructor skips it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Creates an unsaved record with the class defaults applied and marked new, so the first Save
    ''' inserts it.
    ''' </summary>
    Public Sub New()
        ' The schema is set up before the defaults or MarkNew touch the record's columns.
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, ForceDefaults is applied. With False, neither ForceDefaults nor SetDefaults runs,
    ''' unlike the parameterless constructor. The record is marked new in both cases.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        ' ForceDefaults and SetDefaults are separate calls. This constructor can run the first one
        ' but never runs the second.
        If useDatabaseDefaults Then ForceDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' The row with this key is loaded. Unlike the first two constructors, this one does not call
    ''' MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        ' keyID is passed as Object, so the caller must supply a value that fits the Int32 key
        ' column PK_FicheiroSSValor.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' The record is loaded by the value of a single column, and columnName should be one of the
    ''' names in Columns. This constructor does not call MarkNew either.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' Pass a name from Columns, for example Columns.NumeroSS. For the key the string is
        ' PK_FicheiroSSValor, with the uppercase prefix.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the schema exists before defaults are applied or a
    ''' row is loaded.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' The constructors and the Schema property share this one build routine.
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"

    ''' <summary>
    ''' The property is Shared, so it can be used without an instance. It returns BaseSchema after
    ''' making sure the table description exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' The schema is built on first access even when no constructor has run yet, for
            ' example through a typed column accessor or CreateQuery.
            If BaseSchema Is Nothing Then
                ' The Nothing check keeps the build routine from running again once BaseSchema has
                ' been assigned.
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' The description of dbo.FicheiroSSValores is built one column at a time. The order of the Add
    ''' calls below fixes the indices that the typed column accessors use.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The schema is built only once. Later calls find IsSchemaInitialized set and reuse
        ' BaseSchema.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table
            ' The table is bound to the provider named SubSonicProviderInovarPessoal. The schema
            ' is registered with the provider of the same name below, so the two names must change
            ' together.
            schemaTable = New TableSchema.Table("FicheiroSSValores", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            ' The column collection is created before any column is added, and each TableColumn is
            ' constructed with schemaTable as its owner.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPk_FicheiroSSValor As New TableSchema.TableColumn(schemaTable)
            ' This string must equal Columns.Pk_FicheiroSSValor, because the property getters and
            ' setters look values up by those strings.
            colvarPk_FicheiroSSValor.ColumnName = "PK_FicheiroSSValor"
            colvarPk_FicheiroSSValor.DataType = DbType.Int32
            ' MaxLength stays 0 for the non-text columns here, and only the AnsiString columns set
            ' a width.
            colvarPk_FicheiroSSValor.MaxLength = 0
            ' The database assigns this value, which is why Insert never sets it.
            colvarPk_FicheiroSSValor.AutoIncrement = True
            ' The key is the only column declared not nullable. Every other column below sets
            ' IsNullable True, which is why the number, date and flag properties have HasValue
            ' partners.
            colvarPk_FicheiroSSValor.IsNullable = False
            colvarPk_FicheiroSSValor.IsPrimaryKey = True
            colvarPk_FicheiroSSValor.IsForeignKey = False
            colvarPk_FicheiroSSValor.IsReadOnly = False
            
            ' Added first, so it takes position 0, the index that Pk_FicheiroSSValorColumn reads.
            schemaTable.Columns.Add(colvarPk_FicheiroSSValor)
                
            Dim colvarFk_FicheiroSS As New TableSchema.TableColumn(schemaTable)
            colvarFk_FicheiroSS.ColumnName = "FK_FicheiroSS"
            colvarFk_FicheiroSS.DataType = DbType.Int32
            colvarFk_FicheiroSS.MaxLength = 0
            colvarFk_FicheiroSS.AutoIncrement = False
            ' The three FK columns are nullable and are not declared as foreign keys here, so this
            ' schema records no relation to other tables.
            colvarFk_FicheiroSS.IsNullable = True
            colvarFk_FicheiroSS.IsPrimaryKey = False
            colvarFk_FicheiroSS.IsForeignKey = False
            colvarFk_FicheiroSS.IsReadOnly = False
            
            ' Position 1, read by Fk_FicheiroSSColumn.
            schemaTable.Columns.Add(colvarFk_FicheiroSS)
                
            Dim colvarFk_Vencimento As New TableSchema.TableColumn(schemaTable)
            colvarFk_Vencimento.ColumnName = "FK_Vencimento"
            colvarFk_Vencimento.DataType = DbType.Int32
            colvarFk_Vencimento.MaxLength = 0
            colvarFk_Vencimento.AutoIncrement = False
            colvarFk_Vencimento.IsNullable = True
            colvarFk_Vencimento.IsPrimaryKey = False
            colvarFk_Vencimento.IsForeignKey = False
            colvarFk_Vencimento.IsReadOnly = False
            
            ' Position 2, read by Fk_VencimentoColumn.
            schemaTable.Columns.Add(colvarFk_Vencimento)
                
            Dim colvarFk_Pessoal As New TableSchema.TableColumn(schemaTable)
            colvarFk_Pessoal.ColumnName = "FK_Pessoal"
            colvarFk_Pessoal.DataType = DbType.Int32
            colvarFk_Pessoal.MaxLength = 0
            colvarFk_Pessoal.AutoIncrement = False
            colvarFk_Pessoal.IsNullable = True
            colvarFk_Pessoal.IsPrimaryKey = False
            colvarFk_Pessoal.IsForeignKey = False
            colvarFk_Pessoal.IsReadOnly = False
            
            ' Position 3, read by Fk_PessoalColumn.
            schemaTable.Columns.Add(colvarFk_Pessoal)
                
            Dim colvarNomeBeneficiario As New TableSchema.TableColumn(schemaTable)
            colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
            ' DbType.AnsiString marks non-Unicode text, and the string columns in this schema use
            ' this type.
            colvarNomeBeneficiario.DataType = DbType.AnsiString
            ' The schema declares AnsiString widths of 255 characters for the beneficiary name and
            ' the audit user columns, and 50 for NumeroSS, MesReferencia, Natureza and Sinal.
            colvarNomeBeneficiario.MaxLength = 255
            colvarNomeBeneficiario.AutoIncrement = False
            colvarNomeBeneficiario.IsNullable = True
            colvarNomeBeneficiario.IsPrimaryKey = False
            colvarNomeBeneficiario.IsForeignKey = False
            colvarNomeBeneficiario.IsReadOnly = False
            
            ' Position 4, read by NomeBeneficiarioColumn.
            schemaTable.Columns.Add(colvarNomeBeneficiario)
                
            Dim colvarNumeroProcesso As New TableSchema.TableColumn(schemaTable)
            colvarNumeroProcesso.ColumnName = "NumeroProcesso"
            colvarNumeroProcesso.DataType = DbType.Int32
            colvarNumeroProcesso.MaxLength = 0
            colvarNumeroProcesso.AutoIncrement = False
            colvarNumeroProcesso.IsNullable = True
            colvarNumeroProcesso.IsPrimaryKey = False
            colvarNumeroProcesso.IsForeignKey = False
            colvarNumeroProcesso.IsReadOnly = False
            
            ' Position 5, read by NumeroProcessoColumn.
            schemaTable.Columns.Add(colvarNumeroProcesso)
                
            Dim colvarNumeroSS As New TableSchema.TableColumn(schemaTable)
            colvarNumeroSS.ColumnName = "NumeroSS"
            colvarNumeroSS.DataType = DbType.AnsiString
            colvarNumeroSS.MaxLength = 50
            colvarNumeroSS.AutoIncrement = False
            colvarNumeroSS.IsNullable = True
            colvarNumeroSS.IsPrimaryKey = False
            colvarNumeroSS.IsForeignKey = False
            colvarNumeroSS.IsReadOnly = False
            
            ' Position 6, read by NumeroSSColumn.
            schemaTable.Columns.Add(colvarNumeroSS)
                
            Dim colvarDataNascimento As New TableSchema.TableColumn(schemaTable)
            colvarDataNascimento.ColumnName = "DataNascimento"
            ' DbType.DateTime backs the DateTime property and its 1900-01-01 fallback for NULL.
            colvarDataNascimento.DataType = DbType.DateTime
            colvarDataNascimento.MaxLength = 0
            colvarDataNascimento.AutoIncrement = False
            colvarDataNascimento.IsNullable = True
            colvarDataNascimento.IsPrimaryKey = False
            colvarDataNascimento.IsForeignKey = False
            colvarDataNascimento.IsReadOnly = False
            
            ' Position 7, read by DataNascimentoColumn.
            schemaTable.Columns.Add(colvarDataNascimento)
                
            Dim colvarMesReferencia As New TableSchema.TableColumn(schemaTable)
            colvarMesReferencia.ColumnName = "MesReferencia"
            colvarMesReferencia.DataType = DbType.AnsiString
            colvarMesReferencia.MaxLength = 50
            colvarMesReferencia.AutoIncrement = False
            colvarMesReferencia.IsNullable = True
            colvarMesReferencia.IsPrimaryKey = False
            colvarMesReferencia.IsForeignKey = False
            colvarMesReferencia.IsReadOnly = False
            
            ' Position 8, read by MesReferenciaColumn.
            schemaTable.Columns.Add(colvarMesReferencia)
                
            Dim colvarNatureza As New TableSchema.TableColumn(schemaTable)
            colvarNatureza.ColumnName = "Natureza"
            colvarNatureza.DataType = DbType.AnsiString
            colvarNatureza.MaxLength = 50
            colvarNatureza.AutoIncrement = False
            colvarNatureza.IsNullable = True
            colvarNatureza.IsPrimaryKey = False
            colvarNatureza.IsForeignKey = False
            colvarNatureza.IsReadOnly = False
            
            ' Position 9, read by NaturezaColumn.
            schemaTable.Columns.Add(colvarNatureza)
                
            Dim colvarSinal As New TableSchema.TableColumn(schemaTable)
            colvarSinal.ColumnName = "Sinal"
            colvarSinal.DataType = DbType.AnsiString
            colvarSinal.MaxLength = 50
            colvarSinal.AutoIncrement = False
            colvarSinal.IsNullable = True
            colvarSinal.IsPrimaryKey = False
            colvarSinal.IsForeignKey = False
            colvarSinal.IsReadOnly = False
            
            ' Position 10, read by SinalColumn.
            schemaTable.Columns.Add(colvarSinal)
                
            Dim colvarNumeroDias As New TableSchema.TableColumn(schemaTable)
            colvarNumeroDias.ColumnName = "NumeroDias"
            ' NumeroDias is a double, so a fractional count of days can be stored.
            colvarNumeroDias.DataType = DbType.Double
            colvarNumeroDias.MaxLength = 0
            colvarNumeroDias.AutoIncrement = False
            colvarNumeroDias.IsNullable = True
            colvarNumeroDias.IsPrimaryKey = False
            colvarNumeroDias.IsForeignKey = False
            colvarNumeroDias.IsReadOnly = False
            
            ' Position 11, read by NumeroDiasColumn.
            schemaTable.Columns.Add(colvarNumeroDias)
                
            Dim colvarRemuneracao111Valor As New TableSchema.TableColumn(schemaTable)
            colvarRemuneracao111Valor.ColumnName = "Remuneracao111Valor"
            colvarRemuneracao111Valor.DataType = DbType.Double
            colvarRemuneracao111Valor.MaxLength = 0
            colvarRemuneracao111Valor.AutoIncrement = False
            colvarRemuneracao111Valor.IsNullable = True
            colvarRemuneracao111Valor.IsPrimaryKey = False
            colvarRemuneracao111Valor.IsForeignKey = False
            colvarRemuneracao111Valor.IsReadOnly = False
            
            ' Position 12, read by Remuneracao111ValorColumn.
            schemaTable.Columns.Add(colvarRemuneracao111Valor)
                
            Dim colvarRemuneracao242Valor As New TableSchema.TableColumn(schemaTable)
            colvarRemuneracao242Valor.ColumnName = "Remuneracao242Valor"
            colvarRemuneracao242Valor.DataType = DbType.Double
            colvarRemuneracao242Valor.MaxLength = 0
            colvarRemuneracao242Valor.AutoIncrement = False
            colvarRemuneracao242Valor.IsNullable = True
            colvarRemuneracao242Valor.IsPrimaryKey = False
            colvarRemuneracao242Valor.IsForeignKey = False
            colvarRemuneracao242Valor.IsReadOnly = False
            
            ' Position 13, read by Remuneracao242ValorColumn.
            schemaTable.Columns.Add(colvarRemuneracao242Valor)
                
            Dim colvarRemuneracao As New TableSchema.TableColumn(schemaTable)
            colvarRemuneracao.ColumnName = "Remuneracao"
            colvarRemuneracao.DataType = DbType.Double
            colvarRemuneracao.MaxLength = 0
            colvarRemuneracao.AutoIncrement = False
            colvarRemuneracao.IsNullable = True
            colvarRemuneracao.IsPrimaryKey = False
            colvarRemuneracao.IsForeignKey = False
            colvarRemuneracao.IsReadOnly = False
            
            ' Position 14, read by RemuneracaoColumn.
            schemaTable.Columns.Add(colvarRemuneracao)
                
            Dim colvarTaxaFuncionario As New TableSchema.TableColumn(schemaTable)
            colvarTaxaFuncionario.ColumnName = "TaxaFuncionario"
            colvarTaxaFuncionario.DataType = DbType.Double
            colvarTaxaFuncionario.MaxLength = 0
            colvarTaxaFuncionario.AutoIncrement = False
            colvarTaxaFuncionario.IsNullable = True
            colvarTaxaFuncionario.IsPrimaryKey = False
            colvarTaxaFuncionario.IsForeignKey = False
            colvarTaxaFuncionario.IsReadOnly = False
            
            ' Position 15, read by TaxaFuncionarioColumn.
            schemaTable.Columns.Add(colvarTaxaFuncionario)
                
            Dim colvarTaxaEntidade As New TableSchema.TableColumn(schemaTable)
            colvarTaxaEntidade.ColumnName = "TaxaEntidade"
            colvarTaxaEntidade.DataType = DbType.Double
            colvarTaxaEntidade.MaxLength = 0
            colvarTaxaEntidade.AutoIncrement = False
            colvarTaxaEntidade.IsNullable = True
            colvarTaxaEntidade.IsPrimaryKey = False
            colvarTaxaEntidade.IsForeignKey = False
            colvarTaxaEntidade.IsReadOnly = False
            
            ' Position 16, read by TaxaEntidadeColumn.
            schemaTable.Columns.Add(colvarTaxaEntidade)
                
            Dim colvarRegistoManual As New TableSchema.TableColumn(schemaTable)
            colvarRegistoManual.ColumnName = "RegistoManual"
            ' RegistoManual and AlteracaoManual are nullable booleans, so each can be True, False
            ' or NULL. Their getters read NULL as False.
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False
            
            ' Position 17, read by RegistoManualColumn.
            schemaTable.Columns.Add(colvarRegistoManual)
                
            Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            
            ' Position 18, read by CreatedOnColumn.
            schemaTable.Columns.Add(colvarCreatedOn)
                
            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            
            ' Position 19, read by CreatedByColumn.
            schemaTable.Columns.Add(colvarCreatedBy)
                
            Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            
            ' Position 20, read by ModifiedOnColumn.
            schemaTable.Columns.Add(colvarModifiedOn)
                
            Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            ' Position 21, read by ModifiedByColumn.
            schemaTable.Columns.Add(colvarModifiedBy)
                
            Dim colvarRemuneracao123Valor As New TableSchema.TableColumn(schemaTable)
            ' Remuneracao123Valor and AlteracaoManual are added after the audit columns, so they
            ' take positions 22 and 23. The parameter lists of Insert and Update follow the same
            ' order.
            colvarRemuneracao123Valor.ColumnName = "Remuneracao123Valor"
            colvarRemuneracao123Valor.DataType = DbType.Double
            colvarRemuneracao123Valor.MaxLength = 0
            colvarRemuneracao123Valor.AutoIncrement = False
            colvarRemuneracao123Valor.IsNullable = True
            colvarRemuneracao123Valor.IsPrimaryKey = False
            colvarRemuneracao123Valor.IsForeignKey = False
            colvarRemuneracao123Valor.IsReadOnly = False
            
            ' Position 22, read by Remuneracao123ValorColumn.
            schemaTable.Columns.Add(colvarRemuneracao123Valor)
                
            Dim colvarAlteracaoManual As New TableSchema.TableColumn(schemaTable)
            colvarAlteracaoManual.ColumnName = "AlteracaoManual"
            colvarAlteracaoManual.DataType = DbType.Boolean
            colvarAlteracaoManual.MaxLength = 0
            colvarAlteracaoManual.AutoIncrement = False
            colvarAlteracaoManual.IsNullable = True
            colvarAlteracaoManual.IsPrimaryKey = False
            colvarAlteracaoManual.IsForeignKey = False
            colvarAlteracaoManual.IsReadOnly = False
            
            ' Position 23, the last one, which makes 24 columns in total.
            schemaTable.Columns.Add(colvarAlteracaoManual)
                
            ' BaseSchema is assigned here, so from this point the Schema property returns it
            ' without rebuilding.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FicheiroSSValores", schemaTable)
        End If
    End Sub

#End Region

#Region "Querys"

#End Region

#Region "Insert an item"

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_FicheiroSS As Integer, ByVal varFk_Vencimento As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeBeneficiario As String, ByVal varNumeroProcesso As Integer, ByVal varNumeroSS As String, ByVal varDataNascimento As DateTime, ByVal varMesReferencia As String, ByVal varNatureza As String, ByVal varSinal As String, ByVal varNumeroDias As Double, ByVal varRemuneracao111Valor As Double, ByVal varRemuneracao242Valor As Double, ByVal varRemuneracao As Double, ByVal varTaxaFuncionario As Double, ByVal varTaxaEntidade As Double, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varRemuneracao123Valor As Double, ByVal varAlteracaoManual As Boolean)
        ' The key is left unset because PK_FicheiroSSValor is declared AutoIncrement, and the
        ' database supplies it on insert.
        Dim item As New FicheiroSSValore()

        ' The typed setters take non-nullable values, so Insert never writes NULL into the
        ' nullable columns. An absent number arrives as 0, and an absent date arrives as whatever
        ' DateTime the caller passes. To keep a column NULL, use the HasValue properties on an
        ' instance and call Save yourself.
        item.Fk_FicheiroSS = varFk_FicheiroSS

        ' Nothing reaches the database until Save below, so the order of these assignments does
        ' not affect the stored row.
        item.Fk_Vencimento = varFk_Vencimento

        item.Fk_Pessoal = varFk_Pessoal

        item.NomeBeneficiario = varNomeBeneficiario

        ' A process number of 0 stores a real 0. It reads the same as NULL through NumeroProcesso,
        ' but NumeroProcessoHasValue reports True.
        item.NumeroProcesso = varNumeroProcesso

        item.NumeroSS = varNumeroSS

        ' A caller without a birth date still has to pass a DateTime. Passing 1900-01-01 stores
        ' that date as a real value, which reads the same as NULL but makes DataNascimentoHasValue
        ' report True.
        item.DataNascimento = varDataNascimento

        item.MesReferencia = varMesReferencia

        item.Natureza = varNatureza

        item.Sinal = varSinal

        ' Double arguments are stored as passed; for example, 2.5 days stays 2.5.
        item.NumeroDias = varNumeroDias

        item.Remuneracao111Valor = varRemuneracao111Valor

        item.Remuneracao242Valor = varRemuneracao242Valor

        item.Remuneracao = varRemuneracao

        item.TaxaFuncionario = varTaxaFuncionario

        item.TaxaEntidade = varTaxaEntidade

        ' Passing False stores an explicit False, not NULL.
        item.RegistoManual = varRegistoManual

        ' CreatedOn and ModifiedOn come from the arguments, and nothing in this method stamps the
        ' current time.
        item.CreatedOn = varCreatedOn

        ' CreatedBy comes from the argument and can differ from the identity name passed to Save
        ' below.
        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Remuneracao123Valor = varRemuneracao123Valor

        ' This is the last column assigned. By this point every column except the key has been set
        ' from an argument.
        item.AlteracaoManual = varAlteracaoManual

        ' Outside an ASP.NET request HttpContext.Current is Nothing, so the user name passed to
        ' Save is taken from the thread principal instead. In both cases the name comes from the
        ' current identity and never from the arguments.
        If HttpContext.Current IsNot Nothing then
            ' The sub returns nothing, so the key generated for the new row is not given back to
            ' the caller.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Update an item"

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FicheiroSSValor As Integer, ByVal varFk_FicheiroSS As Integer, ByVal varFk_Vencimento As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeBeneficiario As String, ByVal varNumeroProcesso As Integer, ByVal varNumeroSS As String, ByVal varDataNascimento As DateTime, ByVal varMesReferencia As String, ByVal varNatureza As String, ByVal varSinal As String, ByVal varNumeroDias As Double, ByVal varRemuneracao111Valor As Double, ByVal varRemuneracao242Valor As Double, ByVal varRemuneracao As Double, ByVal varTaxaFuncionario As Double, ByVal varTaxaEntidade As Double, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varRemuneracao123Valor As Double, ByVal varAlteracaoManual As Boolean)
        ' A fresh instance is filled only from the arguments and the stored row is never read.
        ' Nothing in the existing record survives unless the caller passes it back in.
        Dim item As New FicheiroSSValore()

        ' The key must be set before Save because it picks the row that the update targets.
        item.Pk_FicheiroSSValor = varPk_FicheiroSSValor

        ' For example, if a row's FK_FicheiroSS is NULL and 0 is passed here, the row ends up
        ' holding 0. Fk_FicheiroSS reads 0 both before and after, but Fk_FicheiroSSHasValue
        ' changes from False to True.
        item.Fk_FicheiroSS = varFk_FicheiroSS

        item.Fk_Vencimento = varFk_Vencimento

        item.Fk_Pessoal = varFk_Pessoal

        item.NomeBeneficiario = varNomeBeneficiario

        item.NumeroProcesso = varNumeroProcesso

        item.NumeroSS = varNumeroSS

        ' In the same way, a NULL birth date read through DataNascimento comes back as 1900-01-01,
        ' and passing that back here stores it as a real date.
        item.DataNascimento = varDataNascimento

        item.MesReferencia = varMesReferencia

        item.Natureza = varNatureza

        item.Sinal = varSinal

        item.NumeroDias = varNumeroDias

        item.Remuneracao111Valor = varRemuneracao111Valor

        item.Remuneracao242Valor = varRemuneracao242Valor

        item.Remuneracao = varRemuneracao

        item.TaxaFuncionario = varTaxaFuncionario

        item.TaxaEntidade = varTaxaEntidade

        item.RegistoManual = varRegistoManual

        ' The creation date and user are overwritten with what the caller passes, even though the
        ' row already exists.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Remuneracao123Valor = varRemuneracao123Valor

        item.AlteracaoManual = varAlteracaoManual

        ' Marking the item as not new makes Save update the row whose key is varPk_FicheiroSSValor
        ' instead of inserting a new one. Every column, including CreatedOn and CreatedBy, is
        ' taken from the arguments, so callers must pass the stored values for any field they do
        ' not mean to change.
        item.IsNew = false

        ' The name passed to Save is chosen the same way as in Insert: the request user when a
        ' request is active, otherwise the thread principal.
        If HttpContext.Current IsNot Nothing then
            ' As in Insert, the identity name goes to Save, while CreatedBy and ModifiedBy come
            ' from the arguments.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_FicheiroSSValorColumn() As TableSchema.TableColumn
        Get
            ' Each typed column accessor reads Schema.Columns by position, so its index must match
            ' the order in which GetTableSchema adds the columns. Inserting, removing or
            ' reordering a column there without renumbering these accessors makes them return the
            ' wrong column. For example, index 0 is PK_FicheiroSSValor and index 23 is
            ' AlteracaoManual.
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1 is FK_FicheiroSS, the second column added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Fk_FicheiroSSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    ''' <summary>
    ''' Index 2 is FK_Vencimento.
    ''' </summary>
    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    ''' <summary>
    ''' Index 3 is FK_Pessoal, the last of the three Int32 link columns.
    ''' </summary>
    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    ''' <summary>
    ''' Index 4 is NomeBeneficiario, the first AnsiString column.
    ''' </summary>
    Public Shared ReadOnly Property NomeBeneficiarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Index 5 is NumeroProcesso.
    ''' </summary>
    Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    ''' <summary>
    ''' Index 6 is NumeroSS.
    ''' </summary>
    Public Shared ReadOnly Property NumeroSSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    ''' <summary>
    ''' Index 7 is DataNascimento.
    ''' </summary>
    Public Shared ReadOnly Property DataNascimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    ''' <summary>
    ''' Index 8 is MesReferencia.
    ''' </summary>
    Public Shared ReadOnly Property MesReferenciaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    ''' <summary>
    ''' Index 9 is Natureza.
    ''' </summary>
    Public Shared ReadOnly Property NaturezaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    ''' <summary>
    ''' Index 10 is Sinal.
    ''' </summary>
    Public Shared ReadOnly Property SinalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    ''' <summary>
    ''' Index 11 is NumeroDias, the first Double column.
    ''' </summary>
    Public Shared ReadOnly Property NumeroDiasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    ''' <summary>
    ''' Index 12 is Remuneracao111Valor.
    ''' </summary>
    Public Shared ReadOnly Property Remuneracao111ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    ''' <summary>
    ''' Index 13 is Remuneracao242Valor.
    ''' </summary>
    Public Shared ReadOnly Property Remuneracao242ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    ''' <summary>
    ''' Index 14 is Remuneracao.
    ''' </summary>
    Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    ''' <summary>
    ''' Index 15 is TaxaFuncionario.
    ''' </summary>
    Public Shared ReadOnly Property TaxaFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    ''' <summary>
    ''' Index 16 is TaxaEntidade.
    ''' </summary>
    Public Shared ReadOnly Property TaxaEntidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    ''' <summary>
    ''' Index 17 is RegistoManual.
    ''' </summary>
    Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    ''' <summary>
    ''' Index 18 is CreatedOn.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    ''' <summary>
    ''' Index 19 is CreatedBy.
    ''' </summary>
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    ''' <summary>
    ''' Index 20 is ModifiedOn.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    ''' <summary>
    ''' Index 21 is ModifiedBy.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    ''' <summary>
    ''' Index 22 is Remuneracao123Valor, added after the audit columns.
    ''' </summary>
    Public Shared ReadOnly Property Remuneracao123ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property AlteracaoManualColumn() As TableSchema.TableColumn
        Get
            ' This is the last index, 23, because GetTableSchema adds 24 columns (positions 0 to
            ' 23).
            Return Schema.Columns(23)
        End Get
    End Property

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' The column names are kept in Shared String fields and are reached as Columns.Name without
    ''' creating an instance of the structure.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member, and this field meets
        ''' that rule. The shared strings are what carry the column names.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These strings are the keys passed to GetColumnValue and SetColumnValue, so each must
        ''' equal a ColumnName in GetTableSchema. The property names use Pk_ and Fk_, while the
        ''' column names use PK_ and FK_.
        ''' </summary>
        Public Shared Pk_FicheiroSSValor As String = "PK_FicheiroSSValor"
        ''' <summary>
        ''' The FK_ spelling matches colvarFk_FicheiroSS.ColumnName. If the two differ,
        ''' GetColumnValue looks up a name that the schema does not contain.
        ''' </summary>
        Public Shared Fk_FicheiroSS As String = "FK_FicheiroSS"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared NomeBeneficiario As String = "NomeBeneficiario"
        Public Shared NumeroProcesso As String = "NumeroProcesso"
        Public Shared NumeroSS As String = "NumeroSS"
        ''' <summary>
        ''' DataNascimento, like the other non-key names, is spelled the same for the property and
        ''' the column.
        ''' </summary>
        Public Shared DataNascimento As String = "DataNascimento"
        Public Shared MesReferencia As String = "MesReferencia"
        Public Shared Natureza As String = "Natureza"
        Public Shared Sinal As String = "Sinal"
        Public Shared NumeroDias As String = "NumeroDias"
        Public Shared Remuneracao111Valor As String = "Remuneracao111Valor"
        Public Shared Remuneracao242Valor As String = "Remuneracao242Valor"
        Public Shared Remuneracao As String = "Remuneracao"
        Public Shared TaxaFuncionario As String = "TaxaFuncionario"
        Public Shared TaxaEntidade As String = "TaxaEntidade"
        Public Shared RegistoManual As String = "RegistoManual"
        ''' <summary>
        ''' The audit column names CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are spelled here
        ''' exactly as in GetTableSchema.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Remuneracao123Valor As String = "Remuneracao123Valor"
        Public Shared AlteracaoManual As String = "AlteracaoManual"
    End Structure

#End Region

End Class
End Namespace
