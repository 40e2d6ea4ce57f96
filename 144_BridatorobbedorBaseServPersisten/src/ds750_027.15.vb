Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase

        ''' <summary>
        ''' A whole-number amount that is never cast directly from the cell. Conversion, including
        ''' what an empty or DBNull cell yields, is left to GetFieldlong and SetField, and every
        ''' Long property below follows the same rules.
        ''' </summary>
        Public Overloads Property RJ_ACE() As Long
            Get
                ' The raw cell goes into a local so that one object can be handed to the helper
                ' and then stored back into the same column.
                Dim obj As Object = Me(Me.dt750_027.RJ_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RJ_ACEColumn.ColumnName)
                ' The getter always assigns the column after reading, so every read is also a
                ' write. It raises ColumnChanging and ColumnChanged, and fails wherever a write to
                ' this column would fail. This store must stay after the helper call so that the
                ' cell receives whatever obj holds once the helper returns.
                Me(Me.dt750_027.RJ_ACEColumn) = obj
                ' DataTable supports concurrent readers but not concurrent writers. Because this
                ' read writes, concurrent reads of the same row need the same locking as writes.
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                ' The current cell goes to the helper together with the new value, so the helper
                ' sees both the old and the new amount.
                Dim obj As Object = Me(Me.dt750_027.RJ_ACEColumn)
                Me.SetField(obj, Value, Me.dt750_027.RJ_ACEColumn.ColumnName)
                ' The column receives obj, not Value, so the stored cell is whatever obj holds
                ' after SetField returns.
                Me(Me.dt750_027.RJ_ACEColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload chosen when a flag is passed. A call like RJ_ACE(True) = x does not
        ''' compile, so values are always written through the parameterless setter.
        ''' </summary>
        Public Overloads ReadOnly Property RJ_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RJ_ACEColumn)
                ' Only GetFieldlong interprets bolNegative. The cell is written back the same way
                ' whichever flag is passed.
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RJ_ACEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RJ_ACEColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE. Reading it still reassigns the column.
        ''' </summary>
        Public Overloads Property RF_ACE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RF_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RF_ACEColumn.ColumnName)
                Me(Me.dt750_027.RF_ACEColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.RF_ACEColumn)
                Me.SetField(obj, Value, Me.dt750_027.RF_ACEColumn.ColumnName)
                Me(Me.dt750_027.RF_ACEColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' Same as the RJ_ACE flag overload: the flag goes only to GetFieldlong, and there is no
        ''' matching setter.
        ''' </summary>
        Public Overloads ReadOnly Property RF_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RF_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RF_ACEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RF_ACEColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property RG_ACE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RG_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RG_ACEColumn.ColumnName)
                Me(Me.dt750_027.RG_ACEColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.RG_ACEColumn)
                Me.SetField(obj, Value, Me.dt750_027.RG_ACEColumn.ColumnName)
                Me(Me.dt750_027.RG_ACEColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property RG_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RG_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RG_ACEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RG_ACEColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property RH_ACE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RH_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RH_ACEColumn.ColumnName)
                Me(Me.dt750_027.RH_ACEColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.RH_ACEColumn)
                Me.SetField(obj, Value, Me.dt750_027.RH_ACEColumn.ColumnName)
                Me(Me.dt750_027.RH_ACEColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property RH_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RH_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RH_ACEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RH_ACEColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property RD_ACE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RD_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RD_ACEColumn.ColumnName)
                Me(Me.dt750_027.RD_ACEColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.RD_ACEColumn)
                Me.SetField(obj, Value, Me.dt750_027.RD_ACEColumn.ColumnName)
                Me(Me.dt750_027.RD_ACEColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property RD_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RD_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RD_ACEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RD_ACEColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE. The value is stored as given and is not
        ''' computed from the other columns here.
        ''' </summary>
        Public Overloads Property TotUtil() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.TotUtilColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.TotUtilColumn.ColumnName)
                Me(Me.dt750_027.TotUtilColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.TotUtilColumn)
                Me.SetField(obj, Value, Me.dt750_027.TotUtilColumn.ColumnName)
                Me(Me.dt750_027.TotUtilColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property TotUtil(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.TotUtilColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.TotUtilColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.TotUtilColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE. Nothing in this row keeps it in step with
        ''' the other ACE columns, so callers must set it themselves.
        ''' </summary>
        Public Overloads Property Residuo_ACE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.Residuo_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.Residuo_ACEColumn.ColumnName)
                Me(Me.dt750_027.Residuo_ACEColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.Residuo_ACEColumn)
                Me.SetField(obj, Value, Me.dt750_027.Residuo_ACEColumn.ColumnName)
                Me(Me.dt750_027.Residuo_ACEColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property Residuo_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.Residuo_ACEColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.Residuo_ACEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.Residuo_ACEColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' A count, not an amount. It is read with GetFieldShort and has no negative-flag overload.
        ''' As a Short it holds -32768 to 32767, so a caller passing 40000 gets an OverflowException
        ''' when the value is narrowed, before the setter runs.
        ''' </summary>
        Public Overloads Property NumModStartup() As Short
            Get
                Dim obj As Object = Me(Me.dt750_027.NumModStartupColumn)
                ' The helper result is returned without the Long path, so this value never goes
                ' through GetFieldlong.
                Dim objTmp = Me.GetFieldShort(obj, dt750_027.NumModStartupColumn.ColumnName)
                Me(Me.dt750_027.NumModStartupColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Short)
                Dim obj As Object = Me(Me.dt750_027.NumModStartupColumn)
                Me.SetField(obj, Value, Me.dt750_027.NumModStartupColumn.ColumnName)
                Me(Me.dt750_027.NumModStartupColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE. Nothing in this row links it to
        ''' NumModStartup or S124TotInv.
        ''' </summary>
        Public Overloads Property S124DetrTotStartUp() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotStartUpColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124DetrTotStartUpColumn.ColumnName)
                Me(Me.dt750_027.S124DetrTotStartUpColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotStartUpColumn)
                Me.SetField(obj, Value, Me.dt750_027.S124DetrTotStartUpColumn.ColumnName)
                Me(Me.dt750_027.S124DetrTotStartUpColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property S124DetrTotStartUp(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotStartUpColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124DetrTotStartUpColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S124DetrTotStartUpColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property S124DetrTotPM() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotPMColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124DetrTotPMColumn.ColumnName)
                Me(Me.dt750_027.S124DetrTotPMColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotPMColumn)
                Me.SetField(obj, Value, Me.dt750_027.S124DetrTotPMColumn.ColumnName)
                Me(Me.dt750_027.S124DetrTotPMColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property S124DetrTotPM(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotPMColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124DetrTotPMColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S124DetrTotPMColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE. It is stored as given and not summed from
        ''' other columns here.
        ''' </summary>
        Public Overloads Property S124TotInv() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124TotInvColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124TotInvColumn.ColumnName)
                Me(Me.dt750_027.S124TotInvColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.S124TotInvColumn)
                Me.SetField(obj, Value, Me.dt750_027.S124TotInvColumn.ColumnName)
                Me(Me.dt750_027.S124TotInvColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property S124TotInv(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124TotInvColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124TotInvColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S124TotInvColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property S124() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124Column)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124Column.ColumnName)
                Me(Me.dt750_027.S124Column) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.S124Column)
                Me.SetField(obj, Value, Me.dt750_027.S124Column.ColumnName)
                Me(Me.dt750_027.S124Column) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property S124(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124Column)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.S124Column.ColumnName, bolNegative)
                Me(Me.dt750_027.S124Column) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property RF_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RF_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RF_ZColumn.ColumnName)
                Me(Me.dt750_027.RF_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.RF_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.RF_ZColumn.ColumnName)
                Me(Me.dt750_027.RF_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property RF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RF_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RF_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RF_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property RG_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RG_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RG_ZColumn.ColumnName)
                Me(Me.dt750_027.RG_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.RG_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.RG_ZColumn.ColumnName)
                Me(Me.dt750_027.RG_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property RG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RG_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RG_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RG_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE. No check here keeps it within RF_Z or RG_Z.
        ''' </summary>
        Public Overloads Property DiCuiIll_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.DiCuiIll_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.DiCuiIll_ZColumn.ColumnName)
                Me(Me.dt750_027.DiCuiIll_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.DiCuiIll_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.DiCuiIll_ZColumn.ColumnName)
                Me(Me.dt750_027.DiCuiIll_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property DiCuiIll_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.DiCuiIll_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.DiCuiIll_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.DiCuiIll_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property RH11_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RH11_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RH11_ZColumn.ColumnName)
                Me(Me.dt750_027.RH11_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.RH11_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.RH11_ZColumn.ColumnName)
                Me(Me.dt750_027.RH11_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property RH11_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.RH11_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.RH11_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.RH11_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' A count read with GetFieldShort, limited to -32768 to 32767, with no negative-flag
        ''' overload. The same limits apply as for NumModStartup.
        ''' </summary>
        Public Overloads Property NumModZoneFranche() As Short
            Get
                Dim obj As Object = Me(Me.dt750_027.NumModZoneFrancheColumn)
                Dim objTmp = Me.GetFieldShort(obj, dt750_027.NumModZoneFrancheColumn.ColumnName)
                Me(Me.dt750_027.NumModZoneFrancheColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Short)
                Dim obj As Object = Me(Me.dt750_027.NumModZoneFrancheColumn)
                Me.SetField(obj, Value, Me.dt750_027.NumModZoneFrancheColumn.ColumnName)
                Me(Me.dt750_027.NumModZoneFrancheColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property ReddEsRF_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRF_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRF_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRF_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.ReddEsRF_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.ReddEsRF_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRF_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property ReddEsRF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRF_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRF_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ReddEsRF_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property ReddEsRG_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRG_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRG_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRG_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.ReddEsRG_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.ReddEsRG_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRG_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property ReddEsRG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRG_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRG_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ReddEsRG_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property ReddEsRH_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRH_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRH_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRH_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.ReddEsRH_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.ReddEsRH_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRH_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property ReddEsRH_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRH_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRH_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ReddEsRH_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property ReddEsRE_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRE_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRE_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRE_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.ReddEsRE_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.ReddEsRE_ZColumn.ColumnName)
                Me(Me.dt750_027.ReddEsRE_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property ReddEsRE_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddEsRE_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.ReddEsRE_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ReddEsRE_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as RJ_ACE. It is stored as a Long like the income
        ''' amounts, and any sign handling is left to GetFieldlong through the flag overload.
        ''' </summary>
        Public Overloads Property PerdRF_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.PerdRF_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.PerdRF_ZColumn.ColumnName)
                Me(Me.dt750_027.PerdRF_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.PerdRF_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.PerdRF_ZColumn.ColumnName)
                Me(Me.dt750_027.PerdRF_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property PerdRF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.PerdRF_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.PerdRF_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.PerdRF_ZColumn) = obj
                Return objTmp
            End Get
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as PerdRF_Z, including the column assignment on every
        ''' read.
        ''' </summary>
        Public Overloads Property PerdRG_Z() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.PerdRG_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.PerdRG_ZColumn.ColumnName)
                Me(Me.dt750_027.PerdRG_ZColumn) = obj
                Return objTmp
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_027.PerdRG_ZColumn)
                Me.SetField(obj, Value, Me.dt750_027.PerdRG_ZColumn.ColumnName)
                Me(Me.dt750_027.PerdRG_ZColumn) = obj
            End Set
        End Property

        Public Overloads ReadOnly Property PerdRG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.PerdRG_ZColumn)
                Dim objTmp = Me.GetFieldlong(obj, dt750_027.PerdRG_ZColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.PerdRG_ZColumn) = obj
                Return objTmp
            End Get
        End Property

    End Class

End Class
