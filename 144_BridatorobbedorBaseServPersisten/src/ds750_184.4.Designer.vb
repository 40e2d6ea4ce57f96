Option Strict Off
Option Explicit On

Imports System

Partial Public Class ds750_184
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
	
    Partial Public Class _750_184Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
		
		Public ReadOnly Property S22_R1_UtDistr(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S22_R1_UtDistrColumn), Me.dt750_184.S22_R1_UtDistrColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S24_c1Num() As Short
			Get
				Return MyBase.GetFieldShort(Me(Me.dt750_184.S24_c1NumColumn), Me.dt750_184.S24_c1NumColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S24_c1NumColumn), value, Me.dt750_184.S24_c1NumColumn.ColumnName)
			End Set
		End Property
		
		Public Property S24_c2Imp() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S24_c2ImpColumn), Me.dt750_184.S24_c2ImpColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S24_c2ImpColumn), value, Me.dt750_184.S24_c2ImpColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S24_c2Imp(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S24_c2ImpColumn), Me.dt750_184.S24_c2ImpColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S24_c3Num() As Short
			Get
				Return MyBase.GetFieldShort(Me(Me.dt750_184.S24_c3NumColumn), Me.dt750_184.S24_c3NumColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S24_c3NumColumn), value, Me.dt750_184.S24_c3NumColumn.ColumnName)
			End Set
		End Property
		
		Public Property S24_c4Imp() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S24_c4ImpColumn), Me.dt750_184.S24_c4ImpColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S24_c4ImpColumn), value, Me.dt750_184.S24_c4ImpColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S24_c4Imp(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S24_c4ImpColumn), Me.dt750_184.S24_c4ImpColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S25_c1Num() As Short
			Get
				Return MyBase.GetFieldShort(Me(Me.dt750_184.S25_c1NumColumn), Me.dt750_184.S25_c1NumColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S25_c1NumColumn), value, Me.dt750_184.S25_c1NumColumn.ColumnName)
			End Set
		End Property
		
		Public Property S25_c2Imp() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S25_c2ImpColumn), Me.dt750_184.S25_c2ImpColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S25_c2ImpColumn), value, Me.dt750_184.S25_c2ImpColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S25_c2Imp(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S25_c2ImpColumn), Me.dt750_184.S25_c2ImpColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S25_c3Num() As Short
			Get
				Return MyBase.GetFieldShort(Me(Me.dt750_184.S25_c3NumColumn), Me.dt750_184.S25_c3NumColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S25_c3NumColumn), value, Me.dt750_184.S25_c3NumColumn.ColumnName)
			End Set
		End Property
		
		Public Property S25_c4Imp() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S25_c4ImpColumn), Me.dt750_184.S25_c4ImpColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S25_c4ImpColumn), value, Me.dt750_184.S25_c4ImpColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S25_c4Imp(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S25_c4ImpColumn), Me.dt750_184.S25_c4ImpColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S26SpNewCostResiduo() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S26SpNewCostResiduoColumn), Me.dt750_184.S26SpNewCostResiduoColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S26SpNewCostResiduoColumn), value, Me.dt750_184.S26SpNewCostResiduoColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S26SpNewCostResiduo(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S26SpNewCostResiduoColumn), Me.dt750_184.S26SpNewCostResiduoColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S27VoceBilancio() As String
			Get
				Return MyBase.GetFieldString(Me(Me.dt750_184.S27VoceBilancioColumn), Me.dt750_184.S27VoceBilancioColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S27VoceBilancioColumn), value, Me.dt750_184.S27VoceBilancioColumn.ColumnName)
			End Set
		End Property
		
		Public Property S27ValIni() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27ValIniColumn), Me.dt750_184.S27ValIniColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S27ValIniColumn), value, Me.dt750_184.S27ValIniColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S27ValIni(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27ValIniColumn), Me.dt750_184.S27ValIniColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S27Incr() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27IncrColumn), Me.dt750_184.S27IncrColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S27IncrColumn), value, Me.dt750_184.S27IncrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S27Incr(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27IncrColumn), Me.dt750_184.S27IncrColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S27Decr() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27DecrColumn), Me.dt750_184.S27DecrColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S27DecrColumn), value, Me.dt750_184.S27DecrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S27Decr(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27DecrColumn), Me.dt750_184.S27DecrColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S27ValFin() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27ValFinColumn), Me.dt750_184.S27ValFinColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S27ValFinColumn), value, Me.dt750_184.S27ValFinColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S27ValFin(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27ValFinColumn), Me.dt750_184.S27ValFinColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S28VoceBilancio() As String
			Get
				Return MyBase.GetFieldString(Me(Me.dt750_184.S28VoceBilancioColumn), Me.dt750_184.S28VoceBilancioColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S28VoceBilancioColumn), value, Me.dt750_184.S28VoceBilancioColumn.ColumnName)
			End Set
		End Property
		
		Public Property S28ValIni() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28ValIniColumn), Me.dt750_184.S28ValIniColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S28ValIniColumn), value, Me.dt750_184.S28ValIniColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S28ValIni(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28ValIniColumn), Me.dt750_184.S28ValIniColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S28Incr() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28IncrColumn), Me.dt750_184.S28IncrColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S28IncrColumn), value, Me.dt750_184.S28IncrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S28Incr(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28IncrColumn), Me.dt750_184.S28IncrColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S28Decr() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28DecrColumn), Me.dt750_184.S28DecrColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S28DecrColumn), value, Me.dt750_184.S28DecrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S28Decr(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28DecrColumn), Me.dt750_184.S28DecrColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S28ValFin() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28ValFinColumn), Me.dt750_184.S28ValFinColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S28ValFinColumn), value, Me.dt750_184.S28ValFinColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S28ValFin(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28ValFinColumn), Me.dt750_184.S28ValFinColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S29VoceBilancio() As String
			Get
				Return MyBase.GetFieldString(Me(Me.dt750_184.S29VoceBilancioColumn), Me.dt750_184.S29VoceBilancioColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S29VoceBilancioColumn), value, Me.dt750_184.S29VoceBilancioColumn.ColumnName)
			End Set
		End Property
		
		Public Property S29ValIni() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29ValIniColumn), Me.dt750_184.S29ValIniColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S29ValIniColumn), value, Me.dt750_184.S29ValIniColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S29ValIni(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29ValIniColumn), Me.dt750_184.S29ValIniColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S29Incr() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29IncrColumn), Me.dt750_184.S29IncrColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S29IncrColumn), value, Me.dt750_184.S29IncrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S29Incr(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29IncrColumn), Me.dt750_184.S29IncrColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S29Decr() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29DecrColumn), Me.dt750_184.S29DecrColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S29DecrColumn), value, Me.dt750_184.S29DecrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S29Decr(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29DecrColumn), Me.dt750_184.S29DecrColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S29ValFin() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29ValFinColumn), Me.dt750_184.S29ValFinColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S29ValFinColumn), value, Me.dt750_184.S29ValFinColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S29ValFin(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29ValFinColumn), Me.dt750_184.S29ValFinColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S30VoceBilancio() As String
			Get
				Return MyBase.GetFieldString(Me(Me.dt750_184.S30VoceBilancioColumn), Me.dt750_184.S30VoceBilancioColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S30VoceBilancioColumn), value, Me.dt750_184.S30VoceBilancioColumn.ColumnName)
			End Set
		End Property
		
	End Class
	
End Class
