Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_031

	Inherits DataSetBase

	Partial Public Class _750_031Row
		Inherits DataRowBase

		''' <summary>
		''' Whole-number accessor pair for EC2_Dec. Conversion and null handling for the cell happen
		''' inside the DataRowBase helpers, which get the column name with each call, not in this
		''' class.
		''' </summary>
		Public Property EC2_Dec() As Long
			Set(ByVal Value As Long)
				' The first argument is the current cell value, not the column. If SetField
				' declares that parameter ByRef, Visual Basic copies bridator final value back into
				' Me(column) after the call.
				SetField(Me(Me.dt750_031.EC2_DecColumn), Value, Me.dt750_031.EC2_DecColumn.ColumnName)
			End Set

			Get

				' The raw cell is read into a local so GetFieldLong works on obj rather than
				' directly on the row.
				Dim obj As Object = Me(Me.dt750_031.EC2_DecColumn)
				' Assigning to the property name sets the return value and does not call the
				' setter. Passing False makes this read identical to EC2_Dec(False).
				EC2_Dec = GetFieldLong(obj, Me.dt750_031.EC2_DecColumn.ColumnName, False)
				' The getter ends with a write: obj goes back into the column, so any value
				' GetFieldLong placed in obj through a ByRef parameter is kept. Because of this
				' write, every read raises the table's ColumnChanging and ColumnChanged events.
				Me(Me.dt750_031.EC2_DecColumn) = obj


			End Get

		End Property

		''' <summary>
		''' This overload is selected by bridator argument alone, so EC2_Dec and EC2_Dec(True) are
		''' different members under one name. It is read-only, so writes always go through the
		''' parameterless property.
		''' </summary>
		Public ReadOnly Property EC2_Dec(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC2_DecColumn)
				' bolNegative is passed to GetFieldLong unchanged. This is the only difference
				' from the parameterless getter.
				EC2_Dec = GetFieldLong(obj, Me.dt750_031.EC2_DecColumn.ColumnName, bolNegative)
				' Same write-back as the parameterless getter, so this overload also writes the
				' column on every read.
				Me(Me.dt750_031.EC2_DecColumn) = obj


			End Get

		End Property

		''' <summary>
		''' The setter and both getters must name the same column. A mismatch in any one of the
		''' three would read one field and write another.
		''' </summary>
		Public Property EC2_ValCiv() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC2_ValCivColumn), Value, Me.dt750_031.EC2_ValCivColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC2_ValCivColumn)
				EC2_ValCiv = GetFieldLong(obj, Me.dt750_031.EC2_ValCivColumn.ColumnName, False)
				' Removing this write-back would lose any value GetFieldLong left in obj, while
				' the returned number would still reflect it.
				Me(Me.dt750_031.EC2_ValCivColumn) = obj


			End Get

		End Property

		''' <summary>
		''' With False this returns what the parameterless EC2_ValCiv returns.
		''' </summary>
		Public ReadOnly Property EC2_ValCiv(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC2_ValCivColumn)
				EC2_ValCiv = GetFieldLong(obj, Me.dt750_031.EC2_ValCivColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC2_ValCivColumn) = obj


			End Get

		End Property

		''' <summary>
		''' Same pattern as EC2_Dec: SetField on write, GetFieldLong with False plus write-back on
		''' read.
		''' </summary>
		Public Property EC2_ValFis() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC2_ValFisColumn), Value, Me.dt750_031.EC2_ValFisColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC2_ValFisColumn)
				EC2_ValFis = GetFieldLong(obj, Me.dt750_031.EC2_ValFisColumn.ColumnName, False)
				Me(Me.dt750_031.EC2_ValFisColumn) = obj


			End Get

		End Property

		''' <summary>
		''' The flag reaches GetFieldLong only here and in the other bolNegative overloads. The
		''' parameterless getters always pass False.
		''' </summary>
		Public ReadOnly Property EC2_ValFis(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC2_ValFisColumn)
				EC2_ValFis = GetFieldLong(obj, Me.dt750_031.EC2_ValFisColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC2_ValFisColumn) = obj


			End Get

		End Property

		''' <summary>
		''' Last EC2 field. The EC2 group has no EccPreg property in this class.
		''' </summary>
		Public Property EC2_EccResidua() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC2_EccResiduaColumn), Value, Me.dt750_031.EC2_EccResiduaColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC2_EccResiduaColumn)
				EC2_EccResidua = GetFieldLong(obj, Me.dt750_031.EC2_EccResiduaColumn.ColumnName, False)
				Me(Me.dt750_031.EC2_EccResiduaColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC2_EccResidua(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC2_EccResiduaColumn)
				EC2_EccResidua = GetFieldLong(obj, Me.dt750_031.EC2_EccResiduaColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC2_EccResiduaColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC3 fields come in the order EccPreg, Dec, ValCiv, ValFis, EccResidua, and EC4 and EC5
		''' repeat that order. Each field has a read/write property and a bolNegative read-only
		''' overload.
		''' </summary>
		Public Property EC3_EccPreg() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC3_EccPregColumn), Value, Me.dt750_031.EC3_EccPregColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_EccPregColumn)
				EC3_EccPreg = GetFieldLong(obj, Me.dt750_031.EC3_EccPregColumn.ColumnName, False)
				Me(Me.dt750_031.EC3_EccPregColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC3_EccPreg(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_EccPregColumn)
				EC3_EccPreg = GetFieldLong(obj, Me.dt750_031.EC3_EccPregColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC3_EccPregColumn) = obj


			End Get

		End Property

		Public Property EC3_Dec() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC3_DecColumn), Value, Me.dt750_031.EC3_DecColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_DecColumn)
				EC3_Dec = GetFieldLong(obj, Me.dt750_031.EC3_DecColumn.ColumnName, False)
				' As in every getter, the column is rewritten with obj even when the caller only
				' reads.
				Me(Me.dt750_031.EC3_DecColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC3_Dec(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_DecColumn)
				EC3_Dec = GetFieldLong(obj, Me.dt750_031.EC3_DecColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC3_DecColumn) = obj


			End Get

		End Property

		Public Property EC3_ValCiv() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC3_ValCivColumn), Value, Me.dt750_031.EC3_ValCivColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_ValCivColumn)
				EC3_ValCiv = GetFieldLong(obj, Me.dt750_031.EC3_ValCivColumn.ColumnName, False)
				Me(Me.dt750_031.EC3_ValCivColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC3_ValCiv(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_ValCivColumn)
				EC3_ValCiv = GetFieldLong(obj, Me.dt750_031.EC3_ValCivColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC3_ValCivColumn) = obj


			End Get

		End Property

		Public Property EC3_ValFis() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC3_ValFisColumn), Value, Me.dt750_031.EC3_ValFisColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_ValFisColumn)
				EC3_ValFis = GetFieldLong(obj, Me.dt750_031.EC3_ValFisColumn.ColumnName, False)
				Me(Me.dt750_031.EC3_ValFisColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC3_ValFis(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_ValFisColumn)
				EC3_ValFis = GetFieldLong(obj, Me.dt750_031.EC3_ValFisColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC3_ValFisColumn) = obj


			End Get

		End Property

		''' <summary>
		''' Each period keeps bridator own EccResidua column, and nothing in this class links one
		''' period's value to another's.
		''' </summary>
		Public Property EC3_EccResidua() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC3_EccResiduaColumn), Value, Me.dt750_031.EC3_EccResiduaColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_EccResiduaColumn)
				EC3_EccResidua = GetFieldLong(obj, Me.dt750_031.EC3_EccResiduaColumn.ColumnName, False)
				Me(Me.dt750_031.EC3_EccResiduaColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC3_EccResidua(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC3_EccResiduaColumn)
				EC3_EccResidua = GetFieldLong(obj, Me.dt750_031.EC3_EccResiduaColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC3_EccResiduaColumn) = obj


			End Get

		End Property

		''' <summary>
		''' Same five-field layout as EC3, bound to the EC4 columns.
		''' </summary>
		Public Property EC4_EccPreg() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC4_EccPregColumn), Value, Me.dt750_031.EC4_EccPregColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_EccPregColumn)
				EC4_EccPreg = GetFieldLong(obj, Me.dt750_031.EC4_EccPregColumn.ColumnName, False)
				Me(Me.dt750_031.EC4_EccPregColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC4_EccPreg(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_EccPregColumn)
				EC4_EccPreg = GetFieldLong(obj, Me.dt750_031.EC4_EccPregColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC4_EccPregColumn) = obj


			End Get

		End Property

		Public Property EC4_Dec() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC4_DecColumn), Value, Me.dt750_031.EC4_DecColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_DecColumn)
				EC4_Dec = GetFieldLong(obj, Me.dt750_031.EC4_DecColumn.ColumnName, False)
				Me(Me.dt750_031.EC4_DecColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC4_Dec(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_DecColumn)
				EC4_Dec = GetFieldLong(obj, Me.dt750_031.EC4_DecColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC4_DecColumn) = obj


			End Get

		End Property

		Public Property EC4_ValCiv() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC4_ValCivColumn), Value, Me.dt750_031.EC4_ValCivColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_ValCivColumn)
				EC4_ValCiv = GetFieldLong(obj, Me.dt750_031.EC4_ValCivColumn.ColumnName, False)
				Me(Me.dt750_031.EC4_ValCivColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC4_ValCiv(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_ValCivColumn)
				EC4_ValCiv = GetFieldLong(obj, Me.dt750_031.EC4_ValCivColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC4_ValCivColumn) = obj


			End Get

		End Property

		Public Property EC4_ValFis() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC4_ValFisColumn), Value, Me.dt750_031.EC4_ValFisColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_ValFisColumn)
				EC4_ValFis = GetFieldLong(obj, Me.dt750_031.EC4_ValFisColumn.ColumnName, False)
				Me(Me.dt750_031.EC4_ValFisColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC4_ValFis(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_ValFisColumn)
				EC4_ValFis = GetFieldLong(obj, Me.dt750_031.EC4_ValFisColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC4_ValFisColumn) = obj


			End Get

		End Property

		Public Property EC4_EccResidua() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC4_EccResiduaColumn), Value, Me.dt750_031.EC4_EccResiduaColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_EccResiduaColumn)
				EC4_EccResidua = GetFieldLong(obj, Me.dt750_031.EC4_EccResiduaColumn.ColumnName, False)
				Me(Me.dt750_031.EC4_EccResiduaColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC4_EccResidua(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC4_EccResiduaColumn)
				EC4_EccResidua = GetFieldLong(obj, Me.dt750_031.EC4_EccResiduaColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC4_EccResiduaColumn) = obj


			End Get

		End Property

		''' <summary>
		''' Same five-field layout as EC3, bound to the EC5 columns.
		''' </summary>
		Public Property EC5_EccPreg() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC5_EccPregColumn), Value, Me.dt750_031.EC5_EccPregColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_EccPregColumn)
				EC5_EccPreg = GetFieldLong(obj, Me.dt750_031.EC5_EccPregColumn.ColumnName, False)
				Me(Me.dt750_031.EC5_EccPregColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC5_EccPreg(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_EccPregColumn)
				EC5_EccPreg = GetFieldLong(obj, Me.dt750_031.EC5_EccPregColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC5_EccPregColumn) = obj


			End Get

		End Property

		Public Property EC5_Dec() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC5_DecColumn), Value, Me.dt750_031.EC5_DecColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_DecColumn)
				EC5_Dec = GetFieldLong(obj, Me.dt750_031.EC5_DecColumn.ColumnName, False)
				Me(Me.dt750_031.EC5_DecColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC5_Dec(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_DecColumn)
				EC5_Dec = GetFieldLong(obj, Me.dt750_031.EC5_DecColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC5_DecColumn) = obj


			End Get

		End Property

		Public Property EC5_ValCiv() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC5_ValCivColumn), Value, Me.dt750_031.EC5_ValCivColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_ValCivColumn)
				EC5_ValCiv = GetFieldLong(obj, Me.dt750_031.EC5_ValCivColumn.ColumnName, False)
				Me(Me.dt750_031.EC5_ValCivColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC5_ValCiv(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_ValCivColumn)
				EC5_ValCiv = GetFieldLong(obj, Me.dt750_031.EC5_ValCivColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC5_ValCivColumn) = obj


			End Get

		End Property

		Public Property EC5_ValFis() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC5_ValFisColumn), Value, Me.dt750_031.EC5_ValFisColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_ValFisColumn)
				EC5_ValFis = GetFieldLong(obj, Me.dt750_031.EC5_ValFisColumn.ColumnName, False)
				Me(Me.dt750_031.EC5_ValFisColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC5_ValFis(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_ValFisColumn)
				EC5_ValFis = GetFieldLong(obj, Me.dt750_031.EC5_ValFisColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC5_ValFisColumn) = obj


			End Get

		End Property

		Public Property EC5_EccResidua() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC5_EccResiduaColumn), Value, Me.dt750_031.EC5_EccResiduaColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_EccResiduaColumn)
				EC5_EccResidua = GetFieldLong(obj, Me.dt750_031.EC5_EccResiduaColumn.ColumnName, False)
				Me(Me.dt750_031.EC5_EccResiduaColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC5_EccResidua(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC5_EccResiduaColumn)
				EC5_EccResidua = GetFieldLong(obj, Me.dt750_031.EC5_EccResiduaColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC5_EccResiduaColumn) = obj


			End Get

		End Property

		''' <summary>
		''' EC6 follows the same field order through EC6_ValCiv.
		''' </summary>
		Public Property EC6_EccPreg() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC6_EccPregColumn), Value, Me.dt750_031.EC6_EccPregColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC6_EccPregColumn)
				EC6_EccPreg = GetFieldLong(obj, Me.dt750_031.EC6_EccPregColumn.ColumnName, False)
				Me(Me.dt750_031.EC6_EccPregColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC6_EccPreg(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC6_EccPregColumn)
				EC6_EccPreg = GetFieldLong(obj, Me.dt750_031.EC6_EccPregColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC6_EccPregColumn) = obj


			End Get

		End Property

		Public Property EC6_Dec() As Long
			Set(ByVal Value As Long)
				SetField(Me(Me.dt750_031.EC6_DecColumn), Value, Me.dt750_031.EC6_DecColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC6_DecColumn)
				EC6_Dec = GetFieldLong(obj, Me.dt750_031.EC6_DecColumn.ColumnName, False)
				Me(Me.dt750_031.EC6_DecColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC6_Dec(ByVal bolNegative As Boolean) As Long
			Get

				Dim obj As Object = Me(Me.dt750_031.EC6_DecColumn)
				EC6_Dec = GetFieldLong(obj, Me.dt750_031.EC6_DecColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC6_DecColumn) = obj


			End Get

		End Property

		Public Property EC6_ValCiv() As Long
			Set(ByVal Value As Long)
				' Any Long reaches SetField as given; this property applies no range check of bridator
				' own.
				SetField(Me(Me.dt750_031.EC6_ValCivColumn), Value, Me.dt750_031.EC6_ValCivColumn.ColumnName)
			End Set

			Get

				Dim obj As Object = Me(Me.dt750_031.EC6_ValCivColumn)
				EC6_ValCiv = GetFieldLong(obj, Me.dt750_031.EC6_ValCivColumn.ColumnName, False)
				Me(Me.dt750_031.EC6_ValCivColumn) = obj


			End Get

		End Property

		Public ReadOnly Property EC6_ValCiv(ByVal bolNegative As Boolean) As Long
			Get

				' With the bolNegative overloads, a read-only caller still causes a column write
				' through the line below.
				Dim obj As Object = Me(Me.dt750_031.EC6_ValCivColumn)
				EC6_ValCiv = GetFieldLong(obj, Me.dt750_031.EC6_ValCivColumn.ColumnName, bolNegative)
				Me(Me.dt750_031.EC6_ValCivColumn) = obj


			End Get

		End Property

	End Class

End Class
