Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Each figure is exposed twice: a read/write Long property and a read-only overload that
        ''' takes bolNegative. A new column needs both members, and both must point at that same
        ''' column.
        ''' </summary>
        Public Property BI7Rival() As Long
            Get
                ' The parameterless getter always passes False, so BI7Rival gives the same result
                ' as BI7Rival(False). Every figure in this class follows this rule.
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7RivalColumn), Me.dtBIL_005.BI7RivalColumn.ColumnName, False)
            End Get
            Set
                ' The setter takes no sign flag and passes value to SetField without changing bridator
                ' sign. The sign option exists only on the read side.
                Me.SetField(Me.Item(Me.dtBIL_005.BI7RivalColumn), value, Me.dtBIL_005.BI7RivalColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This is a read-only overload on the same column as the property above. Assignment works
        ''' only through the parameterless form, so BI7Rival(True) = x does not compile.
        ''' </summary>
        Public ReadOnly Property BI7Rival(ByVal bolNegative As Boolean) As Long
            Get
                ' The cell value and the column name both come from BI7RivalColumn. When this line
                ' is copied for another field, both references must change together. Otherwise the
                ' value and the name passed would belong to different columns.
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7RivalColumn), Me.dtBIL_005.BI7RivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI7Ammo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7AmmoColumn), Me.dtBIL_005.BI7AmmoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI7AmmoColumn), value, Me.dtBIL_005.BI7AmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI7Ammo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7AmmoColumn), Me.dtBIL_005.BI7AmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI7AmmoConto() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7AmmoContoColumn), Me.dtBIL_005.BI7AmmoContoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI7AmmoContoColumn), value, Me.dtBIL_005.BI7AmmoContoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI7AmmoConto(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7AmmoContoColumn), Me.dtBIL_005.BI7AmmoContoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI7UtiFndAmmo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7UtiFndAmmoColumn), Me.dtBIL_005.BI7UtiFndAmmoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI7UtiFndAmmoColumn), value, Me.dtBIL_005.BI7UtiFndAmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI7UtiFndAmmo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7UtiFndAmmoColumn), Me.dtBIL_005.BI7UtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI7UtiFndSval() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7UtiFndSvalColumn), Me.dtBIL_005.BI7UtiFndSvalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI7UtiFndSvalColumn), value, Me.dtBIL_005.BI7UtiFndSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI7UtiFndSval(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7UtiFndSvalColumn), Me.dtBIL_005.BI7UtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI7Sval() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7SvalColumn), Me.dtBIL_005.BI7SvalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI7SvalColumn), value, Me.dtBIL_005.BI7SvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI7Sval(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7SvalColumn), Me.dtBIL_005.BI7SvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI7AltreVar() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7AltreVarColumn), Me.dtBIL_005.BI7AltreVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI7AltreVarColumn), value, Me.dtBIL_005.BI7AltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI7AltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7AltreVarColumn), Me.dtBIL_005.BI7AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' BI7TotVar is a stored column, like the other figures. Writing BI7AltreVar or any other
        ''' part does not update this total, so callers must set it themselves.
        ''' </summary>
        Public Property BI7TotVar() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7TotVarColumn), Me.dtBIL_005.BI7TotVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI7TotVarColumn), value, Me.dtBIL_005.BI7TotVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI7TotVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7TotVarColumn), Me.dtBIL_005.BI7TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI7Costo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7CostoColumn), Me.dtBIL_005.BI7CostoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI7CostoColumn), value, Me.dtBIL_005.BI7CostoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI7Costo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7CostoColumn), Me.dtBIL_005.BI7CostoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' BI7RivalTot reads bridator own column and is not derived here from BI7RivalLegge or
        ''' BI7RivalEconomica. For example, setting those two to 100 and 50 leaves BI7RivalTot at
        ''' whatever was last written to it.
        ''' </summary>
        Public Property BI7RivalTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7RivalTotColumn), Me.dtBIL_005.BI7RivalTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI7RivalTotColumn), value, Me.dtBIL_005.BI7RivalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI7RivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7RivalTotColumn), Me.dtBIL_005.BI7RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI7RivalLegge() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7RivalLeggeColumn), Me.dtBIL_005.BI7RivalLeggeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI7RivalLeggeColumn), value, Me.dtBIL_005.BI7RivalLeggeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI7RivalLegge(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7RivalLeggeColumn), Me.dtBIL_005.BI7RivalLeggeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI7RivalEconomica() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7RivalEconomicaColumn), Me.dtBIL_005.BI7RivalEconomicaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI7RivalEconomicaColumn), value, Me.dtBIL_005.BI7RivalEconomicaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI7RivalEconomica(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7RivalEconomicaColumn), Me.dtBIL_005.BI7RivalEconomicaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' BI7AmmoTot is also stored independently of BI7Ammo and BI7AmmoConto. Keeping these
        ''' values consistent is up to the caller.
        ''' </summary>
        Public Property BI7AmmoTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7AmmoTotColumn), Me.dtBIL_005.BI7AmmoTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI7AmmoTotColumn), value, Me.dtBIL_005.BI7AmmoTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI7AmmoTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7AmmoTotColumn), Me.dtBIL_005.BI7AmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' BI7SvalTot is stored independently of BI7Sval and BI7UtiFndSval. Writes to those
        ''' properties do not change it.
        ''' </summary>
        Public Property BI7SvalTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7SvalTotColumn), Me.dtBIL_005.BI7SvalTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI7SvalTotColumn), value, Me.dtBIL_005.BI7SvalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI7SvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI7SvalTotColumn), Me.dtBIL_005.BI7SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' BI and Q_BI each map to their own column. They use the same read/write plus signed
        ''' read-only pair as the figures above.
        ''' </summary>
        Public Property BI() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIColumn), Me.dtBIL_005.BIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BIColumn), value, Me.dtBIL_005.BIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIColumn), Me.dtBIL_005.BIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_BI() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.Q_BIColumn), Me.dtBIL_005.Q_BIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.Q_BIColumn), value, Me.dtBIL_005.Q_BIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_BI(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.Q_BIColumn), Me.dtBIL_005.Q_BIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' BIIncre through BISval repeat the same pattern on separate columns. No property here
        ''' adds them into BI, so a change to any of them leaves BI as it was.
        ''' </summary>
        Public Property BIIncre() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIIncreColumn), Me.dtBIL_005.BIIncreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BIIncreColumn), value, Me.dtBIL_005.BIIncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIIncre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIIncreColumn), Me.dtBIL_005.BIIncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIRicla() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIRiclaColumn), Me.dtBIL_005.BIRiclaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BIRiclaColumn), value, Me.dtBIL_005.BIRiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIRicla(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIRiclaColumn), Me.dtBIL_005.BIRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIDecre() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIDecreColumn), Me.dtBIL_005.BIDecreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BIDecreColumn), value, Me.dtBIL_005.BIDecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIDecre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIDecreColumn), Me.dtBIL_005.BIDecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIRival() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIRivalColumn), Me.dtBIL_005.BIRivalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BIRivalColumn), value, Me.dtBIL_005.BIRivalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIRival(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIRivalColumn), Me.dtBIL_005.BIRivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIAmmo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIAmmoColumn), Me.dtBIL_005.BIAmmoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BIAmmoColumn), value, Me.dtBIL_005.BIAmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIAmmo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BIAmmoColumn), Me.dtBIL_005.BIAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BISval() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BISvalColumn), Me.dtBIL_005.BISvalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BISvalColumn), value, Me.dtBIL_005.BISvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BISval(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BISvalColumn), Me.dtBIL_005.BISvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
