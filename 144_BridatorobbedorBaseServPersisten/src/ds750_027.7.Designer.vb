Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class ds750_027
	Inherits DataSetBase
	
    Partial Public Class _750_027Row
        Inherits DataRowBase
		
        Public ReadOnly Property Perd_RS134c7_Res(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_RS134c7_ResColumn), dt750_027.Perd_RS134c7_ResColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Lim_Prov() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_ProvColumn), dt750_027.Perd_Lim_ProvColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Lim_ProvColumn), value, dt750_027.Perd_Lim_ProvColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Lim_Prov(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_ProvColumn), dt750_027.Perd_Lim_ProvColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Lim_J() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_JColumn), dt750_027.Perd_Lim_JColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Lim_JColumn), value, dt750_027.Perd_Lim_JColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Lim_J(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_JColumn), dt750_027.Perd_Lim_JColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Lim_F() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_FColumn), dt750_027.Perd_Lim_FColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Lim_FColumn), value, dt750_027.Perd_Lim_FColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Lim_F(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_FColumn), dt750_027.Perd_Lim_FColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Lim_G() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_GColumn), dt750_027.Perd_Lim_GColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Lim_GColumn), value, dt750_027.Perd_Lim_GColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Lim_G(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_GColumn), dt750_027.Perd_Lim_GColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Lim_D() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_DColumn), dt750_027.Perd_Lim_DColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Lim_DColumn), value, dt750_027.Perd_Lim_DColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Lim_D(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_DColumn), dt750_027.Perd_Lim_DColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Lim_H() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_HColumn), dt750_027.Perd_Lim_HColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Lim_HColumn), value, dt750_027.Perd_Lim_HColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Lim_H(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_HColumn), dt750_027.Perd_Lim_HColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Lim_Res() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_ResColumn), dt750_027.Perd_Lim_ResColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Lim_ResColumn), value, dt750_027.Perd_Lim_ResColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Lim_Res(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_ResColumn), dt750_027.Perd_Lim_ResColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Piena_Prov() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_ProvColumn), dt750_027.Perd_Piena_ProvColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Piena_ProvColumn), value, dt750_027.Perd_Piena_ProvColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Piena_Prov(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_ProvColumn), dt750_027.Perd_Piena_ProvColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Piena_J() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_JColumn), dt750_027.Perd_Piena_JColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Piena_JColumn), value, dt750_027.Perd_Piena_JColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Piena_J(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_JColumn), dt750_027.Perd_Piena_JColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Piena_F() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_FColumn), dt750_027.Perd_Piena_FColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Piena_FColumn), value, dt750_027.Perd_Piena_FColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Piena_F(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_FColumn), dt750_027.Perd_Piena_FColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Piena_G() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_GColumn), dt750_027.Perd_Piena_GColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Piena_GColumn), value, dt750_027.Perd_Piena_GColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Piena_G(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_GColumn), dt750_027.Perd_Piena_GColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Piena_D() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_DColumn), dt750_027.Perd_Piena_DColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Piena_DColumn), value, dt750_027.Perd_Piena_DColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Piena_D(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_DColumn), dt750_027.Perd_Piena_DColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Piena_H() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_HColumn), dt750_027.Perd_Piena_HColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Piena_HColumn), value, dt750_027.Perd_Piena_HColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Piena_H(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_HColumn), dt750_027.Perd_Piena_HColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Piena_Res() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_ResColumn), dt750_027.Perd_Piena_ResColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Piena_ResColumn), value, dt750_027.Perd_Piena_ResColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Piena_Res(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_ResColumn), dt750_027.Perd_Piena_ResColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TotPerdite1() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite1Column), dt750_027.TotPerdite1Column.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.TotPerdite1Column), value, dt750_027.TotPerdite1Column.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property TotPerdite1(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite1Column), dt750_027.TotPerdite1Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TotPerdite2() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite2Column), dt750_027.TotPerdite2Column.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.TotPerdite2Column), value, dt750_027.TotPerdite2Column.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property TotPerdite2(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite2Column), dt750_027.TotPerdite2Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TotPerdite3() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite3Column), dt750_027.TotPerdite3Column.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.TotPerdite3Column), value, dt750_027.TotPerdite3Column.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property TotPerdite3(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite3Column), dt750_027.TotPerdite3Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TotPerdite4() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite4Column), dt750_027.TotPerdite4Column.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.TotPerdite4Column), value, dt750_027.TotPerdite4Column.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property TotPerdite4(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite4Column), dt750_027.TotPerdite4Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TotPerdite5() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite5Column), dt750_027.TotPerdite5Column.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.TotPerdite5Column), value, dt750_027.TotPerdite5Column.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property TotPerdite5(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite5Column), dt750_027.TotPerdite5Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TotPerdite6() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite6Column), dt750_027.TotPerdite6Column.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.TotPerdite6Column), value, dt750_027.TotPerdite6Column.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property TotPerdite6(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite6Column), dt750_027.TotPerdite6Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TotPerdite7() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite7Column), dt750_027.TotPerdite7Column.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.TotPerdite7Column), value, dt750_027.TotPerdite7Column.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property TotPerdite7(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite7Column), dt750_027.TotPerdite7Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property CalcS5PerdLim() As Short
			Get
				Return Me.GetFieldShort(Me.Item(dt750_027.CalcS5PerdLimColumn), dt750_027.CalcS5PerdLimColumn.ColumnName)
			End Get
			Set(ByVal value As Short)
                Me.SetField(Me.Item(dt750_027.CalcS5PerdLimColumn), value, dt750_027.CalcS5PerdLimColumn.ColumnName)
			End Set
		End Property
		
	End Class
	
End Class
