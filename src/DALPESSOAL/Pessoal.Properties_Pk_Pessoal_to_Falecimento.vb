' Maps one database record onto typed properties through the SubSonic ActiveRecord base. Each
' property reads its column with GetColumnValue and writes it with SetColumnValue, using the
' matching entry of Columns as the key. Text columns and the two leading integer columns pass
' values straight through. Nullable number, flag and date columns read as a plain value, with a
' fixed substitute for null: 0, 0.0, False, or 1 January 1900. Most of those have a HasValue
' companion that reports whether the column is really null and can clear it or fill it with that
' same substitute. Value properties serialize as XML attributes while the companions are excluded,
' so XML output carries the substitute, never a null marker.
Imports SubSonic.Schema
Imports SubSonic.DataProviders
Imports SubSonic.SqlGeneration.Schema
Imports SubSonic
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
	Partial Public Class Pessoal
		Inherits ActiveRecord(Of Pessoal)


		#Region " Schema Accessor "

		''' <summary>
		''' Returns a new SubSonic Query bound to Schema on every call, so conditions one caller
		''' adds to its query do not carry over into another caller's query.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region

		#Region " Props "

		''' <summary>
		''' Read through GetColumnValue(Of Integer) directly, with no Nullable wrapper and no
		''' substitute, so this column is treated as always holding a value; Numproc below follows
		''' the same rule.
		''' </summary>
		<XmlAttribute("Pk_Pessoal")> _
		Public Property Pk_Pessoal() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Pessoal)
			End Get
			Set
				' SetColumnValue changes the column value held by this record object; sending it
				' to the database is left to the ActiveRecord base.
				SetColumnValue(Columns.Pk_Pessoal, Value)
			End Set
		End Property

		<XmlAttribute("Numproc")> _
		Public Property Numproc() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Numproc)
			End Get
			Set
				SetColumnValue(Columns.Numproc, Value)
			End Set
		End Property

		''' <summary>
		''' Text columns are returned exactly as GetColumnValue yields them; unlike the nullable
		''' number, flag and date columns, no substitute is applied here, so callers must handle
		''' whatever a null column produces.
		''' </summary>
		<XmlAttribute("Nome")> _
		Public Property Nome() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nome)
			End Get
			Set
				SetColumnValue(Columns.Nome, Value)
			End Set
		End Property

		<XmlAttribute("Sexo")> _
		Public Property Sexo() As String
			Get
				Return GetColumnValue(Of String)(Columns.Sexo)
			End Get
			Set
				SetColumnValue(Columns.Sexo, Value)
			End Set
		End Property

		''' <summary>
		''' Nullable date exposed as a plain DateTime: a null column reads as 1 January 1900, so a
		''' stored 1 January 1900 and a null look identical through this getter; Data_NasHasValue
		''' tells them apart.
		''' </summary>
		<XmlAttribute("Data_Nas")> _
		Public Property Data_Nas() As DateTime
			Get
				Dim c As DateTime
				' Reading through Nullable(Of DateTime) exposes the null case so it can be
				' replaced with the substitute below instead of being handed to the caller.
				Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Nas)
				If Not d.HasValue Then
					' Example: for a record whose date column is null this returns New
					' DateTime(1900, 1, 1), the same value that setting Data_NasHasValue to True
					' would store.
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set
				' Any assignment stores a real date, so afterwards Data_NasHasValue reads True,
				' even when the date assigned is 1 January 1900; assigning Nothing gives
				' DateTime's default value, not a null, because the property is typed DateTime.
				SetColumnValue(Columns.Data_Nas, Value)
			End Set
		End Property

		''' <summary>
		''' Companion flag left out of XML. Its getter reports whether the stored column is
		''' non-null, and its setter changes the column only in the two cases handled below.
		''' </summary>
		<XmlIgnore()> _
		Public Property Data_NasHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Nas).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				' The current value is read first so that setting True can tell a null column from
				' one that already holds a date.
				Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Nas)
				If Not value Then
					' False clears the column to Nothing whatever it held, so a following Data_Nas
					' read returns the 1900 substitute.
					SetColumnValue(Columns.Data_Nas, Nothing)
				ElseIf value And Not c.HasValue Then
					' True on a column that already holds a date leaves it unchanged. Only a null
					' column is filled, with the same 1900 substitute the getter uses, so the
					' getter's result stays the same while the flag turns True.
					SetColumnValue(Columns.Data_Nas, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable integer read as 0 when the column is null; Id_CodPostalHasValue distinguishes a
		''' stored 0 from a null.
		''' </summary>
		<XmlAttribute("Id_CodPostal")> _
		Public Property Id_CodPostal() As Integer
			Get
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_CodPostal)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Id_CodPostal, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Id_CodPostalHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Id_CodPostal).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_CodPostal)
				If Not value Then
					SetColumnValue(Columns.Id_CodPostal, Nothing)
				ElseIf value And Not c.HasValue Then
					' Example: with the column null, setting Id_CodPostalHasValue to True stores
					' 0. Id_CodPostal still reads 0, but the flag now reads True; setting True a
					' second time changes nothing.
					SetColumnValue(Columns.Id_CodPostal, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Morada")> _
		Public Property Morada() As String
			Get
				Return GetColumnValue(Of String)(Columns.Morada)
			End Get
			Set
				SetColumnValue(Columns.Morada, Value)
			End Set
		End Property

		<XmlAttribute("Telef")> _
		Public Property Telef() As String
			Get
				Return GetColumnValue(Of String)(Columns.Telef)
			End Get
			Set
				SetColumnValue(Columns.Telef, Value)
			End Set
		End Property

		<XmlAttribute("Telemovel")> _
		Public Property Telemovel() As String
			Get
				Return GetColumnValue(Of String)(Columns.Telemovel)
			End Get
			Set
				SetColumnValue(Columns.Telemovel, Value)
			End Set
		End Property

		<XmlAttribute("Email")> _
		Public Property Email() As String
			Get
				Return GetColumnValue(Of String)(Columns.Email)
			End Get
			Set
				SetColumnValue(Columns.Email, Value)
			End Set
		End Property

		''' <summary>
		''' Same null-to-0 rule as Id_CodPostal, so a 0 here means either a null column or a stored
		''' 0.
		''' </summary>
		<XmlAttribute("Fk_TipoIdentificacao")> _
		Public Property Fk_TipoIdentificacao() As Integer
			Get
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoIdentificacao)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_TipoIdentificacao, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_TipoIdentificacaoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoIdentificacao).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoIdentificacao)
				If Not value Then
					' Clearing through this flag is the only way in this class to return the
					' column to null: assigning Nothing to Fk_TipoIdentificacao stores 0, because
					' that property is typed Integer.
					SetColumnValue(Columns.Fk_TipoIdentificacao, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Fk_TipoIdentificacao, 0)
				End If
			End Set
		End Property

		<XmlAttribute("NumeroIdentificacao")> _
		Public Property NumeroIdentificacao() As String
			Get
				Return GetColumnValue(Of String)(Columns.NumeroIdentificacao)
			End Get
			Set
				SetColumnValue(Columns.NumeroIdentificacao, Value)
			End Set
		End Property

		''' <summary>
		''' Nullable integer with the same rule: null reads as 0, and Id_ArquivoHasValue reports or
		''' changes the null state.
		''' </summary>
		<XmlAttribute("Id_Arquivo")> _
		Public Property Id_Arquivo() As Integer
			Get
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Arquivo)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Id_Arquivo, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Id_ArquivoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Arquivo).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Arquivo)
				If Not value Then
					SetColumnValue(Columns.Id_Arquivo, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Id_Arquivo, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable date following the Data_Nas rule: a null column reads as 1 January 1900.
		''' </summary>
		<XmlAttribute("Data_Emi")> _
		Public Property Data_Emi() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Emi)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set
				SetColumnValue(Columns.Data_Emi, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Data_EmiHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Emi).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				' As for Data_Nas, the current value decides whether setting True has to fill the
				' column or can leave it alone.
				Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Emi)
				If Not value Then
					SetColumnValue(Columns.Data_Emi, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Data_Emi, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable date with the same 1900 substitute; Data_ValHasValue tells a real value from
		''' the substitute.
		''' </summary>
		<XmlAttribute("Data_Val")> _
		Public Property Data_Val() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Val)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set
				SetColumnValue(Columns.Data_Val, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Data_ValHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Val).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Val)
				If Not value Then
					SetColumnValue(Columns.Data_Val, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Data_Val, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable flag read as False when null, so a null and a stored False look the same to
		''' callers of this getter.
		''' </summary>
		<XmlAttribute("ValidadeTipoIdentNaoAplica")> _
		Public Property ValidadeTipoIdentNaoAplica() As Boolean
			Get
				Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValidadeTipoIdentNaoAplica)
				If Not c.HasValue Then
					Return False
				Else
					Return c.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.ValidadeTipoIdentNaoAplica, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ValidadeTipoIdentNaoAplicaHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.ValidadeTipoIdentNaoAplica).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValidadeTipoIdentNaoAplica)
				If Not value Then
					SetColumnValue(Columns.ValidadeTipoIdentNaoAplica, Nothing)
				ElseIf value And Not c.HasValue Then
					' Setting the flag True on a null column stores False. The getter already
					' returned False, so only ValidadeTipoIdentNaoAplicaHasValue changes, from
					' False to True.
					SetColumnValue(Columns.ValidadeTipoIdentNaoAplica, False)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable integer read as 0 when null; Id_EstadoCivilHasValue reports or changes the null
		''' state.
		''' </summary>
		<XmlAttribute("Id_EstadoCivil")> _
		Public Property Id_EstadoCivil() As Integer
			Get
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_EstadoCivil)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Id_EstadoCivil, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Id_EstadoCivilHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Id_EstadoCivil).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_EstadoCivil)
				If Not value Then
					SetColumnValue(Columns.Id_EstadoCivil, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Id_EstadoCivil, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Text column passed through unchanged in both directions.
		''' </summary>
		<XmlAttribute("Docente")> _
		Public Property Docente() As String
			Get
				Return GetColumnValue(Of String)(Columns.Docente)
			End Get
			Set
				SetColumnValue(Columns.Docente, Value)
			End Set
		End Property

		''' <summary>
		''' Text column passed through unchanged in both directions.
		''' </summary>
		<XmlAttribute("Gr")> _
		Public Property Gr() As String
			Get
				Return GetColumnValue(Of String)(Columns.Gr)
			End Get
			Set
				SetColumnValue(Columns.Gr, Value)
			End Set
		End Property

		''' <summary>
		''' Nullable integer read as 0 when null, with the same companion behaviour as Id_CodPostal.
		''' </summary>
		<XmlAttribute("Id_Categoria")> _
		Public Property Id_Categoria() As Integer
			Get
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Categoria)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Id_Categoria, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Id_CategoriaHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Categoria).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Categoria)
				If Not value Then
					SetColumnValue(Columns.Id_Categoria, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Id_Categoria, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Text column passed through unchanged.
		''' </summary>
		<XmlAttribute("Escalao")> _
		Public Property Escalao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Escalao)
			End Get
			Set
				SetColumnValue(Columns.Escalao, Value)
			End Set
		End Property

		''' <summary>
		''' Nullable Double read as 0.0 when null; CfHasValue distinguishes a stored zero from a
		''' null.
		''' </summary>
		<XmlAttribute("Cf")> _
		Public Property Cf() As Double
			Get
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Cf)
				If Not c.HasValue Then
					Return 0.0
				Else
					Return c.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Cf, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CfHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Cf).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Cf)
				If Not value Then
					SetColumnValue(Columns.Cf, Nothing)
				ElseIf value And Not c.HasValue Then
					' Fills a null column with zero. Cf then reads 0.0 just as it did while null,
					' and only CfHasValue changes, from False to True.
					SetColumnValue(Columns.Cf, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable Double following the Cf rule: null reads as 0.0.
		''' </summary>
		<XmlAttribute("Numfil")> _
		Public Property Numfil() As Double
			Get
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Numfil)
				If Not c.HasValue Then
					Return 0.0
				Else
					Return c.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Numfil, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property NumfilHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Numfil).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Numfil)
				If Not value Then
					SetColumnValue(Columns.Numfil, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Numfil, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable Double following the Cf rule: null reads as 0.0, and NfildefHasValue tells the
		''' two apart.
		''' </summary>
		<XmlAttribute("Nfildef")> _
		Public Property Nfildef() As Double
			Get
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Nfildef)
				If Not c.HasValue Then
					Return 0.0
				Else
					Return c.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Nfildef, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property NfildefHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Nfildef).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Nfildef)
				If Not value Then
					SetColumnValue(Columns.Nfildef, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Nfildef, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable Double following the Cf rule: null reads as 0.0.
		''' </summary>
		<XmlAttribute("Numtit")> _
		Public Property Numtit() As Double
			Get
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Numtit)
				If Not c.HasValue Then
					Return 0.0
				Else
					Return c.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Numtit, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property NumtitHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Numtit).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Numtit)
				If Not value Then
					SetColumnValue(Columns.Numtit, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Numtit, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Text column passed through unchanged.
		''' </summary>
		<XmlAttribute("Decdef")> _
		Public Property Decdef() As String
			Get
				Return GetColumnValue(Of String)(Columns.Decdef)
			End Get
			Set
				SetColumnValue(Columns.Decdef, Value)
			End Set
		End Property

		''' <summary>
		''' Text column passed through unchanged; no formatting or checking is applied here.
		''' </summary>
		<XmlAttribute("Nib")> _
		Public Property Nib() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nib)
			End Get
			Set
				SetColumnValue(Columns.Nib, Value)
			End Set
		End Property

		''' <summary>
		''' Nullable Double read as 0.0 when null, so arithmetic on the result never meets a null,
		''' though a null and a stored zero give the same figure.
		''' </summary>
		<XmlAttribute("Taxairs")> _
		Public Property Taxairs() As Double
			Get
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Taxairs)
				If Not c.HasValue Then
					Return 0.0
				Else
					Return c.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Taxairs, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property TaxairsHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Taxairs).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Taxairs)
				If Not value Then
					SetColumnValue(Columns.Taxairs, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Taxairs, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable Double following the Cf rule: null reads as 0.0, and IndiceHasValue reports or
		''' changes the null state.
		''' </summary>
		<XmlAttribute("Indice")> _
		Public Property Indice() As Double
			Get
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Indice)
				If Not c.HasValue Then
					Return 0.0
				Else
					Return c.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Indice, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property IndiceHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Indice).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Indice)
				If Not value Then
					SetColumnValue(Columns.Indice, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Indice, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable date with the 1900 substitute for null; DatasaiHasValue should be checked
		''' before treating the result as a real date.
		''' </summary>
		<XmlAttribute("Datasai")> _
		Public Property Datasai() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Datasai)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set
				SetColumnValue(Columns.Datasai, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DatasaiHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.Datasai).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Datasai)
				If Not value Then
					SetColumnValue(Columns.Datasai, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Datasai, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable date with the 1900 substitute for null, paired with DatainicHasValue.
		''' </summary>
		<XmlAttribute("Datainic")> _
		Public Property Datainic() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Datainic)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set
				SetColumnValue(Columns.Datainic, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DatainicHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.Datainic).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Datainic)
				If Not value Then
					SetColumnValue(Columns.Datainic, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Datainic, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Text column passed through unchanged.
		''' </summary>
		<XmlAttribute("Obs")> _
		Public Property Obs() As String
			Get
				Return GetColumnValue(Of String)(Columns.Obs)
			End Get
			Set
				SetColumnValue(Columns.Obs, Value)
			End Set
		End Property

		''' <summary>
		''' Nullable integer read as 0 when null; Id_FuncResponsavelHasValue distinguishes a stored
		''' 0 from a null.
		''' </summary>
		<XmlAttribute("Id_FuncResponsavel")> _
		Public Property Id_FuncResponsavel() As Integer
			Get
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_FuncResponsavel)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Id_FuncResponsavel, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Id_FuncResponsavelHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Id_FuncResponsavel).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_FuncResponsavel)
				If Not value Then
					SetColumnValue(Columns.Id_FuncResponsavel, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Id_FuncResponsavel, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable flag read as False when null. ActivoHasValue tells whether the column holds a
		''' value at all, since a stored False and a null give the same result here.
		''' </summary>
		<XmlAttribute("Activo")> _
		Public Property Activo() As Boolean
			Get
				Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo)
				If Not c.HasValue Then
					Return False
				Else
					Return c.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Activo, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ActivoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo)
				If Not value Then
					SetColumnValue(Columns.Activo, Nothing)
				ElseIf value And Not c.HasValue Then
					' Fills a null column with False, so Activo's result is unchanged and only
					' ActivoHasValue turns True.
					SetColumnValue(Columns.Activo, False)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable date with the 1900 substitute for null, paired with DataConcProfHasValue.
		''' </summary>
		<XmlAttribute("DataConcProf")> _
		Public Property DataConcProf() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConcProf)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set
				SetColumnValue(Columns.DataConcProf, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DataConcProfHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConcProf).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConcProf)
				If Not value Then
					SetColumnValue(Columns.DataConcProf, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.DataConcProf, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Text column passed through unchanged.
		''' </summary>
		<XmlAttribute("ProcessoTransferido")> _
		Public Property ProcessoTransferido() As String
			Get
				Return GetColumnValue(Of String)(Columns.ProcessoTransferido)
			End Get
			Set
				SetColumnValue(Columns.ProcessoTransferido, Value)
			End Set
		End Property

		<XmlAttribute("ExoneracaoDR")> _
		Public Property ExoneracaoDR() As String
			Get
				Return GetColumnValue(Of String)(Columns.ExoneracaoDR)
			End Get
			Set
				SetColumnValue(Columns.ExoneracaoDR, Value)
			End Set
		End Property

		''' <summary>
		''' Nullable date with the 1900 substitute for null; ExoneracaoHasValue distinguishes a real
		''' date from the substitute.
		''' </summary>
		<XmlAttribute("Exoneracao")> _
		Public Property Exoneracao() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Exoneracao)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set
				SetColumnValue(Columns.Exoneracao, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ExoneracaoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.Exoneracao).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Exoneracao)
				If Not value Then
					SetColumnValue(Columns.Exoneracao, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Exoneracao, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Text column passed through unchanged.
		''' </summary>
		<XmlAttribute("AposentacaoDR")> _
		Public Property AposentacaoDR() As String
			Get
				Return GetColumnValue(Of String)(Columns.AposentacaoDR)
			End Get
			Set
				SetColumnValue(Columns.AposentacaoDR, Value)
			End Set
		End Property

		''' <summary>
		''' Nullable date with the 1900 substitute for null, paired with AposentacaoDataHasValue.
		''' </summary>
		<XmlAttribute("AposentacaoData")> _
		Public Property AposentacaoData() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.AposentacaoData)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set
				SetColumnValue(Columns.AposentacaoData, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property AposentacaoDataHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.AposentacaoData).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.AposentacaoData)
				If Not value Then
					SetColumnValue(Columns.AposentacaoData, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.AposentacaoData, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable date with the 1900 substitute for null; LimiteIdadeHasValue reports or changes
		''' the null state.
		''' </summary>
		<XmlAttribute("LimiteIdade")> _
		Public Property LimiteIdade() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.LimiteIdade)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set
				SetColumnValue(Columns.LimiteIdade, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property LimiteIdadeHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.LimiteIdade).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.LimiteIdade)
				If Not value Then
					SetColumnValue(Columns.LimiteIdade, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.LimiteIdade, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable date read with the 1900 substitute like the others, but it has no HasValue
		''' companion among these properties. Through this class a null therefore reads as 1 January
		''' 1900, and nothing here can tell that apart from a stored date or set the column back to
		''' null.
		''' </summary>
		<XmlAttribute("Falecimento")> _
		Public Property Falecimento() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Falecimento)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set
				' Assigning Nothing stores DateTime's default value, not a null, because the
				' property is typed DateTime; any assignment leaves the column non-null.
				SetColumnValue(Columns.Falecimento, Value)
			End Set
		End Property

		#End Region

	End Class
End Namespace
