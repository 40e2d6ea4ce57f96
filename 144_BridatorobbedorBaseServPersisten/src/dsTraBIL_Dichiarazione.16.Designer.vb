Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property BITotUtiFndAmmo As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BITotUtiFndAmmoColumn), Me.dtBIL_005.BITotUtiFndAmmoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BITotUtiFndAmmoColumn), value, Me.dtBIL_005.BITotUtiFndAmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BITotUtiFndAmmo(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BITotUtiFndAmmoColumn), Me.dtBIL_005.BITotUtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIITotUtiFndAmmo As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIITotUtiFndAmmoColumn), Me.dtBIL_005.BIITotUtiFndAmmoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIITotUtiFndAmmoColumn), value, Me.dtBIL_005.BIITotUtiFndAmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIITotUtiFndAmmo(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIITotUtiFndAmmoColumn), Me.dtBIL_005.BIITotUtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BITotUtiFndSval As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BITotUtiFndSvalColumn), Me.dtBIL_005.BITotUtiFndSvalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BITotUtiFndSvalColumn), value, Me.dtBIL_005.BITotUtiFndSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BITotUtiFndSval(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BITotUtiFndSvalColumn), Me.dtBIL_005.BITotUtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIITotUtiFndSval As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIITotUtiFndSvalColumn), Me.dtBIL_005.BIITotUtiFndSvalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIITotUtiFndSvalColumn), value, Me.dtBIL_005.BIITotUtiFndSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIITotUtiFndSval(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIITotUtiFndSvalColumn), Me.dtBIL_005.BIITotUtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B_Ammo_Abbr_Flag As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.B_Ammo_Abbr_FlagColumn), Me.dtBIL_005.B_Ammo_Abbr_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.B_Ammo_Abbr_FlagColumn), value, Me.dtBIL_005.B_Ammo_Abbr_FlagColumn.ColumnName)
            End Set
        End Property
        
        Public Property B_Sval_Abbr_Flag As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.B_Sval_Abbr_FlagColumn), Me.dtBIL_005.B_Sval_Abbr_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.B_Sval_Abbr_FlagColumn), value, Me.dtBIL_005.B_Sval_Abbr_FlagColumn.ColumnName)
            End Set
        End Property
        
        Public Property BI_Ammo_Ord_Flag As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.BI_Ammo_Ord_FlagColumn), Me.dtBIL_005.BI_Ammo_Ord_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI_Ammo_Ord_FlagColumn), value, Me.dtBIL_005.BI_Ammo_Ord_FlagColumn.ColumnName)
            End Set
        End Property
        
        Public Property BI_Sval_Ord_Flag As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.BI_Sval_Ord_FlagColumn), Me.dtBIL_005.BI_Sval_Ord_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI_Sval_Ord_FlagColumn), value, Me.dtBIL_005.BI_Sval_Ord_FlagColumn.ColumnName)
            End Set
        End Property
        
        Public Property BII_Ammo_Ord_Flag As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.BII_Ammo_Ord_FlagColumn), Me.dtBIL_005.BII_Ammo_Ord_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BII_Ammo_Ord_FlagColumn), value, Me.dtBIL_005.BII_Ammo_Ord_FlagColumn.ColumnName)
            End Set
        End Property
        
        Public Property BII_Sval_Ord_Flag As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.BII_Sval_Ord_FlagColumn), Me.dtBIL_005.BII_Sval_Ord_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BII_Sval_Ord_FlagColumn), value, Me.dtBIL_005.BII_Sval_Ord_FlagColumn.ColumnName)
            End Set
        End Property
        
        Public Property BI1AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI1AltreVarTotColumn), Me.dtBIL_005.BI1AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI1AltreVarTotColumn), value, Me.dtBIL_005.BI1AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI1AltreVarTotColumn), Me.dtBIL_005.BI1AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI2AltreVarTotColumn), Me.dtBIL_005.BI2AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI2AltreVarTotColumn), value, Me.dtBIL_005.BI2AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI2AltreVarTotColumn), Me.dtBIL_005.BI2AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI3AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI3AltreVarTotColumn), Me.dtBIL_005.BI3AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI3AltreVarTotColumn), value, Me.dtBIL_005.BI3AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI3AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI3AltreVarTotColumn), Me.dtBIL_005.BI3AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI4AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI4AltreVarTotColumn), Me.dtBIL_005.BI4AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI4AltreVarTotColumn), value, Me.dtBIL_005.BI4AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI4AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI4AltreVarTotColumn), Me.dtBIL_005.BI4AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI5AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI5AltreVarTotColumn), Me.dtBIL_005.BI5AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI5AltreVarTotColumn), value, Me.dtBIL_005.BI5AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI5AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI5AltreVarTotColumn), Me.dtBIL_005.BI5AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI6AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI6AltreVarTotColumn), Me.dtBIL_005.BI6AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI6AltreVarTotColumn), value, Me.dtBIL_005.BI6AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI6AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI6AltreVarTotColumn), Me.dtBIL_005.BI6AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI7AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI7AltreVarTotColumn), Me.dtBIL_005.BI7AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI7AltreVarTotColumn), value, Me.dtBIL_005.BI7AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI7AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI7AltreVarTotColumn), Me.dtBIL_005.BI7AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIAltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIAltreVarTotColumn), Me.dtBIL_005.BIAltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIAltreVarTotColumn), value, Me.dtBIL_005.BIAltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIAltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIAltreVarTotColumn), Me.dtBIL_005.BIAltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIAltreVarTot_Flag As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.BIAltreVarTot_FlagColumn), Me.dtBIL_005.BIAltreVarTot_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIAltreVarTot_FlagColumn), value, Me.dtBIL_005.BIAltreVarTot_FlagColumn.ColumnName)
            End Set
        End Property
        
        Public Property BII1AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII1AltreVarTotColumn), Me.dtBIL_005.BII1AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BII1AltreVarTotColumn), value, Me.dtBIL_005.BII1AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII1AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII1AltreVarTotColumn), Me.dtBIL_005.BII1AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII2AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII2AltreVarTotColumn), Me.dtBIL_005.BII2AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BII2AltreVarTotColumn), value, Me.dtBIL_005.BII2AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII2AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII2AltreVarTotColumn), Me.dtBIL_005.BII2AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII3AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII3AltreVarTotColumn), Me.dtBIL_005.BII3AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BII3AltreVarTotColumn), value, Me.dtBIL_005.BII3AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII3AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII3AltreVarTotColumn), Me.dtBIL_005.BII3AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII4AltreVarTotColumn), Me.dtBIL_005.BII4AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BII4AltreVarTotColumn), value, Me.dtBIL_005.BII4AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII4AltreVarTotColumn), Me.dtBIL_005.BII4AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII5AltreVarTotColumn), Me.dtBIL_005.BII5AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BII5AltreVarTotColumn), value, Me.dtBIL_005.BII5AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
