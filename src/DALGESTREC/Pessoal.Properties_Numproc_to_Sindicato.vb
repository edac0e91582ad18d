Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALGESTREC
Partial Public Class Pessoal
    Inherits ActiveRecord(Of Pessoal)

#Region "Structural Properties"
    ''' <summary>
    ''' CreateQuery is Shared, so it can be called before any Pessoal row is loaded; it only builds
    ''' the query, and adding conditions to it and running it is left to the caller.
    ''' </summary>
    Public Shared Function CreateQuery() As Query

        ' Each call builds a new Query on this table's schema, so conditions added to one query do
        ' not carry over to the next.
        Return New Query(Schema)

    End Function

    ''' <summary>
    ''' Each property maps to one column through Columns. The XmlAttribute string fixes the XML
    ''' name, so renaming the property keeps the XML as it is, but editing the string changes it.
    ''' </summary>
    <XmlAttribute("Numproc")> _
    Public Property Numproc() As Integer
        Get
            ' Numproc is read as a plain Integer and has no HasValue companion, so it gets none of
            ' the null handling the other number columns have.
            Return GetColumnValue(Of Integer)(Columns.Numproc)
        End Get
        Set(value As Integer)
            ' The number is stored as given with no range check, so 0 or a negative value is
            ' written like any other.
            SetColumnValue(Columns.Numproc, value)
        End Set
    End Property

    ''' <summary>
    ''' Unlike the number and date columns, the text columns have no HasValue companion. This class
    ''' adds no flag to tell a null apart from an empty string, so callers check the returned string
    ''' directly.
    ''' </summary>
    <XmlAttribute("Nome")> _
    Public Property Nome() As String
        Get
            ' Text columns are passed through with no default, unlike the date and number columns.
            Return GetColumnValue(Of String)(Columns.Nome)
        End Get
        Set(value As String)
            ' The string goes to the column with no trimming, casing or length check in this
            ' class.
            SetColumnValue(Columns.Nome, value)
        End Set
    End Property

    ''' <summary>
    ''' Sexo is plain text here; neither accessor limits it to a set of allowed values.
    ''' </summary>
    <XmlAttribute("Sexo")> _
    Public Property Sexo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sexo)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Sexo, value)
        End Set
    End Property

    ''' <summary>
    ''' The getter never throws on a null column. For example, a new record with no birth date reads
    ''' as 1900-01-01, and Data_NasHasValue reads False.
    ''' </summary>
    <XmlAttribute("Data_Nas")> _
    Public Property Data_Nas() As DateTime
        Get
            ' c collects the result of both branches so the getter has a single Return.
            Dim c As DateTime
            ' Reading as DateTime? rather than DateTime lets a null column come back as Nothing.
            ' The HasValue test below then turns that into the fallback date instead of a failed
            ' conversion.
            Dim d As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data_Nas)
            If Not d.HasValue Then
                ' A null column reads as 1900-01-01 instead of failing, so callers that compare or
                ' show dates must check Data_NasHasValue first.
                c = New DateTime(1900, 1, 1)
            Else
                ' A stored date is returned unchanged, including a stored 1900-01-01, which
                ' therefore looks the same here as a null.
                c = d.Value
            End If
            Return c
        End Get
        Set(value As DateTime)
            ' Any assignment stores a real value, so Data_NasHasValue reads True afterwards, even
            ' for 1900-01-01.
            SetColumnValue(Columns.Data_Nas, value)
        End Set
    End Property
    ''' <summary>
    ''' XmlIgnore keeps this flag out of XML. When the column is null, Data_Nas is still written to
    ''' XML as 1900-01-01 and read back through its setter, so a null date comes back from XML as a
    ''' stored 1900-01-01.
    ''' </summary>
    <XmlIgnore> _
    Public Property Data_NasHasValue() As [Boolean]
        Get
            ' This is the only way to tell a null birth date from a stored 1900-01-01, because
            ' Data_Nas returns the same date for both.
            Return If(GetColumnValue(Of DateTime?)(Columns.Data_Nas), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            ' The current value is read before anything is written, so that setting True can keep
            ' an existing date instead of overwriting it.
            Dim c As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data_Nas)
            ' False clears the column to null. Data_Nas then reads 1900-01-01 again, so there a
            ' null and a stored 1900-01-01 look the same.
            If Not value Then
                ' Passing Nothing makes the column null and loses the old date. Setting the flag
                ' back to True afterwards stores 1900-01-01, not the date that was there before.
                SetColumnValue(Columns.Data_Nas, Nothing)
            ElseIf value And c Is Nothing Then
                ' This runs only when the flag is set True and the column is null. It stores
                ' 1900-01-01, so Data_Nas reports the same date it already showed, but the flag
                ' now reads True. If the column already held a date, for example 1975-03-10,
                ' setting True changes nothing.
                SetColumnValue(Columns.Data_Nas, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is a separate text column. Neither this setter nor the Data_Nas setter updates the
    ''' other, so the two can disagree.
    ''' </summary>
    <XmlAttribute("Data_NAS1")> _
    Public Property Data_NAS1() As String
        Get
            ' Data_NAS1 is returned as stored text with no parsing. Whatever format it holds comes
            ' back as is, and it never feeds Data_Nas.
            Return GetColumnValue(Of String)(Columns.Data_NAS1)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Data_NAS1, value)
        End Set
    End Property

    ''' <summary>
    ''' Morada is a text pass-through; no format is checked in this class.
    ''' </summary>
    <XmlAttribute("Morada")> _
    Public Property Morada() As String
        Get
            Return GetColumnValue(Of String)(Columns.Morada)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Morada, value)
        End Set
    End Property

    ''' <summary>
    ''' Codpost is held as text, so leading zeros and separators are kept exactly as assigned.
    ''' </summary>
    <XmlAttribute("Codpost")> _
    Public Property Codpost() As String
        Get
            Return GetColumnValue(Of String)(Columns.Codpost)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Codpost, value)
        End Set
    End Property

    <XmlAttribute("Telef")> _
    Public Property Telef() As String
        Get
            Return GetColumnValue(Of String)(Columns.Telef)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Telef, value)
        End Set
    End Property

    <XmlAttribute("Telemovel")> _
    Public Property Telemovel() As String
        Get
            Return GetColumnValue(Of String)(Columns.Telemovel)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Telemovel, value)
        End Set
    End Property

    <XmlAttribute("Email")> _
    Public Property Email() As String
        Get
            Return GetColumnValue(Of String)(Columns.Email)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Email, value)
        End Set
    End Property

    ''' <summary>
    ''' Numecan is held as text, unlike Numfil or Numtit, so it keeps leading zeros and has no
    ''' null-to-0 rule or HasValue flag.
    ''' </summary>
    <XmlAttribute("Numecan")> _
    Public Property Numecan() As String
        Get
            Return GetColumnValue(Of String)(Columns.Numecan)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Numecan, value)
        End Set
    End Property

    ''' <summary>
    ''' Numero_Bi is a Double with a HasValue flag, while Numproc is an Integer without one, so the
    ''' two number columns follow different null rules.
    ''' </summary>
    <XmlAttribute("Numero_Bi")> _
    Public Property Numero_Bi() As Double
        Get
            ' A null reads as 0, the same as a stored 0, and Numero_BiHasValue tells them apart.
            ' For example, after Numero_BiHasValue = False, Numero_Bi returns 0 while the flag
            ' returns False.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Numero_Bi)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            ' Assigning 0 still leaves the column non-null, unlike Numero_BiHasValue = False,
            ' which stores null.
            SetColumnValue(Columns.Numero_Bi, value)
        End Set
    End Property
    ''' <summary>
    ''' This flag is not written to XML, so a null Numero_Bi is written as 0 and comes back as a
    ''' stored 0.
    ''' </summary>
    <XmlIgnore> _
    Public Property Numero_BiHasValue() As [Boolean]
        Get
            ' Coalescing with Nothing keeps the nullable as it is, so the flag is True exactly
            ' when the column holds a number, including 0.
            Return If(GetColumnValue(Of Double?)(Columns.Numero_Bi), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            ' The value is read first so that setting True on a column that already holds a number
            ' leaves that number in place.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Numero_Bi)
            If Not value Then
                ' After this, Numero_Bi reads 0 and the flag reads False. XML output then carries
                ' 0, which reads back as a stored 0.
                SetColumnValue(Columns.Numero_Bi, Nothing)
            ElseIf value And c Is Nothing Then
                ' Setting True on a null column stores 0, so Numero_Bi reads the same 0 as before
                ' but the flag turns True. On a column holding 12345, setting True keeps 12345.
                SetColumnValue(Columns.Numero_Bi, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Arquivo is plain text, stored and returned as given.
    ''' </summary>
    <XmlAttribute("Arquivo")> _
    Public Property Arquivo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Arquivo)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Arquivo, value)
        End Set
    End Property

    ''' <summary>
    ''' For example, a record with no issue date set reads 1900-01-01 here, and Data_EmiHasValue
    ''' reads False. After Data_Emi = 2010-05-01, both report a value.
    ''' </summary>
    <XmlAttribute("Data_Emi")> _
    Public Property Data_Emi() As DateTime
        Get
            Dim c As DateTime
            ' This uses the same rule as Data_Nas: a null reads as 1900-01-01, and
            ' Data_EmiHasValue tells it apart.
            Dim d As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data_Emi)
            If Not d.HasValue Then
                c = New DateTime(1900, 1, 1)
            Else
                c = d.Value
            End If
            Return c
        End Get
        Set(value As DateTime)
            ' Assigning any date, even 1900-01-01, makes Data_EmiHasValue read True, because the
            ' column then holds a value.
            SetColumnValue(Columns.Data_Emi, value)
        End Set
    End Property
    ''' <summary>
    ''' Like the other flags, this one is left out of XML, so a null Data_Emi round-trips through
    ''' XML as a stored 1900-01-01.
    ''' </summary>
    <XmlIgnore> _
    Public Property Data_EmiHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.Data_Emi), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            ' The current value is read first so that True does not replace a date that is already
            ' stored.
            Dim c As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data_Emi)
            If Not value Then
                ' Clearing stores null. Data_Emi keeps reading 1900-01-01, so only this flag shows
                ' the change.
                SetColumnValue(Columns.Data_Emi, Nothing)
            ElseIf value And c Is Nothing Then
                ' Reached only for True on a null column; it stores 1900-01-01 so the flag reads
                ' True afterwards.
                SetColumnValue(Columns.Data_Emi, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' For example, a null Data_Val reads 1900-01-01, so a comparison against today treats it as
    ''' long past unless Data_ValHasValue is checked first.
    ''' </summary>
    <XmlAttribute("Data_Val")> _
    Public Property Data_Val() As DateTime
        Get
            Dim c As DateTime
            ' This uses the same rule as Data_Nas: a null reads as 1900-01-01, and
            ' Data_ValHasValue tells it apart.
            Dim d As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data_Val)
            If Not d.HasValue Then
                c = New DateTime(1900, 1, 1)
            Else
                c = d.Value
            End If
            Return c
        End Get
        Set(value As DateTime)
            ' Any assigned date makes Data_ValHasValue True.
            SetColumnValue(Columns.Data_Val, value)
        End Set
    End Property
    ''' <summary>
    ''' Not serialized, so the distinction between null and 1900-01-01 is kept only while the object
    ''' lives.
    ''' </summary>
    <XmlIgnore> _
    Public Property Data_ValHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.Data_Val), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data_Val)
            If Not value Then
                ' After clearing, Data_Val reads 1900-01-01 and this flag reads False.
                SetColumnValue(Columns.Data_Val, Nothing)
            ElseIf value And c Is Nothing Then
                ' This stores 1900-01-01 only when the column was null. An existing date is kept
                ' as it is.
                SetColumnValue(Columns.Data_Val, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' This text column is kept apart from Data_Emi. Neither setter updates the other.
    ''' </summary>
    <XmlAttribute("Data_EMI1")> _
    Public Property Data_EMI1() As String
        Get
            ' Data_EMI1 is returned as stored text; nothing here parses it or compares it with
            ' Data_Emi.
            Return GetColumnValue(Of String)(Columns.Data_EMI1)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Data_EMI1, value)
        End Set
    End Property

    ''' <summary>
    ''' This text column is kept apart from Data_Val. Neither setter updates the other.
    ''' </summary>
    <XmlAttribute("Data_VAL1")> _
    Public Property Data_VAL1() As String
        Get
            ' Data_VAL1 is returned as stored text and never feeds Data_Val.
            Return GetColumnValue(Of String)(Columns.Data_VAL1)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Data_VAL1, value)
        End Set
    End Property

    ''' <summary>
    ''' Estado is free text here; no set of values is enforced.
    ''' </summary>
    <XmlAttribute("Estado")> _
    Public Property Estado() As String
        Get
            Return GetColumnValue(Of String)(Columns.Estado)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Estado, value)
        End Set
    End Property

    ''' <summary>
    ''' Docente is text, not Boolean, so any string is accepted and returned as is.
    ''' </summary>
    <XmlAttribute("Docente")> _
    Public Property Docente() As String
        Get
            Return GetColumnValue(Of String)(Columns.Docente)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Docente, value)
        End Set
    End Property

    ''' <summary>
    ''' Vinc is a plain text pass-through.
    ''' </summary>
    <XmlAttribute("Vinc")> _
    Public Property Vinc() As String
        Get
            Return GetColumnValue(Of String)(Columns.Vinc)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Vinc, value)
        End Set
    End Property

    ''' <summary>
    ''' For example, with Nhs null the getter returns 0 and NhsHasValue returns False. After Nhs = 0
    ''' the getter still returns 0, but the flag returns True.
    ''' </summary>
    <XmlAttribute("Nhs")> _
    Public Property Nhs() As Double
        Get
            ' A null reads as 0. NhsHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Nhs)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            ' Assigning 0 stores a real 0, which differs from clearing through NhsHasValue.
            SetColumnValue(Columns.Nhs, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property NhsHasValue() As [Boolean]
        Get
            ' True exactly when the column holds a number, 0 included.
            Return If(GetColumnValue(Of Double?)(Columns.Nhs), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Nhs)
            If Not value Then
                SetColumnValue(Columns.Nhs, Nothing)
            ElseIf value And c Is Nothing Then
                ' Only a null column gets the 0; a stored number such as 35 is kept when True is
                ' set.
                SetColumnValue(Columns.Nhs, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null and a stored 0 both read as 0 here. Code that adds or multiplies with Hcompleto gets 0
    ''' either way, so check HcompletoHasValue where the two must differ.
    ''' </summary>
    <XmlAttribute("Hcompleto")> _
    Public Property Hcompleto() As Double
        Get
            ' A null reads as 0. HcompletoHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Hcompleto)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Hcompleto, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property HcompletoHasValue() As [Boolean]
        Get
            ' Reads the same column as Hcompleto but keeps the nullable, so it can see the null
            ' the getter hides.
            Return If(GetColumnValue(Of Double?)(Columns.Hcompleto), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Hcompleto)
            If Not value Then
                SetColumnValue(Columns.Hcompleto, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null, turning the flag True without changing
                ' what Hcompleto returns.
                SetColumnValue(Columns.Hcompleto, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gr is plain text, stored and returned as given.
    ''' </summary>
    <XmlAttribute("Gr")> _
    Public Property Gr() As String
        Get
            Return GetColumnValue(Of String)(Columns.Gr)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Gr, value)
        End Set
    End Property

    ''' <summary>
    ''' Cat is text and Id_Categoria is a separate number column. Setting one does not update the
    ''' other.
    ''' </summary>
    <XmlAttribute("Cat")> _
    Public Property Cat() As String
        Get
            ' Cat is returned as stored text; nothing here looks it up from Id_Categoria.
            Return GetColumnValue(Of String)(Columns.Cat)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Cat, value)
        End Set
    End Property

    ''' <summary>
    ''' For example, a row with a null category reads 0 here and Id_CategoriaHasValue False. After
    ''' Id_Categoria = 0 it still reads 0, but the flag reads True.
    ''' </summary>
    <XmlAttribute("Id_Categoria")> _
    Public Property Id_Categoria() As Integer
        Get
            ' This uses the same null-to-0 rule as the Double columns, as an Integer.
            ' Id_CategoriaHasValue tells a null category from an id of 0.
            Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Categoria)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Integer)
            ' Assigning 0 stores id 0, not null. Use Id_CategoriaHasValue = False to make the
            ' column null.
            SetColumnValue(Columns.Id_Categoria, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property Id_CategoriaHasValue() As [Boolean]
        Get
            ' Integer? is used here, unlike the Double? of the other number flags, so the read
            ' matches the getter's type.
            Return If(GetColumnValue(Of Integer?)(Columns.Id_Categoria), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Categoria)
            If Not value Then
                SetColumnValue(Columns.Id_Categoria, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null; an existing id such as 7 is kept.
                SetColumnValue(Columns.Id_Categoria, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Tabela reads as 0, and so does a stored 0. For example, TabelaHasValue = False gives
    ''' Tabela 0 with the flag False.
    ''' </summary>
    <XmlAttribute("Tabela")> _
    Public Property Tabela() As Double
        Get
            ' A null reads as 0. TabelaHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Tabela)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Tabela, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property TabelaHasValue() As [Boolean]
        Get
            ' The flag is the only way to see a null Tabela, since the getter hides it.
            Return If(GetColumnValue(Of Double?)(Columns.Tabela), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Tabela)
            If Not value Then
                SetColumnValue(Columns.Tabela, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null.
                SetColumnValue(Columns.Tabela, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Escalao is text and Escalao_Sf is a separate number column. They are not linked here.
    ''' </summary>
    <XmlAttribute("Escalao")> _
    Public Property Escalao() As String
        Get
            ' Escalao is returned as stored text and is independent of Escalao_Sf.
            Return GetColumnValue(Of String)(Columns.Escalao)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Escalao, value)
        End Set
    End Property

    ''' <summary>
    ''' For example, a null Cf and a stored 0 both give 0 here; only CfHasValue separates them.
    ''' </summary>
    <XmlAttribute("Cf")> _
    Public Property Cf() As Double
        Get
            ' A null reads as 0. CfHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Cf)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Cf, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property CfHasValue() As [Boolean]
        Get
            ' True whenever the column holds a number, including 0.
            Return If(GetColumnValue(Of Double?)(Columns.Cf), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Cf)
            If Not value Then
                SetColumnValue(Columns.Cf, Nothing)
            ElseIf value And c Is Nothing Then
                ' Reached only for True on a null column; a stored value is kept.
                SetColumnValue(Columns.Cf, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Habilit")> _
    Public Property Habilit() As String
        Get
            ' Habilit is a plain text pass-through.
            Return GetColumnValue(Of String)(Columns.Habilit)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Habilit, value)
        End Set
    End Property

    ''' <summary>
    ''' A null Numfil reads as 0. After NumfilHasValue = True on a null column it still reads 0, but
    ''' the column now holds that 0.
    ''' </summary>
    <XmlAttribute("Numfil")> _
    Public Property Numfil() As Double
        Get
            ' A null reads as 0. NumfilHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Numfil)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            ' Assigning 0 stores a real 0, so NumfilHasValue reads True afterwards.
            SetColumnValue(Columns.Numfil, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property NumfilHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Numfil), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Numfil)
            If Not value Then
                SetColumnValue(Columns.Numfil, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null; an existing value such as 2 is kept.
                SetColumnValue(Columns.Numfil, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Nfildef reads as 0; NfildefHasValue shows whether that 0 was stored.
    ''' </summary>
    <XmlAttribute("Nfildef")> _
    Public Property Nfildef() As Double
        Get
            ' A null reads as 0. NfildefHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Nfildef)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Nfildef, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property NfildefHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Nfildef), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Nfildef)
            If Not value Then
                SetColumnValue(Columns.Nfildef, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null.
                SetColumnValue(Columns.Nfildef, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Abonos and a stored 0 both read as 0. A sum over many records gives the same total
    ''' either way, so the flag matters only where null must be reported.
    ''' </summary>
    <XmlAttribute("Abonos")> _
    Public Property Abonos() As Double
        Get
            ' A null reads as 0. AbonosHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Abonos)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            ' Assigning 0 marks the column as holding a value, unlike AbonosHasValue = False.
            SetColumnValue(Columns.Abonos, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property AbonosHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Abonos), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Abonos)
            If Not value Then
                SetColumnValue(Columns.Abonos, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null.
                SetColumnValue(Columns.Abonos, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Because Escalao_Sf reads 0 when null while Escalao reads its own text, one row can show text
    ''' in Escalao and 0 here.
    ''' </summary>
    <XmlAttribute("Escalao_Sf")> _
    Public Property Escalao_Sf() As Double
        Get
            ' A null reads as 0. Escalao_SfHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Escalao_Sf)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Escalao_Sf, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property Escalao_SfHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Escalao_Sf), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Escalao_Sf)
            If Not value Then
                SetColumnValue(Columns.Escalao_Sf, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null; an existing value is kept.
                SetColumnValue(Columns.Escalao_Sf, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Numtit reads as 0; NumtitHasValue tells that apart from a stored 0.
    ''' </summary>
    <XmlAttribute("Numtit")> _
    Public Property Numtit() As Double
        Get
            ' A null reads as 0. NumtitHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Numtit)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Numtit, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property NumtitHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Numtit), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Numtit)
            If Not value Then
                SetColumnValue(Columns.Numtit, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null.
                SetColumnValue(Columns.Numtit, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Decdef")> _
    Public Property Decdef() As String
        Get
            ' Decdef is plain text, stored and returned as given.
            Return GetColumnValue(Of String)(Columns.Decdef)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Decdef, value)
        End Set
    End Property

    <XmlAttribute("Consbf")> _
    Public Property Consbf() As String
        Get
            ' Consbf is plain text, stored and returned as given.
            Return GetColumnValue(Of String)(Columns.Consbf)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Consbf, value)
        End Set
    End Property

    <XmlAttribute("Repfin")> _
    Public Property Repfin() As String
        Get
            ' Repfin is plain text, stored and returned as given.
            Return GetColumnValue(Of String)(Columns.Repfin)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Repfin, value)
        End Set
    End Property

    <XmlAttribute("Nib")> _
    Public Property Nib() As String
        Get
            ' Nib is held as text, so leading zeros and length are kept exactly as assigned.
            Return GetColumnValue(Of String)(Columns.Nib)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Nib, value)
        End Set
    End Property

    <XmlAttribute("Banco")> _
    Public Property Banco() As String
        Get
            ' Banco is a plain text pass-through.
            Return GetColumnValue(Of String)(Columns.Banco)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Banco, value)
        End Set
    End Property

    <XmlAttribute("Balcao")> _
    Public Property Balcao() As String
        Get
            ' Balcao is held as text, so leading zeros are kept.
            Return GetColumnValue(Of String)(Columns.Balcao)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Balcao, value)
        End Set
    End Property

    ''' <summary>
    ''' A null Numero_Cga reads as 0, which is also what a stored 0 gives; check Numero_CgaHasValue
    ''' before treating 0 as a real number.
    ''' </summary>
    <XmlAttribute("Numero_Cga")> _
    Public Property Numero_Cga() As Double
        Get
            ' A null reads as 0. Numero_CgaHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Numero_Cga)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Numero_Cga, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property Numero_CgaHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Numero_Cga), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Numero_Cga)
            If Not value Then
                SetColumnValue(Columns.Numero_Cga, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null; a stored number is kept.
                SetColumnValue(Columns.Numero_Cga, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null and a stored 0 both read as 0. Code that multiplies by Taxairs gets 0 either way, so
    ''' check TaxairsHasValue where a missing value must be handled apart.
    ''' </summary>
    <XmlAttribute("Taxairs")> _
    Public Property Taxairs() As Double
        Get
            ' A null reads as 0. TaxairsHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Taxairs)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Taxairs, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property TaxairsHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Taxairs), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Taxairs)
            If Not value Then
                SetColumnValue(Columns.Taxairs, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null.
                SetColumnValue(Columns.Taxairs, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Numeroadse")> _
    Public Property Numeroadse() As String
        Get
            ' Numeroadse is held as text, unlike Numero_Bi and Numero_Cga, so it has no null-to-0
            ' rule.
            Return GetColumnValue(Of String)(Columns.Numeroadse)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Numeroadse, value)
        End Set
    End Property

    ''' <summary>
    ''' A null Indice reads as 0; IndiceHasValue separates it from a stored 0.
    ''' </summary>
    <XmlAttribute("Indice")> _
    Public Property Indice() As Double
        Get
            ' A null reads as 0. IndiceHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Indice)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Indice, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property IndiceHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Indice), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Indice)
            If Not value Then
                SetColumnValue(Columns.Indice, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null.
                SetColumnValue(Columns.Indice, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Numassp reads as 0; NumasspHasValue separates it from a stored 0.
    ''' </summary>
    <XmlAttribute("Numassp")> _
    Public Property Numassp() As Double
        Get
            ' A null reads as 0. NumasspHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Numassp)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Numassp, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property NumasspHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Numassp), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Numassp)
            If Not value Then
                SetColumnValue(Columns.Numassp, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null.
                SetColumnValue(Columns.Numassp, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Caixa_Me reads as 0; Caixa_MeHasValue separates it from a stored 0.
    ''' </summary>
    <XmlAttribute("Caixa_Me")> _
    Public Property Caixa_Me() As Double
        Get
            ' A null reads as 0. Caixa_MeHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Caixa_Me)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Caixa_Me, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property Caixa_MeHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Caixa_Me), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Caixa_Me)
            If Not value Then
                SetColumnValue(Columns.Caixa_Me, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null.
                SetColumnValue(Columns.Caixa_Me, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Caixa_Mf is a column apart from Caixa_Me. Setting one does not touch the other, and each has
    ''' its own flag.
    ''' </summary>
    <XmlAttribute("Caixa_Mf")> _
    Public Property Caixa_Mf() As Double
        Get
            ' A null reads as 0. Caixa_MfHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Caixa_Mf)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Caixa_Mf, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property Caixa_MfHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Caixa_Mf), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Caixa_Mf)
            If Not value Then
                SetColumnValue(Columns.Caixa_Mf, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null.
                SetColumnValue(Columns.Caixa_Mf, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Seguro reads as 0; SeguroHasValue separates it from a stored 0.
    ''' </summary>
    <XmlAttribute("Seguro")> _
    Public Property Seguro() As Double
        Get
            ' A null reads as 0. SeguroHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Seguro)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Seguro, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property SeguroHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Seguro), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Seguro)
            If Not value Then
                SetColumnValue(Columns.Seguro, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null.
                SetColumnValue(Columns.Seguro, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' SEGURO2 is a column apart from Seguro. Setting Seguro leaves it unchanged, and it keeps its
    ''' own null flag.
    ''' </summary>
    <XmlAttribute("SEGURO2")> _
    Public Property SEGURO2() As Double
        Get
            ' A null reads as 0. SEGURO2HasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.SEGURO2)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.SEGURO2, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property SEGURO2HasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.SEGURO2), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.SEGURO2)
            If Not value Then
                SetColumnValue(Columns.SEGURO2, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null.
                SetColumnValue(Columns.SEGURO2, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' For example, a null Sindicato reads 0 with SindicatoHasValue False. After Sindicato = 0 it
    ''' still reads 0, but the flag reads True.
    ''' </summary>
    <XmlAttribute("Sindicato")> _
    Public Property Sindicato() As Double
        Get
            ' A null reads as 0. SindicatoHasValue tells it from a stored 0.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Sindicato)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set(value As Double)
            ' Assigning any number, 0 included, makes SindicatoHasValue read True.
            SetColumnValue(Columns.Sindicato, value)
        End Set
    End Property
    ''' <summary>
    ''' Like every HasValue flag in this class, it is left out of XML, so a null Sindicato is
    ''' written as 0.
    ''' </summary>
    <XmlIgnore> _
    Public Property SindicatoHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Sindicato), Nothing) IsNot Nothing
        End Get
        Set(value As [Boolean])
            ' The value is read first so that setting True keeps a number that is already stored.
            Dim c As Double? = GetColumnValue(Of Double?)(Columns.Sindicato)
            If Not value Then
                ' After clearing, Sindicato still reads 0 but the flag reads False.
                SetColumnValue(Columns.Sindicato, Nothing)
            ElseIf value And c Is Nothing Then
                ' Stores 0 only when the column was null; setting True on a stored value such as
                ' 1.5 leaves it as it is.
                SetColumnValue(Columns.Sindicato, 0)
            End If
        End Set
    End Property

#End Region

End Class

End Namespace
