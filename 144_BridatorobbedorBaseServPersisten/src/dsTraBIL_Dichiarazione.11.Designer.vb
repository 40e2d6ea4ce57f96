Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property BIII1d(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dColumn), dtBIL_005.BIII1dColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_BIII1d() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.Q_BIII1dColumn), dtBIL_005.Q_BIII1dColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.Q_BIII1dColumn), value, dtBIL_005.Q_BIII1dColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_BIII1d(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.Q_BIII1dColumn), dtBIL_005.Q_BIII1dColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dIncre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dIncreColumn), dtBIL_005.BIII1dIncreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dIncreColumn), value, dtBIL_005.BIII1dIncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dIncre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dIncreColumn), dtBIL_005.BIII1dIncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dDecre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dDecreColumn), dtBIL_005.BIII1dDecreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dDecreColumn), value, dtBIL_005.BIII1dDecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dDecre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dDecreColumn), dtBIL_005.BIII1dDecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dSval() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dSvalColumn), dtBIL_005.BIII1dSvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dSvalColumn), value, dtBIL_005.BIII1dSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dSval(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dSvalColumn), dtBIL_005.BIII1dSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dRival() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dRivalColumn), dtBIL_005.BIII1dRivalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dRivalColumn), value, dtBIL_005.BIII1dRivalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dRival(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dRivalColumn), dtBIL_005.BIII1dRivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dRicla() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dRiclaColumn), dtBIL_005.BIII1dRiclaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dRiclaColumn), value, dtBIL_005.BIII1dRiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dRicla(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dRiclaColumn), dtBIL_005.BIII1dRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dAltreVar() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dAltreVarColumn), dtBIL_005.BIII1dAltreVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dAltreVarColumn), value, dtBIL_005.BIII1dAltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dAltreVar(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dAltreVarColumn), dtBIL_005.BIII1dAltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dTotVar() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dTotVarColumn), dtBIL_005.BIII1dTotVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dTotVarColumn), value, dtBIL_005.BIII1dTotVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dTotVar(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dTotVarColumn), dtBIL_005.BIII1dTotVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dCosto() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dCostoColumn), dtBIL_005.BIII1dCostoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dCostoColumn), value, dtBIL_005.BIII1dCostoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dCosto(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dCostoColumn), dtBIL_005.BIII1dCostoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dRivalTot() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dRivalTotColumn), dtBIL_005.BIII1dRivalTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dRivalTotColumn), value, dtBIL_005.BIII1dRivalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dRivalTot(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dRivalTotColumn), dtBIL_005.BIII1dRivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dSvalTot() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dSvalTotColumn), dtBIL_005.BIII1dSvalTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dSvalTotColumn), value, dtBIL_005.BIII1dSvalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dSvalTot(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dSvalTotColumn), dtBIL_005.BIII1dSvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisColumn), dtBIL_005.BIII1dbisColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisColumn), value, dtBIL_005.BIII1dbisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbis(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisColumn), dtBIL_005.BIII1dbisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_BIII1dbis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.Q_BIII1dbisColumn), dtBIL_005.Q_BIII1dbisColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.Q_BIII1dbisColumn), value, dtBIL_005.Q_BIII1dbisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_BIII1dbis(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.Q_BIII1dbisColumn), dtBIL_005.Q_BIII1dbisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisIncre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisIncreColumn), dtBIL_005.BIII1dbisIncreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisIncreColumn), value, dtBIL_005.BIII1dbisIncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisIncre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisIncreColumn), dtBIL_005.BIII1dbisIncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisDecre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisDecreColumn), dtBIL_005.BIII1dbisDecreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisDecreColumn), value, dtBIL_005.BIII1dbisDecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisDecre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisDecreColumn), dtBIL_005.BIII1dbisDecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisSval() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisSvalColumn), dtBIL_005.BIII1dbisSvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisSvalColumn), value, dtBIL_005.BIII1dbisSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisSval(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisSvalColumn), dtBIL_005.BIII1dbisSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisRival() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisRivalColumn), dtBIL_005.BIII1dbisRivalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisRivalColumn), value, dtBIL_005.BIII1dbisRivalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisRival(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisRivalColumn), dtBIL_005.BIII1dbisRivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisRicla() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisRiclaColumn), dtBIL_005.BIII1dbisRiclaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisRiclaColumn), value, dtBIL_005.BIII1dbisRiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisRicla(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisRiclaColumn), dtBIL_005.BIII1dbisRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisAltreVar() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisAltreVarColumn), dtBIL_005.BIII1dbisAltreVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisAltreVarColumn), value, dtBIL_005.BIII1dbisAltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisAltreVar(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisAltreVarColumn), dtBIL_005.BIII1dbisAltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisTotVar() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisTotVarColumn), dtBIL_005.BIII1dbisTotVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisTotVarColumn), value, dtBIL_005.BIII1dbisTotVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisTotVar(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisTotVarColumn), dtBIL_005.BIII1dbisTotVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisCosto() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisCostoColumn), dtBIL_005.BIII1dbisCostoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisCostoColumn), value, dtBIL_005.BIII1dbisCostoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisCosto(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisCostoColumn), dtBIL_005.BIII1dbisCostoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
