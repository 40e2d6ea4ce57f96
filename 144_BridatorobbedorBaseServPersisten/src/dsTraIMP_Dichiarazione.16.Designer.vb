Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraIMP_Dichiarazione
	Inherits DataSetBase
	
	Partial Public Class _IMP_072Row
		Inherits DataRowBase
		
		Public Property VarAumDaRT_flag() As Short
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumDaRT_flagColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Short = Me.GetFieldShort(obj, dtIMP_072.VarAumDaRT_flagColumn.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Short)
				Dim dc As DataColumn = dtIMP_072.VarAumDaRT_flagColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumDaRT_flagColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal52() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal52Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal52Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal52Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal52Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal52(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal52Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal52Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod56() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod56Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod56Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod56Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod56Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal56() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal56Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal56Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal56Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal56Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal56(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal56Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal56Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod57() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod57Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod57Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod57Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod57Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal57() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal57Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal57Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal57Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal57Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal57(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal57Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal57Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod58() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod58Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod58Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod58Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod58Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal58() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal58Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal58Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal58Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal58Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal58(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal58Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal58Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod59() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod59Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod59Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod59Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod59Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal59() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal59Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal59Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal59Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal59Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal59(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal59Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal59Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod60() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod60Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod60Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod60Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod60Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal60() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal60Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal60Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal60Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal60Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal60(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal60Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal60Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod62() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod62Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod62Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod62Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod62Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal62() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal62Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal62Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal62Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal62Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal62(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal62Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal62Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod63() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod63Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod63Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod63Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod63Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal63() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal63Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal63Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal63Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal63Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal63(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal63Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal63Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod99() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod99Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod99Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod99Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod99Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal99() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal99Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal99Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal99Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal99Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal99(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal99Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal99Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property AltreVarAumTOT() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.AltreVarAumTOTColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.AltreVarAumTOTColumn.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.AltreVarAumTOTColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.AltreVarAumTOTColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property AltreVarAumTOT(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.AltreVarAumTOTColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.AltreVarAumTOTColumn.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumTOT() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumTOTColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumTOTColumn.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumTOTColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumTOTColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumTOT(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumTOTColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumTOTColumn.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property PlusvDim_c1() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.PlusvDim_c1Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.PlusvDim_c1Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.PlusvDim_c1Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.PlusvDim_c1Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property PlusvDim_c1(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.PlusvDim_c1Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.PlusvDim_c1Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property PlusvDim() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.PlusvDimColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.PlusvDimColumn.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.PlusvDimColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.PlusvDimColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property PlusvDim(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.PlusvDimColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.PlusvDimColumn.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property ContrDim() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.ContrDimColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.ContrDimColumn.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.ContrDimColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.ContrDimColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property ContrDim(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.ContrDimColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.ContrDimColumn.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property UtiPar() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.UtiParColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.UtiParColumn.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.UtiParColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.UtiParColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property UtiPar(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.UtiParColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.UtiParColumn.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property PMarittime_flag() As Short
			Get 
    Dim dc As DataColumn = dtIMP_072.PMarittime_flagColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Short = Me.GetFieldShort(obj, dtIMP_072.PMarittime_flagColumn.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Short)
				Dim dc As DataColumn = dtIMP_072.PMarittime_flagColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.PMarittime_flagColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property PerdMarittUnico() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.PerdMarittUnicoColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.PerdMarittUnicoColumn.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.PerdMarittUnicoColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.PerdMarittUnicoColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property PerdMarittUnico(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.PerdMarittUnicoColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.PerdMarittUnicoColumn.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
	End Class
	
End Class
