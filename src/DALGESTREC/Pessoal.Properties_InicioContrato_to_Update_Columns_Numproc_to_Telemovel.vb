' Exposes nullable database columns of a Pessoal record as plain typed properties, and adds shared
' helpers that insert or update a whole row from positional arguments. Each nullable getter reads
' its column through the ActiveRecord base. When the column holds no value, the getter returns a
' fixed default: 1 January 1900 for dates, 0 for numbers and False for flags. A paired HasValue
' property is the only way to tell a real value from that default, or to write a database null.
' Insert and Update both fill a fresh instance through these same setters, then call Save with the
' current web user's name or, outside a web request, the thread principal's name. Update differs
' only in carrying the key and marking the instance as not new. The typed column accessors return
' schema columns by their ordinal position.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALGESTREC
Partial Public Class Pessoal
    Inherits ActiveRecord(Of Pessoal)


    ''' <summary>
    ''' Reads InicioContrato as a nullable date and returns it, falling back to 1 January 1900 when
    ''' the column is null. Callers cannot tell a stored 1900-01-01 from a missing date by this
    ''' property alone, so they must check InicioContratoHasValue. Because of the XmlAttribute, the
    ''' value serializes as an attribute, so a null column still appears in XML as the 1900 date.
    ''' </summary>
    <XmlAttribute("InicioContrato")> _
           Public Property InicioContrato() As DateTime
        Get
            Dim _Valor As DateTime
            ' The column is read once to test for a value and again to take it. Example: a null
            ' column goes to the Else branch and the property yields 1900-01-01 00:00.
            If (Me.GetColumnValue(Of Global.System.Nullable(Of Date))(Pessoal.Columns.InicioContrato)).HasValue = True Then
                _Valor = (Me.GetColumnValue(Of Global.System.Nullable(Of Date))(Pessoal.Columns.InicioContrato)).Value
            Else
                ' This default is the same date that InicioContratoHasValue writes when set True
                ' on an empty column, so the getter's output is the same before and after that
                ' call.
                _Valor = New Date(1900, 1, 1)
            End If
            Return _Valor
        End Get
        Set(ByVal value As DateTime)
            ' The setter takes a non-nullable DateTime, so it always stores a real date. Assigning
            ' 1900-01-01 stores that date rather than null, so clearing the column has to go
            ' through InicioContratoHasValue = False.
            Me.SetColumnValue(Pessoal.Columns.InicioContrato, (DirectCast(value, Object)))
        End Set
    End Property

    ''' <summary>
    ''' A derived flag over the same column, holding no state of its own. It is excluded from XML,
    ''' so serialization carries only the date.
    ''' </summary>
    <XmlIgnore()> _
    Public Property InicioContratoHasValue() As Boolean
        Get
            ' The local is True when the column has a value, whatever its name suggests, so the
            ' property reports presence, not absence.
            Dim _IsNull As Boolean = CBool(If(Me.GetColumnValue(Of Global.System.Nullable(Of Date))(Pessoal.Columns.InicioContrato).HasValue = True, True, False))
            Return _IsNull
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read before acting, so that setting True can leave an existing
            ' date untouched.
            Dim _HasValue As Global.System.Nullable(Of Date) = Me.GetColumnValue(Of Global.System.Nullable(Of Date))(Pessoal.Columns.InicioContrato)
            ' False writes Nothing, which clears the column to null whatever it held before;
            ' afterwards the date getter falls back to 1900-01-01.
            If (value = False) Then
                Me.SetColumnValue(Pessoal.Columns.InicioContrato, CObj(Nothing))
            Else
                ' True only fills an empty column, writing the 1900-01-01 default; a column that
                ' already holds a date keeps it. Example: on a null column, setting True makes
                ' InicioContrato read 1900-01-01 and the flag read True. On a column holding
                ' 2015-09-01, setting True writes nothing.
                If (value = True And _HasValue.HasValue = False) Then
                    Me.SetColumnValue(Pessoal.Columns.InicioContrato, (DirectCast((New Date(1900, 1, 1)), Object)))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same read pattern as InicioContrato, applied to TermoContrato: a null column reads
    ''' as 1 January 1900, and only TermoContratoHasValue distinguishes that default from a stored
    ''' date.
    ''' </summary>
    <XmlAttribute("TermoContrato")> _
           Public Property TermoContrato() As DateTime
        Get
            Dim _Valor As DateTime
            If (Me.GetColumnValue(Of Global.System.Nullable(Of Date))(Pessoal.Columns.TermoContrato)).HasValue = True Then
                _Valor = (Me.GetColumnValue(Of Global.System.Nullable(Of Date))(Pessoal.Columns.TermoContrato)).Value
            Else
                _Valor = New Date(1900, 1, 1)
            End If
            Return _Valor
        End Get
        Set(ByVal value As DateTime)
            ' Always writes a non-null date; the column can return to null only through
            ' TermoContratoHasValue.
            Me.SetColumnValue(Pessoal.Columns.TermoContrato, (DirectCast(value, Object)))
        End Set
    End Property

    ''' <summary>
    ''' A presence flag over TermoContrato with the same rules as InicioContratoHasValue: the getter
    ''' reports presence, False clears to null, and True fills only an empty column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TermoContratoHasValue() As Boolean
        Get
            Dim _IsNull As Boolean = CBool(If(Me.GetColumnValue(Of Global.System.Nullable(Of Date))(Pessoal.Columns.TermoContrato).HasValue = True, True, False))
            Return _IsNull
        End Get
        Set(ByVal value As Boolean)
            Dim _HasValue As Global.System.Nullable(Of Date) = Me.GetColumnValue(Of Global.System.Nullable(Of Date))(Pessoal.Columns.TermoContrato)
            If (value = False) Then
                ' Clearing happens regardless of the date currently stored.
                Me.SetColumnValue(Pessoal.Columns.TermoContrato, CObj(Nothing))
            Else
                If (value = True And _HasValue.HasValue = False) Then
                    ' The default written here matches the getter's fallback. After setting True
                    ' on an empty column, the date reads the same as before, but the flag now
                    ' reads True.
                    Me.SetColumnValue(Pessoal.Columns.TermoContrato, (DirectCast((New Date(1900, 1, 1)), Object)))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A string column with no paired flag, since a String can hold Nothing and needs no fallback.
    ''' The getter returns the column value as a String as is, and the setter passes a Nothing
    ''' argument straight through as null.
    ''' </summary>
    <XmlAttribute("CodProvimentoME")> _
           Public Property CodProvimentoME() As String
        Get
            Dim _Valor As String
            _Valor = Me.GetColumnValue(Of String)(Pessoal.Columns.CodProvimentoME)
            Return _Valor
        End Get
        Set(ByVal value As String)
            Me.SetColumnValue(Pessoal.Columns.CodProvimentoME, (DirectCast(value, Object)))
        End Set
    End Property

    ''' <summary>
    ''' An Integer column whose null reads as 0, so 0 is ambiguous between a stored zero and a
    ''' missing value; IDNovaCategoriaMEHasValue tells them apart. Example: a null column returns 0.
    ''' </summary>
    <XmlAttribute("IDNovaCategoriaME")> _
           Public Property IDNovaCategoriaME() As Integer
        Get
            Dim _Valor As Integer
            If (Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.IDNovaCategoriaME)).HasValue = True Then
                _Valor = (Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.IDNovaCategoriaME)).Value
            Else
                _Valor = 0
            End If
            Return _Valor
        End Get
        Set(ByVal value As Integer)
            ' Assigning any Integer, including 0, stores that number; this setter never clears the
            ' column.
            Me.SetColumnValue(Pessoal.Columns.IDNovaCategoriaME, (DirectCast(value, Object)))
        End Set
    End Property

    ''' <summary>
    ''' A presence flag over IDNovaCategoriaME. Setting it True on an empty column stores 0, which
    ''' the getter already returned, so only the flag visibly changes.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDNovaCategoriaMEHasValue() As Boolean
        Get
            Dim _IsNull As Boolean = CBool(If(Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.IDNovaCategoriaME).HasValue = True, True, False))
            Return _IsNull
        End Get
        Set(ByVal value As Boolean)
            Dim _HasValue As Global.System.Nullable(Of Integer) = Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.IDNovaCategoriaME)
            If (value = False) Then
                ' False nulls the column even when it currently holds a non-zero value.
                Me.SetColumnValue(Pessoal.Columns.IDNovaCategoriaME, CObj(Nothing))
            Else
                If (value = True And _HasValue.HasValue = False) Then
                    Me.SetColumnValue(Pessoal.Columns.IDNovaCategoriaME, (DirectCast((0), Object)))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A Double column with 0 as its null fallback. A stored value of exactly 0 and a missing value
    ''' look identical here, so arithmetic that must treat them differently has to consult
    ''' VencBaseNovaCategoriaMEHasValue first.
    ''' </summary>
    <XmlAttribute("VencBaseNovaCategoriaME")> _
           Public Property VencBaseNovaCategoriaME() As Double
        Get
            Dim _Valor As Double
            If (Me.GetColumnValue(Of Global.System.Nullable(Of Double))(Pessoal.Columns.VencBaseNovaCategoriaME)).HasValue = True Then
                _Valor = (Me.GetColumnValue(Of Global.System.Nullable(Of Double))(Pessoal.Columns.VencBaseNovaCategoriaME)).Value
            Else
                _Valor = 0
            End If
            Return _Valor
        End Get
        Set(ByVal value As Double)
            ' Any Double, including 0, is stored as a value; null is reachable only through the
            ' flag below.
            Me.SetColumnValue(Pessoal.Columns.VencBaseNovaCategoriaME, (DirectCast(value, Object)))
        End Set
    End Property

    ''' <summary>
    ''' Follows the same presence rules as the other flags: True on an empty column writes zero, and
    ''' False writes null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VencBaseNovaCategoriaMEHasValue() As Boolean
        Get
            Dim _IsNull As Boolean = CBool(If(Me.GetColumnValue(Of Global.System.Nullable(Of Double))(Pessoal.Columns.VencBaseNovaCategoriaME).HasValue = True, True, False))
            Return _IsNull
        End Get
        Set(ByVal value As Boolean)
            Dim _HasValue As Global.System.Nullable(Of Double) = Me.GetColumnValue(Of Global.System.Nullable(Of Double))(Pessoal.Columns.VencBaseNovaCategoriaME)
            If (value = False) Then
                Me.SetColumnValue(Pessoal.Columns.VencBaseNovaCategoriaME, CObj(Nothing))
            Else
                If (value = True And _HasValue.HasValue = False) Then
                    Me.SetColumnValue(Pessoal.Columns.VencBaseNovaCategoriaME, (DirectCast((0), Object)))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' An Integer column read with a 0 fallback; TaxaSSAntigaHasValue distinguishes a stored 0 from
    ''' null.
    ''' </summary>
    <XmlAttribute("TaxaSSAntiga")> _
           Public Property TaxaSSAntiga() As Integer
        Get
            Dim _Valor As Integer
            If (Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.TaxaSSAntiga)).HasValue = True Then
                _Valor = (Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.TaxaSSAntiga)).Value
            Else
                _Valor = 0
            End If
            Return _Valor
        End Get
        Set(ByVal value As Integer)
            Me.SetColumnValue(Pessoal.Columns.TaxaSSAntiga, (DirectCast(value, Object)))
        End Set
    End Property

    ''' <summary>
    ''' The flag for TaxaSSAntiga: False clears the column, and True stores 0 only when the column
    ''' is empty.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TaxaSSAntigaHasValue() As Boolean
        Get
            Dim _IsNull As Boolean = CBool(If(Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.TaxaSSAntiga).HasValue = True, True, False))
            Return _IsNull
        End Get
        Set(ByVal value As Boolean)
            Dim _HasValue As Global.System.Nullable(Of Integer) = Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.TaxaSSAntiga)
            If (value = False) Then
                Me.SetColumnValue(Pessoal.Columns.TaxaSSAntiga, CObj(Nothing))
            Else
                If (value = True And _HasValue.HasValue = False) Then
                    Me.SetColumnValue(Pessoal.Columns.TaxaSSAntiga, (DirectCast((0), Object)))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' An Integer column that returns 0 when null, so a caller reading 0 should check
    ''' TipoIdentificacao_MeHasValue before treating it as a stored code.
    ''' </summary>
    <XmlAttribute("TipoIdentificacao_Me")> _
           Public Property TipoIdentificacao_Me() As Integer
        Get
            Dim _Valor As Integer
            If (Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.TipoIdentificacao_Me)).HasValue = True Then
                _Valor = (Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.TipoIdentificacao_Me)).Value
            Else
                _Valor = 0
            End If
            Return _Valor
        End Get
        Set(ByVal value As Integer)
            Me.SetColumnValue(Pessoal.Columns.TipoIdentificacao_Me, (DirectCast(value, Object)))
        End Set
    End Property

    ''' <summary>
    ''' The flag for TipoIdentificacao_Me follows the same rules; True on an existing value changes
    ''' nothing.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TipoIdentificacao_MeHasValue() As Boolean
        Get
            Dim _IsNull As Boolean = CBool(If(Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.TipoIdentificacao_Me).HasValue = True, True, False))
            Return _IsNull
        End Get
        Set(ByVal value As Boolean)
            Dim _HasValue As Global.System.Nullable(Of Integer) = Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.TipoIdentificacao_Me)
            If (value = False) Then
                Me.SetColumnValue(Pessoal.Columns.TipoIdentificacao_Me, CObj(Nothing))
            Else
                If (value = True And _HasValue.HasValue = False) Then
                    Me.SetColumnValue(Pessoal.Columns.TipoIdentificacao_Me, (DirectCast((0), Object)))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A plain string column like CodProvimentoME, with no fallback and no paired flag; Nothing in
    ''' either direction means a null column.
    ''' </summary>
    <XmlAttribute("NumeroIdentificacao_Me")> _
           Public Property NumeroIdentificacao_Me() As String
        Get
            Dim _Valor As String
            _Valor = Me.GetColumnValue(Of String)(Pessoal.Columns.NumeroIdentificacao_Me)
            Return _Valor
        End Get
        Set(ByVal value As String)
            Me.SetColumnValue(Pessoal.Columns.NumeroIdentificacao_Me, (DirectCast(value, Object)))
        End Set
    End Property

    ''' <summary>
    ''' A Boolean column where null reads as False, so False is ambiguous between a stored False and
    ''' a missing value; VencimentoPOPHHasValue resolves it.
    ''' </summary>
    <XmlAttribute("VencimentoPOPH")> _
           Public Property VencimentoPOPH() As Boolean
        Get
            Dim _Valor As Boolean
            If (Me.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Pessoal.Columns.VencimentoPOPH)).HasValue = True Then
                _Valor = (Me.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Pessoal.Columns.VencimentoPOPH)).Value
            Else
                _Valor = False
            End If
            Return _Valor
        End Get
        Set(ByVal value As Boolean)
            ' Always stores True or False; the column can return to null only through the flag.
            Me.SetColumnValue(Pessoal.Columns.VencimentoPOPH, (DirectCast(value, Object)))
        End Set
    End Property

    ''' <summary>
    ''' Reports whether VencimentoPOPH holds any value, independently of whether that value is True
    ''' or False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VencimentoPOPHHasValue() As Boolean
        Get
            Dim _IsNull As Boolean = CBool(If(Me.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Pessoal.Columns.VencimentoPOPH).HasValue = True, True, False))
            Return _IsNull
        End Get
        Set(ByVal value As Boolean)
            Dim _HasValue As Global.System.Nullable(Of Boolean) = Me.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Pessoal.Columns.VencimentoPOPH)
            If (value = False) Then
                Me.SetColumnValue(Pessoal.Columns.VencimentoPOPH, CObj(Nothing))
            Else
                If (value = True And _HasValue.HasValue = False) Then
                    ' Setting the flag True on an empty column writes False. The getter keeps
                    ' returning False, and only the flag flips from False to True.
                    Me.SetColumnValue(Pessoal.Columns.VencimentoPOPH, (DirectCast((False), Object)))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' An Integer column with a 0 fallback when null; CodigoNivelRemunPNDMEHasValue separates a
    ''' stored 0 from a missing value.
    ''' </summary>
    <XmlAttribute("CodigoNivelRemunPNDME")> _
           Public Property CodigoNivelRemunPNDME() As Integer
        Get
            Dim _Valor As Integer
            If (Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.CodigoNivelRemunPNDME)).HasValue = True Then
                _Valor = (Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.CodigoNivelRemunPNDME)).Value
            Else
                _Valor = 0
            End If
            Return _Valor
        End Get
        Set(ByVal value As Integer)
            Me.SetColumnValue(Pessoal.Columns.CodigoNivelRemunPNDME, (DirectCast(value, Object)))
        End Set
    End Property

    ''' <summary>
    ''' The presence flag for CodigoNivelRemunPNDME: False clears the column, and True writes 0 only
    ''' into an empty column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CodigoNivelRemunPNDMEHasValue() As Boolean
        Get
            Dim _IsNull As Boolean = CBool(If(Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.CodigoNivelRemunPNDME).HasValue = True, True, False))
            Return _IsNull
        End Get
        Set(ByVal value As Boolean)
            Dim _HasValue As Global.System.Nullable(Of Integer) = Me.GetColumnValue(Of Global.System.Nullable(Of Integer))(Pessoal.Columns.CodigoNivelRemunPNDME)
            If (value = False) Then
                Me.SetColumnValue(Pessoal.Columns.CodigoNivelRemunPNDME, CObj(Nothing))
            Else
                If (value = True And _HasValue.HasValue = False) Then
                    Me.SetColumnValue(Pessoal.Columns.CodigoNivelRemunPNDME, (DirectCast((0), Object)))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A Boolean column with a False fallback, so a caller that reads only this property sees a
    ''' record with no stored value exactly as if False were stored.
    ''' </summary>
    <XmlAttribute("ExportarMISI")> _
           Public Property ExportarMISI() As Boolean
        Get
            Dim _Valor As Boolean
            If (Me.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Pessoal.Columns.ExportarMISI)).HasValue = True Then
                _Valor = (Me.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Pessoal.Columns.ExportarMISI)).Value
            Else
                _Valor = False
            End If
            Return _Valor
        End Get
        Set(ByVal value As Boolean)
            Me.SetColumnValue(Pessoal.Columns.ExportarMISI, (DirectCast(value, Object)))
        End Set
    End Property

    ''' <summary>
    ''' The presence flag for ExportarMISI; it is the only member here that can put the column back
    ''' to null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ExportarMISIHasValue() As Boolean
        Get
            Dim _IsNull As Boolean = CBool(If(Me.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Pessoal.Columns.ExportarMISI).HasValue = True, True, False))
            Return _IsNull
        End Get
        Set(ByVal value As Boolean)
            Dim _HasValue As Global.System.Nullable(Of Boolean) = Me.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Pessoal.Columns.ExportarMISI)
            If (value = False) Then
                Me.SetColumnValue(Pessoal.Columns.ExportarMISI, CObj(Nothing))
            Else
                If (value = True And _HasValue.HasValue = False) Then
                    ' As with VencimentoPOPH, filling an empty column writes False, so the
                    ' getter's result is unchanged and only presence changes.
                    Me.SetColumnValue(Pessoal.Columns.ExportarMISI, (DirectCast((False), Object)))
                End If
            End If
        End Set
    End Property

#Region " Inserts "
    ''' <summary>
    ''' Builds a new Pessoal from one argument per column and saves it as a new row; Numproc is not
    ''' among the arguments and is not assigned. Arguments are positional and many share a type, so
    ''' swapping neighbours such as varTelef and varTelemovel compiles silently and writes the wrong
    ''' columns. Value-type arguments cannot be null, so each one, including the contract dates, is
    ''' stored as a real value; a 1900-01-01 argument is written as that date, not as null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varNome As String, ByVal varSexo As String, ByVal varData_Nas As DateTime, ByVal varData_NAS1 As String, ByVal varMorada As String, ByVal varCodpost As String, ByVal varTelef As String, ByVal varTelemovel As String, ByVal varEmail As String, ByVal varNumecan As String, ByVal varNumero_Bi As Double, ByVal varArquivo As String, ByVal varData_Emi As DateTime, ByVal varData_Val As DateTime, ByVal varData_EMI1 As String, ByVal varData_VAL1 As String, ByVal varEstado As String, ByVal varDocente As String, ByVal varVinc As String, ByVal varNhs As Double, ByVal varHcompleto As Double, ByVal varGr As String, ByVal varCat As String, ByVal varId_Categoria As Integer, ByVal varTabela As Double, ByVal varEscalao As String, ByVal varCf As Double, ByVal varHabilit As String, ByVal varNumfil As Double, ByVal varNfildef As Double, ByVal varAbonos As Double, ByVal varEscalao_Sf As Double, ByVal varNumtit As Double, ByVal varDecdef As String, ByVal varConsbf As String, ByVal varRepfin As String, ByVal varNib As String, ByVal varBanco As String, ByVal varBalcao As String, ByVal varNumero_Cga As Double, ByVal varTaxairs As Double, ByVal varNumeroadse As String, ByVal varIndice As Double, ByVal varNumassp As Double, ByVal varCaixa_Me As Double, ByVal varCaixa_Mf As Double, ByVal varSeguro As Double, ByVal varSEGURO2 As Double, ByVal varSindicato As Double, ByVal varNum_Sindic As Double, ByVal varDatatc As DateTime, ByVal varDatasai As DateTime, ByVal varDatainic As DateTime, ByVal varDATATC1 As String, ByVal varDATASAI1 As String, ByVal varDATAINIC1 As String, ByVal varSituac As String, ByVal varObs As String, ByVal varId_EstadoCivil As Integer, ByVal varId_CodPostal As Integer, ByVal varId_Arquivo As Integer, ByVal varId_FuncResponsavel As Integer, ByVal varActivo As Boolean, ByVal varExtra As String, ByVal varPertenceEscola As Boolean, ByVal varPertenceZona As Boolean, ByVal varDestacado As Boolean, ByVal varRequisitado As Boolean, ByVal varOndeEscola As String, ByVal varOndeSituacao As String, ByVal varDataConcProf As DateTime, ByVal varIDEscalaoGrupo As Integer, ByVal varDr As String, ByVal varDataDR As DateTime, ByVal varClassifDR As String, ByVal varProcessoTransferido As String, ByVal varExoneracaoDR As String, ByVal varExoneracao As DateTime, ByVal varAposentacaoDR As String, ByVal varAposentacaoData As DateTime, ByVal varLimiteIdade As DateTime, ByVal varFalecimento As DateTime, ByVal varSegurancaSocial As String, ByVal varTipoContrato As String, ByVal varIDGrauAcademico As Integer, ByVal varVinculo As Integer, ByVal varDeleted As Boolean, ByVal varDataEntradaEscola As DateTime, ByVal varNacionalidade As Integer, ByVal varDistrito As Integer, ByVal varConcelho As Integer, ByVal varFreguesia As Integer, ByVal varProvimento As Integer, ByVal varEscola As Integer, ByVal varSituacao As Integer, ByVal varDescricaoSituacao As String, ByVal varSubstituicaoTemporaria As Boolean, ByVal varAcumulacao As String, ByVal varApoioEducativo As Boolean, ByVal varHorasLectivas As Integer, ByVal varHorasNLectivas As Integer, ByVal varIDEscolaSituacao As Integer, ByVal varDescontaSS As Boolean, ByVal varTaxaSS As Integer, ByVal varBIVitalicio As Boolean, ByVal varTipoCarreira As Integer, ByVal varAbonadoNestaEscola As Boolean, ByVal varTipoVencEscaloes As Integer, ByVal varNumArquivo As String, ByVal varSegundoVinculo As Integer, ByVal varCLPre As Integer, ByVal varCL1Ciclo As Integer, ByVal varCL2Ciclo As Integer, ByVal varCL3Ciclo As Integer, ByVal varCLSec As Integer, ByVal varTipoADSE As Integer, ByVal varApoioPre As Integer, ByVal varApoio1Ciclo As Integer, ByVal varApoio2Ciclo As Integer, ByVal varApoio3Ciclo As Integer, ByVal varApoioSec As Integer, ByVal varInicioContrato As DateTime, ByVal varTermoContrato As DateTime, ByVal varCodProvimentoME As String, ByVal varIDNovaCategoriaME As Integer, ByVal varVencBaseNovaCategoriaME As Double, ByVal varTaxaSSAntiga As Integer, ByVal varTipoIdentificacao_Me As Integer, ByVal varNumeroIdentificacao_Me As String, ByVal varVencimentoPOPH As Boolean, ByVal varCodigoNivelRemunPNDME As Integer, ByVal varExportarMISI As Boolean)
        ' A freshly constructed record is new, which is what makes the Save at the end issue an
        ' insert rather than an update.
        Dim item As New Pessoal()

        ' Each assignment goes through the property setter, which sets the column on the in-memory
        ' record; the row is written only by Save at the end.
        item.Nome = varNome

        item.Sexo = varSexo

        item.Data_Nas = varData_Nas

        item.Data_NAS1 = varData_NAS1

        item.Morada = varMorada

        item.Codpost = varCodpost

        item.Telef = varTelef

        item.Telemovel = varTelemovel

        item.Email = varEmail

        item.Numecan = varNumecan

        item.Numero_Bi = varNumero_Bi

        item.Arquivo = varArquivo

        item.Data_Emi = varData_Emi

        item.Data_Val = varData_Val

        item.Data_EMI1 = varData_EMI1

        item.Data_VAL1 = varData_VAL1

        item.Estado = varEstado

        item.Docente = varDocente

        item.Vinc = varVinc

        item.Nhs = varNhs

        item.Hcompleto = varHcompleto

        item.Gr = varGr

        item.Cat = varCat

        item.Id_Categoria = varId_Categoria

        item.Tabela = varTabela

        item.Escalao = varEscalao

        item.Cf = varCf

        item.Habilit = varHabilit

        item.Numfil = varNumfil

        item.Nfildef = varNfildef

        item.Abonos = varAbonos

        item.Escalao_Sf = varEscalao_Sf

        item.Numtit = varNumtit

        item.Decdef = varDecdef

        item.Consbf = varConsbf

        item.Repfin = varRepfin

        item.Nib = varNib

        item.Banco = varBanco

        item.Balcao = varBalcao

        item.Numero_Cga = varNumero_Cga

        item.Taxairs = varTaxairs

        item.Numeroadse = varNumeroadse

        item.Indice = varIndice

        item.Numassp = varNumassp

        item.Caixa_Me = varCaixa_Me

        item.Caixa_Mf = varCaixa_Mf

        item.Seguro = varSeguro

        item.SEGURO2 = varSEGURO2

        item.Sindicato = varSindicato

        item.Num_Sindic = varNum_Sindic

        item.Datatc = varDatatc

        item.Datasai = varDatasai

        item.Datainic = varDatainic

        item.DATATC1 = varDATATC1

        item.DATASAI1 = varDATASAI1

        item.DATAINIC1 = varDATAINIC1

        item.Situac = varSituac

        item.Obs = varObs

        item.Id_EstadoCivil = varId_EstadoCivil

        item.Id_CodPostal = varId_CodPostal

        item.Id_Arquivo = varId_Arquivo

        item.Id_FuncResponsavel = varId_FuncResponsavel

        item.Activo = varActivo

        item.Extra = varExtra

        item.PertenceEscola = varPertenceEscola

        item.PertenceZona = varPertenceZona

        item.Destacado = varDestacado

        item.Requisitado = varRequisitado

        item.OndeEscola = varOndeEscola

        item.OndeSituacao = varOndeSituacao

        item.DataConcProf = varDataConcProf

        item.IDEscalaoGrupo = varIDEscalaoGrupo

        item.Dr = varDr

        item.DataDR = varDataDR

        item.ClassifDR = varClassifDR

        item.ProcessoTransferido = varProcessoTransferido

        item.ExoneracaoDR = varExoneracaoDR

        item.Exoneracao = varExoneracao

        item.AposentacaoDR = varAposentacaoDR

        item.AposentacaoData = varAposentacaoData

        item.LimiteIdade = varLimiteIdade

        item.Falecimento = varFalecimento

        item.SegurancaSocial = varSegurancaSocial

        item.TipoContrato = varTipoContrato

        item.IDGrauAcademico = varIDGrauAcademico

        item.Vinculo = varVinculo

        item.Deleted = varDeleted

        item.DataEntradaEscola = varDataEntradaEscola

        item.Nacionalidade = varNacionalidade

        item.Distrito = varDistrito

        item.Concelho = varConcelho

        item.Freguesia = varFreguesia

        item.Provimento = varProvimento

        item.Escola = varEscola

        item.Situacao = varSituacao

        item.DescricaoSituacao = varDescricaoSituacao

        item.SubstituicaoTemporaria = varSubstituicaoTemporaria

        item.Acumulacao = varAcumulacao

        item.ApoioEducativo = varApoioEducativo

        item.HorasLectivas = varHorasLectivas

        item.HorasNLectivas = varHorasNLectivas

        item.IDEscolaSituacao = varIDEscolaSituacao

        item.DescontaSS = varDescontaSS

        item.TaxaSS = varTaxaSS

        item.BIVitalicio = varBIVitalicio

        item.TipoCarreira = varTipoCarreira

        item.AbonadoNestaEscola = varAbonadoNestaEscola

        item.TipoVencEscaloes = varTipoVencEscaloes

        item.NumArquivo = varNumArquivo

        item.SegundoVinculo = varSegundoVinculo

        item.CLPre = varCLPre

        item.CL1Ciclo = varCL1Ciclo

        item.CL2Ciclo = varCL2Ciclo

        item.CL3Ciclo = varCL3Ciclo

        item.CLSec = varCLSec

        item.TipoADSE = varTipoADSE

        item.ApoioPre = varApoioPre

        item.Apoio1Ciclo = varApoio1Ciclo

        item.Apoio2Ciclo = varApoio2Ciclo

        item.Apoio3Ciclo = varApoio3Ciclo

        item.ApoioSec = varApoioSec

        ' Both contract dates pass through the setters shown above, so they are always stored
        ' non-null. A row with null contract dates cannot come from this method; that needs the
        ' HasValue flags on an instance.
        item.InicioContrato = varInicioContrato

        item.TermoContrato = varTermoContrato

        ' A Nothing argument here stores null, since the string setter passes it straight through.
        item.CodProvimentoME = varCodProvimentoME

        item.IDNovaCategoriaME = varIDNovaCategoriaME

        item.VencBaseNovaCategoriaME = varVencBaseNovaCategoriaME

        item.TaxaSSAntiga = varTaxaSSAntiga

        item.TipoIdentificacao_Me = varTipoIdentificacao_Me

        item.NumeroIdentificacao_Me = varNumeroIdentificacao_Me

        ' Both Boolean arguments are always written as True or False, never null.
        item.VencimentoPOPH = varVencimentoPOPH

        item.CodigoNivelRemunPNDME = varCodigoNivelRemunPNDME

        item.ExportarMISI = varExportarMISI

        ' HttpContext.Current is Nothing outside an HTTP request, and that selects the branch.
        ' Inside a request, the user name passed to Save comes from the request's user; otherwise
        ' it comes from the current thread principal, as in a service or a test run.
        If Global.System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(Global.System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Global.System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region


#Region " Updates "
    ''' <summary>
    ''' Overwrites an existing row, identified by varNumproc, with every value given, without
    ''' loading the row first. Because the instance starts empty and every column below is assigned,
    ''' each listed column takes its argument's value. A caller that wants to keep a column
    ''' unchanged must pass that column's current value. The arguments after varNumproc follow the
    ''' same order as in Insert.
    ''' </summary>
    Public Shared Sub Update(ByVal varNumproc As Integer, ByVal varNome As String, ByVal varSexo As String, ByVal varData_Nas As DateTime, ByVal varData_NAS1 As String, ByVal varMorada As String, ByVal varCodpost As String, ByVal varTelef As String, ByVal varTelemovel As String, ByVal varEmail As String, ByVal varNumecan As String, ByVal varNumero_Bi As Double, ByVal varArquivo As String, ByVal varData_Emi As DateTime, ByVal varData_Val As DateTime, ByVal varData_EMI1 As String, ByVal varData_VAL1 As String, ByVal varEstado As String, ByVal varDocente As String, ByVal varVinc As String, ByVal varNhs As Double, ByVal varHcompleto As Double, ByVal varGr As String, ByVal varCat As String, ByVal varId_Categoria As Integer, ByVal varTabela As Double, ByVal varEscalao As String, ByVal varCf As Double, ByVal varHabilit As String, ByVal varNumfil As Double, ByVal varNfildef As Double, ByVal varAbonos As Double, ByVal varEscalao_Sf As Double, ByVal varNumtit As Double, ByVal varDecdef As String, ByVal varConsbf As String, ByVal varRepfin As String, ByVal varNib As String, ByVal varBanco As String, ByVal varBalcao As String, ByVal varNumero_Cga As Double, ByVal varTaxairs As Double, ByVal varNumeroadse As String, ByVal varIndice As Double, ByVal varNumassp As Double, ByVal varCaixa_Me As Double, ByVal varCaixa_Mf As Double, ByVal varSeguro As Double, ByVal varSEGURO2 As Double, ByVal varSindicato As Double, ByVal varNum_Sindic As Double, ByVal varDatatc As DateTime, ByVal varDatasai As DateTime, ByVal varDatainic As DateTime, ByVal varDATATC1 As String, ByVal varDATASAI1 As String, ByVal varDATAINIC1 As String, ByVal varSituac As String, ByVal varObs As String, ByVal varId_EstadoCivil As Integer, ByVal varId_CodPostal As Integer, ByVal varId_Arquivo As Integer, ByVal varId_FuncResponsavel As Integer, ByVal varActivo As Boolean, ByVal varExtra As String, ByVal varPertenceEscola As Boolean, ByVal varPertenceZona As Boolean, ByVal varDestacado As Boolean, ByVal varRequisitado As Boolean, ByVal varOndeEscola As String, ByVal varOndeSituacao As String, ByVal varDataConcProf As DateTime, ByVal varIDEscalaoGrupo As Integer, ByVal varDr As String, ByVal varDataDR As DateTime, ByVal varClassifDR As String, ByVal varProcessoTransferido As String, ByVal varExoneracaoDR As String, ByVal varExoneracao As DateTime, ByVal varAposentacaoDR As String, ByVal varAposentacaoData As DateTime, ByVal varLimiteIdade As DateTime, ByVal varFalecimento As DateTime, ByVal varSegurancaSocial As String, ByVal varTipoContrato As String, ByVal varIDGrauAcademico As Integer, ByVal varVinculo As Integer, ByVal varDeleted As Boolean, ByVal varDataEntradaEscola As DateTime, ByVal varNacionalidade As Integer, ByVal varDistrito As Integer, ByVal varConcelho As Integer, ByVal varFreguesia As Integer, ByVal varProvimento As Integer, ByVal varEscola As Integer, ByVal varSituacao As Integer, ByVal varDescricaoSituacao As String, ByVal varSubstituicaoTemporaria As Boolean, ByVal varAcumulacao As String, ByVal varApoioEducativo As Boolean, ByVal varHorasLectivas As Integer, ByVal varHorasNLectivas As Integer, ByVal varIDEscolaSituacao As Integer, ByVal varDescontaSS As Boolean, ByVal varTaxaSS As Integer, ByVal varBIVitalicio As Boolean, ByVal varTipoCarreira As Integer, ByVal varAbonadoNestaEscola As Boolean, ByVal varTipoVencEscaloes As Integer, ByVal varNumArquivo As String, ByVal varSegundoVinculo As Integer, ByVal varCLPre As Integer, ByVal varCL1Ciclo As Integer, ByVal varCL2Ciclo As Integer, ByVal varCL3Ciclo As Integer, ByVal varCLSec As Integer, ByVal varTipoADSE As Integer, ByVal varApoioPre As Integer, ByVal varApoio1Ciclo As Integer, ByVal varApoio2Ciclo As Integer, ByVal varApoio3Ciclo As Integer, ByVal varApoioSec As Integer, ByVal varInicioContrato As DateTime, ByVal varTermoContrato As DateTime, ByVal varCodProvimentoME As String, ByVal varIDNovaCategoriaME As Integer, ByVal varVencBaseNovaCategoriaME As Double, ByVal varTaxaSSAntiga As Integer, ByVal varTipoIdentificacao_Me As Integer, ByVal varNumeroIdentificacao_Me As String, ByVal varVencimentoPOPH As Boolean, ByVal varCodigoNivelRemunPNDME As Integer, ByVal varExportarMISI As Boolean)
        ' A new instance is used rather than one fetched from the database; the key assignment and
        ' the IsNew change below turn it into an update.
        Dim item As New Pessoal()


        ' Numproc is the only argument absent from Insert, and it identifies which row the update
        ' targets.
        item.Numproc = varNumproc

        item.Nome = varNome

        item.Sexo = varSexo

        item.Data_Nas = varData_Nas

        item.Data_NAS1 = varData_NAS1

        item.Morada = varMorada

        item.Codpost = varCodpost

        item.Telef = varTelef

        item.Telemovel = varTelemovel

        item.Email = varEmail

        item.Numecan = varNumecan

        item.Numero_Bi = varNumero_Bi

        item.Arquivo = varArquivo

        item.Data_Emi = varData_Emi

        item.Data_Val = varData_Val

        item.Data_EMI1 = varData_EMI1

        item.Data_VAL1 = varData_VAL1

        item.Estado = varEstado

        item.Docente = varDocente

        item.Vinc = varVinc

        item.Nhs = varNhs

        item.Hcompleto = varHcompleto

        item.Gr = varGr

        item.Cat = varCat

        item.Id_Categoria = varId_Categoria

        item.Tabela = varTabela

        item.Escalao = varEscalao

        item.Cf = varCf

        item.Habilit = varHabilit

        item.Numfil = varNumfil

        item.Nfildef = varNfildef

        item.Abonos = varAbonos

        item.Escalao_Sf = varEscalao_Sf

        item.Numtit = varNumtit

        item.Decdef = varDecdef

        item.Consbf = varConsbf

        item.Repfin = varRepfin

        item.Nib = varNib

        item.Banco = varBanco

        item.Balcao = varBalcao

        item.Numero_Cga = varNumero_Cga

        item.Taxairs = varTaxairs

        item.Numeroadse = varNumeroadse

        item.Indice = varIndice

        item.Numassp = varNumassp

        item.Caixa_Me = varCaixa_Me

        item.Caixa_Mf = varCaixa_Mf

        item.Seguro = varSeguro

        item.SEGURO2 = varSEGURO2

        item.Sindicato = varSindicato

        item.Num_Sindic = varNum_Sindic

        item.Datatc = varDatatc

        item.Datasai = varDatasai

        item.Datainic = varDatainic

        item.DATATC1 = varDATATC1

        item.DATASAI1 = varDATASAI1

        item.DATAINIC1 = varDATAINIC1

        item.Situac = varSituac

        item.Obs = varObs

        item.Id_EstadoCivil = varId_EstadoCivil

        item.Id_CodPostal = varId_CodPostal

        item.Id_Arquivo = varId_Arquivo

        item.Id_FuncResponsavel = varId_FuncResponsavel

        item.Activo = varActivo

        item.Extra = varExtra

        item.PertenceEscola = varPertenceEscola

        item.PertenceZona = varPertenceZona

        item.Destacado = varDestacado

        item.Requisitado = varRequisitado

        item.OndeEscola = varOndeEscola

        item.OndeSituacao = varOndeSituacao

        item.DataConcProf = varDataConcProf

        item.IDEscalaoGrupo = varIDEscalaoGrupo

        item.Dr = varDr

        item.DataDR = varDataDR

        item.ClassifDR = varClassifDR

        item.ProcessoTransferido = varProcessoTransferido

        item.ExoneracaoDR = varExoneracaoDR

        item.Exoneracao = varExoneracao

        item.AposentacaoDR = varAposentacaoDR

        item.AposentacaoData = varAposentacaoData

        item.LimiteIdade = varLimiteIdade

        item.Falecimento = varFalecimento

        item.SegurancaSocial = varSegurancaSocial

        item.TipoContrato = varTipoContrato

        item.IDGrauAcademico = varIDGrauAcademico

        item.Vinculo = varVinculo

        item.Deleted = varDeleted

        item.DataEntradaEscola = varDataEntradaEscola

        item.Nacionalidade = varNacionalidade

        item.Distrito = varDistrito

        item.Concelho = varConcelho

        item.Freguesia = varFreguesia

        item.Provimento = varProvimento

        item.Escola = varEscola

        item.Situacao = varSituacao

        item.DescricaoSituacao = varDescricaoSituacao

        item.SubstituicaoTemporaria = varSubstituicaoTemporaria

        item.Acumulacao = varAcumulacao

        item.ApoioEducativo = varApoioEducativo

        item.HorasLectivas = varHorasLectivas

        item.HorasNLectivas = varHorasNLectivas

        item.IDEscolaSituacao = varIDEscolaSituacao

        item.DescontaSS = varDescontaSS

        item.TaxaSS = varTaxaSS

        item.BIVitalicio = varBIVitalicio

        item.TipoCarreira = varTipoCarreira

        item.AbonadoNestaEscola = varAbonadoNestaEscola

        item.TipoVencEscaloes = varTipoVencEscaloes

        item.NumArquivo = varNumArquivo

        item.SegundoVinculo = varSegundoVinculo

        item.CLPre = varCLPre

        item.CL1Ciclo = varCL1Ciclo

        item.CL2Ciclo = varCL2Ciclo

        item.CL3Ciclo = varCL3Ciclo

        item.CLSec = varCLSec

        item.TipoADSE = varTipoADSE

        item.ApoioPre = varApoioPre

        item.Apoio1Ciclo = varApoio1Ciclo

        item.Apoio2Ciclo = varApoio2Ciclo

        item.Apoio3Ciclo = varApoio3Ciclo

        item.ApoioSec = varApoioSec

        ' As in Insert, these dates are always written non-null, so an update through this method
        ' cannot clear a stored contract date.
        item.InicioContrato = varInicioContrato

        item.TermoContrato = varTermoContrato

        ' A Nothing argument clears this string column, since the setter stores it as null.
        item.CodProvimentoME = varCodProvimentoME

        item.IDNovaCategoriaME = varIDNovaCategoriaME

        item.VencBaseNovaCategoriaME = varVencBaseNovaCategoriaME

        item.TaxaSSAntiga = varTaxaSSAntiga

        item.TipoIdentificacao_Me = varTipoIdentificacao_Me

        item.NumeroIdentificacao_Me = varNumeroIdentificacao_Me

        item.VencimentoPOPH = varVencimentoPOPH

        item.CodigoNivelRemunPNDME = varCodigoNivelRemunPNDME

        item.ExportarMISI = varExportarMISI

        ' Marks the instance as existing, so that Save issues an update instead of an insert. It
        ' must be set before Save; without it, this method would insert a new row.
        item.IsNew = False

        ' Selects the name passed to Save with the same rule as in Insert: the request user inside
        ' a web request, the thread principal otherwise.
        If Global.System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(Global.System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Global.System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region
#Region "Typed Columns"

    ''' <summary>
    ''' Returns the schema column at ordinal 0. These accessors depend on the schema's column order,
    ''' so inserting or reordering a column in the schema shifts every index below and each accessor
    ''' would then return a different column.
    ''' </summary>
    Public Shared ReadOnly Property NumprocColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property


    ''' <summary>
    ''' The ordinals continue one per column in schema order, from 1 for Nome up to 8 for Telemovel.
    ''' </summary>
    Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property SexoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    ''' <summary>
    ''' Data_Nas and Data_NAS1 sit at adjacent ordinals 3 and 4, so an index off by one here
    ''' silently returns the other column.
    ''' </summary>
    Public Shared ReadOnly Property Data_NasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Data_NAS1Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property MoradaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CodpostColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property TelefColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    ''' <summary>
    ''' Telemovel is at ordinal 8, immediately after Telef at 7; the same adjacency caution applies
    ''' as in the Insert argument list.
    ''' </summary>
    Public Shared ReadOnly Property TelemovelColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

#End Region

End Class
End Namespace
