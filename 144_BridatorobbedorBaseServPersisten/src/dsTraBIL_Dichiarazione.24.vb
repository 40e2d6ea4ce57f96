Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.ComponentModel
Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_005Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each fixed-asset line has up to three amounts: cost (Costo), accumulated depreciation
        ''' (FAmmo) and write-down (FSval). Each amount has a read/write property and a read-only
        ''' overload that takes bolNegative. The plain getter passes False, so FSvalBI3 and
        ''' FSvalBI3(False) always return the same value.
        ''' </summary>
        Public Property FSvalBI3() As Long
            Get
                ' The row indexer reads the cell before GetFieldlong runs. On a deleted row this
                ' throws DeletedRowInaccessibleException, whatever flag is passed.
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBI3Column), dtBIL_005.FSvalBI3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' With Option Strict Off, a Double can be assigned here and is converted
                ' implicitly to Long with round-half-to-even. For example, 2.5 is stored as 2 and
                ' 3.5 as 4, so round amounts before assigning them if another rule is wanted.
                SetField(Me(Me.dtBIL_005.FSvalBI3Column), Value, dtBIL_005.FSvalBI3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload has no setter. Values are always written through the parameterless
        ''' property, and bolNegative affects only what a reader gets back.
        ''' </summary>
        Public ReadOnly Property FSvalBI3(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is passed to GetFieldlong unchanged and is not checked here. Callers
                ' that need the stored value as written should use the parameterless form or pass
                ' False.
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBI3Column), dtBIL_005.FSvalBI3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostoBI4() As Long
            Get
                ' When this pattern is copied for another line, the same column must be used in
                ' the indexer and in ColumnName. Mixing two columns would read one field while
                ' naming another.
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBI4Column), dtBIL_005.CostoBI4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.CostoBI4Column), Value, dtBIL_005.CostoBI4Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload must use the same column as the read/write CostoBI4 above. Otherwise
        ''' CostoBI4 and CostoBI4(False) would disagree.
        ''' </summary>
        Public ReadOnly Property CostoBI4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBI4Column), dtBIL_005.CostoBI4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FAmmoBI4() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FAmmoBI4Column), dtBIL_005.FAmmoBI4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.FAmmoBI4Column), Value, dtBIL_005.FAmmoBI4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FAmmoBI4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FAmmoBI4Column), dtBIL_005.FAmmoBI4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FSvalBI4() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBI4Column), dtBIL_005.FSvalBI4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.FSvalBI4Column), Value, dtBIL_005.FSvalBI4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FSvalBI4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBI4Column), dtBIL_005.FSvalBI4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostoBI5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBI5Column), dtBIL_005.CostoBI5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.CostoBI5Column), Value, dtBIL_005.CostoBI5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostoBI5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBI5Column), dtBIL_005.CostoBI5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FAmmoBI5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FAmmoBI5Column), dtBIL_005.FAmmoBI5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.FAmmoBI5Column), Value, dtBIL_005.FAmmoBI5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FAmmoBI5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FAmmoBI5Column), dtBIL_005.FAmmoBI5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FSvalBI5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBI5Column), dtBIL_005.FSvalBI5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.FSvalBI5Column), Value, dtBIL_005.FSvalBI5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FSvalBI5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBI5Column), dtBIL_005.FSvalBI5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' BI6 exposes only cost and write-down accessors in this row. Code that loops over lines
        ''' and expects all three amounts cannot assume an FAmmoBI6 property.
        ''' </summary>
        Public Property CostoBI6() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBI6Column), dtBIL_005.CostoBI6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.CostoBI6Column), Value, dtBIL_005.CostoBI6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostoBI6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBI6Column), dtBIL_005.CostoBI6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FSvalBI6() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBI6Column), dtBIL_005.FSvalBI6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.FSvalBI6Column), Value, dtBIL_005.FSvalBI6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FSvalBI6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBI6Column), dtBIL_005.FSvalBI6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostoBI7() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBI7Column), dtBIL_005.CostoBI7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.CostoBI7Column), Value, dtBIL_005.CostoBI7Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostoBI7(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBI7Column), dtBIL_005.CostoBI7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FAmmoBI7() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FAmmoBI7Column), dtBIL_005.FAmmoBI7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.FAmmoBI7Column), Value, dtBIL_005.FAmmoBI7Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FAmmoBI7(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FAmmoBI7Column), dtBIL_005.FAmmoBI7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FSvalBI7() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBI7Column), dtBIL_005.FSvalBI7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.FSvalBI7Column), Value, dtBIL_005.FSvalBI7Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FSvalBI7(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBI7Column), dtBIL_005.FSvalBI7Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From here the BII lines follow the same Costo, FAmmo, FSval order and the same False
        ''' default on the plain getter as the BI lines.
        ''' </summary>
        Public Property CostoBII1() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBII1Column), dtBIL_005.CostoBII1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.CostoBII1Column), Value, dtBIL_005.CostoBII1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostoBII1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBII1Column), dtBIL_005.CostoBII1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FAmmoBII1() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FAmmoBII1Column), dtBIL_005.FAmmoBII1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.FAmmoBII1Column), Value, dtBIL_005.FAmmoBII1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FAmmoBII1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FAmmoBII1Column), dtBIL_005.FAmmoBII1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FSvalBII1() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBII1Column), dtBIL_005.FSvalBII1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.FSvalBII1Column), Value, dtBIL_005.FSvalBII1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FSvalBII1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBII1Column), dtBIL_005.FSvalBII1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostoBII2() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBII2Column), dtBIL_005.CostoBII2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.CostoBII2Column), Value, dtBIL_005.CostoBII2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostoBII2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBII2Column), dtBIL_005.CostoBII2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FAmmoBII2() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FAmmoBII2Column), dtBIL_005.FAmmoBII2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.FAmmoBII2Column), Value, dtBIL_005.FAmmoBII2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FAmmoBII2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FAmmoBII2Column), dtBIL_005.FAmmoBII2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FSvalBII2() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBII2Column), dtBIL_005.FSvalBII2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.FSvalBII2Column), Value, dtBIL_005.FSvalBII2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FSvalBII2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBII2Column), dtBIL_005.FSvalBII2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostoBII3() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBII3Column), dtBIL_005.CostoBII3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.CostoBII3Column), Value, dtBIL_005.CostoBII3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostoBII3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBII3Column), dtBIL_005.CostoBII3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FAmmoBII3() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FAmmoBII3Column), dtBIL_005.FAmmoBII3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.FAmmoBII3Column), Value, dtBIL_005.FAmmoBII3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FAmmoBII3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FAmmoBII3Column), dtBIL_005.FAmmoBII3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FSvalBII3() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBII3Column), dtBIL_005.FSvalBII3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.FSvalBII3Column), Value, dtBIL_005.FSvalBII3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FSvalBII3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBII3Column), dtBIL_005.FSvalBII3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CostoBII4 is the last accessor in this row and has only the cost amount.
        ''' </summary>
        Public Property CostoBII4() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBII4Column), dtBIL_005.CostoBII4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dtBIL_005.CostoBII4Column), Value, dtBIL_005.CostoBII4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostoBII4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBII4Column), dtBIL_005.CostoBII4Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
