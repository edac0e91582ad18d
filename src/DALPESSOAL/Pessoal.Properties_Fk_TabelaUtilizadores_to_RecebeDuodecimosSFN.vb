' Exposes the table's columns as typed properties on a partial active-record class, each reading
' through GetColumnValue and writing through SetColumnValue on the matching Columns entry.
' Nullable integer, double, boolean and date columns appear as plain values: a null column reads
' as 0, False or 1 January 1900. Most of these have a companion HasValue property that reports
' whether the column is null, or sets it to null. String columns pass through unchanged and can
' return Nothing. Value properties serialize as XML attributes named after their column, and the
' HasValue companions are excluded from XML.
Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
    Partial Public Class Pessoal
        Inherits ActiveRecord(Of Pessoal)
#Region " Typed Columns "

        ''' <summary>
        ''' Integer view of a nullable key column. A null column and a stored 0 both read as 0 here,
        ''' so code that must tell "no key" from key 0 has to check Fk_TabelaUtilizadoresHasValue
        ''' first.
        ''' </summary>
        <XmlAttribute("Fk_TabelaUtilizadores")> _
        Public Property Fk_TabelaUtilizadores() As Integer
            Get
                ' The column is read as Nullable(Of Integer) rather than Integer so that a null
                ' can be detected instead of being converted or raising an error.
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TabelaUtilizadores)
                If Not val.HasValue Then
                    ' Null is mapped to 0 here. Calling val.Value on an empty Nullable would throw
                    ' InvalidOperationException, so this branch must stay ahead of the Else.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Integer)
                ' The parameter is a non-nullable Integer, so this setter can never store null.
                ' Assigning 0 writes a real 0, and Fk_TabelaUtilizadoresHasValue then reads True.
                ' Clearing the column goes through the HasValue setter below.
                SetColumnValue(Columns.Fk_TabelaUtilizadores, Value)
            End Set
        End Property

        ''' <summary>
        ''' Reports or changes whether the key column is null. XmlIgnore keeps it out of serialized
        ''' output, so the XML carries only the value attribute and a null key serializes as 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_TabelaUtilizadoresHasValue() As Boolean
            Get
                ' Reads the column again on every call instead of caching it, so the flag reflects
                ' writes made through either property.
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TabelaUtilizadores).HasValue
            End Get
            Set(ByVal Value As Boolean)
                ' The current value is only needed by the ElseIf branch; when Value is False it is
                ' read and then ignored.
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TabelaUtilizadores)
                If Not Value Then
                    ' Setting the flag to False writes Nothing, which leaves the column null. The
                    ' getter above then returns 0, and this flag reads False.
                    SetColumnValue(Columns.Fk_TabelaUtilizadores, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Value is known to be True at this point, so the condition reduces to "column
                    ' is null", and a 0 is seeded. If a value is already present, setting True
                    ' changes nothing: a stored 42 stays 42 and is not reset to 0.
                    SetColumnValue(Columns.Fk_TabelaUtilizadores, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double amount column with the same null-to-0 handling as the integer properties. A
        ''' missing amount therefore takes part in any arithmetic as 0.0.
        ''' </summary>
        <XmlAttribute("RemuneracaoTransitoria")> _
        Public Property RemuneracaoTransitoria() As Double
            Get
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoTransitoria)
                If Not val.HasValue Then
                    ' A null amount and a stored 0.0 are indistinguishable through this getter;
                    ' RemuneracaoTransitoriaHasValue is the only way to tell them apart.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Double)
                ' Stores the Double exactly as passed. No rounding or range check happens here, so
                ' negative values, or values with more decimals than the column keeps, reach the
                ' record unchanged.
                SetColumnValue(Columns.RemuneracaoTransitoria, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for the amount. Setting it True on a null column stores 0.0, and setting it
        ''' False clears the column.
        ''' </summary>
        <XmlIgnore()> _
        Public Property RemuneracaoTransitoriaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoTransitoria).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoTransitoria)
                If Not Value Then
                    SetColumnValue(Columns.RemuneracaoTransitoria, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Seeds 0 only when the column was null. An existing amount such as 1250.5
                    ' survives a redundant True assignment.
                    SetColumnValue(Columns.RemuneracaoTransitoria, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Date column where null is replaced by the sentinel 1 January 1900. Callers comparing
        ''' dates should check DataRemuneracaoTransitoriaHasValue first. A missing date is otherwise
        ''' earlier than any real date: for example, it sorts before 1 March 2000.
        ''' </summary>
        <XmlAttribute("DataRemuneracaoTransitoria")> _
        Public Property DataRemuneracaoTransitoria() As DateTime
            Get
                ' Builds the result in a local and returns once. The behaviour matches the
                ' early-return numeric getters.
                Dim result As DateTime
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRemuneracaoTransitoria)
                If Not val.HasValue Then
                    ' The sentinel is a fresh DateTime at midnight with Kind Unspecified. It
                    ' equals any other New DateTime(1900, 1, 1) under the = operator.
                    result = New DateTime(1900, 1, 1)
                Else
                    result = val.Value
                End If
                Return result
            End Get
            Set(ByVal Value As DateTime)
                ' Any DateTime is stored as given, including the 1900-01-01 sentinel. Written that
                ' way, it counts as a real value: HasValue reads True even though the getter
                ' returns the same date as for null.
                SetColumnValue(Columns.DataRemuneracaoTransitoria, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for the date column. It is the reliable test for "no date", because the date
        ''' getter never returns Nothing.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataRemuneracaoTransitoriaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRemuneracaoTransitoria).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRemuneracaoTransitoria)
                If Not Value Then
                    SetColumnValue(Columns.DataRemuneracaoTransitoria, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Seeds the same 1900-01-01 value the getter substitutes for null. After
                    ' setting True on a null column, the date getter therefore returns the same
                    ' value as before, but the column is no longer null.
                    SetColumnValue(Columns.DataRemuneracaoTransitoria, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double column with null read as 0. It follows the same pattern as
        ''' RemuneracaoTransitoria, and its HasValue companion is the only way to see a null.
        ''' </summary>
        <XmlAttribute("EntidadePatronalCGA")> _
        Public Property EntidadePatronalCGA() As Double
            Get
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.EntidadePatronalCGA)
                If Not val.HasValue Then
                    ' A null amount is reported as 0 rather than raising, so totals that include
                    ' this property count a missing value as zero.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Double)
                ' Always writes a non-null Double. To make the column null again, set
                ' EntidadePatronalCGAHasValue to False.
                SetColumnValue(Columns.EntidadePatronalCGA, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for EntidadePatronalCGA. It is excluded from XML, like every HasValue property
        ''' here.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EntidadePatronalCGAHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.EntidadePatronalCGA).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.EntidadePatronalCGA)
                If Not Value Then
                    SetColumnValue(Columns.EntidadePatronalCGA, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Only a null column is seeded with 0; an existing amount is left as it is.
                    SetColumnValue(Columns.EntidadePatronalCGA, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double column with null read as 0, handled the same way as EntidadePatronalCGA.
        ''' </summary>
        <XmlAttribute("EntidadePatronalSS")> _
        Public Property EntidadePatronalSS() As Double
            Get
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.EntidadePatronalSS)
                If Not val.HasValue Then
                    ' Null becomes 0 here, so this getter never throws for a missing value.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Double)
                ' Stores the value as passed, with no validation. A 0 written here is a real
                ' value, not null.
                SetColumnValue(Columns.EntidadePatronalSS, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for EntidadePatronalSS. Set it to False to clear the column; set it to True to
        ''' seed 0 if the column is empty.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EntidadePatronalSSHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.EntidadePatronalSS).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.EntidadePatronalSS)
                If Not Value Then
                    SetColumnValue(Columns.EntidadePatronalSS, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Reached only when True was requested and the column is null. An existing
                    ' value is never overwritten with 0.
                    SetColumnValue(Columns.EntidadePatronalSS, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Timestamp column read with the 1900-01-01 substitute for null. A record whose creation
        ''' time was never set reports CreatedOn as 1 January 1900 rather than Nothing.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not val.HasValue Then
                    ' Null maps to midnight, 1 January 1900. Use CreatedOnHasValue to tell this
                    ' apart from a stored timestamp.
                    result = New DateTime(1900, 1, 1)
                Else
                    result = val.Value
                End If
                Return result
            End Get
            Set(ByVal Value As DateTime)
                ' Stores the DateTime without changing its Kind or adjusting time zones.
                SetColumnValue(Columns.CreatedOn, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for CreatedOn. It reads the column directly and does not compare the date
        ''' against 1900-01-01.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not Value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Seeds the 1900-01-01 sentinel only when the column is null. This matches
                    ' what the CreatedOn getter already returned for that record.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String column with no substitution for null. The getter can return Nothing, so callers
        ''' should guard before calling string members on it. Nullness is tested on the returned
        ''' value itself; there is no HasValue companion.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal Value As String)
                ' Passes the string through unchanged. This setter does not convert between
                ' Nothing and an empty string.
                SetColumnValue(Columns.CreatedBy, Value)
            End Set
        End Property

        ''' <summary>
        ''' Timestamp column with the same 1900-01-01 null handling as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As DateTime
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not val.HasValue Then
                    ' Substitutes the sentinel for null. A record never modified through this
                    ' column still returns a valid DateTime.
                    result = New DateTime(1900, 1, 1)
                Else
                    result = val.Value
                End If
                Return result
            End Get
            Set(ByVal Value As DateTime)
                ' Stores the given DateTime as is; nothing in this property stamps the current
                ' time automatically.
                SetColumnValue(Columns.ModifiedOn, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for ModifiedOn, computed from the column rather than from the date value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not Value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' When set to True on a null column, the sentinel 1900-01-01 is written. A
                    ' later read of ModifiedOn then returns that date, and the flag reads True.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String column read and written as is. The getter may return Nothing.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.ModifiedBy, Value)
            End Set
        End Property

        ''' <summary>
        ''' Integer column with null read as 0. A stored index of 0 and a missing index look the
        ''' same unless RemunTransitoriaIndiceHasValue is checked.
        ''' </summary>
        <XmlAttribute("RemunTransitoriaIndice")> _
        Public Property RemunTransitoriaIndice() As Integer
            Get
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.RemunTransitoriaIndice)
                If Not val.HasValue Then
                    ' Returning 0 for null keeps the getter from throwing on an empty Nullable.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Integer)
                ' Writes a non-null Integer every time. There is no range check, so negative
                ' indices are stored unchanged.
                SetColumnValue(Columns.RemunTransitoriaIndice, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for RemunTransitoriaIndice. Setting False clears the column; setting True
        ''' seeds 0 only if the column is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property RemunTransitoriaIndiceHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.RemunTransitoriaIndice).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.RemunTransitoriaIndice)
                If Not Value Then
                    SetColumnValue(Columns.RemunTransitoriaIndice, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Leaves an existing index untouched. For example, a stored 5 remains 5 after
                    ' the flag is set to True again.
                    SetColumnValue(Columns.RemunTransitoriaIndice, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer column with null read as 0, following the same pattern as
        ''' RemunTransitoriaIndice.
        ''' </summary>
        <XmlAttribute("RemunTransitoriaIntervalo")> _
        Public Property RemunTransitoriaIntervalo() As Integer
            Get
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.RemunTransitoriaIntervalo)
                If Not val.HasValue Then
                    ' Null and 0 both come back as 0 from this getter.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Integer)
                ' Stores the value as given; 0 here is a real value, not null.
                SetColumnValue(Columns.RemunTransitoriaIntervalo, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for RemunTransitoriaIntervalo, excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property RemunTransitoriaIntervaloHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.RemunTransitoriaIntervalo).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.RemunTransitoriaIntervalo)
                If Not Value Then
                    SetColumnValue(Columns.RemunTransitoriaIntervalo, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Seeds 0 only for a null column; any existing interval is kept.
                    SetColumnValue(Columns.RemunTransitoriaIntervalo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer foreign-key-style column with null read as 0. Code choosing between "no reason
        ''' recorded" and reason 0 has to check Fk_MotivoCessacaoFuncaoHasValue.
        ''' </summary>
        <XmlAttribute("Fk_MotivoCessacaoFuncao")> _
        Public Property Fk_MotivoCessacaoFuncao() As Integer
            Get
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MotivoCessacaoFuncao)
                If Not val.HasValue Then
                    ' A missing key becomes 0 instead of raising.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Integer)
                ' The setter cannot write null. To remove the reference, set
                ' Fk_MotivoCessacaoFuncaoHasValue to False.
                SetColumnValue(Columns.Fk_MotivoCessacaoFuncao, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for Fk_MotivoCessacaoFuncao, computed from the column on each read.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_MotivoCessacaoFuncaoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MotivoCessacaoFuncao).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MotivoCessacaoFuncao)
                If Not Value Then
                    SetColumnValue(Columns.Fk_MotivoCessacaoFuncao, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Writes 0 only when the column was null and True is requested. This makes the
                    ' key non-null with the same value the getter already reported.
                    SetColumnValue(Columns.Fk_MotivoCessacaoFuncao, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Date column with the 1900-01-01 substitute for null. Test DataCessacaoFuncaoHasValue
        ''' instead of comparing the date to a cutoff, because a missing date always compares as
        ''' earlier than any real one.
        ''' </summary>
        <XmlAttribute("DataCessacaoFuncao")> _
        Public Property DataCessacaoFuncao() As DateTime
            Get
                Dim result As DateTime
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataCessacaoFuncao)
                If Not val.HasValue Then
                    ' Null is replaced by the sentinel date, so this getter never returns Nothing
                    ' and never throws for a null column.
                    result = New DateTime(1900, 1, 1)
                Else
                    result = val.Value
                End If
                Return result
            End Get
            Set(ByVal Value As DateTime)
                ' Stores the DateTime as passed. Passing the sentinel value makes the column
                ' non-null.
                SetColumnValue(Columns.DataCessacaoFuncao, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for DataCessacaoFuncao. It is the only reliable way to know whether a date is
        ''' recorded.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataCessacaoFuncaoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataCessacaoFuncao).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataCessacaoFuncao)
                If Not Value Then
                    SetColumnValue(Columns.DataCessacaoFuncao, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Seeds the 1900-01-01 sentinel for a null column when True is requested; an
                    ' existing date is left as it is.
                    SetColumnValue(Columns.DataCessacaoFuncao, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String column passed through unchanged. It may read as Nothing.
        ''' </summary>
        <XmlAttribute("NumeroSSDescontaCGA")> _
        Public Property NumeroSSDescontaCGA() As String
            Get
                Return GetColumnValue(Of String)(Columns.NumeroSSDescontaCGA)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.NumeroSSDescontaCGA, Value)
            End Set
        End Property

        ''' <summary>
        ''' Boolean column where null reads as False. A null column and an explicit False give the
        ''' same answer here; IsentoIRSHasValue separates them.
        ''' </summary>
        <XmlAttribute("IsentoIRS")> _
        Public Property IsentoIRS() As Boolean
            Get
                Dim val As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.IsentoIRS)
                If Not val.HasValue Then
                    ' Null maps to False rather than throwing on val.Value.
                    Return False
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' Always stores True or False; this setter never writes null.
                SetColumnValue(Columns.IsentoIRS, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for IsentoIRS. Setting False clears the column; setting True seeds False if
        ''' the column is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsentoIRSHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.IsentoIRS).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.IsentoIRS)
                If Not Value Then
                    SetColumnValue(Columns.IsentoIRS, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Seeds False, which keeps the IsentoIRS getter's answer the same as before.
                    ' Only the flag changes, from False to True.
                    SetColumnValue(Columns.IsentoIRS, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' String column read and written without conversion or validation.
        ''' </summary>
        <XmlAttribute("TipoRendimentoIRS")> _
        Public Property TipoRendimentoIRS() As String
            Get
                Return GetColumnValue(Of String)(Columns.TipoRendimentoIRS)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.TipoRendimentoIRS, Value)
            End Set
        End Property

        ''' <summary>
        ''' String column passed through as is. Because it is stored as text, leading zeros or
        ''' letters are kept exactly as written.
        ''' </summary>
        <XmlAttribute("NumeroMecanografico")> _
        Public Property NumeroMecanografico() As String
            Get
                Return GetColumnValue(Of String)(Columns.NumeroMecanografico)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.NumeroMecanografico, Value)
            End Set
        End Property

        ''' <summary>
        ''' Boolean column with null read as False, handled like IsentoIRS.
        ''' </summary>
        <XmlAttribute("EscolaExerceAgrupamento")> _
        Public Property EscolaExerceAgrupamento() As Boolean
            Get
                Dim val As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EscolaExerceAgrupamento)
                If Not val.HasValue Then
                    ' Returns False for a null column; the getter does not distinguish this from a
                    ' stored False.
                    Return False
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' Stores the Boolean directly. Setting False writes a real False, not null.
                SetColumnValue(Columns.EscolaExerceAgrupamento, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for EscolaExerceAgrupamento, excluded from XML output.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EscolaExerceAgrupamentoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.EscolaExerceAgrupamento).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EscolaExerceAgrupamento)
                If Not Value Then
                    SetColumnValue(Columns.EscolaExerceAgrupamento, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Only a null column is seeded with False; an existing True is not
                    ' overwritten.
                    SetColumnValue(Columns.EscolaExerceAgrupamento, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' String column stored and returned verbatim. No format or checksum check is made here, so
        ''' spacing and letter case are kept as entered.
        ''' </summary>
        <XmlAttribute("Iban")> _
        Public Property Iban() As String
            Get
                Return GetColumnValue(Of String)(Columns.Iban)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.Iban, Value)
            End Set
        End Property

        ''' <summary>
        ''' String column passed through without validation; it may read as Nothing.
        ''' </summary>
        <XmlAttribute("Swift_Bic")> _
        Public Property Swift_Bic() As String
            Get
                Return GetColumnValue(Of String)(Columns.Swift_Bic)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.Swift_Bic, Value)
            End Set
        End Property

        ''' <summary>
        ''' String code column, passed through unchanged.
        ''' </summary>
        <XmlAttribute("CodMEGrupoDocenciaMusica")> _
        Public Property CodMEGrupoDocenciaMusica() As String
            Get
                Return GetColumnValue(Of String)(Columns.CodMEGrupoDocenciaMusica)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.CodMEGrupoDocenciaMusica, Value)
            End Set
        End Property

        ''' <summary>
        ''' String code column, passed through unchanged, like CodMEGrupoDocenciaMusica.
        ''' </summary>
        <XmlAttribute("CodMEGrupoDocenciaDanca")> _
        Public Property CodMEGrupoDocenciaDanca() As String
            Get
                Return GetColumnValue(Of String)(Columns.CodMEGrupoDocenciaDanca)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.CodMEGrupoDocenciaDanca, Value)
            End Set
        End Property

        ''' <summary>
        ''' Integer column with null read as 0. Check HorarioDoCicloHasValue when 0 and "unset" must
        ''' be told apart.
        ''' </summary>
        <XmlAttribute("HorarioDoCiclo")> _
        Public Property HorarioDoCiclo() As Integer
            Get
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorarioDoCiclo)
                If Not val.HasValue Then
                    ' A null column yields 0 rather than an exception.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Integer)
                ' Always writes a non-null Integer, with no range check.
                SetColumnValue(Columns.HorarioDoCiclo, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for HorarioDoCiclo. Setting False clears the column; setting True seeds 0 if
        ''' the column is empty.
        ''' </summary>
        <XmlIgnore()> _
        Public Property HorarioDoCicloHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.HorarioDoCiclo).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorarioDoCiclo)
                If Not Value Then
                    SetColumnValue(Columns.HorarioDoCiclo, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Leaves an existing value alone. Only a null column receives 0.
                    SetColumnValue(Columns.HorarioDoCiclo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer hours column with null read as 0. When several hour properties are added
        ''' together, missing counts contribute 0.
        ''' </summary>
        <XmlAttribute("HorasAEC")> _
        Public Property HorasAEC() As Integer
            Get
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasAEC)
                If Not val.HasValue Then
                    ' Null becomes 0 here, so sums of hour fields never fail on a missing value.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Integer)
                ' Stores the count as given; negative numbers are not rejected.
                SetColumnValue(Columns.HorasAEC, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for HorasAEC, excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property HorasAECHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.HorasAEC).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasAEC)
                If Not Value Then
                    SetColumnValue(Columns.HorasAEC, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Seeds 0 only for a null column.
                    SetColumnValue(Columns.HorasAEC, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer hours column with the same null-to-0 handling as HorasAEC.
        ''' </summary>
        <XmlAttribute("HorasCoadjuvacao")> _
        Public Property HorasCoadjuvacao() As Integer
            Get
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasCoadjuvacao)
                If Not val.HasValue Then
                    ' A missing count is reported as 0.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Integer)
                ' Writes a non-null value; clear the column through HorasCoadjuvacaoHasValue.
                SetColumnValue(Columns.HorasCoadjuvacao, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for HorasCoadjuvacao, computed from the column on each call.
        ''' </summary>
        <XmlIgnore()> _
        Public Property HorasCoadjuvacaoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.HorasCoadjuvacao).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasCoadjuvacao)
                If Not Value Then
                    SetColumnValue(Columns.HorasCoadjuvacao, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Seeds 0 only when the column is null; an existing count such as 3 stays 3.
                    SetColumnValue(Columns.HorasCoadjuvacao, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer hours column; null reads as 0.
        ''' </summary>
        <XmlAttribute("HorasCEF")> _
        Public Property HorasCEF() As Integer
            Get
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasCEF)
                If Not val.HasValue Then
                    ' Returns 0 for null instead of throwing.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Integer)
                ' Stores the given Integer unchanged.
                SetColumnValue(Columns.HorasCEF, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for HorasCEF; set it to False to make the column null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property HorasCEFHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.HorasCEF).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasCEF)
                If Not Value Then
                    SetColumnValue(Columns.HorasCEF, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Seeds 0 only for a null column.
                    SetColumnValue(Columns.HorasCEF, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer hours column; null reads as 0.
        ''' </summary>
        <XmlAttribute("HorasEFA")> _
        Public Property HorasEFA() As Integer
            Get
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasEFA)
                If Not val.HasValue Then
                    ' A null count is returned as 0.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Integer)
                ' Stores the given Integer unchanged; 0 is stored as a real value.
                SetColumnValue(Columns.HorasEFA, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for HorasEFA, excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property HorasEFAHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.HorasEFA).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasEFA)
                If Not Value Then
                    SetColumnValue(Columns.HorasEFA, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Seeds 0 only when the column is null.
                    SetColumnValue(Columns.HorasEFA, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer hours column; null reads as 0.
        ''' </summary>
        <XmlAttribute("HorasProfissional")> _
        Public Property HorasProfissional() As Integer
            Get
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasProfissional)
                If Not val.HasValue Then
                    ' Null maps to 0 here.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Integer)
                ' Always writes a non-null Integer.
                SetColumnValue(Columns.HorasProfissional, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for HorasProfissional; setting True on a value that is present leaves it
        ''' unchanged.
        ''' </summary>
        <XmlIgnore()> _
        Public Property HorasProfissionalHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.HorasProfissional).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasProfissional)
                If Not Value Then
                    SetColumnValue(Columns.HorasProfissional, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Seeds 0 only for a null column.
                    SetColumnValue(Columns.HorasProfissional, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer hours column; null reads as 0.
        ''' </summary>
        <XmlAttribute("HorasVocacional")> _
        Public Property HorasVocacional() As Integer
            Get
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasVocacional)
                If Not val.HasValue Then
                    ' A missing count is returned as 0.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Integer)
                ' Stores the given Integer with no range check.
                SetColumnValue(Columns.HorasVocacional, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for HorasVocacional, excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property HorasVocacionalHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.HorasVocacional).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasVocacional)
                If Not Value Then
                    SetColumnValue(Columns.HorasVocacional, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Seeds 0 only when the column is null.
                    SetColumnValue(Columns.HorasVocacional, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer hours column; null reads as 0.
        ''' </summary>
        <XmlAttribute("HorasCQEP")> _
        Public Property HorasCQEP() As Integer
            Get
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasCQEP)
                If Not val.HasValue Then
                    ' Null becomes 0 rather than an exception.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Integer)
                ' Always writes a non-null Integer.
                SetColumnValue(Columns.HorasCQEP, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for HorasCQEP; set it to False to clear the column.
        ''' </summary>
        <XmlIgnore()> _
        Public Property HorasCQEPHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.HorasCQEP).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasCQEP)
                If Not Value Then
                    SetColumnValue(Columns.HorasCQEP, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Seeds 0 only for a null column.
                    SetColumnValue(Columns.HorasCQEP, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer hours column; null reads as 0, like the other hour counts.
        ''' </summary>
        <XmlAttribute("HorasPIEF")> _
        Public Property HorasPIEF() As Integer
            Get
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasPIEF)
                If Not val.HasValue Then
                    ' A null count is returned as 0.
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Integer)
                ' Stores the given Integer unchanged.
                SetColumnValue(Columns.HorasPIEF, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for HorasPIEF, computed from the column each time.
        ''' </summary>
        <XmlIgnore()> _
        Public Property HorasPIEFHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.HorasPIEF).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.HorasPIEF)
                If Not Value Then
                    SetColumnValue(Columns.HorasPIEF, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Seeds 0 only when the column is null; an existing count is kept.
                    SetColumnValue(Columns.HorasPIEF, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' String column passed through without conversion; it may read as Nothing.
        ''' </summary>
        <XmlAttribute("VinculoEntidadeME")> _
        Public Property VinculoEntidadeME() As String
            Get
                Return GetColumnValue(Of String)(Columns.VinculoEntidadeME)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.VinculoEntidadeME, Value)
            End Set
        End Property

        ''' <summary>
        ''' Boolean column where null reads as False, so an unset flag behaves like an explicit
        ''' False to any caller that reads only this property.
        ''' </summary>
        <XmlAttribute("ExportarParaMunicipio")> _
        Public Property ExportarParaMunicipio() As Boolean
            Get
                Dim val As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportarParaMunicipio)
                If Not val.HasValue Then
                    ' Null becomes False here.
                    Return False
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' Stores True or False; null can be restored only through
                ' ExportarParaMunicipioHasValue.
                SetColumnValue(Columns.ExportarParaMunicipio, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null flag for ExportarParaMunicipio, excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ExportarParaMunicipioHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportarParaMunicipio).HasValue
            End Get
            Set(ByVal Value As Boolean)
                Dim val As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportarParaMunicipio)
                If Not Value Then
                    SetColumnValue(Columns.ExportarParaMunicipio, Nothing)
                ElseIf Value And Not val.HasValue Then
                    ' Seeds False only for a null column; an existing True is kept.
                    SetColumnValue(Columns.ExportarParaMunicipio, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' String column stored as text, so any leading zeros survive round trips.
        ''' </summary>
        <XmlAttribute("NumeroFuncionarioMunicipio")> _
        Public Property NumeroFuncionarioMunicipio() As String
            Get
                Return GetColumnValue(Of String)(Columns.NumeroFuncionarioMunicipio)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.NumeroFuncionarioMunicipio, Value)
            End Set
        End Property

        ''' <summary>
        ''' String column passed through unchanged, with no format check.
        ''' </summary>
        <XmlAttribute("Iban_MultiMoeda")> _
        Public Property Iban_MultiMoeda() As String
            Get
                Return GetColumnValue(Of String)(Columns.Iban_MultiMoeda)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.Iban_MultiMoeda, Value)
            End Set
        End Property

        ''' <summary>
        ''' String column passed through unchanged; it may read as Nothing.
        ''' </summary>
        <XmlAttribute("Swift_Bic_MultiMoeda")> _
        Public Property Swift_Bic_MultiMoeda() As String
            Get
                Return GetColumnValue(Of String)(Columns.Swift_Bic_MultiMoeda)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.Swift_Bic_MultiMoeda, Value)
            End Set
        End Property

        ''' <summary>
        ''' String column stored as text without validation.
        ''' </summary>
        <XmlAttribute("Nif_MultiMoeda")> _
        Public Property Nif_MultiMoeda() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nif_MultiMoeda)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.Nif_MultiMoeda, Value)
            End Set
        End Property

        ''' <summary>
        ''' String column passed through unchanged.
        ''' </summary>
        <XmlAttribute("CentroCustos_Poc")> _
        Public Property CentroCustos_Poc() As String
            Get
                Return GetColumnValue(Of String)(Columns.CentroCustos_Poc)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.CentroCustos_Poc, Value)
            End Set
        End Property

        ''' <summary>
        ''' Boolean column where null reads as False. Unlike most nullable columns in this region,
        ''' it has no HasValue property, so through the properties here a null column cannot be told
        ''' apart from a stored False.
        ''' </summary>
        <XmlAttribute("RecebeDuodecimosSFN")> _
        Public Property RecebeDuodecimosSFN() As Boolean
            Get
                Dim val As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RecebeDuodecimosSFN)
                If Not val.HasValue Then
                    ' Null maps to False rather than throwing on val.Value.
                    Return False
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' Always writes True or False; this setter never stores null.
                SetColumnValue(Columns.RecebeDuodecimosSFN, Value)
            End Set
        End Property

#End Region
    End Class
End Namespace
