Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
	Inherits DataSetBase

	Partial Public Class _BIL_008Row
		Inherits DataRowBase

		''' <summary>
		''' Amount accessor. The getter always passes False for the sign flag, so it returns the
		''' value without the negative-sign option. The setter passes the column name along with the
		''' value, so the base class knows which field is being written.
		''' </summary>
		Public Property D18d() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.D18dColumn), Me.dtBIL_008.D18dColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.D18dColumn), value, Me.dtBIL_008.D18dColumn.ColumnName)
			End Set
		End Property
		
		''' <summary>
		''' Read-only overload of the same field. It forwards the caller's bolNegative to
		''' GetFieldlong, so the value can be read with the negative-sign option. Because it takes a
		''' parameter, Visual Basic treats it as a separate overload of D18d. D18d(False) reads
		''' exactly as the parameterless D18d does.
		''' </summary>
		Public ReadOnly Property D18d(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.D18dColumn), Me.dtBIL_008.D18dColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		''' <summary>
		''' Same pattern as D18d: the plain getter reads with the flag set to False, and the
		''' overload below forwards the caller's flag. The Long fields that follow repeat this pair,
		''' and the two getters differ only in the flag they pass.
		''' </summary>
		Public Property D18() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.D18Column), Me.dtBIL_008.D18Column.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.D18Column), value, Me.dtBIL_008.D18Column.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property D18(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.D18Column), Me.dtBIL_008.D18Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property D19a() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.D19aColumn), Me.dtBIL_008.D19aColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.D19aColumn), value, Me.dtBIL_008.D19aColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property D19a(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.D19aColumn), Me.dtBIL_008.D19aColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property D19b() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.D19bColumn), Me.dtBIL_008.D19bColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.D19bColumn), value, Me.dtBIL_008.D19bColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property D19b(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.D19bColumn), Me.dtBIL_008.D19bColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property D19c() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.D19cColumn), Me.dtBIL_008.D19cColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.D19cColumn), value, Me.dtBIL_008.D19cColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property D19c(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.D19cColumn), Me.dtBIL_008.D19cColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property D19d() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.D19dColumn), Me.dtBIL_008.D19dColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.D19dColumn), value, Me.dtBIL_008.D19dColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property D19d(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.D19dColumn), Me.dtBIL_008.D19dColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property D19() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.D19Column), Me.dtBIL_008.D19Column.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.D19Column), value, Me.dtBIL_008.D19Column.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property D19(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.D19Column), Me.dtBIL_008.D19Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property D() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.DColumn), Me.dtBIL_008.DColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.DColumn), value, Me.dtBIL_008.DColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property D(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.DColumn), Me.dtBIL_008.DColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property RisImp() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.RisImpColumn), Me.dtBIL_008.RisImpColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.RisImpColumn), value, Me.dtBIL_008.RisImpColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property RisImp(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.RisImpColumn), Me.dtBIL_008.RisImpColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property E201() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.E201Column), Me.dtBIL_008.E201Column.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.E201Column), value, Me.dtBIL_008.E201Column.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property E201(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.E201Column), Me.dtBIL_008.E201Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property E202() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.E202Column), Me.dtBIL_008.E202Column.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.E202Column), value, Me.dtBIL_008.E202Column.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property E202(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.E202Column), Me.dtBIL_008.E202Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property E203() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.E203Column), Me.dtBIL_008.E203Column.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.E203Column), value, Me.dtBIL_008.E203Column.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property E203(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.E203Column), Me.dtBIL_008.E203Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property E204() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.E204Column), Me.dtBIL_008.E204Column.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.E204Column), value, Me.dtBIL_008.E204Column.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property E204(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.E204Column), Me.dtBIL_008.E204Column.ColumnName, bolNegative)
			End Get
		End Property
		
		''' <summary>
		''' E20 has bridator own column, separate from E201 to E204. Nothing in this row computes it from
		''' those four, so whoever writes them must also set E20.
		''' </summary>
		Public Property E20() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.E20Column), Me.dtBIL_008.E20Column.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.E20Column), value, Me.dtBIL_008.E20Column.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property E20(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.E20Column), Me.dtBIL_008.E20Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property E23() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.E23Column), Me.dtBIL_008.E23Column.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.E23Column), value, Me.dtBIL_008.E23Column.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property E23(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.E23Column), Me.dtBIL_008.E23Column.ColumnName, bolNegative)
			End Get
		End Property
		
		''' <summary>
		''' FILLER07 is read and written like any other amount field, with the same sign option.
		''' </summary>
		Public Property FILLER07() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.FILLER07Column), Me.dtBIL_008.FILLER07Column.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.FILLER07Column), value, Me.dtBIL_008.FILLER07Column.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property FILLER07(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.FILLER07Column), Me.dtBIL_008.FILLER07Column.ColumnName, bolNegative)
			End Get
		End Property
		
		''' <summary>
		''' Short code stored next to the E201 amount, one of four parallel fields for E201 to E204.
		''' It is read through GetFieldShort, which takes no sign flag, so these codes have no
		''' negative-sign overload. The property type is Short to match that getter; changing it
		''' would mean changing both getter and setter.
		''' </summary>
		Public Property E201RipDa() As Short
			Get
				Return Me.GetFieldShort(Me.Item(Me.dtBIL_008.E201RipDaColumn), Me.dtBIL_008.E201RipDaColumn.ColumnName)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.E201RipDaColumn), value, Me.dtBIL_008.E201RipDaColumn.ColumnName)
			End Set
		End Property
		
		''' <summary>
		''' Code for E202, handled like E201RipDa with no sign option.
		''' </summary>
		Public Property E202RipDa() As Short
			Get
				Return Me.GetFieldShort(Me.Item(Me.dtBIL_008.E202RipDaColumn), Me.dtBIL_008.E202RipDaColumn.ColumnName)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.E202RipDaColumn), value, Me.dtBIL_008.E202RipDaColumn.ColumnName)
			End Set
		End Property
		
		''' <summary>
		''' Code for E203, handled like E201RipDa with no sign option.
		''' </summary>
		Public Property E203RipDa() As Short
			Get
				Return Me.GetFieldShort(Me.Item(Me.dtBIL_008.E203RipDaColumn), Me.dtBIL_008.E203RipDaColumn.ColumnName)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.E203RipDaColumn), value, Me.dtBIL_008.E203RipDaColumn.ColumnName)
			End Set
		End Property
		
		''' <summary>
		''' Code for E204, handled like E201RipDa with no sign option.
		''' </summary>
		Public Property E204RipDa() As Short
			Get
				Return Me.GetFieldShort(Me.Item(Me.dtBIL_008.E204RipDaColumn), Me.dtBIL_008.E204RipDaColumn.ColumnName)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.E204RipDaColumn), value, Me.dtBIL_008.E204RipDaColumn.ColumnName)
			End Set
		End Property
		
		Public Property VariaRima() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.VariaRimaColumn), Me.dtBIL_008.VariaRimaColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.VariaRimaColumn), value, Me.dtBIL_008.VariaRimaColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property VariaRima(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.VariaRimaColumn), Me.dtBIL_008.VariaRimaColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TratFine() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.TratFineColumn), Me.dtBIL_008.TratFineColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.TratFineColumn), value, Me.dtBIL_008.TratFineColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property TratFine(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.TratFineColumn), Me.dtBIL_008.TratFineColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property AmmImmobili() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AmmImmobiliColumn), Me.dtBIL_008.AmmImmobiliColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.AmmImmobiliColumn), value, Me.dtBIL_008.AmmImmobiliColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property AmmImmobili(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AmmImmobiliColumn), Me.dtBIL_008.AmmImmobiliColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TitIscriImmo() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.TitIscriImmoColumn), Me.dtBIL_008.TitIscriImmoColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.TitIscriImmoColumn), value, Me.dtBIL_008.TitIscriImmoColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property TitIscriImmo(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.TitIscriImmoColumn), Me.dtBIL_008.TitIscriImmoColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		''' <summary>
		''' Unlike the other Long fields in this row, this one has no overload taking bolNegative.
		''' Callers always get the value read with the flag set to False.
		''' </summary>
		Public Property UtiPerdTerzi() As Long
			Get
				Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.UtiPerdTerziColumn), Me.dtBIL_008.UtiPerdTerziColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me.Item(Me.dtBIL_008.UtiPerdTerziColumn), value, Me.dtBIL_008.UtiPerdTerziColumn.ColumnName)
			End Set
		End Property
		
	End Class
	
End Class
