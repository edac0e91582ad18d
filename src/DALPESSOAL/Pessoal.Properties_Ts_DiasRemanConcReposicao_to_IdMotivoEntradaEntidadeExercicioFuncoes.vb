' Exposes database columns of one record as typed properties through the SubSonic ActiveRecord
' base, where every read goes through GetColumnValue and every write through SetColumnValue on the
' shared column store of the same instance. Nullable numeric and date columns come out as plain
' values, with 0 or 1900-01-01 standing in for a null column, and each has a companion HasValue
' property that reports nullness and can clear the column or give it a default. String columns
' pass straight through with no default substituted. Value properties carry XmlAttribute and the
' HasValue companions carry XmlIgnore, so XML output holds the substituted default where the
' column is null. To store a null, set the value property first and then HasValue False, because
' any later value write stores a non-null value again.
Option Strict Off
Option Explicit On

Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
	Partial Public Class Pessoal
		Inherits ActiveRecord(Of Pessoal)

#Region "Props"
		''' <summary>
		''' Reports and controls whether the nullable Boolean column holds a value. It never reads
		''' or writes the Boolean itself beyond giving a default, so a caller needing True or False
		''' must go through the column's value property.
		''' </summary>
		<XmlIgnore()> _
		Public Property Ts_CumpreModuloArt37ECDHasValue() As Boolean
			Get
				' Tests presence only, so a stored False and a stored True both give True here,
				' and only a null column gives False.
				If MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.Ts_CumpreModuloArt37ECD).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' The current value is read before any write so that setting True can leave an
				' existing value untouched instead of overwriting it.
				Dim c As Nullable(Of Boolean) = MyBase.GetColumnValue(Of Nullable(Of Boolean))(Pessoal.Columns.Ts_CumpreModuloArt37ECD)
				If Not value Then
					' False always clears the column to Nothing, whatever it held, so a stored
					' True is lost and the column reads as null afterwards.
					MyBase.SetColumnValue(Pessoal.Columns.Ts_CumpreModuloArt37ECD, Nothing)
				ElseIf value And Not c.HasValue Then
					' True writes only when the column is null, and then the default is False, not
					' True. If the column already holds True or False, nothing is written. Both
					' operands of And are evaluated, which is harmless here because both are plain
					' Booleans read above.
					MyBase.SetColumnValue(Pessoal.Columns.Ts_CumpreModuloArt37ECD, False)
				End If
			End Set
		End Property

		''' <summary>
		''' Days value stored in a nullable column. The getter maps null to 0, so a stored 0 and a
		''' null column look the same here; only Ts_DiasRemanConcReposicaoHasValue tells them apart.
		''' </summary>
		<XmlAttribute("Ts_DiasRemanConcReposicao")> _
		Public Property Ts_DiasRemanConcReposicao() As Double
			Get
				Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_DiasRemanConcReposicao)
				' For example, a null column returns 0, and a column holding 12.5 returns 12.5
				' unchanged.
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				' Always stores a non-null Double, so assigning 0 makes HasValue True. Clearing
				' needs Ts_DiasRemanConcReposicaoHasValue = False after this write, not before it,
				' or this write replaces the null.
				MyBase.SetColumnValue(Pessoal.Columns.Ts_DiasRemanConcReposicao, value)
			End Set
		End Property

		''' <summary>
		''' Companion that reads or changes nullness of the days column without touching a real
		''' value. Reading is a pure presence test, and writing never overwrites a non-null number.
		''' </summary>
		<XmlIgnore()> _
		Public Property Ts_DiasRemanConcReposicaoHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_DiasRemanConcReposicao).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_DiasRemanConcReposicao)
				' False writes Nothing, so a stored 7 becomes null and the value getter then
				' returns 0.
				If Not value Then
					MyBase.SetColumnValue(Pessoal.Columns.Ts_DiasRemanConcReposicao, Nothing)
				ElseIf value And Not c.HasValue Then
					' True on a null column stores 0. On a column already holding 3.5 nothing is
					' written, so 3.5 survives.
					MyBase.SetColumnValue(Pessoal.Columns.Ts_DiasRemanConcReposicao, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Double column read with 0 in place of null. Because this property is serialized as an
		''' XML attribute while its HasValue companion is ignored, a null column is written out as
		''' 0, and reading that XML back through the setter stores a real 0.
		''' </summary>
		<XmlAttribute("Ts_DiasEmListaProg57Esc")> _
		Public Property Ts_DiasEmListaProg57Esc() As Double
			Get
				Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_DiasEmListaProg57Esc)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				' Stores the given Double as is, with no range check, so negative or fractional
				' day counts are kept.
				MyBase.SetColumnValue(Pessoal.Columns.Ts_DiasEmListaProg57Esc, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Ts_DiasEmListaProg57EscHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_DiasEmListaProg57Esc).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' The value is fetched first only so the True branch can tell whether a default is
				' needed.
				Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_DiasEmListaProg57Esc)
				If Not value Then
					MyBase.SetColumnValue(Pessoal.Columns.Ts_DiasEmListaProg57Esc, Nothing)
				ElseIf value And Not c.HasValue Then
					' Fills a null column with 0 and otherwise leaves the stored number alone, so
					' repeating True has no further effect.
					MyBase.SetColumnValue(Pessoal.Columns.Ts_DiasEmListaProg57Esc, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Days value with the same null-to-0 rule as the other Double columns in this file; check
		''' Ts_DiasNaoUtilDescongHasValue when 0 and "unset" must be told apart.
		''' </summary>
		<XmlAttribute("Ts_DiasNaoUtilDescong")> _
		Public Property Ts_DiasNaoUtilDescong() As Double
			Get
				Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_DiasNaoUtilDescong)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				' Writes a non-null value; nullness of this column can only be restored through
				' Ts_DiasNaoUtilDescongHasValue.
				MyBase.SetColumnValue(Pessoal.Columns.Ts_DiasNaoUtilDescong, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Ts_DiasNaoUtilDescongHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_DiasNaoUtilDescong).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.Ts_DiasNaoUtilDescong)
				If Not value Then
					' Clears the column, after which the getter returns 0 and the companion
					' returns False.
					MyBase.SetColumnValue(Pessoal.Columns.Ts_DiasNaoUtilDescong, Nothing)
				ElseIf value And Not c.HasValue Then
					MyBase.SetColumnValue(Pessoal.Columns.Ts_DiasNaoUtilDescong, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer reference column read with 0 in place of null. Code using it to look up another
		''' record should first test Fk_FuncionarioResponsavelVencHasValue, since 0 is returned both
		''' for a stored 0 and for no value at all.
		''' </summary>
		<XmlAttribute("Fk_FuncionarioResponsavelVenc")> _
		Public Property Fk_FuncionarioResponsavelVenc() As Integer
			Get
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Fk_FuncionarioResponsavelVenc)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Stores the Integer as given. Writing 0 makes the column non-null, which is not
				' the same as clearing it.
				MyBase.SetColumnValue(Pessoal.Columns.Fk_FuncionarioResponsavelVenc, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_FuncionarioResponsavelVencHasValue() As Boolean
			Get
				' Presence test only: null gives False, and any stored integer, 0 included, gives
				' True.
				If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Fk_FuncionarioResponsavelVenc).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Fk_FuncionarioResponsavelVenc)
				If Not value Then
					' Writing False is the only way to set this reference column back to null
					' through the properties shown here.
					MyBase.SetColumnValue(Pessoal.Columns.Fk_FuncionarioResponsavelVenc, Nothing)
				ElseIf value And Not c.HasValue Then
					' True on a null column stores 0, so the column becomes non-null while the
					' getter still returns 0, the same as before.
					MyBase.SetColumnValue(Pessoal.Columns.Fk_FuncionarioResponsavelVenc, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Date column read with 1900-01-01 in place of null. Any stored date of 1900-01-01 is
		''' indistinguishable from null through this getter; use Ts_DataB18002577FHasValue for that.
		''' </summary>
		<XmlAttribute("Ts_DataB18002577F")> _
		Public Property Ts_DataB18002577F() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.Ts_DataB18002577F)
				If Not d.HasValue Then
					' For example, a null column returns 1900-01-01 00:00, and a stored date
					' returns that date with its time part kept.
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set(ByVal value As DateTime)
				' Stores the DateTime as given, including any time of day. Writing 1900-01-01
				' stores a real date rather than null.
				MyBase.SetColumnValue(Pessoal.Columns.Ts_DataB18002577F, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Ts_DataB18002577FHasValue() As Boolean
			Get
				' Presence test only, independent of which date is stored.
				If MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.Ts_DataB18002577F).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.Ts_DataB18002577F)
				If Not value Then
					' False writes Nothing; the value getter then reports the 1900-01-01
					' placeholder.
					MyBase.SetColumnValue(Pessoal.Columns.Ts_DataB18002577F, Nothing)
				ElseIf value And Not c.HasValue Then
					' True on a null column stores the same 1900-01-01 that the getter uses for
					' null, so the value read does not change, but the column becomes non-null and
					' this property turns True.
					MyBase.SetColumnValue(Pessoal.Columns.Ts_DataB18002577F, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Date of the first of four parallel groups, each made of a date, an Indice string and a
		''' Dias count. Each setter writes only its own column, so these properties do not keep the
		''' three values of a group consistent with one another.
		''' </summary>
		<XmlAttribute("Ts_Prog1T_Data")> _
		Public Property Ts_Prog1T_Data() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.Ts_Prog1T_Data)
				If Not d.HasValue Then
					' Null maps to 1900-01-01, which sorts before any real date, so comparisons
					' against it should check Ts_Prog1T_DataHasValue first.
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set(ByVal value As DateTime)
				MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog1T_Data, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Ts_Prog1T_DataHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.Ts_Prog1T_Data).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.Ts_Prog1T_Data)
				If Not value Then
					' Clearing the date leaves the Indice and Dias columns of the same group
					' untouched.
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog1T_Data, Nothing)
				ElseIf value And Not c.HasValue Then
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog1T_Data, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' String column passed through both ways with no default substituted, so it has no
		''' HasValue companion.
		''' </summary>
		<XmlAttribute("Ts_Prog1T_Indice")> _
		Public Property Ts_Prog1T_Indice() As String
			Get
				Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.Ts_Prog1T_Indice)
			End Get
			Set(ByVal value As String)
				MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog1T_Indice, value)
			End Set
		End Property

		''' <summary>
		''' Integer count for the first group, with null read as 0.
		''' </summary>
		<XmlAttribute("Ts_Prog1T_Dias")> _
		Public Property Ts_Prog1T_Dias() As Integer
			Get
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Ts_Prog1T_Dias)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog1T_Dias, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Ts_Prog1T_DiasHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Ts_Prog1T_Dias).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Ts_Prog1T_Dias)
				If Not value Then
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog1T_Dias, Nothing)
				ElseIf value And Not c.HasValue Then
					' Fills a null count with 0 and never changes an existing count.
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog1T_Dias, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Second group date, following the same null-to-1900-01-01 rule as the first group.
		''' </summary>
		<XmlAttribute("Ts_Prog2T_Data")> _
		Public Property Ts_Prog2T_Data() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.Ts_Prog2T_Data)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set(ByVal value As DateTime)
				MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog2T_Data, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Ts_Prog2T_DataHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.Ts_Prog2T_Data).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.Ts_Prog2T_Data)
				If Not value Then
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog2T_Data, Nothing)
				ElseIf value And Not c.HasValue Then
					' A null date becomes the 1900-01-01 placeholder stored as a real value; an
					' existing date is kept.
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog2T_Data, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Second group Indice, a plain pass-through string.
		''' </summary>
		<XmlAttribute("Ts_Prog2T_Indice")> _
		Public Property Ts_Prog2T_Indice() As String
			Get
				Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.Ts_Prog2T_Indice)
			End Get
			Set(ByVal value As String)
				MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog2T_Indice, value)
			End Set
		End Property

		''' <summary>
		''' Second group count, with null read as 0.
		''' </summary>
		<XmlAttribute("Ts_Prog2T_Dias")> _
		Public Property Ts_Prog2T_Dias() As Integer
			Get
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Ts_Prog2T_Dias)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog2T_Dias, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Ts_Prog2T_DiasHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Ts_Prog2T_Dias).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Ts_Prog2T_Dias)
				If Not value Then
					' False clears the count, and the getter then returns 0.
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog2T_Dias, Nothing)
				ElseIf value And Not c.HasValue Then
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog2T_Dias, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Third group date, with null read as 1900-01-01.
		''' </summary>
		<XmlAttribute("Ts_Prog3T_Data")> _
		Public Property Ts_Prog3T_Data() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.Ts_Prog3T_Data)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set(ByVal value As DateTime)
				MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog3T_Data, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Ts_Prog3T_DataHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.Ts_Prog3T_Data).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.Ts_Prog3T_Data)
				If Not value Then
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog3T_Data, Nothing)
				ElseIf value And Not c.HasValue Then
					' Stores the placeholder only when the column is null.
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog3T_Data, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Third group Indice, a pass-through string.
		''' </summary>
		<XmlAttribute("Ts_Prog3T_Indice")> _
		Public Property Ts_Prog3T_Indice() As String
			Get
				Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.Ts_Prog3T_Indice)
			End Get
			Set(ByVal value As String)
				MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog3T_Indice, value)
			End Set
		End Property

		''' <summary>
		''' Third group count, with null read as 0.
		''' </summary>
		<XmlAttribute("Ts_Prog3T_Dias")> _
		Public Property Ts_Prog3T_Dias() As Integer
			Get
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Ts_Prog3T_Dias)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog3T_Dias, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Ts_Prog3T_DiasHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Ts_Prog3T_Dias).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Ts_Prog3T_Dias)
				If Not value Then
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog3T_Dias, Nothing)
				ElseIf value And Not c.HasValue Then
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog3T_Dias, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Fourth and last group date, with null read as 1900-01-01.
		''' </summary>
		<XmlAttribute("Ts_Prog4T_Data")> _
		Public Property Ts_Prog4T_Data() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.Ts_Prog4T_Data)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set(ByVal value As DateTime)
				MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog4T_Data, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Ts_Prog4T_DataHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.Ts_Prog4T_Data).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.Ts_Prog4T_Data)
				If Not value Then
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog4T_Data, Nothing)
				ElseIf value And Not c.HasValue Then
					' As in the other groups, a non-null date is left as is when True is written.
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog4T_Data, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Fourth group Indice, a pass-through string.
		''' </summary>
		<XmlAttribute("Ts_Prog4T_Indice")> _
		Public Property Ts_Prog4T_Indice() As String
			Get
				Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.Ts_Prog4T_Indice)
			End Get
			Set(ByVal value As String)
				MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog4T_Indice, value)
			End Set
		End Property

		''' <summary>
		''' Fourth group count, with null read as 0.
		''' </summary>
		<XmlAttribute("Ts_Prog4T_Dias")> _
		Public Property Ts_Prog4T_Dias() As Integer
			Get
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Ts_Prog4T_Dias)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog4T_Dias, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Ts_Prog4T_DiasHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Ts_Prog4T_Dias).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Ts_Prog4T_Dias)
				If Not value Then
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog4T_Dias, Nothing)
				ElseIf value And Not c.HasValue Then
					' True stores 0 only if the count is null.
					MyBase.SetColumnValue(Pessoal.Columns.Ts_Prog4T_Dias, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' String column stored and returned as given; no check ties its content to the Double
		''' column that follows.
		''' </summary>
		<XmlAttribute("TipoVencimentoMultimoeda")> _
		Public Property TipoVencimentoMultimoeda() As String
			Get
				Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.TipoVencimentoMultimoeda)
			End Get
			Set(ByVal value As String)
				MyBase.SetColumnValue(Pessoal.Columns.TipoVencimentoMultimoeda, value)
			End Set
		End Property

		''' <summary>
		''' Double amount with null read as 0, so an unset amount and a zero amount look the same
		''' unless VencimentoBaseParaVencExtraHasValue is checked.
		''' </summary>
		<XmlAttribute("VencimentoBaseParaVencExtra")> _
		Public Property VencimentoBaseParaVencExtra() As Double
			Get
				Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.VencimentoBaseParaVencExtra)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				' Stores the amount as given, with no rounding or sign check.
				MyBase.SetColumnValue(Pessoal.Columns.VencimentoBaseParaVencExtra, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property VencimentoBaseParaVencExtraHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.VencimentoBaseParaVencExtra).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Double) = MyBase.GetColumnValue(Of Nullable(Of Double))(Pessoal.Columns.VencimentoBaseParaVencExtra)
				If Not value Then
					' Clears the amount to null, after which the getter yields 0.
					MyBase.SetColumnValue(Pessoal.Columns.VencimentoBaseParaVencExtra, Nothing)
				ElseIf value And Not c.HasValue Then
					' True on a null amount stores 0; an existing amount such as 1250.75 is kept.
					MyBase.SetColumnValue(Pessoal.Columns.VencimentoBaseParaVencExtra, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Pass-through string column with no default; an XML attribute is produced only when the
		''' value is not null.
		''' </summary>
		<XmlAttribute("Filiacao1")> _
		Public Property Filiacao1() As String
			Get
				Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.Filiacao1)
			End Get
			Set(ByVal value As String)
				MyBase.SetColumnValue(Pessoal.Columns.Filiacao1, value)
			End Set
		End Property

		''' <summary>
		''' Second pass-through string column of the same kind as Filiacao1, stored separately.
		''' </summary>
		<XmlAttribute("Filiacao2")> _
		Public Property Filiacao2() As String
			Get
				Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.Filiacao2)
			End Get
			Set(ByVal value As String)
				MyBase.SetColumnValue(Pessoal.Columns.Filiacao2, value)
			End Set
		End Property

		''' <summary>
		''' Pass-through text column; the two date columns below are separate and are not updated by
		''' it.
		''' </summary>
		<XmlAttribute("RegCrim_Descricao")> _
		Public Property RegCrim_Descricao() As String
			Get
				Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.RegCrim_Descricao)
			End Get
			Set(ByVal value As String)
				MyBase.SetColumnValue(Pessoal.Columns.RegCrim_Descricao, value)
			End Set
		End Property

		''' <summary>
		''' Issue date, with null read as 1900-01-01.
		''' </summary>
		<XmlAttribute("RegCrim_Emissao")> _
		Public Property RegCrim_Emissao() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.RegCrim_Emissao)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set(ByVal value As DateTime)
				' Stores the date as given; nothing here checks it against RegCrim_Validade.
				MyBase.SetColumnValue(Pessoal.Columns.RegCrim_Emissao, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property RegCrim_EmissaoHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.RegCrim_Emissao).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.RegCrim_Emissao)
				If Not value Then
					MyBase.SetColumnValue(Pessoal.Columns.RegCrim_Emissao, Nothing)
				ElseIf value And Not c.HasValue Then
					' True on a null column stores 1900-01-01, and a set date is never replaced.
					MyBase.SetColumnValue(Pessoal.Columns.RegCrim_Emissao, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Validity date, with null read as 1900-01-01. A comparison such as RegCrim_Validade &lt;
		''' Today is therefore True for a null column, so RegCrim_ValidadeHasValue should be tested
		''' before treating the result as an expiry.
		''' </summary>
		<XmlAttribute("RegCrim_Validade")> _
		Public Property RegCrim_Validade() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.RegCrim_Validade)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set(ByVal value As DateTime)
				MyBase.SetColumnValue(Pessoal.Columns.RegCrim_Validade, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property RegCrim_ValidadeHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.RegCrim_Validade).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.RegCrim_Validade)
				If Not value Then
					' False clears the validity date; the issue date is unaffected.
					MyBase.SetColumnValue(Pessoal.Columns.RegCrim_Validade, Nothing)
				ElseIf value And Not c.HasValue Then
					MyBase.SetColumnValue(Pessoal.Columns.RegCrim_Validade, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Free-text string column, stored and returned as given.
		''' </summary>
		<XmlAttribute("ObservacoesDoHorario")> _
		Public Property ObservacoesDoHorario() As String
			Get
				Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.ObservacoesDoHorario)
			End Get
			Set(ByVal value As String)
				MyBase.SetColumnValue(Pessoal.Columns.ObservacoesDoHorario, value)
			End Set
		End Property

		''' <summary>
		''' Date paired with EscalaoReposicDefinitiva, with null read as 1900-01-01. The two columns
		''' are written independently of each other.
		''' </summary>
		<XmlAttribute("DataReposicDefinitiva")> _
		Public Property DataReposicDefinitiva() As DateTime
			Get
				Dim c As DateTime
				Dim d As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.DataReposicDefinitiva)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set(ByVal value As DateTime)
				MyBase.SetColumnValue(Pessoal.Columns.DataReposicDefinitiva, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DataReposicDefinitivaHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.DataReposicDefinitiva).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal.Columns.DataReposicDefinitiva)
				If Not value Then
					MyBase.SetColumnValue(Pessoal.Columns.DataReposicDefinitiva, Nothing)
				ElseIf value And Not c.HasValue Then
					' Stores the 1900-01-01 placeholder only when the date is null.
					MyBase.SetColumnValue(Pessoal.Columns.DataReposicDefinitiva, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Pass-through string, not validated against DataReposicDefinitiva.
		''' </summary>
		<XmlAttribute("EscalaoReposicDefinitiva")> _
		Public Property EscalaoReposicDefinitiva() As String
			Get
				Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.EscalaoReposicDefinitiva)
			End Get
			Set(ByVal value As String)
				MyBase.SetColumnValue(Pessoal.Columns.EscalaoReposicDefinitiva, value)
			End Set
		End Property

		''' <summary>
		''' Pass-through string column.
		''' </summary>
		<XmlAttribute("Estagio_Instituicao")> _
		Public Property Estagio_Instituicao() As String
			Get
				Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.Estagio_Instituicao)
			End Get
			Set(ByVal value As String)
				MyBase.SetColumnValue(Pessoal.Columns.Estagio_Instituicao, value)
			End Set
		End Property

		''' <summary>
		''' Pass-through string column, still mapped and serialized like the others.
		''' </summary>
		<XmlAttribute("Estagio_NifOrientador_Unused")> _
		Public Property Estagio_NifOrientador_Unused() As String
			Get
				Return MyBase.GetColumnValue(Of String)(Pessoal.Columns.Estagio_NifOrientador_Unused)
			End Get
			Set(ByVal value As String)
				MyBase.SetColumnValue(Pessoal.Columns.Estagio_NifOrientador_Unused, value)
			End Set
		End Property

		''' <summary>
		''' Integer column with null read as 0, and serialized as an XML attribute like the other
		''' value properties.
		''' </summary>
		<XmlAttribute("Estagio_Semestre_Unused")> _
		Public Property Estagio_Semestre_Unused() As Integer
			Get
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Estagio_Semestre_Unused)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				MyBase.SetColumnValue(Pessoal.Columns.Estagio_Semestre_Unused, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Estagio_Semestre_UnusedHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Estagio_Semestre_Unused).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.Estagio_Semestre_Unused)
				If Not value Then
					MyBase.SetColumnValue(Pessoal.Columns.Estagio_Semestre_Unused, Nothing)
				ElseIf value And Not c.HasValue Then
					' True on a null column stores 0; an existing value is kept.
					MyBase.SetColumnValue(Pessoal.Columns.Estagio_Semestre_Unused, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer value with null read as 0, so a degree of 0 and no degree recorded can only be
		''' told apart with GrauIncapacidadeHasValue.
		''' </summary>
		<XmlAttribute("GrauIncapacidade")> _
		Public Property GrauIncapacidade() As Integer
			Get
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.GrauIncapacidade)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Stores the integer as given, with no range check.
				MyBase.SetColumnValue(Pessoal.Columns.GrauIncapacidade, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property GrauIncapacidadeHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.GrauIncapacidade).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.GrauIncapacidade)
				If Not value Then
					MyBase.SetColumnValue(Pessoal.Columns.GrauIncapacidade, Nothing)
				ElseIf value And Not c.HasValue Then
					' Fills a null column with 0 and otherwise leaves the stored degree alone.
					MyBase.SetColumnValue(Pessoal.Columns.GrauIncapacidade, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer identifier column with null read as 0; test
		''' IdMotivoAlteracaoEntidadeOrigemHasValue before using the value as an identifier.
		''' </summary>
		<XmlAttribute("IdMotivoAlteracaoEntidadeOrigem")> _
		Public Property IdMotivoAlteracaoEntidadeOrigem() As Integer
			Get
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.IdMotivoAlteracaoEntidadeOrigem)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				MyBase.SetColumnValue(Pessoal.Columns.IdMotivoAlteracaoEntidadeOrigem, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property IdMotivoAlteracaoEntidadeOrigemHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.IdMotivoAlteracaoEntidadeOrigem).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.IdMotivoAlteracaoEntidadeOrigem)
				If Not value Then
					' Clears the identifier to null, after which the getter returns 0.
					MyBase.SetColumnValue(Pessoal.Columns.IdMotivoAlteracaoEntidadeOrigem, Nothing)
				ElseIf value And Not c.HasValue Then
					MyBase.SetColumnValue(Pessoal.Columns.IdMotivoAlteracaoEntidadeOrigem, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer identifier column, with null read as 0 like the other identifier columns above.
		''' </summary>
		<XmlAttribute("IdMotivoEntradaEntidadeExercicioFuncoes")> _
		Public Property IdMotivoEntradaEntidadeExercicioFuncoes() As Integer
			Get
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.IdMotivoEntradaEntidadeExercicioFuncoes)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Any write, including 0, makes the column non-null.
				MyBase.SetColumnValue(Pessoal.Columns.IdMotivoEntradaEntidadeExercicioFuncoes, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property IdMotivoEntradaEntidadeExercicioFuncoesHasValue() As Boolean
			Get
				If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.IdMotivoEntradaEntidadeExercicioFuncoes).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal.Columns.IdMotivoEntradaEntidadeExercicioFuncoes)
				If Not value Then
					MyBase.SetColumnValue(Pessoal.Columns.IdMotivoEntradaEntidadeExercicioFuncoes, Nothing)
				ElseIf value And Not c.HasValue Then
					' True on a null column stores 0, so the getter output stays 0 while
					' IdMotivoEntradaEntidadeExercicioFuncoesHasValue becomes True.
					MyBase.SetColumnValue(Pessoal.Columns.IdMotivoEntradaEntidadeExercicioFuncoes, 0)
				End If
			End Set
		End Property
#End Region
	End Class
End Namespace
