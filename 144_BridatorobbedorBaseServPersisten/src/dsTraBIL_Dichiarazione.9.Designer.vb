Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property BII4UtiFndAmmo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4UtiFndAmmoColumn), Me.dtBIL_005.BII4UtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4UtiFndSval() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4UtiFndSvalColumn), Me.dtBIL_005.BII4UtiFndSvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4UtiFndSvalColumn), value, Me.dtBIL_005.BII4UtiFndSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4UtiFndSval(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4UtiFndSvalColumn), Me.dtBIL_005.BII4UtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4Sval() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4SvalColumn), Me.dtBIL_005.BII4SvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4SvalColumn), value, Me.dtBIL_005.BII4SvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4Sval(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4SvalColumn), Me.dtBIL_005.BII4SvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4AltreVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4AltreVarColumn), Me.dtBIL_005.BII4AltreVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4AltreVarColumn), value, Me.dtBIL_005.BII4AltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4AltreVar(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4AltreVarColumn), Me.dtBIL_005.BII4AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4TotVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4TotVarColumn), Me.dtBIL_005.BII4TotVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4TotVarColumn), value, Me.dtBIL_005.BII4TotVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4TotVar(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4TotVarColumn), Me.dtBIL_005.BII4TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4Costo() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4CostoColumn), Me.dtBIL_005.BII4CostoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4CostoColumn), value, Me.dtBIL_005.BII4CostoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4Costo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4CostoColumn), Me.dtBIL_005.BII4CostoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4RivalTot() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RivalTotColumn), Me.dtBIL_005.BII4RivalTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4RivalTotColumn), value, Me.dtBIL_005.BII4RivalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4RivalTot(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RivalTotColumn), Me.dtBIL_005.BII4RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4RivalLegge() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RivalLeggeColumn), Me.dtBIL_005.BII4RivalLeggeColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4RivalLeggeColumn), value, Me.dtBIL_005.BII4RivalLeggeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4RivalLegge(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RivalLeggeColumn), Me.dtBIL_005.BII4RivalLeggeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4RivalEconomica() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RivalEconomicaColumn), Me.dtBIL_005.BII4RivalEconomicaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4RivalEconomicaColumn), value, Me.dtBIL_005.BII4RivalEconomicaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4RivalEconomica(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RivalEconomicaColumn), Me.dtBIL_005.BII4RivalEconomicaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4AmmoTot() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4AmmoTotColumn), Me.dtBIL_005.BII4AmmoTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4AmmoTotColumn), value, Me.dtBIL_005.BII4AmmoTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4AmmoTot(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4AmmoTotColumn), Me.dtBIL_005.BII4AmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4SvalTot() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4SvalTotColumn), Me.dtBIL_005.BII4SvalTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4SvalTotColumn), value, Me.dtBIL_005.BII4SvalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4SvalTot(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4SvalTotColumn), Me.dtBIL_005.BII4SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5Column), Me.dtBIL_005.BII5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5Column), value, Me.dtBIL_005.BII5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5Column), Me.dtBIL_005.BII5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_BII5() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.Q_BII5Column), Me.dtBIL_005.Q_BII5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.Q_BII5Column), value, Me.dtBIL_005.Q_BII5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_BII5(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.Q_BII5Column), Me.dtBIL_005.Q_BII5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5Incre() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5IncreColumn), Me.dtBIL_005.BII5IncreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5IncreColumn), value, Me.dtBIL_005.BII5IncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5Incre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5IncreColumn), Me.dtBIL_005.BII5IncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5Ricla() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5RiclaColumn), Me.dtBIL_005.BII5RiclaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5RiclaColumn), value, Me.dtBIL_005.BII5RiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5Ricla(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5RiclaColumn), Me.dtBIL_005.BII5RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5Decre() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5DecreColumn), Me.dtBIL_005.BII5DecreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5DecreColumn), value, Me.dtBIL_005.BII5DecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5Decre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5DecreColumn), Me.dtBIL_005.BII5DecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5Rival() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5RivalColumn), Me.dtBIL_005.BII5RivalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5RivalColumn), value, Me.dtBIL_005.BII5RivalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5Rival(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5RivalColumn), Me.dtBIL_005.BII5RivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5Ammo() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5AmmoColumn), Me.dtBIL_005.BII5AmmoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5AmmoColumn), value, Me.dtBIL_005.BII5AmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5Ammo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5AmmoColumn), Me.dtBIL_005.BII5AmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5UtiFndAmmo() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5UtiFndAmmoColumn), Me.dtBIL_005.BII5UtiFndAmmoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5UtiFndAmmoColumn), value, Me.dtBIL_005.BII5UtiFndAmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5UtiFndAmmo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5UtiFndAmmoColumn), Me.dtBIL_005.BII5UtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5UtiFndSval() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5UtiFndSvalColumn), Me.dtBIL_005.BII5UtiFndSvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5UtiFndSvalColumn), value, Me.dtBIL_005.BII5UtiFndSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5UtiFndSval(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5UtiFndSvalColumn), Me.dtBIL_005.BII5UtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5Sval() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5SvalColumn), Me.dtBIL_005.BII5SvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5SvalColumn), value, Me.dtBIL_005.BII5SvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5Sval(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5SvalColumn), Me.dtBIL_005.BII5SvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5AltreVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5AltreVarColumn), Me.dtBIL_005.BII5AltreVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5AltreVarColumn), value, Me.dtBIL_005.BII5AltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5AltreVar(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5AltreVarColumn), Me.dtBIL_005.BII5AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5TotVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5TotVarColumn), Me.dtBIL_005.BII5TotVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5TotVarColumn), value, Me.dtBIL_005.BII5TotVarColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
