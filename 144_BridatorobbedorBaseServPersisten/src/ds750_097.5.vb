Imports System
Imports System.Data
Imports Microsoft.VisualBasic

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_097
	Inherits DataSetBase

#Region "********************************** RIGHE DATATABLE  *******************"
	Partial Public Class _750_097Row
		Inherits DataRowBase

#Region "********************************** Property  *******************"
		Public Property FlagRataIL3() As Short
			Get
				' The cell is fetched through the row indexer with the column object, and that
				' column's name is passed alongside. Both must come from the same column, or
				' the helper gets a mismatched value and name.
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIL3Column), dt750_097.FlagRataIL3Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIL3Column), Value, dt750_097.FlagRataIL3Column.ColumnName)
			End Set
		End Property

		Public Property FlagRataIIL3() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIIL3Column), dt750_097.FlagRataIIL3Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIIL3Column), Value, dt750_097.FlagRataIIL3Column.ColumnName)
			End Set
		End Property

		Public Property FlagRataIIIL3() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIIIL3Column), dt750_097.FlagRataIIIL3Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIIIL3Column), Value, dt750_097.FlagRataIIIL3Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Amount properties come in pairs: this read/write form, and a read-only overload that
		''' takes bolNegative. Visual Basic picks between them by argument list, so TotCreCorrL3
		''' with no argument always resolves here.
		''' </summary>
		Public Property TotCreCorrL3() As Long
			Get
				' Passing False means the plain read never asks for the negative sign. Callers
				' that need the signed amount must use the overload below.
				Return MyBase.GetFieldlong(Me(dt750_097.TotCreCorrL3Column), dt750_097.TotCreCorrL3Column.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				' Writing has no sign option, so the Long is stored as given whichever getter
				' is later used to read it.
				MyBase.SetField(Me(dt750_097.TotCreCorrL3Column), Value, dt750_097.TotCreCorrL3Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' This reads the same column as the property above, and only the sign flag passed to
		''' GetFieldlong differs. The two can therefore return different values for one cell.
		''' </summary>
		Public ReadOnly Property TotCreCorrL3(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.TotCreCorrL3Column), dt750_097.TotCreCorrL3Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property CredSpettL3() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.CredSpettL3Column), dt750_097.CredSpettL3Column.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.CredSpettL3Column), Value, dt750_097.CredSpettL3Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property CredSpettL3(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.CredSpettL3Column), dt750_097.CredSpettL3Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Years are held as String, so any ordering or arithmetic on them needs an explicit
		''' conversion by the caller. Comparing them as text only orders correctly while both
		''' values have the same length.
		''' </summary>
		Public Property AnnoPrecL3() As String
			Get
				Return MyBase.GetFieldString(Me(dt750_097.AnnoPrecL3Column), dt750_097.AnnoPrecL3Column.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Me(dt750_097.AnnoPrecL3Column), Value, dt750_097.AnnoPrecL3Column.ColumnName)
			End Set
		End Property

		Public Property AnnoM5() As String
			Get
				Return MyBase.GetFieldString(Me(dt750_097.AnnoM5Column), dt750_097.AnnoM5Column.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Me(dt750_097.AnnoM5Column), Value, dt750_097.AnnoM5Column.ColumnName)
			End Set
		End Property

		Public Property RataIM5() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIM5Column), dt750_097.RataIM5Column.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.RataIM5Column), Value, dt750_097.RataIM5Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property RataIM5(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIM5Column), dt750_097.RataIM5Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property RataIIM5() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIIM5Column), dt750_097.RataIIM5Column.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.RataIIM5Column), Value, dt750_097.RataIIM5Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property RataIIM5(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIIM5Column), dt750_097.RataIIM5Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property RataIIIM5() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIIIM5Column), dt750_097.RataIIIM5Column.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.RataIIIM5Column), Value, dt750_097.RataIIIM5Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property RataIIIM5(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIIIM5Column), dt750_097.RataIIIM5Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Section H4 carries five instalment flags where L3, 3H and TecnL1 carry three. Code
		''' that walks the flags per section must not assume a fixed count.
		''' </summary>
		Public Property FlagRataIH4() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIH4Column), dt750_097.FlagRataIH4Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIH4Column), Value, dt750_097.FlagRataIH4Column.ColumnName)
			End Set
		End Property

		Public Property FlagRataIIH4() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIIH4Column), dt750_097.FlagRataIIH4Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIIH4Column), Value, dt750_097.FlagRataIIH4Column.ColumnName)
			End Set
		End Property

		Public Property FlagRataIIIH4() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIIIH4Column), dt750_097.FlagRataIIIH4Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIIIH4Column), Value, dt750_097.FlagRataIIIH4Column.ColumnName)
			End Set
		End Property

		Public Property FlagRataIVH4() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIVH4Column), dt750_097.FlagRataIVH4Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIVH4Column), Value, dt750_097.FlagRataIVH4Column.ColumnName)
			End Set
		End Property

		Public Property FlagRataVH4() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataVH4Column), dt750_097.FlagRataVH4Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataVH4Column), Value, dt750_097.FlagRataVH4Column.ColumnName)
			End Set
		End Property

		Public Property TotCreCorrH4() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.TotCreCorrH4Column), dt750_097.TotCreCorrH4Column.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.TotCreCorrH4Column), Value, dt750_097.TotCreCorrH4Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property TotCreCorrH4(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.TotCreCorrH4Column), dt750_097.TotCreCorrH4Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property FlagRataI3H() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataI3HColumn), dt750_097.FlagRataI3HColumn.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataI3HColumn), Value, dt750_097.FlagRataI3HColumn.ColumnName)
			End Set
		End Property

		Public Property FlagRataII3H() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataII3HColumn), dt750_097.FlagRataII3HColumn.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataII3HColumn), Value, dt750_097.FlagRataII3HColumn.ColumnName)
			End Set
		End Property

		Public Property FlagRataIII3H() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIII3HColumn), dt750_097.FlagRataIII3HColumn.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIII3HColumn), Value, dt750_097.FlagRataIII3HColumn.ColumnName)
			End Set
		End Property

		Public Property TotCreCorr3H() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.TotCreCorr3HColumn), dt750_097.TotCreCorr3HColumn.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.TotCreCorr3HColumn), Value, dt750_097.TotCreCorr3HColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property TotCreCorr3H(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.TotCreCorr3HColumn), dt750_097.TotCreCorr3HColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' The no-transfer marker is a String, unlike the Short instalment flags. It must be
		''' compared as text, not as a number.
		''' </summary>
		Public Property NoTrasfF243H() As String
			Get
				Return MyBase.GetFieldString(Me(dt750_097.NoTrasfF243HColumn), dt750_097.NoTrasfF243HColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Me(dt750_097.NoTrasfF243HColumn), Value, dt750_097.NoTrasfF243HColumn.ColumnName)
			End Set
		End Property

		Public Property FlagRataITecnL1() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataITecnL1Column), dt750_097.FlagRataITecnL1Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataITecnL1Column), Value, dt750_097.FlagRataITecnL1Column.ColumnName)
			End Set
		End Property

		Public Property FlagRataIITecnL1() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIITecnL1Column), dt750_097.FlagRataIITecnL1Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIITecnL1Column), Value, dt750_097.FlagRataIITecnL1Column.ColumnName)
			End Set
		End Property

		Public Property FlagRataIIITecnL1() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.FlagRataIIITecnL1Column), dt750_097.FlagRataIIITecnL1Column.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.FlagRataIIITecnL1Column), Value, dt750_097.FlagRataIIITecnL1Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' The instalment count is stored in bridator own column, apart from RataI3L, RataII3L and
		''' RataIII3L. Setting it does not change those amounts, and setting them does not
		''' change it.
		''' </summary>
		Public Property NumRate3L() As Short
			Get
				Return MyBase.GetFieldShort(Me(dt750_097.NumRate3LColumn), dt750_097.NumRate3LColumn.ColumnName)
			End Get
			Set(ByVal Value As Short)
				MyBase.SetField(Me(dt750_097.NumRate3LColumn), Value, dt750_097.NumRate3LColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Instalment amounts are Long, while flags and the count are Short. Assigning an
		''' amount to a Short property would have to narrow it, and values outside -32768..32767
		''' would overflow.
		''' </summary>
		Public Property RataI3L() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataI3LColumn), dt750_097.RataI3LColumn.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.RataI3LColumn), Value, dt750_097.RataI3LColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property RataI3L(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataI3LColumn), dt750_097.RataI3LColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property RataII3L() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataII3LColumn), dt750_097.RataII3LColumn.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.RataII3LColumn), Value, dt750_097.RataII3LColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property RataII3L(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataII3LColumn), dt750_097.RataII3LColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property RataIII3L() As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIII3LColumn), dt750_097.RataIII3LColumn.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				MyBase.SetField(Me(dt750_097.RataIII3LColumn), Value, dt750_097.RataIII3LColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property RataIII3L(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(dt750_097.RataIII3LColumn), dt750_097.RataIII3LColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property Anno3L() As String
			Get
				Return MyBase.GetFieldString(Me(dt750_097.Anno3LColumn), dt750_097.Anno3LColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Me(dt750_097.Anno3LColumn), Value, dt750_097.Anno3LColumn.ColumnName)
			End Set
		End Property

		Public Property NoTrasfF243L() As String
			Get
				Return MyBase.GetFieldString(Me(dt750_097.NoTrasfF243LColumn), dt750_097.NoTrasfF243LColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Me(dt750_097.NoTrasfF243LColumn), Value, dt750_097.NoTrasfF243LColumn.ColumnName)
			End Set
		End Property

#End Region

	End Class

#End Region

End Class
