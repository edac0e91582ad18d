' Exposes a block of the Pessoal record's columns as typed properties over SubSonic's ActiveRecord
' column store. Every getter reads through GetColumnValue and every setter writes through
' SetColumnValue, so the base record's column values are the only state these members share.
' Value-typed columns are read as nullable and flattened to a default when null: 0 or False
' through Nothing, and 1900-01-01 for dates. Each such column has an XML-hidden companion,
' ...HasValue, that reports whether the column is non-null and, when assigned, either clears the
' column or fills an empty one with that same default. Writing a typed property always stores a
' non-null value, so storing a null means setting the companion to False after or instead of that
' write.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALVENC

	Partial Public Class Pessoal
		Inherits ActiveRecord(Of Pessoal)


		''' <summary>
		''' Serialized as the attribute TipoIdentificacao. A null column is emitted as 0 because the
		''' getter flattens it, and the companion flag that keeps the null is excluded from XML.
		''' </summary>
		<XmlAttribute("TipoIdentificacao")> _
		Public Property TipoIdentificacao() As Integer
			Get
				' Reading as Integer? keeps a database null visible long enough to be tested
				' instead of failing or being coerced inside the read.
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.TipoIdentificacao)
				If ret Is Nothing Then
					' Nothing converted to the Integer return type is 0, so a null column and a
					' stored 0 both read as 0. Use TipoIdentificacaoHasValue to tell them apart.
					Return Nothing
				Else
					' The null case has already returned, so this conversion from Integer? to
					' Integer always has a value to unwrap.
					Return ret
				End If

			End Get
			Set(ByVal value As Integer)
				' Always stores a non-null number; this setter cannot put the column back to null.
				SetColumnValue(Columns.TipoIdentificacao, value)
			End Set
		End Property

		''' <summary>
		''' Hidden from XML. It exposes and controls the null state that the TipoIdentificacao
		''' getter hides.
		''' </summary>
		<XmlIgnore()> _
		Public Property TipoIdentificacaoHasValue() As Boolean
			Get
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.TipoIdentificacao)
				' A non-null value short-circuits to True. For a null, the comparison with Nothing
				' is lifted to a nullable result that is not True, so the property returns False.
				' Examples: column 0 gives True, column null gives False.
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.TipoIdentificacao)
				If Not value Then
					' False clears the column whatever it held. For example, 5 becomes null, after
					' which the getter reads 0 and this flag reads False.
					SetColumnValue(Columns.TipoIdentificacao, Nothing)
				ElseIf value = True And Not test.HasValue Then
					' True fills only an empty column, writing 0; a column already holding 5 keeps
					' 5, so turning the flag on never overwrites data. And evaluates both
					' operands, and HasValue on a null nullable simply returns False.
					SetColumnValue(Columns.TipoIdentificacao, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' String columns have no companion flag. The getter returns what the column holds, Nothing
		''' included, and the setter stores the reference it is given.
		''' </summary>
		<XmlAttribute("DescrIdentificacao")> _
		Public Property DescrIdentificacao() As String
			Get
				Return GetColumnValue(Of [String])(Columns.DescrIdentificacao)
			End Get
			Set(ByVal value As [String])
				SetColumnValue(Columns.DescrIdentificacao, value)
			End Set
		End Property

		''' <summary>
		''' Same scheme as TipoIdentificacao: null reads as 0, and TipoPSocialHasValue is the only
		''' member that can see or write the null.
		''' </summary>
		<XmlAttribute("TipoPSocial")> _
		Public Property TipoPSocial() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.TipoPSocial)
				If ret Is Nothing Then
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.TipoPSocial, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property TipoPSocialHasValue() As Boolean
			Get
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.TipoPSocial)
				' True for any stored number including 0, False only when the column is null.
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.TipoPSocial)
				If Not value Then
					' After the TipoPSocial setter has written a number, assigning False here is
					' the way back to null.
					SetColumnValue(Columns.TipoPSocial, Nothing)
				ElseIf value = True And Not test.HasValue Then
					SetColumnValue(Columns.TipoPSocial, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Plain pass-through. A null column reads as Nothing, so code that compares or trims the
		''' result must expect Nothing.
		''' </summary>
		<XmlAttribute("CaixaReligiosa")> _
		Public Property CaixaReligiosa() As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.CaixaReligiosa)
			End Get
			Set(ByVal value As [String])
				SetColumnValue(Columns.CaixaReligiosa, value)
			End Set
		End Property

		''' <summary>
		''' Integer column with 0 for null. Writing 0 here and clearing through
		''' HabilitDocenciaHasValue both leave this getter reading 0; they differ only in what is
		''' stored and in the flag.
		''' </summary>
		<XmlAttribute("HabilitDocencia")> _
		Public Property HabilitDocencia() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.HabilitDocencia)
				If ret Is Nothing Then
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.HabilitDocencia, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property HabilitDocenciaHasValue() As Boolean
			Get
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.HabilitDocencia)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.HabilitDocencia)
				If Not value Then
					SetColumnValue(Columns.HabilitDocencia, Nothing)
				ElseIf value = True And Not test.HasValue Then
					' After this placeholder write the flag reads True while the getter still
					' returns 0, so callers see no change in the typed value.
					SetColumnValue(Columns.HabilitDocencia, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer column following the same rules: null reads 0, the setter always stores a
		''' number, and TipoAcumulacaoHasValue manages the null.
		''' </summary>
		<XmlAttribute("TipoAcumulacao")> _
		Public Property TipoAcumulacao() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.TipoAcumulacao)
				If ret Is Nothing Then
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.TipoAcumulacao, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property TipoAcumulacaoHasValue() As Boolean
			Get
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.TipoAcumulacao)
				' Distinguishes null from a stored 0, which the TipoAcumulacao getter cannot do.
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.TipoAcumulacao)
				If Not value Then
					SetColumnValue(Columns.TipoAcumulacao, Nothing)
				ElseIf value = True And Not test.HasValue Then
					SetColumnValue(Columns.TipoAcumulacao, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer column with 0 for null; TipoContratoMEHasValue tells whether that 0 was stored
		''' or defaulted.
		''' </summary>
		<XmlAttribute("TipoContratoME")> _
		Public Property TipoContratoME() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.TipoContratoME)
				If ret Is Nothing Then
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.TipoContratoME, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property TipoContratoMEHasValue() As Boolean
			Get
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.TipoContratoME)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.TipoContratoME)
				If Not value Then
					' Clears to null even when the column held 0, so a later read of the flag
					' returns False.
					SetColumnValue(Columns.TipoContratoME, Nothing)
				ElseIf value = True And Not test.HasValue Then
					SetColumnValue(Columns.TipoContratoME, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Boolean column. Nothing converted to Boolean is False, so a null reads the same as a
		''' stored False; ExportarMEHasValue separates the two.
		''' </summary>
		<XmlAttribute("ExportarME")> _
		Public Property ExportarME() As Boolean
			Get
				Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.ExportarME)
				If ret Is Nothing Then
					' Becomes False for the Boolean return, so a null here reads as False.
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.ExportarME, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ExportarMEHasValue() As Boolean
			Get
				Dim test As Boolean? = GetColumnValue(Of Boolean?)(Columns.ExportarME)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Boolean? = GetColumnValue(Of Boolean?)(Columns.ExportarME)
				If Not value Then
					SetColumnValue(Columns.ExportarME, Nothing)
				ElseIf value = True And Not test.HasValue Then
					' Boolean columns use False as the placeholder rather than 0. Turning the flag
					' on for an empty column therefore stores an explicit False, and the getter's
					' answer does not change.
					SetColumnValue(Columns.ExportarME, False)
				End If
			End Set
		End Property

		''' <summary>
		''' Boolean column with the same False-for-null rule as ExportarME and its own
		''' ExportarMEVencimentoHasValue companion.
		''' </summary>
		<XmlAttribute("ExportarMEVencimento")> _
		Public Property ExportarMEVencimento() As Boolean
			Get
				Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.ExportarMEVencimento)
				If ret Is Nothing Then
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.ExportarMEVencimento, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ExportarMEVencimentoHasValue() As Boolean
			Get
				Dim test As Boolean? = GetColumnValue(Of Boolean?)(Columns.ExportarMEVencimento)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Boolean? = GetColumnValue(Of Boolean?)(Columns.ExportarMEVencimento)
				If Not value Then
					SetColumnValue(Columns.ExportarMEVencimento, Nothing)
				ElseIf value = True And Not test.HasValue Then
					SetColumnValue(Columns.ExportarMEVencimento, False)
				End If
			End Set
		End Property

		''' <summary>
		''' Boolean column: null reads False, and AfectoCantinaHasValue is needed to know whether
		''' that False was stored.
		''' </summary>
		<XmlAttribute("AfectoCantina")> _
		Public Property AfectoCantina() As Boolean
			Get
				Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.AfectoCantina)
				If ret Is Nothing Then
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.AfectoCantina, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property AfectoCantinaHasValue() As Boolean
			Get
				Dim test As Boolean? = GetColumnValue(Of Boolean?)(Columns.AfectoCantina)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				' Read first so that assigning True leaves an existing True or False untouched.
				Dim test As Boolean? = GetColumnValue(Of Boolean?)(Columns.AfectoCantina)
				If Not value Then
					SetColumnValue(Columns.AfectoCantina, Nothing)
				ElseIf value = True And Not test.HasValue Then
					SetColumnValue(Columns.AfectoCantina, False)
				End If
			End Set
		End Property

		''' <summary>
		''' Boolean column with the False-for-null default and an InscritoCGA15DezHasValue
		''' companion.
		''' </summary>
		<XmlAttribute("InscritoCGA15Dez")> _
		Public Property InscritoCGA15Dez() As Boolean
			Get
				Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.InscritoCGA15Dez)
				If ret Is Nothing Then
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.InscritoCGA15Dez, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property InscritoCGA15DezHasValue() As Boolean
			Get
				Dim test As Boolean? = GetColumnValue(Of Boolean?)(Columns.InscritoCGA15Dez)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Boolean? = GetColumnValue(Of Boolean?)(Columns.InscritoCGA15Dez)
				If Not value Then
					SetColumnValue(Columns.InscritoCGA15Dez, Nothing)
				ElseIf value = True And Not test.HasValue Then
					SetColumnValue(Columns.InscritoCGA15Dez, False)
				End If
			End Set
		End Property

		''' <summary>
		''' Typed as Integer rather than Boolean, so both its null default and its placeholder are
		''' 0, not False.
		''' </summary>
		<XmlAttribute("RecebeSFNPorDuodecimos")> _
		Public Property RecebeSFNPorDuodecimos() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.RecebeSFNPorDuodecimos)
				If ret Is Nothing Then
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.RecebeSFNPorDuodecimos, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property RecebeSFNPorDuodecimosHasValue() As Boolean
			Get
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.RecebeSFNPorDuodecimos)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.RecebeSFNPorDuodecimos)
				If Not value Then
					SetColumnValue(Columns.RecebeSFNPorDuodecimos, Nothing)
				ElseIf value = True And Not test.HasValue Then
					SetColumnValue(Columns.RecebeSFNPorDuodecimos, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Boolean column, False for null, with an IRSSPelosDescontosCGAHasValue companion for the
		''' null state.
		''' </summary>
		<XmlAttribute("IRSSPelosDescontosCGA")> _
		Public Property IRSSPelosDescontosCGA() As Boolean
			Get
				Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.IRSSPelosDescontosCGA)
				If ret Is Nothing Then
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.IRSSPelosDescontosCGA, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property IRSSPelosDescontosCGAHasValue() As Boolean
			Get
				Dim test As Boolean? = GetColumnValue(Of Boolean?)(Columns.IRSSPelosDescontosCGA)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Boolean? = GetColumnValue(Of Boolean?)(Columns.IRSSPelosDescontosCGA)
				If Not value Then
					SetColumnValue(Columns.IRSSPelosDescontosCGA, Nothing)
				ElseIf value = True And Not test.HasValue Then
					SetColumnValue(Columns.IRSSPelosDescontosCGA, False)
				End If
			End Set
		End Property

		''' <summary>
		''' Pass-through string with no format check here. Whatever text is assigned is what gets
		''' stored and serialized.
		''' </summary>
		<XmlAttribute("Iban")> _
		Public Property Iban() As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.Iban)
			End Get
			Set(ByVal value As [String])
				SetColumnValue(Columns.Iban, value)
			End Set
		End Property

		''' <summary>
		''' Pass-through string like Iban; it can read as Nothing.
		''' </summary>
		<XmlAttribute("Swift_Bic")> _
		Public Property Swift_Bic() As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.Swift_Bic)
			End Get
			Set(ByVal value As [String])
				SetColumnValue(Columns.Swift_Bic, value)
			End Set
		End Property

		''' <summary>
		''' Pass-through string column; it has no default substitution and no companion flag.
		''' </summary>
		<XmlAttribute("TipoCCT")> _
		Public Property TipoCCT() As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.TipoCCT)
			End Get
			Set(ByVal value As [String])
				SetColumnValue(Columns.TipoCCT, value)
			End Set
		End Property

		''' <summary>
		''' Date columns use 1900-01-01 for null, not the DateTime default that Nothing would give.
		''' A stored 1900-01-01 and a null therefore read identically here.
		''' </summary>
		<XmlAttribute("DataEscalao")> _
		Public Property DataEscalao() As DateTime
			Get
				Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEscalao)
				If ret Is Nothing Then
					' Example: a null column returns 1900-01-01 while DataEscalaoHasValue returns
					' False; a stored 2000-01-01 returns as is with the flag True.
					Return New DateTime(1900, 1, 1)
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataEscalao, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DataEscalaoHasValue() As Boolean
			Get
				Dim test As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEscalao)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEscalao)
				If Not value Then
					SetColumnValue(Columns.DataEscalao, Nothing)
				ElseIf value = True And Not test.HasValue Then
					' The placeholder is the same 1900-01-01 the getter substitutes, so on an
					' empty column the flag flips from False to True while DataEscalao's reading
					' stays the same.
					SetColumnValue(Columns.DataEscalao, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Integer column with 0 for null; NumprocHasValue tells a null from a stored 0.
		''' </summary>
		<XmlAttribute("Numproc")> _
		Public Property Numproc() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Numproc)
				If ret Is Nothing Then
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Numproc, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property NumprocHasValue() As Boolean
			Get
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.Numproc)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.Numproc)
				If Not value Then
					SetColumnValue(Columns.Numproc, Nothing)
				ElseIf value = True And Not test.HasValue Then
					SetColumnValue(Columns.Numproc, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer column read with 0 for null. Code testing for 0 gets the same answer for null
		''' and stored 0, while Fk_TabelaUtilizadoresHasValue tells them apart.
		''' </summary>
		<XmlAttribute("Fk_TabelaUtilizadores")> _
		Public Property Fk_TabelaUtilizadores() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TabelaUtilizadores)
				If ret Is Nothing Then
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_TabelaUtilizadores, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_TabelaUtilizadoresHasValue() As Boolean
			Get
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TabelaUtilizadores)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TabelaUtilizadores)
				If Not value Then
					SetColumnValue(Columns.Fk_TabelaUtilizadores, Nothing)
				ElseIf value = True And Not test.HasValue Then
					' Fills an empty column with 0. That is a stored value, not null, so it is
					' what the record holds from then on.
					SetColumnValue(Columns.Fk_TabelaUtilizadores, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Same Integer rules as Fk_TabelaUtilizadores: null reads 0, and
		''' Fk_MotivoCessacaoFuncaoHasValue holds the null state.
		''' </summary>
		<XmlAttribute("Fk_MotivoCessacaoFuncao")> _
		Public Property Fk_MotivoCessacaoFuncao() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_MotivoCessacaoFuncao)
				If ret Is Nothing Then
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_MotivoCessacaoFuncao, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_MotivoCessacaoFuncaoHasValue() As Boolean
			Get
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_MotivoCessacaoFuncao)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_MotivoCessacaoFuncao)
				If Not value Then
					SetColumnValue(Columns.Fk_MotivoCessacaoFuncao, Nothing)
				ElseIf value = True And Not test.HasValue Then
					SetColumnValue(Columns.Fk_MotivoCessacaoFuncao, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Date column with the 1900-01-01 null default. Check DataCessacaoFuncaoHasValue rather
		''' than comparing against that date to learn whether a value is stored.
		''' </summary>
		<XmlAttribute("DataCessacaoFuncao")> _
		Public Property DataCessacaoFuncao() As DateTime
			Get
				Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataCessacaoFuncao)
				If ret Is Nothing Then
					Return New DateTime(1900, 1, 1)
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataCessacaoFuncao, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DataCessacaoFuncaoHasValue() As Boolean
			Get
				Dim test As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataCessacaoFuncao)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataCessacaoFuncao)
				If Not value Then
					SetColumnValue(Columns.DataCessacaoFuncao, Nothing)
				ElseIf value = True And Not test.HasValue Then
					SetColumnValue(Columns.DataCessacaoFuncao, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Reads and writes the column like the other dates. Nothing in this property fills it
		''' automatically, and a null reads as 1900-01-01.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If ret Is Nothing Then
					Return New DateTime(1900, 1, 1)
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Dim test As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value = True And Not test.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Pass-through string that reads as Nothing when the column is null.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.CreatedBy)
			End Get
			Set(ByVal value As [String])
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		''' <summary>
		''' Date column with the 1900-01-01 null default; ModifiedOnHasValue tells whether a date is
		''' actually stored.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If ret Is Nothing Then
					Return New DateTime(1900, 1, 1)
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Dim test As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value = True And Not test.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Pass-through string with no substitution for null.
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.ModifiedBy)
			End Get
			Set(ByVal value As [String])
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property

		''' <summary>
		''' A null reads as 1900-01-01, so only DeletedOnHasValue, not a date comparison, shows
		''' whether the column holds a date.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If ret Is Nothing Then
					Return New DateTime(1900, 1, 1)
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Dim test As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				' False only when the column is null. A stored 1900-01-01 still yields True.
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value = True And Not test.HasValue Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Pass-through string like CreatedBy and ModifiedBy.
		''' </summary>
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.DeletedBy)
			End Get
			Set(ByVal value As [String])
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property

		''' <summary>
		''' Boolean column with False for null; NaoDescontaEntidadeHasValue separates a stored False
		''' from a null.
		''' </summary>
		<XmlAttribute("NaoDescontaEntidade")> _
		Public Property NaoDescontaEntidade() As Boolean
			Get
				Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.NaoDescontaEntidade)
				If ret Is Nothing Then
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.NaoDescontaEntidade, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property NaoDescontaEntidadeHasValue() As Boolean
			Get
				Dim test As Boolean? = GetColumnValue(Of Boolean?)(Columns.NaoDescontaEntidade)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Boolean? = GetColumnValue(Of Boolean?)(Columns.NaoDescontaEntidade)
				If Not value Then
					SetColumnValue(Columns.NaoDescontaEntidade, Nothing)
				ElseIf value = True And Not test.HasValue Then
					SetColumnValue(Columns.NaoDescontaEntidade, False)
				End If
			End Set
		End Property

		''' <summary>
		''' Double column. Nothing converted to Double is 0, so a null reads 0, the same as a stored
		''' zero rate.
		''' </summary>
		<XmlAttribute("TaxaSSFuncinarioDescCGA")> _
		Public Property TaxaSSFuncinarioDescCGA() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.TaxaSSFuncinarioDescCGA)
				If ret Is Nothing Then
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.TaxaSSFuncinarioDescCGA, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property TaxaSSFuncinarioDescCGAHasValue() As Boolean
			Get
				Dim test As Double? = GetColumnValue(Of Double?)(Columns.TaxaSSFuncinarioDescCGA)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Double? = GetColumnValue(Of Double?)(Columns.TaxaSSFuncinarioDescCGA)
				If Not value Then
					SetColumnValue(Columns.TaxaSSFuncinarioDescCGA, Nothing)
				ElseIf value = True And Not test.HasValue Then
					' Writes zero only when the column is empty, so an existing rate such as 11
					' stays 11 when the flag is set True.
					SetColumnValue(Columns.TaxaSSFuncinarioDescCGA, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Double column with 0 for null; PercentagemDescAcidTrabalhoHasValue holds the null state.
		''' </summary>
		<XmlAttribute("PercentagemDescAcidTrabalho")> _
		Public Property PercentagemDescAcidTrabalho() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.PercentagemDescAcidTrabalho)
				If ret Is Nothing Then
					Return Nothing
				Else
					Return ret
				End If

			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.PercentagemDescAcidTrabalho, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property PercentagemDescAcidTrabalhoHasValue() As Boolean
			Get
				Dim test As Double? = GetColumnValue(Of Double?)(Columns.PercentagemDescAcidTrabalho)
				Return Not (test Is Nothing) OrElse test <> Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim test As Double? = GetColumnValue(Of Double?)(Columns.PercentagemDescAcidTrabalho)
				If Not value Then
					SetColumnValue(Columns.PercentagemDescAcidTrabalho, Nothing)
				ElseIf value = True And Not test.HasValue Then
					' Placeholder zero for an empty column. The getter already read 0 before, so
					' only the flag's answer changes.
					SetColumnValue(Columns.PercentagemDescAcidTrabalho, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Pass-through string with no companion flag; a null column reads as Nothing.
		''' </summary>
		<XmlAttribute("CodMEGrupoDocenciaMusica")> _
		Public Property CodMEGrupoDocenciaMusica() As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.CodMEGrupoDocenciaMusica)
			End Get
			Set(ByVal value As [String])
				SetColumnValue(Columns.CodMEGrupoDocenciaMusica, value)
			End Set
		End Property

		''' <summary>
		''' Pass-through string like CodMEGrupoDocenciaMusica; it stores whatever reference is
		''' assigned, Nothing included.
		''' </summary>
		<XmlAttribute("CodMEGrupoDocenciaDanca")> _
		Public Property CodMEGrupoDocenciaDanca() As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.CodMEGrupoDocenciaDanca)
			End Get
			Set(ByVal value As [String])
				SetColumnValue(Columns.CodMEGrupoDocenciaDanca, value)
			End Set
		End Property

	End Class


End Namespace
