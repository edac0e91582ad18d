' Maps a run of nullable columns of the Pessoal record onto typed properties, each reading and
' writing through the GetColumnValue and SetColumnValue methods of its SubSonic ActiveRecord base,
' so this file keeps no state of its own. Numeric, bit and date columns come in pairs: a value
' property whose getter turns a null column into a fixed default, and a HasValue property that
' reports nullness and can set it. String columns pass straight through with no defaulting.
' Because the value getters hide null, code that must tell "unset" from "zero", "False" or
' "1900-01-01" has to check the matching HasValue property before trusting the value.
Imports SubSonic

Namespace LorroTix.DALVENC
    Partial Public Class Pessoal
        Inherits ActiveRecord(Of Pessoal)

#Region "Default Settings"

#Region "Data properties"

#Region "Seguro"
        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property SeguroHasValue() As Boolean
            Get
                ' The column is read as Nullable(Of Double), and in VB Is Nothing on a nullable
                ' tests HasValue, so this branch is taken exactly when the stored column is not
                ' null, including when it holds 0.
                If (Not (GetColumnValue(Of Nullable(Of Double))(Columns.Seguro) Is Nothing)) Then
                    Return True
                End If
                ' Reached only for a null column; a stored 0 returns True above, which is how
                ' callers tell a real zero from an absent value.
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' Assigning False clears the column to database null rather than to 0, so the
                ' getter of this property then returns False.
                If value = False Then
                    SetColumnValue(Columns.Seguro, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of Double))(Columns.Seguro) Is Nothing Then
                    ' Assigning True fills the column with 0 only while it is null; if it already
                    ' holds, say, 12.5, the ElseIf condition fails and 12.5 is kept, so assigning
                    ' True does not overwrite data.
                    SetColumnValue(Columns.Seguro, 0)
                End If
            End Set
        End Property
