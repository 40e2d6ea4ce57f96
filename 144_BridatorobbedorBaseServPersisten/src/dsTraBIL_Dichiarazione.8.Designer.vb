Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Overloads Property BI3RivalLegge() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3RivalLeggeColumn), Me.dtBIL_005.BI3RivalLeggeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI3RivalLeggeColumn), value, Me.dtBIL_005.BI3RivalLeggeColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI3RivalLegge(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3RivalLeggeColumn), Me.dtBIL_005.BI3RivalLeggeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI3RivalEconomica() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3RivalEconomicaColumn), Me.dtBIL_005.BI3RivalEconomicaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI3RivalEconomicaColumn), value, Me.dtBIL_005.BI3RivalEconomicaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI3RivalEconomica(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3RivalEconomicaColumn), Me.dtBIL_005.BI3RivalEconomicaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI3AmmoTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3AmmoTotColumn), Me.dtBIL_005.BI3AmmoTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI3AmmoTotColumn), value, Me.dtBIL_005.BI3AmmoTotColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI3AmmoTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3AmmoTotColumn), Me.dtBIL_005.BI3AmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI3SvalTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3SvalTotColumn), Me.dtBIL_005.BI3SvalTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI3SvalTotColumn), value, Me.dtBIL_005.BI3SvalTotColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI3SvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3SvalTotColumn), Me.dtBIL_005.BI3SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4Column), Me.dtBIL_005.BI4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4Column), value, Me.dtBIL_005.BI4Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4Column), Me.dtBIL_005.BI4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Q_BI4() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.Q_BI4Column), Me.dtBIL_005.Q_BI4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.Q_BI4Column), value, Me.dtBIL_005.Q_BI4Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Q_BI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.Q_BI4Column), Me.dtBIL_005.Q_BI4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4Incre() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4IncreColumn), Me.dtBIL_005.BI4IncreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4IncreColumn), value, Me.dtBIL_005.BI4IncreColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4IncreColumn), Me.dtBIL_005.BI4IncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4Ricla() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RiclaColumn), Me.dtBIL_005.BI4RiclaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4RiclaColumn), value, Me.dtBIL_005.BI4RiclaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RiclaColumn), Me.dtBIL_005.BI4RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4Decre() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4DecreColumn), Me.dtBIL_005.BI4DecreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4DecreColumn), value, Me.dtBIL_005.BI4DecreColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4DecreColumn), Me.dtBIL_005.BI4DecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4Rival() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalColumn), Me.dtBIL_005.BI4RivalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4RivalColumn), value, Me.dtBIL_005.BI4RivalColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4Rival(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalColumn), Me.dtBIL_005.BI4RivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4Ammo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AmmoColumn), Me.dtBIL_005.BI4AmmoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4AmmoColumn), value, Me.dtBIL_005.BI4AmmoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4Ammo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AmmoColumn), Me.dtBIL_005.BI4AmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4AmmoConto() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AmmoContoColumn), Me.dtBIL_005.BI4AmmoContoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4AmmoContoColumn), value, Me.dtBIL_005.BI4AmmoContoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4AmmoConto(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AmmoContoColumn), Me.dtBIL_005.BI4AmmoContoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4UtiFndAmmo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4UtiFndAmmoColumn), Me.dtBIL_005.BI4UtiFndAmmoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4UtiFndAmmoColumn), value, Me.dtBIL_005.BI4UtiFndAmmoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4UtiFndAmmo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4UtiFndAmmoColumn), Me.dtBIL_005.BI4UtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4UtiFndSval() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4UtiFndSvalColumn), Me.dtBIL_005.BI4UtiFndSvalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4UtiFndSvalColumn), value, Me.dtBIL_005.BI4UtiFndSvalColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4UtiFndSval(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4UtiFndSvalColumn), Me.dtBIL_005.BI4UtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4Sval() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4SvalColumn), Me.dtBIL_005.BI4SvalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4SvalColumn), value, Me.dtBIL_005.BI4SvalColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4Sval(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4SvalColumn), Me.dtBIL_005.BI4SvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4AltreVar() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AltreVarColumn), Me.dtBIL_005.BI4AltreVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4AltreVarColumn), value, Me.dtBIL_005.BI4AltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4AltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AltreVarColumn), Me.dtBIL_005.BI4AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4TotVar() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4TotVarColumn), Me.dtBIL_005.BI4TotVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4TotVarColumn), value, Me.dtBIL_005.BI4TotVarColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4TotVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4TotVarColumn), Me.dtBIL_005.BI4TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4Costo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4CostoColumn), Me.dtBIL_005.BI4CostoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4CostoColumn), value, Me.dtBIL_005.BI4CostoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4Costo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4CostoColumn), Me.dtBIL_005.BI4CostoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4RivalTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalTotColumn), Me.dtBIL_005.BI4RivalTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4RivalTotColumn), value, Me.dtBIL_005.BI4RivalTotColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4RivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalTotColumn), Me.dtBIL_005.BI4RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4RivalLegge() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalLeggeColumn), Me.dtBIL_005.BI4RivalLeggeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4RivalLeggeColumn), value, Me.dtBIL_005.BI4RivalLeggeColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4RivalLegge(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalLeggeColumn), Me.dtBIL_005.BI4RivalLeggeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4RivalEconomica() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalEconomicaColumn), Me.dtBIL_005.BI4RivalEconomicaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4RivalEconomicaColumn), value, Me.dtBIL_005.BI4RivalEconomicaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4RivalEconomica(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalEconomicaColumn), Me.dtBIL_005.BI4RivalEconomicaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4AmmoTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AmmoTotColumn), Me.dtBIL_005.BI4AmmoTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4AmmoTotColumn), value, Me.dtBIL_005.BI4AmmoTotColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4AmmoTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AmmoTotColumn), Me.dtBIL_005.BI4AmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class
