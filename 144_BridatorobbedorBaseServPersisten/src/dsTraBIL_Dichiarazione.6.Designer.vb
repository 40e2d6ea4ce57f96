Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property BI1UtiFndSval() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1UtiFndSvalColumn), Me.dtBIL_005.BI1UtiFndSvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1UtiFndSvalColumn), value, Me.dtBIL_005.BI1UtiFndSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1UtiFndSval(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1UtiFndSvalColumn), Me.dtBIL_005.BI1UtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1Sval() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1SvalColumn), Me.dtBIL_005.BI1SvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1SvalColumn), value, Me.dtBIL_005.BI1SvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Sval(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1SvalColumn), Me.dtBIL_005.BI1SvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1AltreVar() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1AltreVarColumn), Me.dtBIL_005.BI1AltreVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1AltreVarColumn), value, Me.dtBIL_005.BI1AltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1AltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1AltreVarColumn), Me.dtBIL_005.BI1AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1TotVar() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1TotVarColumn), Me.dtBIL_005.BI1TotVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1TotVarColumn), value, Me.dtBIL_005.BI1TotVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1TotVar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1TotVarColumn), Me.dtBIL_005.BI1TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1Costo() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1CostoColumn), Me.dtBIL_005.BI1CostoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1CostoColumn), value, Me.dtBIL_005.BI1CostoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Costo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1CostoColumn), Me.dtBIL_005.BI1CostoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1RivalTot() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1RivalTotColumn), Me.dtBIL_005.BI1RivalTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1RivalTotColumn), value, Me.dtBIL_005.BI1RivalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1RivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1RivalTotColumn), Me.dtBIL_005.BI1RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1RivalLegge() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1RivalLeggeColumn), Me.dtBIL_005.BI1RivalLeggeColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1RivalLeggeColumn), value, Me.dtBIL_005.BI1RivalLeggeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1RivalLegge(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1RivalLeggeColumn), Me.dtBIL_005.BI1RivalLeggeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1RivalEconomica() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1RivalEconomicaColumn), Me.dtBIL_005.BI1RivalEconomicaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1RivalEconomicaColumn), value, Me.dtBIL_005.BI1RivalEconomicaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1RivalEconomica(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1RivalEconomicaColumn), Me.dtBIL_005.BI1RivalEconomicaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1AmmoTot() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1AmmoTotColumn), Me.dtBIL_005.BI1AmmoTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1AmmoTotColumn), value, Me.dtBIL_005.BI1AmmoTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1AmmoTot(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1AmmoTotColumn), Me.dtBIL_005.BI1AmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1SvalTot() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1SvalTotColumn), Me.dtBIL_005.BI1SvalTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1SvalTotColumn), value, Me.dtBIL_005.BI1SvalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1SvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1SvalTotColumn), Me.dtBIL_005.BI1SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2Column), Me.dtBIL_005.BI2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2Column), value, Me.dtBIL_005.BI2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2Column), Me.dtBIL_005.BI2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_BI2() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.Q_BI2Column), Me.dtBIL_005.Q_BI2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.Q_BI2Column), value, Me.dtBIL_005.Q_BI2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_BI2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.Q_BI2Column), Me.dtBIL_005.Q_BI2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2Incre() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2IncreColumn), Me.dtBIL_005.BI2IncreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2IncreColumn), value, Me.dtBIL_005.BI2IncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2IncreColumn), Me.dtBIL_005.BI2IncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2Ricla() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2RiclaColumn), Me.dtBIL_005.BI2RiclaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2RiclaColumn), value, Me.dtBIL_005.BI2RiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2RiclaColumn), Me.dtBIL_005.BI2RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2Decre() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2DecreColumn), Me.dtBIL_005.BI2DecreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2DecreColumn), value, Me.dtBIL_005.BI2DecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2DecreColumn), Me.dtBIL_005.BI2DecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2Rival() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2RivalColumn), Me.dtBIL_005.BI2RivalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2RivalColumn), value, Me.dtBIL_005.BI2RivalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2Rival(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2RivalColumn), Me.dtBIL_005.BI2RivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2Ammo() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2AmmoColumn), Me.dtBIL_005.BI2AmmoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2AmmoColumn), value, Me.dtBIL_005.BI2AmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2Ammo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2AmmoColumn), Me.dtBIL_005.BI2AmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2AmmoConto() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2AmmoContoColumn), Me.dtBIL_005.BI2AmmoContoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2AmmoContoColumn), value, Me.dtBIL_005.BI2AmmoContoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2AmmoConto(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2AmmoContoColumn), Me.dtBIL_005.BI2AmmoContoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2UtiFndAmmo() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2UtiFndAmmoColumn), Me.dtBIL_005.BI2UtiFndAmmoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2UtiFndAmmoColumn), value, Me.dtBIL_005.BI2UtiFndAmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2UtiFndAmmo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2UtiFndAmmoColumn), Me.dtBIL_005.BI2UtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2UtiFndSval() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2UtiFndSvalColumn), Me.dtBIL_005.BI2UtiFndSvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2UtiFndSvalColumn), value, Me.dtBIL_005.BI2UtiFndSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2UtiFndSval(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2UtiFndSvalColumn), Me.dtBIL_005.BI2UtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2Sval() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2SvalColumn), Me.dtBIL_005.BI2SvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2SvalColumn), value, Me.dtBIL_005.BI2SvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2Sval(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2SvalColumn), Me.dtBIL_005.BI2SvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2AltreVar() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2AltreVarColumn), Me.dtBIL_005.BI2AltreVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2AltreVarColumn), value, Me.dtBIL_005.BI2AltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2AltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2AltreVarColumn), Me.dtBIL_005.BI2AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
