' Maps a set of columns of the Pessoal record onto typed properties, each reading and writing the
' value that the inherited SubSonic ActiveRecord holds for that column through GetColumnValue and
' SetColumnValue. Number, flag and date columns are read as Nullable and turned into a plain
' value, with null replaced by a fixed default: 0 for numbers, False for flags and New
' DateTime(1900, 1, 1) for dates. Most of these come paired with an XmlIgnore'd HasValue property,
' which is the way to tell a stored null from a stored default and the way to write null, because
' the plain setters can only store a concrete value. String columns are passed through with no
' substitution. Order matters only between a value setter and its HasValue setter: HasValue =
' False clears whatever was written, while HasValue = True never overwrites a value that is
' already present.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALGESTREC
    Partial Public Class Pessoal
        Inherits ActiveRecord(Of Pessoal)

        ''' <summary>
        ''' Serialized as an XML attribute through the getter, so a null column is written out as 0;
        ''' the HasValue companion is excluded from XML and the null state is not carried.
        ''' </summary>
        <XmlAttribute("Num_Sindic")> _
        Public Property [Num_Sindic]() As Double
            Get
                ' The column is read as Nullable(Of Double) so that a null can be detected before
                ' it is turned into the plain Double this property exposes.
                Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Num_Sindic)
                ' Null maps to 0R, which looks the same as a stored zero. Example: null column
                ' gives 0.0 with Num_SindicHasValue False; a stored 12.5 gives 12.5 with
                ' Num_SindicHasValue True.
                If Not result.HasValue Then
                    Return 0R
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' A Double can never be Nothing, so this setter always leaves the column non-null;
                ' clearing it to null goes through Num_SindicHasValue = False.
                SetColumnValue(Columns.Num_Sindic, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports and changes only the null state of Num_Sindic, so it is kept out of XML, where
        ''' the number attribute already stands for the column.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Num_SindicHasValue]() As Boolean
            Get
                ' True exactly when a non-null value is stored, even when that value equals the 0
                ' default the getter would also return for null.
                If GetColumnValue(Of Nullable(Of Double))(Columns.Num_Sindic).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read before branching so that the True path can leave an
                ' existing value untouched.
                Dim obj As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Num_Sindic)
                ' False clears the column to null whatever it held; the value read above plays no
                ' part on this path.
                If Not value Then
                    SetColumnValue(Columns.Num_Sindic, Nothing)
                Else
                    ' Inside this branch value is already True, so the test reduces to whether the
                    ' column is null; only then is the default written. Example: null becomes 0
                    ' and HasValue turns True; a stored 7 stays 7.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.Num_Sindic, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Serialized via the getter, so a null date appears in XML as the New DateTime(1900, 1, 1)
        ''' default rather than being left out.
        ''' </summary>
        <XmlAttribute("Datatc")> _
        Public Property [Datatc]() As DateTime
            Get
                ' Reading through Nullable(Of DateTime) lets a null column be told apart before
                ' the plain DateTime result is produced.
                Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Datatc)
                ' A null date is reported as New DateTime(1900, 1, 1); a real stored value equal
                ' to that date reads identically, so only DatatcHasValue separates the two.
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Stores the date as given, including that default date, which then counts as a
                ' real value for DatatcHasValue.
                SetColumnValue(Columns.Datatc, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state switch for Datatc; left out of XML because the attribute above already
        ''' carries the date.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [DatatcHasValue]() As Boolean
            Get
                ' Tests only for null, not for the default date, so a stored default still reports
                ' True.
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.Datatc).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read first so that switching HasValue on leaves a date that is already present
                ' unchanged.
                Dim obj As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Datatc)
                ' Switching off writes Nothing, making the column null and the getter fall back to
                ' the default date.
                If Not value Then
                    SetColumnValue(Columns.Datatc, Nothing)
                Else
                    ' Reached only with value True; a null column receives New DateTime(1900, 1,
                    ' 1), a non-null one is not touched.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.Datatc, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' XML output goes through the getter, so a null column and a stored default date produce
        ''' the same attribute.
        ''' </summary>
        <XmlAttribute("Datasai")> _
        Public Property [Datasai]() As DateTime
            Get
                ' Null-aware read of the column, done before the value is unwrapped.
                Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Datasai)
                ' Null becomes New DateTime(1900, 1, 1); check DatasaiHasValue when the difference
                ' between null and that date matters.
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' A DateTime argument cannot be Nothing, so every call leaves the column non-null.
                SetColumnValue(Columns.Datasai, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion for Datasai that exposes and changes only whether the column is null; excluded
        ''' from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [DatasaiHasValue]() As Boolean
            Get
                ' Same test the Datasai getter uses to choose between the stored value and the
                ' default.
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.Datasai).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The existing value is fetched so the True path can tell whether anything needs
                ' writing.
                Dim obj As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Datasai)
                ' False always nulls the column; the fetched value is ignored here.
                If Not value Then
                    SetColumnValue(Columns.Datasai, Nothing)
                Else
                    ' Only a null column is filled, with the same default date the getter reports;
                    ' an existing date stays as it was.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.Datasai, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Exposed as an XML attribute; null is emitted as the default date because the getter is
        ''' what the serializer reads.
        ''' </summary>
        <XmlAttribute("Datainic")> _
        Public Property [Datainic]() As DateTime
            Get
                ' Fetched as Nullable(Of DateTime) so that null can be mapped explicitly.
                Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Datainic)
                ' Null maps to New DateTime(1900, 1, 1), indistinguishable from that stored date
                ' without DatainicHasValue.
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Always stores a concrete date; null can be restored only through
                ' DatainicHasValue = False.
                SetColumnValue(Columns.Datainic, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state companion of Datainic, hidden from XML serialization.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [DatainicHasValue]() As Boolean
            Get
                ' True for any non-null value, the default date included.
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.Datainic).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read up front so the True path can skip columns that already hold a date.
                Dim obj As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Datainic)
                ' False writes Nothing, so Datainic afterwards reads as the default date and this
                ' property as False.
                If Not value Then
                    SetColumnValue(Columns.Datainic, Nothing)
                Else
                    ' With value known to be True here, only a null column is given the default
                    ' date; a present date is kept.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.Datainic, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' String column exposed as an XML attribute; no default is substituted, so no HasValue
        ''' companion is needed to detect null.
        ''' </summary>
        <XmlAttribute("DATATC1")> _
        Public Property [DATATC1]() As String
            Get
                ' Returns the stored string as GetColumnValue yields it, without any mapping.
                Return GetColumnValue(Of String)(Columns.DATATC1)
            End Get
            Set(ByVal value As String)
                ' Whatever string is passed, Nothing included, is stored unchanged.
                SetColumnValue(Columns.DATATC1, value)
            End Set
        End Property

        ''' <summary>
        ''' Plain pass-through string column serialized as an XML attribute, with no default
        ''' substitution.
        ''' </summary>
        <XmlAttribute("DATASAI1")> _
        Public Property [DATASAI1]() As String
            Get
                ' No conversion or trimming is applied to the stored text.
                Return GetColumnValue(Of String)(Columns.DATASAI1)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DATASAI1, value)
            End Set
        End Property

        ''' <summary>
        ''' Pass-through string column; reads and writes go straight to the record's stored value.
        ''' </summary>
        <XmlAttribute("DATAINIC1")> _
        Public Property [DATAINIC1]() As String
            Get
                ' The value comes back exactly as stored, with no fallback for null.
                Return GetColumnValue(Of String)(Columns.DATAINIC1)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DATAINIC1, value)
            End Set
        End Property

        ''' <summary>
        ''' String column passed through unchanged in both directions.
        ''' </summary>
        <XmlAttribute("Situac")> _
        Public Property [Situac]() As String
            Get
                Return GetColumnValue(Of String)(Columns.Situac)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Situac, value)
            End Set
        End Property

        ''' <summary>
        ''' Free-text string column, read and written as stored with no default.
        ''' </summary>
        <XmlAttribute("Obs")> _
        Public Property [Obs]() As String
            Get
                ' No null mapping, unlike the number, flag and date properties of this class.
                Return GetColumnValue(Of String)(Columns.Obs)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Obs, value)
            End Set
        End Property

        ''' <summary>
        ''' Integer column with null reported as 0; XML output shows 0 for a null column.
        ''' </summary>
        <XmlAttribute("Id_EstadoCivil")> _
        Public Property [Id_EstadoCivil]() As Integer
            Get
                ' Read as Nullable(Of Integer) so null can be turned into the 0 default
                ' explicitly.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_EstadoCivil)
                ' Null and a stored 0 both read as 0; Id_EstadoCivilHasValue tells them apart.
                ' Example: null gives 0 and False, a stored 3 gives 3 and True.
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' An Integer argument always makes the column non-null.
                SetColumnValue(Columns.Id_EstadoCivil, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state companion of Id_EstadoCivil, excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Id_EstadoCivilHasValue]() As Boolean
            Get
                ' Reports only whether a value is stored, not whether it differs from 0.
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Id_EstadoCivil).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read before branching so an existing value survives HasValue = True.
                Dim obj As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_EstadoCivil)
                ' False nulls the column; Id_EstadoCivil then reads as 0.
                If Not value Then
                    SetColumnValue(Columns.Id_EstadoCivil, Nothing)
                Else
                    ' value is True in this branch; only a null column receives 0, so a stored 3
                    ' remains 3.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.Id_EstadoCivil, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer column serialized through its getter, so null appears in XML as 0.
        ''' </summary>
        <XmlAttribute("Id_CodPostal")> _
        Public Property [Id_CodPostal]() As Integer
            Get
                ' Nullable read so that null can be recognised before the value is unwrapped.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_CodPostal)
                ' Null maps to 0; test Id_CodPostalHasValue before treating 0 as a stored value.
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always stores the given Integer, so null cannot be set this way.
                SetColumnValue(Columns.Id_CodPostal, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state switch for Id_CodPostal, kept out of XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Id_CodPostalHasValue]() As Boolean
            Get
                ' True only when a non-null value is stored, 0 included.
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Id_CodPostal).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is needed only by the True path below.
                Dim obj As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_CodPostal)
                ' Passing False writes Nothing, whatever the column held.
                If Not value Then
                    SetColumnValue(Columns.Id_CodPostal, Nothing)
                Else
                    ' Fills a null column with 0 and leaves a non-null one alone, so setting True
                    ' twice changes nothing the second time.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.Id_CodPostal, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer column; a null value is emitted in XML as 0 because the serializer reads the
        ''' getter.
        ''' </summary>
        <XmlAttribute("Id_Arquivo")> _
        Public Property [Id_Arquivo]() As Integer
            Get
                ' Fetched as Nullable(Of Integer) to expose null before mapping.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Arquivo)
                ' Null becomes 0; only Id_ArquivoHasValue distinguishes it from a stored 0.
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Stores the Integer as given and leaves the column non-null.
                SetColumnValue(Columns.Id_Arquivo, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion that reports or sets the null state of Id_Arquivo; hidden from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Id_ArquivoHasValue]() As Boolean
            Get
                ' Mirrors the getter's null test.
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Arquivo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read so that turning HasValue on does not overwrite a present value.
                Dim obj As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Arquivo)
                ' False clears the column to null.
                If Not value Then
                    SetColumnValue(Columns.Id_Arquivo, Nothing)
                Else
                    ' Only a null column gets the 0 default; e.g. a stored 15 is kept and HasValue
                    ' simply stays True.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.Id_Arquivo, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer column exposed as an XML attribute, with null written out as 0.
        ''' </summary>
        <XmlAttribute("Id_FuncResponsavel")> _
        Public Property [Id_FuncResponsavel]() As Integer
            Get
                ' Nullable read lets the getter handle a null column without unwrapping it.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_FuncResponsavel)
                ' Null maps to 0, the same result as a stored 0; Id_FuncResponsavelHasValue
                ' separates them.
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' A plain Integer is stored, so the column is non-null after every call.
                SetColumnValue(Columns.Id_FuncResponsavel, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state companion of Id_FuncResponsavel, excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Id_FuncResponsavelHasValue]() As Boolean
            Get
                ' True whenever a value is stored, whatever that value is.
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Id_FuncResponsavel).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current state is fetched so the True path can decide whether to write.
                Dim obj As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_FuncResponsavel)
                ' False always results in a null column.
                If Not value Then
                    SetColumnValue(Columns.Id_FuncResponsavel, Nothing)
                Else
                    ' Only when the column is null is 0 written; a non-null value is left as is.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.Id_FuncResponsavel, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Flag column; because null reads as False, XML output cannot show a null flag.
        ''' </summary>
        <XmlAttribute("Activo")> _
        Public Property [Activo]() As Boolean
            Get
                ' Read as Nullable(Of Boolean), giving three states: null, False and True.
                Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo)
                ' Null collapses to False, so a False result may mean either; ActivoHasValue tells
                ' which.
                If Not result.HasValue Then
                    Return False
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Stores True or False, never null; null is restored via ActivoHasValue = False.
                SetColumnValue(Columns.Activo, value)
            End Set
        End Property

        ''' <summary>
        ''' Exposes the third, null state of Activo; excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [ActivoHasValue]() As Boolean
            Get
                ' True for a stored False as well as a stored True.
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read before deciding so a stored True is not reset to the False default.
                Dim obj As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo)
                ' False nulls the flag, after which Activo reads False and this property reads
                ' False.
                If Not value Then
                    SetColumnValue(Columns.Activo, Nothing)
                Else
                    ' A null flag is given False; a stored True or False is kept. Example: stored
                    ' True stays True.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.Activo, False)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Pass-through string column serialized as an XML attribute, with no default.
        ''' </summary>
        <XmlAttribute("Extra")> _
        Public Property [Extra]() As String
            Get
                ' Returned exactly as stored; null is not replaced.
                Return GetColumnValue(Of String)(Columns.Extra)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Extra, value)
            End Set
        End Property

        ''' <summary>
        ''' Flag column where a null value reads and serializes as False.
        ''' </summary>
        <XmlAttribute("PertenceEscola")> _
        Public Property [PertenceEscola]() As Boolean
            Get
                ' Nullable read keeps null distinguishable from False until the value is
                ' unwrapped.
                Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PertenceEscola)
                ' Null becomes False; PertenceEscolaHasValue is needed to see whether a value was
                ' actually stored.
                If Not result.HasValue Then
                    Return False
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Always writes a concrete flag, leaving the column non-null.
                SetColumnValue(Columns.PertenceEscola, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state companion for PertenceEscola, hidden from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PertenceEscolaHasValue]() As Boolean
            Get
                ' True once any flag value, True or False, is stored.
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.PertenceEscola).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Fetched so the True path can avoid overwriting an existing flag.
                Dim obj As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PertenceEscola)
                ' False writes Nothing and the flag becomes null.
                If Not value Then
                    SetColumnValue(Columns.PertenceEscola, Nothing)
                Else
                    ' Only a null flag is set, to False; a stored True remains True.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.PertenceEscola, False)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Flag column; null is reported and serialized as False.
        ''' </summary>
        <XmlAttribute("PertenceZona")> _
        Public Property [PertenceZona]() As Boolean
            Get
                ' Three-state read: null, False or True.
                Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PertenceZona)
                ' Null maps to False; use PertenceZonaHasValue to separate that from a stored
                ' False.
                If Not result.HasValue Then
                    Return False
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Stores the flag as given; the column is non-null afterwards.
                SetColumnValue(Columns.PertenceZona, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports or sets whether PertenceZona is null; excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PertenceZonaHasValue]() As Boolean
            Get
                ' Null test only, independent of the flag's value.
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.PertenceZona).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The stored value is read so an existing flag is preserved below.
                Dim obj As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PertenceZona)
                ' False clears the flag to null.
                If Not value Then
                    SetColumnValue(Columns.PertenceZona, Nothing)
                Else
                    ' A null flag receives False; any stored value stays unchanged.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.PertenceZona, False)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Flag column whose null value reads, and appears in XML, as False.
        ''' </summary>
        <XmlAttribute("Destacado")> _
        Public Property [Destacado]() As Boolean
            Get
                ' Nullable read so that null is handled before unwrapping.
                Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Destacado)
                ' Null and stored False both come back as False; DestacadoHasValue distinguishes
                ' them.
                If Not result.HasValue Then
                    Return False
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Writes True or False, never null.
                SetColumnValue(Columns.Destacado, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state companion of Destacado, excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [DestacadoHasValue]() As Boolean
            Get
                ' True for any stored flag value.
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.Destacado).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read first so that switching HasValue on leaves an existing flag alone.
                Dim obj As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Destacado)
                ' False nulls the flag.
                If Not value Then
                    SetColumnValue(Columns.Destacado, Nothing)
                Else
                    ' Only a null flag is set, to False; a stored True is kept.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.Destacado, False)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Flag column; null reads and serializes as False.
        ''' </summary>
        <XmlAttribute("Requisitado")> _
        Public Property [Requisitado]() As Boolean
            Get
                ' Three-state read of the flag before mapping.
                Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Requisitado)
                ' Null becomes False; check RequisitadoHasValue when a missing value must not
                ' count as False.
                If Not result.HasValue Then
                    Return False
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Always stores a concrete flag.
                SetColumnValue(Columns.Requisitado, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion reporting or setting the null state of Requisitado; hidden from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [RequisitadoHasValue]() As Boolean
            Get
                ' True whenever a flag is stored, False included.
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.Requisitado).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Current value read so the True path can skip a flag that is already set.
                Dim obj As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Requisitado)
                ' False writes Nothing to the flag.
                If Not value Then
                    SetColumnValue(Columns.Requisitado, Nothing)
                Else
                    ' A null flag gets False, a stored flag keeps its value.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.Requisitado, False)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Pass-through string column; no default and no null mapping.
        ''' </summary>
        <XmlAttribute("OndeEscola")> _
        Public Property [OndeEscola]() As String
            Get
                Return GetColumnValue(Of String)(Columns.OndeEscola)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.OndeEscola, value)
            End Set
        End Property

        ''' <summary>
        ''' Pass-through string column, read and written exactly as stored.
        ''' </summary>
        <XmlAttribute("OndeSituacao")> _
        Public Property [OndeSituacao]() As String
            Get
                Return GetColumnValue(Of String)(Columns.OndeSituacao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.OndeSituacao, value)
            End Set
        End Property

        ''' <summary>
        ''' Date column; a null value appears in XML as New DateTime(1900, 1, 1) because the
        ''' serializer reads the getter.
        ''' </summary>
        <XmlAttribute("DataConcProf")> _
        Public Property [DataConcProf]() As DateTime
            Get
                ' Read as Nullable(Of DateTime) so that null is recognised first.
                Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConcProf)
                ' Null maps to New DateTime(1900, 1, 1); only DataConcProfHasValue shows whether
                ' the date was really stored.
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Always leaves a concrete date in the column.
                SetColumnValue(Columns.DataConcProf, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state companion of DataConcProf, excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [DataConcProfHasValue]() As Boolean
            Get
                ' True for any stored date, the default date included.
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConcProf).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read so that switching HasValue on keeps a date already present.
                Dim obj As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConcProf)
                ' False clears the date to null.
                If Not value Then
                    SetColumnValue(Columns.DataConcProf, Nothing)
                Else
                    ' A null date receives the default date; a stored date is not overwritten.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.DataConcProf, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer column with null reported as 0 in code and in XML.
        ''' </summary>
        <XmlAttribute("IDEscalaoGrupo")> _
        Public Property [IDEscalaoGrupo]() As Integer
            Get
                ' Nullable read before mapping null to the default.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDEscalaoGrupo)
                ' Null gives 0, like a stored 0; IDEscalaoGrupoHasValue separates the cases.
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Stores the given Integer; the column is non-null afterwards.
                SetColumnValue(Columns.IDEscalaoGrupo, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state switch for IDEscalaoGrupo, hidden from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [IDEscalaoGrupoHasValue]() As Boolean
            Get
                ' True once any value, 0 included, is stored.
                If GetColumnValue(Of Nullable(Of Integer))(Columns.IDEscalaoGrupo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Fetched so the True path leaves an existing value untouched.
                Dim obj As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDEscalaoGrupo)
                ' False nulls the column.
                If Not value Then
                    SetColumnValue(Columns.IDEscalaoGrupo, Nothing)
                Else
                    ' Only a null column is set to 0; e.g. a stored 4 is kept.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.IDEscalaoGrupo, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Pass-through string column serialized as an XML attribute.
        ''' </summary>
        <XmlAttribute("Dr")> _
        Public Property [Dr]() As String
            Get
                ' Returned as stored, with no default for null.
                Return GetColumnValue(Of String)(Columns.Dr)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Dr, value)
            End Set
        End Property

        ''' <summary>
        ''' Date column; null is reported and serialized as New DateTime(1900, 1, 1).
        ''' </summary>
        <XmlAttribute("DataDR")> _
        Public Property [DataDR]() As DateTime
            Get
                ' Nullable read of the date so null is caught before unwrapping.
                Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDR)
                ' Null maps to the default date; DataDRHasValue shows whether a date was actually
                ' stored.
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' A DateTime is always concrete, so the column is non-null after this call.
                SetColumnValue(Columns.DataDR, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state companion for DataDR, excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [DataDRHasValue]() As Boolean
            Get
                ' True for any stored date.
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDR).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read first so an existing date is not replaced by the default.
                Dim obj As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDR)
                ' False writes Nothing and the date becomes null.
                If Not value Then
                    SetColumnValue(Columns.DataDR, Nothing)
                Else
                    ' Only a null date receives New DateTime(1900, 1, 1).
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.DataDR, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Pass-through string column with no null mapping.
        ''' </summary>
        <XmlAttribute("ClassifDR")> _
        Public Property [ClassifDR]() As String
            Get
                Return GetColumnValue(Of String)(Columns.ClassifDR)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ClassifDR, value)
            End Set
        End Property

        ''' <summary>
        ''' Pass-through string column, read and written as stored.
        ''' </summary>
        <XmlAttribute("ProcessoTransferido")> _
        Public Property [ProcessoTransferido]() As String
            Get
                Return GetColumnValue(Of String)(Columns.ProcessoTransferido)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ProcessoTransferido, value)
            End Set
        End Property

        ''' <summary>
        ''' Pass-through string column; no default is applied.
        ''' </summary>
        <XmlAttribute("ExoneracaoDR")> _
        Public Property [ExoneracaoDR]() As String
            Get
                Return GetColumnValue(Of String)(Columns.ExoneracaoDR)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ExoneracaoDR, value)
            End Set
        End Property

        ''' <summary>
        ''' Date column; a null value appears as the default date in both the getter and XML.
        ''' </summary>
        <XmlAttribute("Exoneracao")> _
        Public Property [Exoneracao]() As DateTime
            Get
                ' Nullable(Of DateTime) read that exposes null before mapping.
                Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Exoneracao)
                ' Null becomes New DateTime(1900, 1, 1); ExoneracaoHasValue tells that apart from
                ' a stored date equal to it.
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Stores the date unchanged and makes the column non-null.
                SetColumnValue(Columns.Exoneracao, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports or sets the null state of Exoneracao; hidden from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [ExoneracaoHasValue]() As Boolean
            Get
                ' True whenever a date is stored.
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.Exoneracao).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Current value read so the True path can skip an existing date.
                Dim obj As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Exoneracao)
                ' False clears the column to null.
                If Not value Then
                    SetColumnValue(Columns.Exoneracao, Nothing)
                Else
                    ' A null column gets the default date; a stored date stays.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.Exoneracao, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Pass-through string column serialized as an XML attribute.
        ''' </summary>
        <XmlAttribute("AposentacaoDR")> _
        Public Property [AposentacaoDR]() As String
            Get
                Return GetColumnValue(Of String)(Columns.AposentacaoDR)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.AposentacaoDR, value)
            End Set
        End Property

        ''' <summary>
        ''' Date column with null reported and serialized as New DateTime(1900, 1, 1).
        ''' </summary>
        <XmlAttribute("AposentacaoData")> _
        Public Property [AposentacaoData]() As DateTime
            Get
                ' Read as Nullable so the null case can be handled first.
                Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.AposentacaoData)
                ' Null maps to the default date; use AposentacaoDataHasValue to see whether a real
                ' date exists.
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Always writes a concrete date.
                SetColumnValue(Columns.AposentacaoData, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state companion of AposentacaoData, excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [AposentacaoDataHasValue]() As Boolean
            Get
                ' True for any non-null date.
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.AposentacaoData).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Fetched so that an existing date survives HasValue = True.
                Dim obj As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.AposentacaoData)
                ' False nulls the date.
                If Not value Then
                    SetColumnValue(Columns.AposentacaoData, Nothing)
                Else
                    ' Only a null date is filled with the default.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.AposentacaoData, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Date column; null is reported as the default date, in code and in XML alike.
        ''' </summary>
        <XmlAttribute("LimiteIdade")> _
        Public Property [LimiteIdade]() As DateTime
            Get
                ' Nullable read used to detect null before unwrapping.
                Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.LimiteIdade)
                ' Null becomes New DateTime(1900, 1, 1); LimiteIdadeHasValue distinguishes it from
                ' a stored date.
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Stores the given date and makes the column non-null.
                SetColumnValue(Columns.LimiteIdade, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports or sets whether LimiteIdade is null; excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [LimiteIdadeHasValue]() As Boolean
            Get
                ' True once any date is stored.
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.LimiteIdade).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read so the True path can leave a stored date alone.
                Dim obj As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.LimiteIdade)
                ' False writes Nothing to the date.
                If Not value Then
                    SetColumnValue(Columns.LimiteIdade, Nothing)
                Else
                    ' A null date receives the default date; an existing one is kept.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.LimiteIdade, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Date column; a null value is read and serialized as New DateTime(1900, 1, 1).
        ''' </summary>
        <XmlAttribute("Falecimento")> _
        Public Property [Falecimento]() As DateTime
            Get
                ' Nullable(Of DateTime) read so null is seen before mapping.
                Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Falecimento)
                ' Null gives the default date; only FalecimentoHasValue shows whether a date is
                ' stored.
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Writes a concrete date, leaving the column non-null.
                SetColumnValue(Columns.Falecimento, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state companion for Falecimento, hidden from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [FalecimentoHasValue]() As Boolean
            Get
                ' True for any stored date, the default included.
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.Falecimento).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Current value read so turning HasValue on does not overwrite a date.
                Dim obj As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Falecimento)
                ' False clears the date to null.
                If Not value Then
                    SetColumnValue(Columns.Falecimento, Nothing)
                Else
                    ' Only a null date is set to the default date.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.Falecimento, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Pass-through string column with no default.
        ''' </summary>
        <XmlAttribute("SegurancaSocial")> _
        Public Property [SegurancaSocial]() As String
            Get
                Return GetColumnValue(Of String)(Columns.SegurancaSocial)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.SegurancaSocial, value)
            End Set
        End Property

        ''' <summary>
        ''' Pass-through string column, stored and returned unchanged.
        ''' </summary>
        <XmlAttribute("TipoContrato")> _
        Public Property [TipoContrato]() As String
            Get
                Return GetColumnValue(Of String)(Columns.TipoContrato)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TipoContrato, value)
            End Set
        End Property

        ''' <summary>
        ''' Integer column; null reads, and serializes, as 0.
        ''' </summary>
        <XmlAttribute("IDGrauAcademico")> _
        Public Property [IDGrauAcademico]() As Integer
            Get
                ' Nullable read so null can be mapped explicitly.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDGrauAcademico)
                ' Null and a stored 0 both give 0; IDGrauAcademicoHasValue separates them.
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always stores the given Integer.
                SetColumnValue(Columns.IDGrauAcademico, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state switch for IDGrauAcademico, excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [IDGrauAcademicoHasValue]() As Boolean
            Get
                ' True when any value, 0 included, is stored.
                If GetColumnValue(Of Nullable(Of Integer))(Columns.IDGrauAcademico).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Fetched so the True path keeps an existing value.
                Dim obj As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDGrauAcademico)
                ' False nulls the column.
                If Not value Then
                    SetColumnValue(Columns.IDGrauAcademico, Nothing)
                Else
                    ' Only a null column is set to 0; a stored 2 stays 2.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.IDGrauAcademico, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer column with null reported and serialized as 0.
        ''' </summary>
        <XmlAttribute("Vinculo")> _
        Public Property [Vinculo]() As Integer
            Get
                ' Nullable(Of Integer) read before the default is applied.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Vinculo)
                ' Null becomes 0; VinculoHasValue tells whether 0 was actually stored.
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Stores the Integer as given; the column is non-null afterwards.
                SetColumnValue(Columns.Vinculo, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion that reports or sets the null state of Vinculo; hidden from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [VinculoHasValue]() As Boolean
            Get
                ' True for any stored value.
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Vinculo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read first so an existing value survives HasValue = True.
                Dim obj As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Vinculo)
                ' False writes Nothing to the column.
                If Not value Then
                    SetColumnValue(Columns.Vinculo, Nothing)
                Else
                    ' A null column gets 0; a non-null one is not changed.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.Vinculo, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Flag column; a null value reads and serializes as False, the same as a stored False.
        ''' </summary>
        <XmlAttribute("Deleted")> _
        Public Property [Deleted]() As Boolean
            Get
                ' Three-state read: null, False or True.
                Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Deleted)
                ' Null maps to False; DeletedHasValue separates an unset flag from a stored False.
                If Not result.HasValue Then
                    Return False
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Always stores True or False, never null.
                SetColumnValue(Columns.Deleted, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state companion of Deleted, excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [DeletedHasValue]() As Boolean
            Get
                ' True for a stored False as well as a stored True.
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.Deleted).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Fetched so that a stored True is not reset by HasValue = True.
                Dim obj As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Deleted)
                ' False clears the flag to null.
                If Not value Then
                    SetColumnValue(Columns.Deleted, Nothing)
                Else
                    ' Only a null flag is set to False; an existing flag keeps its value.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.Deleted, False)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Date column; null is reported as New DateTime(1900, 1, 1) in code and in XML.
        ''' </summary>
        <XmlAttribute("DataEntradaEscola")> _
        Public Property [DataEntradaEscola]() As DateTime
            Get
                ' Nullable read so null is detected before unwrapping.
                Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEntradaEscola)
                ' Null gives the default date; DataEntradaEscolaHasValue shows whether a date was
                ' really stored.
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Stores a concrete date, making the column non-null.
                SetColumnValue(Columns.DataEntradaEscola, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports or sets the null state of DataEntradaEscola; excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [DataEntradaEscolaHasValue]() As Boolean
            Get
                ' True once any date is stored.
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEntradaEscola).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read so the True path can leave an existing date unchanged.
                Dim obj As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEntradaEscola)
                ' False nulls the date.
                If Not value Then
                    SetColumnValue(Columns.DataEntradaEscola, Nothing)
                Else
                    ' A null date receives the default date; a stored date is kept.
                    If value And Not obj.HasValue Then
                        SetColumnValue(Columns.DataEntradaEscola, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer column exposed as an XML attribute; a null value is written out as 0.
        ''' </summary>
        <XmlAttribute("Nacionalidade")> _
        Public Property [Nacionalidade]() As Integer
            Get
                ' Read as Nullable(Of Integer) so null can be mapped before unwrapping.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nacionalidade)
                ' Null is reported as 0, the same result as a stored 0. Example: null column gives
                ' 0; a stored 5 gives 5.
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always stores the given Integer, so this setter cannot return the column to
                ' null.
                SetColumnValue(Columns.Nacionalidade, value)
            End Set
        End Property

    End Class
End Namespace
