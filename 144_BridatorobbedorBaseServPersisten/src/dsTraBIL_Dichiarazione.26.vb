Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_005Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each amount appears twice. The overload without arguments is read/write. The
        ''' overload taking bolNegative is read-only, so an assignment such as
        ''' row.BI4SvalTot(True) = x will not compile.
        ''' </summary>
        Public Property BI4SvalTot() As Long
            Get
                ' The cell and the name passed to GetFieldlong must come from the same column.
                ' When a property is copied to add a new amount, change both, or the value of
                ' one column is reported under another's name.
                Return GetFieldlong(Me(Me.dtBIL_005.BI4SvalTotColumn), Me.dtBIL_005.BI4SvalTotColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                ' Only this column is written. No total or related amount on the row is
                ' recalculated by this setter.
                SetField(Me(Me.dtBIL_005.BI4SvalTotColumn), Value, Me.dtBIL_005.BI4SvalTotColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' bolNegative is handed unchanged to GetFieldlong, together with the same cell and
        ''' column name as the plain getter. That keeps both overloads bound to one stored
        ''' value.
        ''' </summary>
        Public ReadOnly Property BI4SvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI4SvalTotColumn), Me.dtBIL_005.BI4SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The type is Long, so only whole amounts can be stored through these properties. Any
        ''' fractional part has to be dealt with before assignment.
        ''' </summary>
        Public Property BI5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5Column), Me.dtBIL_005.BI5Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5Column), Value, Me.dtBIL_005.BI5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5Column), Me.dtBIL_005.BI5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This value is held in bridator own column, separate from BI5. Writing one of the two
        ''' never changes the other.
        ''' </summary>
        Public Property Q_BI5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.Q_BI5Column), Me.dtBIL_005.Q_BI5Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.Q_BI5Column), Value, Me.dtBIL_005.Q_BI5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_BI5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.Q_BI5Column), Me.dtBIL_005.Q_BI5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The movement amounts from here through BI5AltreVar are stored independently. Callers
        ''' that need them to add up to BI5TotVar must keep them consistent themselves.
        ''' </summary>
        Public Property BI5Incre() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5IncreColumn), Me.dtBIL_005.BI5IncreColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5IncreColumn), Value, Me.dtBIL_005.BI5IncreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5IncreColumn), Me.dtBIL_005.BI5IncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BI5Ricla() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5RiclaColumn), Me.dtBIL_005.BI5RiclaColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5RiclaColumn), Value, Me.dtBIL_005.BI5RiclaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5RiclaColumn), Me.dtBIL_005.BI5RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BI5Decre() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5DecreColumn), Me.dtBIL_005.BI5DecreColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5DecreColumn), Value, Me.dtBIL_005.BI5DecreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5DecreColumn), Me.dtBIL_005.BI5DecreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BI5Rival() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5RivalColumn), Me.dtBIL_005.BI5RivalColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5RivalColumn), Value, Me.dtBIL_005.BI5RivalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5Rival(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5RivalColumn), Me.dtBIL_005.BI5RivalColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BI5Ammo() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5AmmoColumn), Me.dtBIL_005.BI5AmmoColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5AmmoColumn), Value, Me.dtBIL_005.BI5AmmoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5Ammo(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5AmmoColumn), Me.dtBIL_005.BI5AmmoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BI5AmmoConto() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5AmmoContoColumn), Me.dtBIL_005.BI5AmmoContoColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5AmmoContoColumn), Value, Me.dtBIL_005.BI5AmmoContoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5AmmoConto(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5AmmoContoColumn), Me.dtBIL_005.BI5AmmoContoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BI5UtiFndAmmo() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5UtiFndAmmoColumn), Me.dtBIL_005.BI5UtiFndAmmoColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5UtiFndAmmoColumn), Value, Me.dtBIL_005.BI5UtiFndAmmoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5UtiFndAmmo(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5UtiFndAmmoColumn), Me.dtBIL_005.BI5UtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BI5UtiFndSval() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5UtiFndSvalColumn), Me.dtBIL_005.BI5UtiFndSvalColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5UtiFndSvalColumn), Value, Me.dtBIL_005.BI5UtiFndSvalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5UtiFndSval(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5UtiFndSvalColumn), Me.dtBIL_005.BI5UtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BI5Sval() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5SvalColumn), Me.dtBIL_005.BI5SvalColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5SvalColumn), Value, Me.dtBIL_005.BI5SvalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5Sval(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5SvalColumn), Me.dtBIL_005.BI5SvalColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BI5AltreVar() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5AltreVarColumn), Me.dtBIL_005.BI5AltreVarColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5AltreVarColumn), Value, Me.dtBIL_005.BI5AltreVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5AltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5AltreVarColumn), Me.dtBIL_005.BI5AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' BI5TotVar is a stored column, not a sum computed here. Setting BI5Incre, BI5Ricla,
        ''' BI5Decre or any other component leaves it unchanged until it is assigned explicitly.
        ''' </summary>
        Public Property BI5TotVar() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5TotVarColumn), Me.dtBIL_005.BI5TotVarColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5TotVarColumn), Value, Me.dtBIL_005.BI5TotVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5TotVar(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5TotVarColumn), Me.dtBIL_005.BI5TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BI5Costo() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5CostoColumn), Me.dtBIL_005.BI5CostoColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5CostoColumn), Value, Me.dtBIL_005.BI5CostoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5Costo(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5CostoColumn), Me.dtBIL_005.BI5CostoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' BI5RivalTot is stored separately from BI5RivalLegge and BI5RivalEconomica. Changing
        ''' either of those does not update it.
        ''' </summary>
        Public Property BI5RivalTot() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5RivalTotColumn), Me.dtBIL_005.BI5RivalTotColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5RivalTotColumn), Value, Me.dtBIL_005.BI5RivalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5RivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5RivalTotColumn), Me.dtBIL_005.BI5RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BI5RivalLegge() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5RivalLeggeColumn), Me.dtBIL_005.BI5RivalLeggeColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5RivalLeggeColumn), Value, Me.dtBIL_005.BI5RivalLeggeColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5RivalLegge(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5RivalLeggeColumn), Me.dtBIL_005.BI5RivalLeggeColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BI5RivalEconomica() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5RivalEconomicaColumn), Me.dtBIL_005.BI5RivalEconomicaColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5RivalEconomicaColumn), Value, Me.dtBIL_005.BI5RivalEconomicaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5RivalEconomica(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5RivalEconomicaColumn), Me.dtBIL_005.BI5RivalEconomicaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' BI5AmmoTot is stored separately from BI5Ammo and BI5AmmoConto, and no code here
        ''' relates them.
        ''' </summary>
        Public Property BI5AmmoTot() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5AmmoTotColumn), Me.dtBIL_005.BI5AmmoTotColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5AmmoTotColumn), Value, Me.dtBIL_005.BI5AmmoTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5AmmoTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5AmmoTotColumn), Me.dtBIL_005.BI5AmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' BI5SvalTot is stored separately from BI5Sval and BI5UtiFndSval. Each must be written
        ''' on bridator own.
        ''' </summary>
        Public Property BI5SvalTot() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5SvalTotColumn), Me.dtBIL_005.BI5SvalTotColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI5SvalTotColumn), Value, Me.dtBIL_005.BI5SvalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI5SvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI5SvalTotColumn), Me.dtBIL_005.BI5SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' BI6 follows the same pattern as BI5. Bridator column must exist on _BIL_005DataTable as
        ''' BI6Column, or this property fails to compile.
        ''' </summary>
        Public Property BI6() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI6Column), Me.dtBIL_005.BI6Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.BI6Column), Value, Me.dtBIL_005.BI6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BI6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BI6Column), Me.dtBIL_005.BI6Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q_BI6 is kept apart from BI6 in the same way that Q_BI5 is kept apart from BI5.
        ''' </summary>
        Public Property Q_BI6() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.Q_BI6Column), Me.dtBIL_005.Q_BI6Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.Q_BI6Column), Value, Me.dtBIL_005.Q_BI6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_BI6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.Q_BI6Column), Me.dtBIL_005.Q_BI6Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
