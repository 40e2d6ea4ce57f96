Partial Public Class ds750_011
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_011Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ImpEstFigu() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpEstFiguColumn), Me.dt750_011.ImpEstFiguColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.ImpEstFiguColumn), value, Me.dt750_011.ImpEstFiguColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpEstFigu(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpEstFiguColumn), Me.dt750_011.ImpEstFiguColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotImpFig() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.TotImpFigColumn), Me.dt750_011.TotImpFigColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.TotImpFigColumn), value, Me.dt750_011.TotImpFigColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.TotImpFigColumn), Me.dt750_011.TotImpFigColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ReddEstColumn), Me.dt750_011.ReddEstColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.ReddEstColumn), value, Me.dt750_011.ReddEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ReddEstColumn), Me.dt750_011.ReddEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpEstCorr() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpEstCorrColumn), Me.dt750_011.ImpEstCorrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.ImpEstCorrColumn), value, Me.dt750_011.ImpEstCorrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpEstCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpEstCorrColumn), Me.dt750_011.ImpEstCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpEstPrec() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpEstPrecColumn), Me.dt750_011.ImpEstPrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.ImpEstPrecColumn), value, Me.dt750_011.ImpEstPrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpEstPrecColumn), Me.dt750_011.ImpEstPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSosDedEx() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpSosDedExColumn), Me.dt750_011.ImpSosDedExColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.ImpSosDedExColumn), value, Me.dt750_011.ImpSosDedExColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSosDedEx(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpSosDedExColumn), Me.dt750_011.ImpSosDedExColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N12() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N12Column), Me.dt750_011.N12Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N12Column), value, Me.dt750_011.N12Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N12(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N12Column), Me.dt750_011.N12Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property UtiDistr() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.UtiDistrColumn), Me.dt750_011.UtiDistrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.UtiDistrColumn), value, Me.dt750_011.UtiDistrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.UtiDistrColumn), Me.dt750_011.UtiDistrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpUtiDistr() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpUtiDistrColumn), Me.dt750_011.ImpUtiDistrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.ImpUtiDistrColumn), value, Me.dt750_011.ImpUtiDistrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpUtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpUtiDistrColumn), Me.dt750_011.ImpUtiDistrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreImpAreeSva() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.CreImpAreeSvaColumn), Me.dt750_011.CreImpAreeSvaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.CreImpAreeSvaColumn), value, Me.dt750_011.CreImpAreeSvaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImpAreeSva(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.CreImpAreeSvaColumn), Me.dt750_011.CreImpAreeSvaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RappAgenzia() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.RappAgenziaColumn), Me.dt750_011.RappAgenziaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.RappAgenziaColumn), value, Me.dt750_011.RappAgenziaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RappAgenzia(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.RappAgenziaColumn), Me.dt750_011.RappAgenziaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RitAgenzia() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.RitAgenziaColumn), Me.dt750_011.RitAgenziaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.RitAgenziaColumn), value, Me.dt750_011.RitAgenziaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RitAgenzia(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.RitAgenziaColumn), Me.dt750_011.RitAgenziaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddRic() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ReddRicColumn), Me.dt750_011.ReddRicColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.ReddRicColumn), value, Me.dt750_011.ReddRicColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddRic(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ReddRicColumn), Me.dt750_011.ReddRicColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c2Column), Me.dt750_011.N18c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N18c2Column), value, Me.dt750_011.N18c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c2Column), Me.dt750_011.N18c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c5() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c5Column), Me.dt750_011.N18c5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N18c5Column), value, Me.dt750_011.N18c5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c5Column), Me.dt750_011.N18c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c6() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c6Column), Me.dt750_011.N18c6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N18c6Column), value, Me.dt750_011.N18c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c6Column), Me.dt750_011.N18c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c7() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c7Column), Me.dt750_011.N18c7Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N18c7Column), value, Me.dt750_011.N18c7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c7Column), Me.dt750_011.N18c7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N1ReddPerdColumn), Me.dt750_011.N1ReddPerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N1ReddPerdColumn), value, Me.dt750_011.N1ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N1ReddPerdColumn), Me.dt750_011.N1ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1ReddPerd_Ill() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N1ReddPerd_IllColumn), Me.dt750_011.N1ReddPerd_IllColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N1ReddPerd_IllColumn), value, Me.dt750_011.N1ReddPerd_IllColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1ReddPerd_Ill(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N1ReddPerd_IllColumn), Me.dt750_011.N1ReddPerd_IllColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N2ReddPerdColumn), Me.dt750_011.N2ReddPerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N2ReddPerdColumn), value, Me.dt750_011.N2ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N2ReddPerdColumn), Me.dt750_011.N2ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2ReddPerd_Ill() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N2ReddPerd_IllColumn), Me.dt750_011.N2ReddPerd_IllColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N2ReddPerd_IllColumn), value, Me.dt750_011.N2ReddPerd_IllColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2ReddPerd_Ill(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N2ReddPerd_IllColumn), Me.dt750_011.N2ReddPerd_IllColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N3ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N3ReddPerdColumn), Me.dt750_011.N3ReddPerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N3ReddPerdColumn), value, Me.dt750_011.N3ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N3ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N3ReddPerdColumn), Me.dt750_011.N3ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotReddEsZFU() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.TotReddEsZFUColumn), Me.dt750_011.TotReddEsZFUColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.TotReddEsZFUColumn), value, Me.dt750_011.TotReddEsZFUColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
