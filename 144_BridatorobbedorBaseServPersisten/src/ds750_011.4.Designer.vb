Option Strict Off
Option Explicit On

Partial Public Class ds750_011
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_011Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property TotReddEsZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TotReddEsZFUColumn), Me.dt750_011.TotReddEsZFUColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ProvNolImbar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.ProvNolImbarColumn), Me.dt750_011.ProvNolImbarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.ProvNolImbarColumn), Value, Me.dt750_011.ProvNolImbarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ProvNolImbar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.ProvNolImbarColumn), Me.dt750_011.ProvNolImbarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdRF_Z() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRF_ZColumn), Me.dt750_011.PerdRF_ZColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.PerdRF_ZColumn), Value, Me.dt750_011.PerdRF_ZColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdRF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRF_ZColumn), Me.dt750_011.PerdRF_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdRG_Z() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRG_ZColumn), Me.dt750_011.PerdRG_ZColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.PerdRG_ZColumn), Value, Me.dt750_011.PerdRG_ZColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdRG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRG_ZColumn), Me.dt750_011.PerdRG_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdRH_Z() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRH_ZColumn), Me.dt750_011.PerdRH_ZColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.PerdRH_ZColumn), Value, Me.dt750_011.PerdRH_ZColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdRH_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRH_ZColumn), Me.dt750_011.PerdRH_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdRE() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdREColumn), Me.dt750_011.PerdREColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.PerdREColumn), Value, Me.dt750_011.PerdREColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdRE(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdREColumn), Me.dt750_011.PerdREColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdRHDiCuiIll_Z() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRHDiCuiIll_ZColumn), Me.dt750_011.PerdRHDiCuiIll_ZColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.PerdRHDiCuiIll_ZColumn), Value, Me.dt750_011.PerdRHDiCuiIll_ZColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdRHDiCuiIll_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRHDiCuiIll_ZColumn), Me.dt750_011.PerdRHDiCuiIll_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N19c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N19c2Column), Me.dt750_011.N19c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N19c2Column), Value, Me.dt750_011.N19c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N19c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N19c2Column), Me.dt750_011.N19c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N20c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N20c2Column), Me.dt750_011.N20c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N20c2Column), Value, Me.dt750_011.N20c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N20c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N20c2Column), Me.dt750_011.N20c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N21() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N21Column), Me.dt750_011.N21Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N21Column), Value, Me.dt750_011.N21Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N21(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N21Column), Me.dt750_011.N21Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N21c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N21c2Column), Me.dt750_011.N21c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N21c2Column), Value, Me.dt750_011.N21c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N21c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N21c2Column), Me.dt750_011.N21c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotUtil() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TotUtilColumn), Me.dt750_011.TotUtilColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.TotUtilColumn), Value, Me.dt750_011.TotUtilColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotUtil(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TotUtilColumn), Me.dt750_011.TotUtilColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TerDom() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerDomColumn), Me.dt750_011.TerDomColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.TerDomColumn), Value, Me.dt750_011.TerDomColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TerDom(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerDomColumn), Me.dt750_011.TerDomColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TerDomBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerDomBisColumn), Me.dt750_011.TerDomBisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.TerDomBisColumn), Value, Me.dt750_011.TerDomBisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TerDomBis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerDomBisColumn), Me.dt750_011.TerDomBisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TerAgr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerAgrColumn), Me.dt750_011.TerAgrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.TerAgrColumn), Value, Me.dt750_011.TerAgrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TerAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerAgrColumn), Me.dt750_011.TerAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TerAgrBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerAgrBisColumn), Me.dt750_011.TerAgrBisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.TerAgrBisColumn), Value, Me.dt750_011.TerAgrBisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TerAgrBis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerAgrBisColumn), Me.dt750_011.TerAgrBisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N6ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N6ReddPerdColumn), Me.dt750_011.N6ReddPerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N6ReddPerdColumn), Value, Me.dt750_011.N6ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N6ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N6ReddPerdColumn), Me.dt750_011.N6ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N6ReddPerdBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N6ReddPerdBisColumn), Me.dt750_011.N6ReddPerdBisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N6ReddPerdBisColumn), Value, Me.dt750_011.N6ReddPerdBisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N6ReddPerdBis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N6ReddPerdBisColumn), Me.dt750_011.N6ReddPerdBisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property MaggReddDom() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.MaggReddDomColumn), Me.dt750_011.MaggReddDomColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.MaggReddDomColumn), Value, Me.dt750_011.MaggReddDomColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property MaggReddDom(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.MaggReddDomColumn), Me.dt750_011.MaggReddDomColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property MaggReddAgr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.MaggReddAgrColumn), Me.dt750_011.MaggReddAgrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.MaggReddAgrColumn), Value, Me.dt750_011.MaggReddAgrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property MaggReddAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.MaggReddAgrColumn), Me.dt750_011.MaggReddAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16Somme() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N16SommeColumn), Me.dt750_011.N16SommeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N16SommeColumn), Value, Me.dt750_011.N16SommeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Somme(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N16SommeColumn), Me.dt750_011.N16SommeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16Contr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N16ContrColumn), Me.dt750_011.N16ContrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N16ContrColumn), Value, Me.dt750_011.N16ContrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Contr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N16ContrColumn), Me.dt750_011.N16ContrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16Inden() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N16IndenColumn), Me.dt750_011.N16IndenColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N16IndenColumn), Value, Me.dt750_011.N16IndenColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Inden(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N16IndenColumn), Me.dt750_011.N16IndenColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
