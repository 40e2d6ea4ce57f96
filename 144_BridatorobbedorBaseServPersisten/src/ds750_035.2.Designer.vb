Partial Public Class ds750_035
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

	Partial Public Class _750_035Row
		Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
		
		Public Property QSez23C() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.QSez23CColumn), Me.dt750_035.QSez23CColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.QSez23CColumn), value, Me.dt750_035.QSez23CColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property QSez23C( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.QSez23CColumn), Me.dt750_035.QSez23CColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Ecc_Comp() As Long
			Get
				Return Me.GetFieldlong(Me(Me.dt750_035.Ecc_CompColumn), Me.dt750_035.Ecc_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.Ecc_CompColumn), value, Me.dt750_035.Ecc_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property Ecc_Comp( ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me(Me.dt750_035.Ecc_CompColumn), Me.dt750_035.Ecc_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_Irap_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_Irap_CompColumn), Me.dt750_035.I_Irap_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_Irap_CompColumn), value, Me.dt750_035.I_Irap_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_Irap_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_Irap_CompColumn), Me.dt750_035.I_Irap_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_T_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_T_CompColumn), Me.dt750_035.I_T_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_T_CompColumn), value, Me.dt750_035.I_T_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_T_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_T_CompColumn), Me.dt750_035.I_T_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_TSez7_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_TSez7_CompColumn), Me.dt750_035.I_TSez7_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_TSez7_CompColumn), value, Me.dt750_035.I_TSez7_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_TSez7_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_TSez7_CompColumn), Me.dt750_035.I_TSez7_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_MSez7_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_MSez7_CompColumn), Me.dt750_035.I_MSez7_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_MSez7_CompColumn), value, Me.dt750_035.I_MSez7_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_MSez7_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_MSez7_CompColumn), Me.dt750_035.I_MSez7_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez3_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez3_CompColumn), Me.dt750_035.I_QSez3_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez3_CompColumn), value, Me.dt750_035.I_QSez3_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez3_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez3_CompColumn), Me.dt750_035.I_QSez3_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez4_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez4_CompColumn), Me.dt750_035.I_QSez4_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez4_CompColumn), value, Me.dt750_035.I_QSez4_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez4_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez4_CompColumn), Me.dt750_035.I_QSez4_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez6A_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6A_CompColumn), Me.dt750_035.I_QSez6A_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez6A_CompColumn), value, Me.dt750_035.I_QSez6A_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez6A_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6A_CompColumn), Me.dt750_035.I_QSez6A_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez6BQ25c4_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ25c4_CompColumn), Me.dt750_035.I_QSez6BQ25c4_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez6BQ25c4_CompColumn), value, Me.dt750_035.I_QSez6BQ25c4_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez6BQ25c4_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ25c4_CompColumn), Me.dt750_035.I_QSez6BQ25c4_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez6BQ25c6_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ25c6_CompColumn), Me.dt750_035.I_QSez6BQ25c6_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez6BQ25c6_CompColumn), value, Me.dt750_035.I_QSez6BQ25c6_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez6BQ25c6_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ25c6_CompColumn), Me.dt750_035.I_QSez6BQ25c6_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez6BQ28_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ28_CompColumn), Me.dt750_035.I_QSez6BQ28_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez6BQ28_CompColumn), value, Me.dt750_035.I_QSez6BQ28_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez6BQ28_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ28_CompColumn), Me.dt750_035.I_QSez6BQ28_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_Etica_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_Etica_CompColumn), Me.dt750_035.I_Etica_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_Etica_CompColumn), value, Me.dt750_035.I_Etica_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_Etica_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_Etica_CompColumn), Me.dt750_035.I_Etica_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez20_Comp() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez20_CompColumn), Me.dt750_035.I_QSez20_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez20_CompColumn), value, Me.dt750_035.I_QSez20_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez20_Comp( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez20_CompColumn), Me.dt750_035.I_QSez20_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez23AB() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez23ABColumn), Me.dt750_035.I_QSez23ABColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez23ABColumn), value, Me.dt750_035.I_QSez23ABColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez23AB( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez23ABColumn), Me.dt750_035.I_QSez23ABColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_QSez23C() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez23CColumn), Me.dt750_035.I_QSez23CColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_QSez23CColumn), value, Me.dt750_035.I_QSez23CColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_QSez23C( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez23CColumn), Me.dt750_035.I_QSez23CColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property I_Ecc_Comp() As Long
			Get
				Return Me.GetFieldlong(Me(Me.dt750_035.I_Ecc_CompColumn), Me.dt750_035.I_Ecc_CompColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.I_Ecc_CompColumn), value, Me.dt750_035.I_Ecc_CompColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property I_Ecc_Comp( ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me(Me.dt750_035.I_Ecc_CompColumn), Me.dt750_035.I_Ecc_CompColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property SalIVAFE() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.SalIVAFEColumn), Me.dt750_035.SalIVAFEColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.SalIVAFEColumn), value, Me.dt750_035.SalIVAFEColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property SalIVAFE( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.SalIVAFEColumn), Me.dt750_035.SalIVAFEColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Acc1IVAFE() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.Acc1IVAFEColumn), Me.dt750_035.Acc1IVAFEColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.Acc1IVAFEColumn), value, Me.dt750_035.Acc1IVAFEColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property Acc1IVAFE( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.Acc1IVAFEColumn), Me.dt750_035.Acc1IVAFEColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property SalIVIE() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.SalIVIEColumn), Me.dt750_035.SalIVIEColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.SalIVIEColumn), value, Me.dt750_035.SalIVIEColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property SalIVIE( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.SalIVIEColumn), Me.dt750_035.SalIVIEColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Acc1IVIE() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.Acc1IVIEColumn), Me.dt750_035.Acc1IVIEColumn.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.Acc1IVIEColumn), value, Me.dt750_035.Acc1IVIEColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property Acc1IVIE( ByVal bolNegative As Boolean) As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.Acc1IVIEColumn), Me.dt750_035.Acc1IVIEColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property QSez24Q102() As Decimal
			Get
				Return Me.GetFieldDec(Me(Me.dt750_035.QSez24Q102Column), Me.dt750_035.QSez24Q102Column.ColumnName, False)
			End Get
			Set
				Me.SetField(Me(Me.dt750_035.QSez24Q102Column), value, Me.dt750_035.QSez24Q102Column.ColumnName)
			End Set
		End Property
    End Class
End Class