#End Region
#Region "SEGURO2"
        '''<summary>
        ''' Property SEGURO2
        ''' From Field: [SEGURO2] (REAL)
        ''' Default Setting: ((0))
        '''</summary>
        <Xml.Serialization.XmlAttribute("SEGURO2")> _
        Public Property SEGURO2() As Double
            Get
                ' The nullable form is read first so that a null column can be mapped to the
                ' column's declared default before a plain Double is returned.
                Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SEGURO2)
                If Not columnValue.HasValue Then
                    ' A null SEGURO2 reads as 0, the same as a stored 0; only SEGURO2HasValue
                    ' separates the two cases, and the XML attribute written for this property
                    ' shows 0 in both.
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Any Double, 0 included, is stored as a non-null value, so after this setter runs
                ' SEGURO2HasValue reads True; this property has no way to write null.
                SetColumnValue(Columns.SEGURO2, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property SEGURO2HasValue() As Boolean
            Get
                ' Unlike the SEGURO2 getter, no default is substituted here: the result is True
                ' for any stored number and False only for null. XmlIgnore keeps this flag out of
                ' serialized output.
                If (Not (GetColumnValue(Of Nullable(Of Double))(Columns.SEGURO2) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' Assigning False here is the way this file offers to return SEGURO2 to null once
                ' a number has been written.
                If value = False Then
                    SetColumnValue(Columns.SEGURO2, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of Double))(Columns.SEGURO2) Is Nothing Then
                    ' With SEGURO2 null, assigning True stores 0: the SEGURO2 getter still reads
                    ' 0, but this flag now reads True. With SEGURO2 at 3, assigning True changes
                    ' nothing.
                    SetColumnValue(Columns.SEGURO2, 0)
                End If
            End Set
        End Property
#End Region
#Region "Sindicato"
        '''<summary>
        ''' Property Sindicato
        ''' From Field: [Sindicato] (REAL)
        ''' Default Setting: ((0))
        '''</summary>
        <Xml.Serialization.XmlAttribute("Sindicato")> _
        Public Property Sindicato() As Double
            Get
                ' Same null-to-default mapping as SEGURO2; the literal 0 returned below mirrors
                ' the ((0)) Default Setting named in the summary.
                Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Sindicato)
                If Not columnValue.HasValue Then
                    Return 0
                Else
                    ' The stored value is returned unchanged, negatives and fractions included; no
                    ' range check is applied on read or on write.
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' No validation happens before the value is handed to the base record, and
                ' whatever is assigned becomes the column's non-null content.
                SetColumnValue(Columns.Sindicato, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property SindicatoHasValue() As Boolean
            Get
                ' True as soon as Sindicato holds any non-null value, whether loaded with the
                ' record or assigned through the Sindicato setter.
                If (Not (GetColumnValue(Of Nullable(Of Double))(Columns.Sindicato) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' False is tested first, so clearing always takes effect; only the True branch
                ' re-reads the column to decide whether a default is needed.
                If value = False Then
                    SetColumnValue(Columns.Sindicato, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of Double))(Columns.Sindicato) Is Nothing Then
                    ' Filling with 0 matches what the Sindicato getter already returned while the
                    ' column was null, so turning the flag on changes nullness but not the visible
                    ' number.
                    SetColumnValue(Columns.Sindicato, 0)
                End If
            End Set
        End Property
#End Region
#Region "Num_Sindic"
        '''<summary>
        ''' Property Num_Sindic
        ''' From Field: [Num_Sindic] (REAL)
        ''' Default Setting: ((0))
        '''</summary>
        <Xml.Serialization.XmlAttribute("Num_Sindic")> _
        Public Property Num_Sindic() As Double
            Get
                ' The column is read as a Double, not as text or an integer, so values are
                ' floating point and a null becomes 0.
                Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Num_Sindic)
                If Not columnValue.HasValue Then
                    ' A record whose Num_Sindic column is null reads 0 here, exactly as one that
                    ' stores 0.
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Assigning 0 here is not the same as clearing: the column becomes non-null 0 and
                ' Num_SindicHasValue turns True.
                SetColumnValue(Columns.Num_Sindic, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property Num_SindicHasValue() As Boolean
            Get
                ' Reads the raw nullable again instead of calling the Num_Sindic getter, because
                ' that getter has already replaced null by 0 and could not report it.
                If (Not (GetColumnValue(Of Nullable(Of Double))(Columns.Num_Sindic) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' After this, the Num_Sindic getter returns 0 and this flag returns False
                    ' until a number is assigned again.
                    SetColumnValue(Columns.Num_Sindic, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of Double))(Columns.Num_Sindic) Is Nothing Then
                    ' The default written here is the same 0 the getter substitutes, keeping the
                    ' value stable while the flag flips from False to True.
                    SetColumnValue(Columns.Num_Sindic, 0)
                End If
            End Set
        End Property
#End Region
#Region "Datatc"
        '''<summary>
        ''' Property Datatc
        ''' From Field: [Datatc] (DATETIME)
        ''' Default Setting: ('1900-01-01')
        '''</summary>
        <Xml.Serialization.XmlAttribute("Datatc")> _
        Public Property Datatc() As DateTime
            Get
                ' Dates follow the same pattern with DateTime: reading the nullable first lets a
                ' null column be replaced by the sentinel date below instead of failing on .Value.
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Datatc)
                If Not columnValue.HasValue Then
                    ' A null Datatc reads as midnight on 1 January 1900, the column's declared
                    ' default; because a stored 1900-01-01 looks identical, only DatatcHasValue
                    ' tells whether a date was really recorded.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' The DateTime is passed through as given, time of day included; nothing here
                ' truncates it to the date part.
                SetColumnValue(Columns.Datatc, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property DatatcHasValue() As Boolean
            Get
                ' True for any stored date, including a stored 1900-01-01.
                If (Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.Datatc) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Clearing writes null, after which the Datatc getter falls back to 1900-01-01
                    ' again.
                    SetColumnValue(Columns.Datatc, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of DateTime))(Columns.Datatc) Is Nothing Then
                    ' A null date is filled with the same 1900-01-01 the getter already reports,
                    ' so only nullness changes; an existing date is left as it was.
                    SetColumnValue(Columns.Datatc, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
#End Region
#Region "Datasai"
        '''<summary>
        ''' Property Datasai
        ''' From Field: [Datasai] (DATETIME)
        ''' Default Setting: ('1900-01-01')
        '''</summary>
        <Xml.Serialization.XmlAttribute("Datasai")> _
        Public Property Datasai() As DateTime
            Get
                ' Datasai is handled independently of Datatc and Datainic; nothing in this file
                ' checks that one date comes before another.
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Datasai)
                If Not columnValue.HasValue Then
                    ' For a null column the result is a fresh DateTime for 1 January 1900, built
                    ' on each read rather than kept in a shared field.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Assigning DateTime.MinValue or any other date makes the column non-null; the
                ' 1900 sentinel gets no special treatment on write.
                SetColumnValue(Columns.Datasai, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property DatasaiHasValue() As Boolean
            Get
                ' A Datasai getter result of 1900-01-01 together with False here means the column
                ' is null; together with True it means that date was stored.
                If (Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.Datasai) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Sets the column back to null; the next read of Datasai returns the
                    ' 1900-01-01 fallback.
                    SetColumnValue(Columns.Datasai, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of DateTime))(Columns.Datasai) Is Nothing Then
                    ' When the column already holds a date, assigning True skips this line and
                    ' that date stays as it was.
                    SetColumnValue(Columns.Datasai, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
#End Region
#Region "Datainic"
        '''<summary>
        ''' Property Datainic
        ''' From Field: [Datainic] (DATETIME)
        ''' Default Setting: ('1900-01-01')
        '''</summary>
        <Xml.Serialization.XmlAttribute("Datainic")> _
        Public Property Datainic() As DateTime
            Get
                ' Same null-to-1900 mapping as the other date columns; the getter cannot fail on a
                ' null Datainic.
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Datainic)
                If Not columnValue.HasValue Then
                    ' Example: a row with Datainic null yields 1900-01-01 here and
                    ' DatainicHasValue False.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Writing any date makes DatainicHasValue read True afterwards.
                SetColumnValue(Columns.Datainic, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property DatainicHasValue() As Boolean
            Get
                ' Reports nullness of the stored column directly, bypassing the sentinel that the
                ' Datainic getter substitutes.
                If (Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.Datainic) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Writing Nothing through SetColumnValue is how the column is made null again.
                    SetColumnValue(Columns.Datainic, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of DateTime))(Columns.Datainic) Is Nothing Then
                    ' The True branch fills a null column with the sentinel so the column becomes
                    ' non-null without changing what Datainic reads.
                    SetColumnValue(Columns.Datainic, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
#End Region
#Region "DATATC1"
        '''<summary>
        ''' Property DATATC1
        ''' From Field: DATATC1 (NVARCHAR)
        '''</summary>
        <Xml.Serialization.XmlAttribute("DATATC1")> _
        Public Property DATATC1() As String
            Get
                ' Text columns get no default: a null column comes back as Nothing, so callers
                ' must guard before calling string methods on the result.
                Return GetColumnValue(Of String)(Columns.DATATC1)
            End Get
            Set(ByVal value As String)
                ' Nothing and an empty string are passed through unchanged and are not converted
                ' into each other here.
                SetColumnValue(Columns.DATATC1, value)
            End Set
        End Property
#End Region
#Region "DATASAI1"
        '''<summary>
        ''' Property DATASAI1
        ''' From Field: DATASAI1 (NVARCHAR)
        '''</summary>
        <Xml.Serialization.XmlAttribute("DATASAI1")> _
        Public Property DATASAI1() As String
            Get
                ' Unlike the Datasai date property, this text column has no HasValue partner;
                ' nullness is found by comparing the result with Nothing.
                Return GetColumnValue(Of String)(Columns.DATASAI1)
            End Get
            Set(ByVal value As String)
                ' Nothing in this file parses or checks the text, and no value is copied between
                ' it and the Datasai date column.
                SetColumnValue(Columns.DATASAI1, value)
            End Set
        End Property
#End Region
#Region "DATAINIC1"
        '''<summary>
        ''' Property DATAINIC1
        ''' From Field: DATAINIC1 (NVARCHAR)
        '''</summary>
        <Xml.Serialization.XmlAttribute("DATAINIC1")> _
        Public Property DATAINIC1() As String
            Get
                ' DATAINIC1 and Datainic are separate columns; reading one never consults the
                ' other.
                Return GetColumnValue(Of String)(Columns.DATAINIC1)
            End Get
            Set(ByVal value As String)
                ' Writing this text leaves the Datainic date column untouched, so the two can
                ' disagree.
                SetColumnValue(Columns.DATAINIC1, value)
            End Set
        End Property
#End Region
#Region "Situac"
        '''<summary>
        ''' Property Situac
        ''' From Field: Situac (NVARCHAR)
        '''</summary>
        <Xml.Serialization.XmlAttribute("Situac")> _
        Public Property Situac() As String
            Get
                ' Returned as stored, which may be Nothing; no trimming or case change is applied.
                Return GetColumnValue(Of String)(Columns.Situac)
            End Get
            Set(ByVal value As String)
                ' Any string, including Nothing, is handed to the base record as is.
                SetColumnValue(Columns.Situac, value)
            End Set
        End Property
#End Region
#Region "Obs"
        '''<summary>
        ''' Property Obs
        ''' From Field: OBs (NVARCHAR)
        '''</summary>
        <Xml.Serialization.XmlAttribute("Obs")> _
        Public Property Obs() As String
            Get
                ' May return Nothing when the column is null, unlike the numeric and date
                ' properties, which substitute defaults.
                Return GetColumnValue(Of String)(Columns.Obs)
            End Get
            Set(ByVal value As String)
                ' The text is stored without a length check here; any limit comes from the column
                ' outside this property.
                SetColumnValue(Columns.Obs, value)
            End Set
        End Property
#End Region
#Region "Id_EstadoCivil"
        '''<summary>
        ''' Property Id_EstadoCivil
        ''' From Field: Id_EstadoCivil (INT)
        ''' Default Setting: ((0))
        '''</summary>
        <Xml.Serialization.XmlAttribute("Id_EstadoCivil")> _
        Public Property Id_EstadoCivil() As Integer
            Get
                ' Integer columns use Nullable(Of Int32) so that a null column can be mapped to 0
                ' instead of failing on .Value.
                Dim columnValue As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Id_EstadoCivil)
                If Not columnValue.HasValue Then
                    ' Because 0 is returned for null, Id_EstadoCivilHasValue is the only way to
                    ' tell an unset reference from a stored 0.
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Assigning 0 stores a non-null 0; it does not clear the column.
                SetColumnValue(Columns.Id_EstadoCivil, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property Id_EstadoCivilHasValue() As Boolean
            Get
                ' True for any stored integer, 0 and negative values included.
                If (Not (GetColumnValue(Of Nullable(Of Int32))(Columns.Id_EstadoCivil) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Clearing to null is the way to mark the reference as absent; after it the
                    ' Id_EstadoCivil getter reads 0.
                    SetColumnValue(Columns.Id_EstadoCivil, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of Int32))(Columns.Id_EstadoCivil) Is Nothing Then
                    ' A null column becomes 0 here; an existing value such as 4 is left in place
                    ' when True is assigned.
                    SetColumnValue(Columns.Id_EstadoCivil, 0)
                End If
            End Set
        End Property
#End Region
#Region "Id_CodPostal"
        '''<summary>
        ''' Property Id_CodPostal
        ''' From Field: Id_CodPostal (INT)
        ''' Default Setting: ((0))
        '''</summary>
        <Xml.Serialization.XmlAttribute("Id_CodPostal")> _
        Public Property Id_CodPostal() As Integer
            Get
                ' Same Int32 mapping as Id_EstadoCivil: null reads as 0.
                Dim columnValue As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Id_CodPostal)
                If Not columnValue.HasValue Then
                    ' Example: a row with Id_CodPostal null returns 0 here and
                    ' Id_CodPostalHasValue returns False; a row storing 0 returns 0 and True.
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' The integer is stored without checking that it refers to an existing row.
                SetColumnValue(Columns.Id_CodPostal, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property Id_CodPostalHasValue() As Boolean
            Get
                ' Checks the raw column so that a null can be seen even though the Id_CodPostal
                ' getter hides it as 0.
                If (Not (GetColumnValue(Of Nullable(Of Int32))(Columns.Id_CodPostal) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Writes null rather than 0, which is the difference between clearing and
                    ' assigning Id_CodPostal = 0.
                    SetColumnValue(Columns.Id_CodPostal, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of Int32))(Columns.Id_CodPostal) Is Nothing Then
                    ' Fills only a null column, so assigning True twice in a row leaves the column
                    ' at 0 after the first time.
                    SetColumnValue(Columns.Id_CodPostal, 0)
                End If
            End Set
        End Property
#End Region
#Region "Id_Arquivo"
        '''<summary>
        ''' Property Id_Arquivo
        ''' From Field: Id_Arquivo (INT)
        ''' Default Setting: ((0))
        '''</summary>
        <Xml.Serialization.XmlAttribute("Id_Arquivo")> _
        Public Property Id_Arquivo() As Integer
            Get
                ' Null maps to 0 through the same nullable read used by the other integer columns.
                Dim columnValue As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Id_Arquivo)
                If Not columnValue.HasValue Then
                    ' A stored 0 and a null column both return 0 here.
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Any Integer is accepted; the property type keeps values within the Int32 range.
                SetColumnValue(Columns.Id_Arquivo, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property Id_ArquivoHasValue() As Boolean
            Get
                ' False only when Id_Arquivo is null in the base record.
                If (Not (GetColumnValue(Of Nullable(Of Int32))(Columns.Id_Arquivo) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Clears the column; a following Id_Arquivo read returns 0 and this flag
                    ' returns False.
                    SetColumnValue(Columns.Id_Arquivo, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of Int32))(Columns.Id_Arquivo) Is Nothing Then
                    ' Sets the default 0 when turning a null column on, matching what the getter
                    ' already showed.
                    SetColumnValue(Columns.Id_Arquivo, 0)
                End If
            End Set
        End Property
#End Region
#Region "Id_FuncResponsavel"
        '''<summary>
        ''' Property Id_FuncResponsavel
        ''' From Field: Id_FuncResponsavel (INT)
        ''' Default Setting: ((0))
        '''</summary>
        <Xml.Serialization.XmlAttribute("Id_FuncResponsavel")> _
        Public Property Id_FuncResponsavel() As Integer
            Get
                ' Null maps to 0 as with the other integer references.
                Dim columnValue As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Id_FuncResponsavel)
                If Not columnValue.HasValue Then
                    ' Callers that treat 0 as "no responsible" cannot tell it from a null column
                    ' without Id_FuncResponsavelHasValue.
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Storing a value, 0 included, makes the column non-null.
                SetColumnValue(Columns.Id_FuncResponsavel, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property Id_FuncResponsavelHasValue() As Boolean
            Get
                ' Reads the underlying nullable directly so that null remains visible.
                If (Not (GetColumnValue(Of Nullable(Of Int32))(Columns.Id_FuncResponsavel) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Clearing puts the column back to null; the getter then falls back to 0.
                    SetColumnValue(Columns.Id_FuncResponsavel, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of Int32))(Columns.Id_FuncResponsavel) Is Nothing Then
                    ' With the column null, assigning True stores 0; with it at 7, 7 is kept.
                    SetColumnValue(Columns.Id_FuncResponsavel, 0)
                End If
            End Set
        End Property
#End Region
#Region "Activo"
        '''<summary>
        ''' Property Activo
        ''' From Field: Activo (BIT)
        ''' Default Setting: ((0))
        '''</summary>
        <Xml.Serialization.XmlAttribute("Activo")> _
        Public Property Activo() As Boolean
            Get
                ' Bit columns are read as Nullable(Of Boolean), so a null column can be reported
                ' as False instead of failing on .Value.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo)
                If Not columnValue.HasValue Then
                    ' A null Activo reads False, the same as a stored False; ActivoHasValue is
                    ' needed to tell them apart.
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Both True and False are stored as non-null bits; there is no tri-state write
                ' through this property.
                SetColumnValue(Columns.Activo, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property ActivoHasValue() As Boolean
            Get
                ' True when Activo holds either True or False, False only when the bit is null.
                If (Not (GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Assigning False to the flag nulls the bit; it does not write a False bit,
                    ' which the Activo setter does.
                    SetColumnValue(Columns.Activo, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo) Is Nothing Then
                    ' A null bit is filled with False, not True, so Activo still reads False after
                    ' the flag is turned on; an existing True is kept.
                    SetColumnValue(Columns.Activo, False)
                End If
            End Set
        End Property
#End Region
#Region "Extra"
        '''<summary>
        ''' Property Extra
        ''' From Field: Extra (NVARCHAR)
        '''</summary>
        <Xml.Serialization.XmlAttribute("Extra")> _
        Public Property Extra() As String
            Get
                ' May return Nothing for a null column; no default string is substituted.
                Return GetColumnValue(Of String)(Columns.Extra)
            End Get
            Set(ByVal value As String)
                ' The value is stored exactly as passed.
                SetColumnValue(Columns.Extra, value)
            End Set
        End Property
#End Region
#Region "PertenceEscola"
        '''<summary>
        ''' Property PertenceEscola
        ''' From Field: PertenceEscola (BIT)
        ''' Default Setting: ((0))
        '''</summary>
        <Xml.Serialization.XmlAttribute("PertenceEscola")> _
        Public Property PertenceEscola() As Boolean
            Get
                ' Null reads as False, like the other bit columns in this file.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PertenceEscola)
                If Not columnValue.HasValue Then
                    ' A record with PertenceEscola null and one storing False both yield False
                    ' here.
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Writes a non-null bit in either case.
                SetColumnValue(Columns.PertenceEscola, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property PertenceEscolaHasValue() As Boolean
            Get
                ' Distinguishes a stored False from a null bit, which the PertenceEscola getter
                ' cannot.
                If (Not (GetColumnValue(Of Nullable(Of Boolean))(Columns.PertenceEscola) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Makes the bit null again; PertenceEscola then reads False through its
                    ' fallback.
                    SetColumnValue(Columns.PertenceEscola, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of Boolean))(Columns.PertenceEscola) Is Nothing Then
                    ' Filling with False preserves the value callers already saw; a stored True is
                    ' left alone.
                    SetColumnValue(Columns.PertenceEscola, False)
                End If
            End Set
        End Property
#End Region
#Region "PertenceZona"
        '''<summary>
        ''' Property PertenceZona
        ''' From Field: PertenceZona (BIT)
        ''' Default Setting: ((0))
        '''</summary>
        <Xml.Serialization.XmlAttribute("PertenceZona")> _
        Public Property PertenceZona() As Boolean
            Get
                ' Bit column with a False fallback for null, independent of PertenceEscola.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PertenceZona)
                If Not columnValue.HasValue Then
                    ' Null and False are indistinguishable through this getter alone.
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Each assignment stores a concrete bit, so PertenceZonaHasValue reads True
                ' afterwards.
                SetColumnValue(Columns.PertenceZona, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property PertenceZonaHasValue() As Boolean
            Get
                ' Reads the nullable bit without substituting False.
                If (Not (GetColumnValue(Of Nullable(Of Boolean))(Columns.PertenceZona) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Clearing is separate from assigning PertenceZona = False, which keeps the
                    ' column non-null.
                    SetColumnValue(Columns.PertenceZona, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of Boolean))(Columns.PertenceZona) Is Nothing Then
                    ' A null bit becomes False only when the flag is turned on; otherwise the
                    ' stored bit stays.
                    SetColumnValue(Columns.PertenceZona, False)
                End If
            End Set
        End Property
#End Region
#Region "Destacado"
        '''<summary>
        ''' Property Destacado
        ''' From Field: Destacado (BIT)
        ''' Default Setting: ((0))
        '''</summary>
        <Xml.Serialization.XmlAttribute("Destacado")> _
        Public Property Destacado() As Boolean
            Get
                ' Null is reported as False for Destacado.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Destacado)
                If Not columnValue.HasValue Then
                    ' Example: Destacado null gives False here and DestacadoHasValue False;
                    ' Destacado stored False gives False here and DestacadoHasValue True.
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Stores True or False as a non-null bit.
                SetColumnValue(Columns.Destacado, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property DestacadoHasValue() As Boolean
            Get
                ' Tells a null bit from a stored one.
                If (Not (GetColumnValue(Of Nullable(Of Boolean))(Columns.Destacado) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Resets the bit to null.
                    SetColumnValue(Columns.Destacado, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of Boolean))(Columns.Destacado) Is Nothing Then
                    ' Sets False only on a null bit, matching the getter's fallback.
                    SetColumnValue(Columns.Destacado, False)
                End If
            End Set
        End Property
#End Region
#Region "Requisitado"
        '''<summary>
        ''' Property Requisitado
        ''' From Field: Requisitado (BIT)
        ''' Default Setting: ((0))
        '''</summary>
        <Xml.Serialization.XmlAttribute("Requisitado")> _
        Public Property Requisitado() As Boolean
            Get
                ' Same null-to-False mapping as the other bit columns.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Requisitado)
                If Not columnValue.HasValue Then
                    ' Any caller testing If Requisitado treats a null column as not requisitioned.
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The assigned Boolean is written directly, making the column non-null.
                SetColumnValue(Columns.Requisitado, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property RequisitadoHasValue() As Boolean
            Get
                ' True for either stored bit value, False for null.
                If (Not (GetColumnValue(Of Nullable(Of Boolean))(Columns.Requisitado) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Clears the bit to null.
                    SetColumnValue(Columns.Requisitado, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of Boolean))(Columns.Requisitado) Is Nothing Then
                    ' Turning the flag on for a null bit stores False and leaves the visible value
                    ' unchanged.
                    SetColumnValue(Columns.Requisitado, False)
                End If
            End Set
        End Property
#End Region
#Region "OndeEscola"
        '''<summary>
        ''' Property OndeEscola
        ''' From Field: OndeEscola (NVARCHAR)
        '''</summary>
        <Xml.Serialization.XmlAttribute("OndeEscola")> _
        Public Property OndeEscola() As String
            Get
                ' Returned as stored, possibly Nothing.
                Return GetColumnValue(Of String)(Columns.OndeEscola)
            End Get
            Set(ByVal value As String)
                ' No validation or normalisation before storing.
                SetColumnValue(Columns.OndeEscola, value)
            End Set
        End Property
#End Region
#Region "OndeSituacao"
        '''<summary>
        ''' Property OndeSituacao
        ''' From Field: OndeSituacao (NVARCHAR)
        '''</summary>
        <Xml.Serialization.XmlAttribute("OndeSituacao")> _
        Public Property OndeSituacao() As String
            Get
                ' A null column returns Nothing rather than an empty string.
                Return GetColumnValue(Of String)(Columns.OndeSituacao)
            End Get
            Set(ByVal value As String)
                ' Passes the text to the base record unchanged.
                SetColumnValue(Columns.OndeSituacao, value)
            End Set
        End Property
#End Region
#Region "DataConcProf"
        '''<summary>
        ''' Property DataConcProf
        ''' From Field: DataConcProf (DATETIME)
        ''' Default Setting: ('1900-01-01')
        '''</summary>
        <Xml.Serialization.XmlAttribute("DataConcProf")> _
        Public Property DataConcProf() As DateTime
            Get
                ' Null dates map to 1 January 1900, matching the declared column default.
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConcProf)
                If Not columnValue.HasValue Then
                    ' A stored 1900-01-01 and a null column both produce this value;
                    ' DataConcProfHasValue separates them.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Any date written here makes the column non-null, time of day included.
                SetColumnValue(Columns.DataConcProf, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property DataConcProfHasValue() As Boolean
            Get
                ' Checks the raw column so a null is still visible behind the 1900 fallback.
                If (Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConcProf) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Returns DataConcProf to null, after which its getter reports 1900-01-01
                    ' again.
                    SetColumnValue(Columns.DataConcProf, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConcProf) Is Nothing Then
                    ' Sentinel fill for a null column only; an existing date is not replaced.
                    SetColumnValue(Columns.DataConcProf, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
#End Region
#Region "IDEscalaoGrupo"
        '''<summary>
        ''' Property IDEscalaoGrupo
        ''' From Field: IDEscalaoGrupo (INT)
        ''' Default Setting: ((0))
        '''</summary>
        <Xml.Serialization.XmlAttribute("IDEscalaoGrupo")> _
        Public Property IDEscalaoGrupo() As Integer
            Get
                ' Null maps to 0 for this integer column.
                Dim columnValue As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.IDEscalaoGrupo)
                If Not columnValue.HasValue Then
                    ' A group reference of 0 and a null reference look the same through this
                    ' getter.
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Stores the Integer as given, making the column non-null.
                SetColumnValue(Columns.IDEscalaoGrupo, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property IDEscalaoGrupoHasValue() As Boolean
            Get
                ' Reports whether IDEscalaoGrupo holds any value at all.
                If (Not (GetColumnValue(Of Nullable(Of Int32))(Columns.IDEscalaoGrupo) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Clearing writes null, not 0.
                    SetColumnValue(Columns.IDEscalaoGrupo, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of Int32))(Columns.IDEscalaoGrupo) Is Nothing Then
                    ' Fills a null column with 0; a stored value such as 2 is kept.
                    SetColumnValue(Columns.IDEscalaoGrupo, 0)
                End If
            End Set
        End Property
#End Region
#Region "Dr"
        '''<summary>
        ''' Property Dr
        ''' From Field: Dr (NVARCHAR)
        '''</summary>
        <Xml.Serialization.XmlAttribute("Dr")> _
        Public Property Dr() As String
            Get
                ' Text with no default, so Nothing is returned for null.
                Return GetColumnValue(Of String)(Columns.Dr)
            End Get
            Set(ByVal value As String)
                ' The value is not linked to DataDR or ClassifDR; each column is written on its
                ' own.
                SetColumnValue(Columns.Dr, value)
            End Set
        End Property
#End Region
#Region "DataDR"
        '''<summary>
        ''' Property DataDR
        ''' From Field: DataDR (DATETIME)
        ''' Default Setting: ('1900-01-01')
        '''</summary>
        <Xml.Serialization.XmlAttribute("DataDR")> _
        Public Property DataDR() As DateTime
            Get
                ' Same 1900-01-01 fallback as the other date columns.
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDR)
                If Not columnValue.HasValue Then
                    ' Example: DataDR null yields 1900-01-01 with DataDRHasValue False.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Stores the date as passed; no check against any other date column.
                SetColumnValue(Columns.DataDR, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property DataDRHasValue() As Boolean
            Get
                ' True for any stored date, even the sentinel itself.
                If (Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDR) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Sets DataDR back to null.
                    SetColumnValue(Columns.DataDR, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDR) Is Nothing Then
                    ' Null becomes the sentinel date; a stored date is kept.
                    SetColumnValue(Columns.DataDR, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
#End Region
#Region "ClassifDR"
        '''<summary>
        ''' Property ClassifDR
        ''' From Field: ClassifDR (NVARCHAR)
        '''</summary>
        <Xml.Serialization.XmlAttribute("ClassifDR")> _
        Public Property ClassifDR() As String
            Get
                ' Returned as stored; may be Nothing.
                Return GetColumnValue(Of String)(Columns.ClassifDR)
            End Get
            Set(ByVal value As String)
                ' Written unchanged to the base record.
                SetColumnValue(Columns.ClassifDR, value)
            End Set
        End Property
#End Region
#Region "ProcessoTransferido"
        '''<summary>
        ''' Property ProcessoTransferido
        ''' From Field: ProcessoTransferido (NVARCHAR)
        '''</summary>
        <Xml.Serialization.XmlAttribute("ProcessoTransferido")> _
        Public Property ProcessoTransferido() As String
            Get
                ' Text returned without defaulting; guard against Nothing before use.
                Return GetColumnValue(Of String)(Columns.ProcessoTransferido)
            End Get
            Set(ByVal value As String)
                ' Stored as passed.
                SetColumnValue(Columns.ProcessoTransferido, value)
            End Set
        End Property
#End Region
#Region "ExoneracaoDR"
        '''<summary>
        ''' Property ExoneracaoDR
        ''' From Field: ExoneracaoDR (NVARCHAR)
        '''</summary>
        <Xml.Serialization.XmlAttribute("ExoneracaoDR")> _
        Public Property ExoneracaoDR() As String
            Get
                ' Independent of the Exoneracao date column; neither reads the other.
                Return GetColumnValue(Of String)(Columns.ExoneracaoDR)
            End Get
            Set(ByVal value As String)
                ' Writing here does not touch Exoneracao.
                SetColumnValue(Columns.ExoneracaoDR, value)
            End Set
        End Property
#End Region
#Region "Exoneracao"
        '''<summary>
        ''' Property Exoneracao
        ''' From Field: Exoneracao (DATETIME)
        ''' Default Setting: ('1900-01-01')
        '''</summary>
        <Xml.Serialization.XmlAttribute("Exoneracao")> _
        Public Property Exoneracao() As DateTime
            Get
                ' Null Exoneracao reads as 1 January 1900.
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Exoneracao)
                If Not columnValue.HasValue Then
                    ' Callers must check ExoneracaoHasValue to know whether this sentinel came
                    ' from a null column.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Any DateTime makes the column non-null.
                SetColumnValue(Columns.Exoneracao, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property ExoneracaoHasValue() As Boolean
            Get
                ' Detects null directly on the stored column.
                If (Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.Exoneracao) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Clears the date to null.
                    SetColumnValue(Columns.Exoneracao, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of DateTime))(Columns.Exoneracao) Is Nothing Then
                    ' Fills a null date with the sentinel; an existing date survives.
                    SetColumnValue(Columns.Exoneracao, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
#End Region
#Region "AposentacaoDR"
        '''<summary>
        ''' Property AposentacaoDR
        ''' From Field: AposentacaoDR (VARCHAR)
        '''</summary>
        <Xml.Serialization.XmlAttribute("AposentacaoDR")> _
        Public Property AposentacaoDR() As String
            Get
                ' The property type is String whatever the column's character type, and a null
                ' column returns Nothing.
                Return GetColumnValue(Of String)(Columns.AposentacaoDR)
            End Get
            Set(ByVal value As String)
                ' Passed straight through to the base record.
                SetColumnValue(Columns.AposentacaoDR, value)
            End Set
        End Property
#End Region
#Region "AposentacaoData"
        '''<summary>
        ''' Property AposentacaoData
        ''' From Field: AposentacaoData (DATETIME)
        ''' Default Setting: ('1900-01-01')
        '''</summary>
        <Xml.Serialization.XmlAttribute("AposentacaoData")> _
        Public Property AposentacaoData() As DateTime
            Get
                ' Null maps to the 1900-01-01 sentinel like the other dates.
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.AposentacaoData)
                If Not columnValue.HasValue Then
                    ' A stored 1900-01-01 cannot be told from null without
                    ' AposentacaoDataHasValue.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Writes the date unchanged, time part included.
                SetColumnValue(Columns.AposentacaoData, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property AposentacaoDataHasValue() As Boolean
            Get
                ' True for any stored date.
                If (Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.AposentacaoData) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Nulls the column.
                    SetColumnValue(Columns.AposentacaoData, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of DateTime))(Columns.AposentacaoData) Is Nothing Then
                    ' Sentinel fill on a null column; no effect when a date is already stored.
                    SetColumnValue(Columns.AposentacaoData, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
#End Region
#Region "LimiteIdade"
        '''<summary>
        ''' Property LimiteIdade
        ''' From Field: LimiteIdade (DATETIME)
        ''' Default Setting: ('1900-01-01')
        '''</summary>
        <Xml.Serialization.XmlAttribute("LimiteIdade")> _
        Public Property LimiteIdade() As DateTime
            Get
                ' Same nullable read and 1900 fallback as the other date columns.
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.LimiteIdade)
                If Not columnValue.HasValue Then
                    ' LimiteIdade null reads as 1900-01-01, so code comparing it with today sees
                    ' an early date unless it checks LimiteIdadeHasValue first.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Stores the given date; no relation to other dates is enforced.
                SetColumnValue(Columns.LimiteIdade, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property LimiteIdadeHasValue() As Boolean
            Get
                ' Reads the raw column to report nullness.
                If (Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.LimiteIdade) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Clears LimiteIdade to null.
                    SetColumnValue(Columns.LimiteIdade, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of DateTime))(Columns.LimiteIdade) Is Nothing Then
                    ' Fills a null column with the sentinel only.
                    SetColumnValue(Columns.LimiteIdade, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
#End Region
#Region "Falecimento"
        '''<summary>
        ''' Property Falecimento
        ''' From Field: Falecimento (DATETIME)
        ''' Default Setting: ('1900-01-01')
        '''</summary>
        <Xml.Serialization.XmlAttribute("Falecimento")> _
        Public Property Falecimento() As DateTime
            Get
                ' Same null-to-1900 mapping, the last date column handled here.
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Falecimento)
                If Not columnValue.HasValue Then
                    ' A null Falecimento reads as 1900-01-01, so a date check on this getter alone
                    ' would treat a missing value as that date; FalecimentoHasValue tells the two
                    ' apart.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Writing any date makes FalecimentoHasValue read True.
                SetColumnValue(Columns.Falecimento, value)
            End Set
        End Property

        '''<summary>
        ''' Has Value property
        '''</summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property FalecimentoHasValue() As Boolean
            Get
                ' True once the column holds a date, including the sentinel.
                If (Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.Falecimento) Is Nothing)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    ' Returns Falecimento to null; the getter then falls back to 1900-01-01.
                    SetColumnValue(Columns.Falecimento, Nothing)
                ElseIf value = True AndAlso GetColumnValue(Of Nullable(Of DateTime))(Columns.Falecimento) Is Nothing Then
                    ' With the column null, assigning True stores 1900-01-01; with a date already
                    ' stored, that date is kept.
                    SetColumnValue(Columns.Falecimento, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
#End Region
#End Region

#End Region

    End Class

End Namespace
