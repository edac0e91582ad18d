' Maps the columns of one Pessoal record onto typed properties of a SubSonic ActiveRecord. Each
' getter reads through GetColumnValue and each setter writes through SetColumnValue against a
' Columns entry, so the record itself holds all column state and these properties keep none of
' their own. Text columns pass their values straight through. Nullable number and date columns are
' read as Nullable and turn null into 0 or 1 January 1900. Every one of those nullable columns
' except Seguro has a companion ...HasValue flag that reports or changes whether the column is
' null, and the flags are XmlIgnore, so XML serialization writes only the attribute-tagged data
' properties.
#Region "Imports"
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization
#End Region

Namespace LorroTix.DALVENC
    Partial Public Class Pessoal
        Inherits ActiveRecord(Of Pessoal)

#Region "Query Accessor"
        ''' <summary>
        ''' Builds a new Query bound to this class's Schema on every call. Conditions a caller adds
        ''' to one returned query therefore do not carry over to the next call, and there is no
        ''' shared instance that needs resetting.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region


#Region "Properties"

        ''' <summary>
        ''' The key-named column is read as a plain Integer rather than through Nullable. Unlike
        ''' Id_Categoria, this getter has no 0 fallback and the property has no HasValue flag, and
        ''' assigning it changes the key value held by the record.
        ''' </summary>
        <XmlAttribute("Pk_Pessoal")> _
        Public Property Pk_Pessoal() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Pessoal)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Pessoal, value)
            End Set
        End Property

        ''' <summary>
        ''' Text columns such as this one read back exactly what the record holds, including Nothing
        ''' for a null column. No empty-string or default is substituted, so callers must handle
        ''' Nothing themselves.
        ''' </summary>
        <XmlAttribute("Nome")> _
        Public Property Nome() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

        <XmlAttribute("Sexo")> _
        Public Property Sexo() As String
            Get
                Return GetColumnValue(Of String)(Columns.Sexo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Sexo, value)
            End Set
        End Property

        ''' <summary>
        ''' This date getter never returns null: a null column reads as 1 January 1900. That makes a
        ''' null column indistinguishable here from a stored 1900-01-01, and Data_NasHasValue is
        ''' what tells the two apart.
        ''' </summary>
        <XmlAttribute("Data_Nas")> _
        Public Property Data_Nas() As DateTime
            Get
                ' Reading as Nullable(Of DateTime) lets the empty case be tested on the next line
                ' before any value is taken.
                Dim o As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Nas)
                If Not o.HasValue Then
                    Return New DateTime(1900, 1, 1)
                End If
                ' Reached only when the Nullable holds a date, so .Value cannot be called on an
                ' empty Nullable here.
                Return o.Value
            End Get
            Set(ByVal value As DateTime)
                ' The setter always stores a real date, so null cannot be written through this
                ' property. If a caller reads a null column (getting 1900-01-01) and assigns that
                ' back, the column now holds 1900-01-01 and Data_NasHasValue flips from False to
                ' True.
                SetColumnValue(Columns.Data_Nas, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion flag for whether Data_Nas is null. XmlIgnore keeps it out of serialized XML,
        ''' so only the date itself, with its 1900 fallback, appears there.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Data_NasHasValue() As Boolean
            Get
                ' A Nullable(Of DateTime) with no value boxes to Nothing, so this test is False
                ' exactly when the column is null.
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Nas) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting True only fills an empty column, using 1 January 1900. If a date such as
                ' 2001-05-03 is already stored, it is kept unchanged rather than reset.
                If value AndAlso Not GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Nas).HasValue Then
                    SetColumnValue(Columns.Data_Nas, New DateTime(1900, 1, 1))
                ElseIf Not value Then
                    ' Setting False stores null; afterwards Data_Nas reads 1 January 1900 and this
                    ' flag reads False. Because of the two branches, setting True on a column that
                    ' already has a value does nothing.
                    SetColumnValue(Columns.Data_Nas, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' This is a separate text column: these accessors do not read or write Data_Nas, so
        ''' changing one leaves the other as it was.
        ''' </summary>
        <XmlAttribute("Data_NAS1")> _
        Public Property Data_NAS1() As String
            Get
                Return GetColumnValue(Of String)(Columns.Data_NAS1)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Data_NAS1, value)
            End Set
        End Property

        <XmlAttribute("Morada")> _
        Public Property Morada() As String
            Get
                Return GetColumnValue(Of String)(Columns.Morada)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Morada, value)
            End Set
        End Property

        <XmlAttribute("Codpost")> _
        Public Property Codpost() As String
            Get
                Return GetColumnValue(Of String)(Columns.Codpost)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Codpost, value)
            End Set
        End Property

        <XmlAttribute("Telef")> _
        Public Property Telef() As String
            Get
                Return GetColumnValue(Of String)(Columns.Telef)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Telef, value)
            End Set
        End Property

        <XmlAttribute("Telemovel")> _
        Public Property Telemovel() As String
            Get
                Return GetColumnValue(Of String)(Columns.Telemovel)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Telemovel, value)
            End Set
        End Property

        <XmlAttribute("Email")> _
        Public Property Email() As String
            Get
                Return GetColumnValue(Of String)(Columns.Email)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Email, value)
            End Set
        End Property

        <XmlAttribute("Numecan")> _
        Public Property Numecan() As String
            Get
                Return GetColumnValue(Of String)(Columns.Numecan)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Numecan, value)
            End Set
        End Property

        ''' <summary>
        ''' This Double column reads as 0 when null, so a stored 0 and a null look the same through
        ''' this getter, and Numero_BiHasValue separates them. The same 0 fallback with a HasValue
        ''' flag repeats for the Double columns further down.
        ''' </summary>
        <XmlAttribute("Numero_Bi")> _
        Public Property Numero_Bi() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Numero_Bi)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Numero_Bi, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports or changes whether Numero_Bi is null. Like the other flags, it is XmlIgnore, so
        ''' XML output carries only the number, which is 0 for a null column.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Numero_BiHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Numero_Bi) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Example: with the column null, setting True writes 0, after which Numero_Bi
                ' reads 0 and this flag reads True. If the column already holds 12, setting True
                ' keeps 12.
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Numero_Bi).HasValue Then
                    SetColumnValue(Columns.Numero_Bi, 0)
                ElseIf Not value Then
                    ' Setting False writes null back. Numero_Bi still reads 0 afterwards, and only
                    ' this flag shows the change.
                    SetColumnValue(Columns.Numero_Bi, Nothing)
                End If
            End Set
        End Property

        <XmlAttribute("Arquivo")> _
        Public Property Arquivo() As String
            Get
                Return GetColumnValue(Of String)(Columns.Arquivo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Arquivo, value)
            End Set
        End Property

        ''' <summary>
        ''' Uses the same 1900-01-01 fallback as Data_Nas. Data_EmiHasValue below is the only way in
        ''' this class to see whether the column is actually null.
        ''' </summary>
        <XmlAttribute("Data_Emi")> _
        Public Property Data_Emi() As DateTime
            Get
                Dim o As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Emi)
                If Not o.HasValue Then
                    Return New DateTime(1900, 1, 1)
                End If
                Return o.Value
            End Get
            Set(ByVal value As DateTime)
                ' Any assigned date, including 1900-01-01, is stored as a value, so afterwards
                ' Data_EmiHasValue reads True.
                SetColumnValue(Columns.Data_Emi, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Data_EmiHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Emi) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Example: with the column null, setting Data_EmiHasValue to True writes
                ' 1900-01-01. Data_Emi then returns the same date it returned before, but the
                ' column is no longer null when the record is saved.
                If value AndAlso Not GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Emi).HasValue Then
                    SetColumnValue(Columns.Data_Emi, New DateTime(1900, 1, 1))
                ElseIf Not value Then
                    SetColumnValue(Columns.Data_Emi, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Another date column with the 1 January 1900 fallback. Comparisons such as "Data_Val
        ''' before today" treat a null column as that very early date unless Data_ValHasValue is
        ''' checked first.
        ''' </summary>
        <XmlAttribute("Data_Val")> _
        Public Property Data_Val() As DateTime
            Get
                Dim o As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Val)
                If Not o.HasValue Then
                    Return New DateTime(1900, 1, 1)
                End If
                Return o.Value
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.Data_Val, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Data_ValHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Val) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Fills only an empty column, so an existing date is never overwritten by the 1900
                ' placeholder.
                If value AndAlso Not GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Val).HasValue Then
                    SetColumnValue(Columns.Data_Val, New DateTime(1900, 1, 1))
                ElseIf Not value Then
                    ' Passing Nothing here is what makes the column null again; no DateTime
                    ' assigned through Data_Val can do that.
                    SetColumnValue(Columns.Data_Val, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' This text column is separate from Data_Emi. Whatever string callers store is returned as
        ''' is, with no date parsing or checking in this accessor.
        ''' </summary>
        <XmlAttribute("Data_EMI1")> _
        Public Property Data_EMI1() As String
            Get
                Return GetColumnValue(Of String)(Columns.Data_EMI1)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Data_EMI1, value)
            End Set
        End Property

        ''' <summary>
        ''' A separate text column from Data_Val; writing either one leaves the other untouched.
        ''' </summary>
        <XmlAttribute("Data_VAL1")> _
        Public Property Data_VAL1() As String
            Get
                Return GetColumnValue(Of String)(Columns.Data_VAL1)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Data_VAL1, value)
            End Set
        End Property

        <XmlAttribute("Estado")> _
        Public Property Estado() As String
            Get
                Return GetColumnValue(Of String)(Columns.Estado)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Estado, value)
            End Set
        End Property

        <XmlAttribute("Docente")> _
        Public Property Docente() As String
            Get
                Return GetColumnValue(Of String)(Columns.Docente)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Docente, value)
            End Set
        End Property

        <XmlAttribute("Vinc")> _
        Public Property Vinc() As String
            Get
                Return GetColumnValue(Of String)(Columns.Vinc)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Vinc, value)
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0, as with the other Double columns. Code that sums or averages this value
        ''' across records will therefore count null rows as 0 unless it checks NhsHasValue first.
        ''' </summary>
        <XmlAttribute("Nhs")> _
        Public Property Nhs() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Nhs)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Nhs, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NhsHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Nhs) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Writes 0 only when switching on from null; an existing value such as 35 is left
                ' as it is.
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Nhs).HasValue Then
                    SetColumnValue(Columns.Nhs, 0)
                ElseIf Not value Then
                    SetColumnValue(Columns.Nhs, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Returns 0 for a null column, and HcompletoHasValue tells that case apart from a stored
        ''' 0.
        ''' </summary>
        <XmlAttribute("Hcompleto")> _
        Public Property Hcompleto() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Hcompleto)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Hcompleto, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property HcompletoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Hcompleto) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Example: with the column null, setting True stores 0, so Hcompleto reads 0 both
                ' before and after while this flag changes from False to True.
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Hcompleto).HasValue Then
                    SetColumnValue(Columns.Hcompleto, 0)
                ElseIf Not value Then
                    SetColumnValue(Columns.Hcompleto, Nothing)
                End If
            End Set
        End Property

        <XmlAttribute("Gr")> _
        Public Property Gr() As String
            Get
                Return GetColumnValue(Of String)(Columns.Gr)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Gr, value)
            End Set
        End Property

        <XmlAttribute("Cat")> _
        Public Property Cat() As String
            Get
                Return GetColumnValue(Of String)(Columns.Cat)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Cat, value)
            End Set
        End Property

        ''' <summary>
        ''' Unlike Pk_Pessoal, this Integer column is read through Nullable(Of Integer) and falls
        ''' back to 0, so a record with no value here reads as Id_Categoria = 0.
        ''' </summary>
        <XmlAttribute("Id_Categoria")> _
        Public Property Id_Categoria() As Integer
            Get
                Dim o As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Categoria)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id_Categoria, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Id_CategoriaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Categoria) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Switching on from null writes Integer 0. An existing value such as 7 is left
                ' alone.
                If value AndAlso Not GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Categoria).HasValue Then
                    SetColumnValue(Columns.Id_Categoria, 0)
                ElseIf Not value Then
                    ' Stores null, after which Id_Categoria reads 0 again and Id_CategoriaHasValue
                    ' reads False.
                    SetColumnValue(Columns.Id_Categoria, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer reads this through the getter, so a null Tabela is written to XML as 0,
        ''' with nothing in the output to show it was null.
        ''' </summary>
        <XmlAttribute("Tabela")> _
        Public Property Tabela() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Tabela)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Tabela, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TabelaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Tabela) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Tabela).HasValue Then
                    SetColumnValue(Columns.Tabela, 0)
                ElseIf Not value Then
                    SetColumnValue(Columns.Tabela, Nothing)
                End If
            End Set
        End Property

        <XmlAttribute("Escalao")> _
        Public Property Escalao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Escalao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Escalao, value)
            End Set
        End Property

        ''' <summary>
        ''' Uses the same 0-for-null rule. CfHasValue is the check to use before treating 0 as a
        ''' real stored amount.
        ''' </summary>
        <XmlAttribute("Cf")> _
        Public Property Cf() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Cf)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Cf, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CfHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Cf) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Cf).HasValue Then
                    SetColumnValue(Columns.Cf, 0)
                ElseIf Not value Then
                    SetColumnValue(Columns.Cf, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain text pass-through; a null column comes back as Nothing.
        ''' </summary>
        <XmlAttribute("Habilit")> _
        Public Property Habilit() As String
            Get
                Return GetColumnValue(Of String)(Columns.Habilit)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Habilit, value)
            End Set
        End Property

        ''' <summary>
        ''' A null column reads as 0; NumfilHasValue separates that from a stored 0.
        ''' </summary>
        <XmlAttribute("Numfil")> _
        Public Property Numfil() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Numfil)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Numfil, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumfilHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Numfil) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Numfil).HasValue Then
                    SetColumnValue(Columns.Numfil, 0)
                ElseIf Not value Then
                    SetColumnValue(Columns.Numfil, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Follows the same pattern: 0 when null, and NfildefHasValue reports the real state.
        ''' </summary>
        <XmlAttribute("Nfildef")> _
        Public Property Nfildef() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Nfildef)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Nfildef, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NfildefHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Nfildef) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Nfildef).HasValue Then
                    SetColumnValue(Columns.Nfildef, 0)
                ElseIf Not value Then
                    SetColumnValue(Columns.Nfildef, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null column reads as 0, so adding Abonos across records counts null rows as zero.
        ''' </summary>
        <XmlAttribute("Abonos")> _
        Public Property Abonos() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Abonos, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AbonosHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Abonos) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Abonos).HasValue Then
                    SetColumnValue(Columns.Abonos, 0)
                ElseIf Not value Then
                    SetColumnValue(Columns.Abonos, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' This numeric column is read as Double, not as text like Escalao, and null becomes 0.
        ''' </summary>
        <XmlAttribute("Escalao_Sf")> _
        Public Property Escalao_Sf() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Escalao_Sf)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Escalao_Sf, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Escalao_SfHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Escalao_Sf) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Escalao_Sf).HasValue Then
                    SetColumnValue(Columns.Escalao_Sf, 0)
                ElseIf Not value Then
                    SetColumnValue(Columns.Escalao_Sf, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null column reads as 0; check NumtitHasValue before relying on that 0.
        ''' </summary>
        <XmlAttribute("Numtit")> _
        Public Property Numtit() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Numtit)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Numtit, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumtitHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Numtit) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Numtit).HasValue Then
                    SetColumnValue(Columns.Numtit, 0)
                ElseIf Not value Then
                    SetColumnValue(Columns.Numtit, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text column returned exactly as stored, including Nothing.
        ''' </summary>
        <XmlAttribute("Decdef")> _
        Public Property Decdef() As String
            Get
                Return GetColumnValue(Of String)(Columns.Decdef)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Decdef, value)
            End Set
        End Property

        <XmlAttribute("Consbf")> _
        Public Property Consbf() As String
            Get
                Return GetColumnValue(Of String)(Columns.Consbf)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Consbf, value)
            End Set
        End Property

        <XmlAttribute("Repfin")> _
        Public Property Repfin() As String
            Get
                Return GetColumnValue(Of String)(Columns.Repfin)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Repfin, value)
            End Set
        End Property

        ''' <summary>
        ''' Stored and returned as text, so leading zeros in the value survive, which they would not
        ''' if the column were read as a Double like Numero_Cga.
        ''' </summary>
        <XmlAttribute("Nib")> _
        Public Property Nib() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nib)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nib, value)
            End Set
        End Property

        <XmlAttribute("Banco")> _
        Public Property Banco() As String
            Get
                Return GetColumnValue(Of String)(Columns.Banco)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Banco, value)
            End Set
        End Property

        <XmlAttribute("Balcao")> _
        Public Property Balcao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Balcao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Balcao, value)
            End Set
        End Property

        ''' <summary>
        ''' Held as Double, so the getter returns a floating-point number. Null reads as 0, and
        ''' Numero_CgaHasValue separates that from a stored 0.
        ''' </summary>
        <XmlAttribute("Numero_Cga")> _
        Public Property Numero_Cga() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Numero_Cga)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Numero_Cga, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Numero_CgaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Numero_Cga) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Numero_Cga).HasValue Then
                    SetColumnValue(Columns.Numero_Cga, 0)
                ElseIf Not value Then
                    SetColumnValue(Columns.Numero_Cga, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null column reads as 0. A calculation that multiplies by Taxairs will therefore
        ''' produce 0 for a null column, not fail, unless TaxairsHasValue is checked.
        ''' </summary>
        <XmlAttribute("Taxairs")> _
        Public Property Taxairs() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Taxairs)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Taxairs, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TaxairsHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Taxairs) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Taxairs).HasValue Then
                    SetColumnValue(Columns.Taxairs, 0)
                ElseIf Not value Then
                    SetColumnValue(Columns.Taxairs, Nothing)
                End If
            End Set
        End Property

        <XmlAttribute("Numeroadse")> _
        Public Property Numeroadse() As String
            Get
                Return GetColumnValue(Of String)(Columns.Numeroadse)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Numeroadse, value)
            End Set
        End Property

        ''' <summary>
        ''' A null column reads as 0; IndiceHasValue shows whether the column is actually set.
        ''' </summary>
        <XmlAttribute("Indice")> _
        Public Property Indice() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Indice)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Indice, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IndiceHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Indice) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Indice).HasValue Then
                    SetColumnValue(Columns.Indice, 0)
                ElseIf Not value Then
                    SetColumnValue(Columns.Indice, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same 0-for-null rule, with NumasspHasValue as the check.
        ''' </summary>
        <XmlAttribute("Numassp")> _
        Public Property Numassp() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Numassp)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Numassp, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumasspHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Numassp) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Numassp).HasValue Then
                    SetColumnValue(Columns.Numassp, 0)
                ElseIf Not value Then
                    SetColumnValue(Columns.Numassp, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same 0-for-null rule. This column and Caixa_Mf are stored and flagged independently of
        ''' each other.
        ''' </summary>
        <XmlAttribute("Caixa_Me")> _
        Public Property Caixa_Me() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Caixa_Me)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Caixa_Me, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Caixa_MeHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Caixa_Me) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Caixa_Me).HasValue Then
                    SetColumnValue(Columns.Caixa_Me, 0)
                ElseIf Not value Then
                    SetColumnValue(Columns.Caixa_Me, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null column reads as 0, and Caixa_MfHasValue separates null from a stored 0.
        ''' </summary>
        <XmlAttribute("Caixa_Mf")> _
        Public Property Caixa_Mf() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Caixa_Mf)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Caixa_Mf, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Caixa_MfHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Caixa_Mf) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Caixa_Mf).HasValue Then
                    SetColumnValue(Columns.Caixa_Mf, 0)
                ElseIf Not value Then
                    SetColumnValue(Columns.Caixa_Mf, Nothing)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null column reads as 0 like the other Double columns, but this class gives Seguro no
        ''' HasValue flag. Through these properties a null Seguro cannot be told apart from a stored
        ''' 0, and none of them sets Seguro back to null.
        ''' </summary>
        <XmlAttribute("Seguro")> _
        Public Property Seguro() As Double
            Get
                Dim o As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Seguro)
                If Not o.HasValue Then
                    Return 0
                End If
                Return o.Value
            End Get
            Set(ByVal value As Double)
                ' Assigning always stores the given Double, so even 0 is written as a value rather
                ' than null.
                SetColumnValue(Columns.Seguro, value)
            End Set
        End Property

#End Region

    End Class
End Namespace
