Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_006Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

''' <summary>
''' Reads the D4 total with the default handling of negatives; it gives the same result as
''' TotGaraD4(False) below.
''' </summary>
Public Property TotGaraD4 As Long
    Get
        ' The raw cell is copied into a local so it can be passed to GetFieldlong and then stored
        ' back afterwards.
        Dim v As Object = Me(Me.dtBIL_006.TotGaraD4Column)
        ' The only difference between this getter and the overload is the last argument. False is
        ' the default, and the overload forwards bridator bolNegative here instead.
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.TotGaraD4Column.ColumnName, False)
        ' Storing v back means that a read also assigns to the row. The row keeps whatever v holds
        ' once the helper returns, so this getter has a side effect on the row.
        Me(Me.dtBIL_006.TotGaraD4Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        ' The current cell is fetched before the new value is applied, so SetField receives both
        ' the old contents and the new Long.
        Dim v As Object = Me(Me.dtBIL_006.TotGaraD4Column)
        ' The column name is passed as text, not as the column object, so it must stay in step
        ' with the column used on the lines around it.
        Me.SetField(v, value, Me.dtBIL_006.TotGaraD4Column.ColumnName)
        ' The row receives v as it stands after SetField returns, so the stored cell is the
        ' helper's result and not necessarily the raw value argument.
        Me(Me.dtBIL_006.TotGaraD4Column) = v
    End Set
End Property
''' <summary>
''' This is a read-only overload; writes go through the parameterless TotGaraD4. bolNegative is
''' passed to GetFieldlong unchanged, so TotGaraD4(True) and TotGaraD4(False) can differ only by
''' what the helper does with the flag.
''' </summary>
Public ReadOnly Property TotGaraD4(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.TotGaraD4Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.TotGaraD4Column.ColumnName, bolNegative)
        ' As in the plain getter, this read writes v back into the same column.
        Me(Me.dtBIL_006.TotGaraD4Column) = v
        Return value
    End Get
End Property
''' <summary>
''' Every property in this class repeats the pattern of TotGaraD4. Each of bridator seven column
''' references must name the same column. A pair that reads one column and writes another would
''' compile and pass silently under Option Strict Off.
''' </summary>
Public Property NoGaraD4 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.NoGaraD4Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.NoGaraD4Column.ColumnName, False)
        Me(Me.dtBIL_006.NoGaraD4Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.NoGaraD4Column)
        Me.SetField(v, value, Me.dtBIL_006.NoGaraD4Column.ColumnName)
        Me(Me.dtBIL_006.NoGaraD4Column) = v
    End Set
End Property
''' <summary>
''' Same as TotGaraD4(bolNegative) but for NoGaraD4. Passing False here equals reading NoGaraD4.
''' </summary>
Public ReadOnly Property NoGaraD4(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.NoGaraD4Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.NoGaraD4Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.NoGaraD4Column) = v
        Return value
    End Get
End Property
''' <summary>
''' The D5 group has five columns: IpotecheD5, PegniD5, PrivilegiD5, TotGaraD5 and NoGaraD5. Each
''' one has a read-write property plus a read-only overload that takes bolNegative.
''' </summary>
Public Property IpotecheD5 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.IpotecheD5Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.IpotecheD5Column.ColumnName, False)
        Me(Me.dtBIL_006.IpotecheD5Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.IpotecheD5Column)
        Me.SetField(v, value, Me.dtBIL_006.IpotecheD5Column.ColumnName)
        Me(Me.dtBIL_006.IpotecheD5Column) = v
    End Set
End Property
''' <summary>
''' The getter with no argument is this overload called with False.
''' </summary>
Public ReadOnly Property IpotecheD5(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.IpotecheD5Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.IpotecheD5Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.IpotecheD5Column) = v
        Return value
    End Get
End Property
''' <summary>
''' Like every setter here, this fetches the cell, hands it to SetField with the new value and
''' writes v back. A write therefore always assigns the column exactly once.
''' </summary>
Public Property PegniD5 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PegniD5Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PegniD5Column.ColumnName, False)
        Me(Me.dtBIL_006.PegniD5Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.PegniD5Column)
        Me.SetField(v, value, Me.dtBIL_006.PegniD5Column.ColumnName)
        Me(Me.dtBIL_006.PegniD5Column) = v
    End Set
End Property
Public ReadOnly Property PegniD5(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PegniD5Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PegniD5Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.PegniD5Column) = v
        Return value
    End Get
End Property
''' <summary>
''' Even though the names suggest a total, nothing in this class computes TotGaraD5 from IpotecheD5,
''' PegniD5 or PrivilegiD5. Each column is stored and read on bridator own, and any total must be kept in
''' step by the caller.
''' </summary>
Public Property PrivilegiD5 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PrivilegiD5Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PrivilegiD5Column.ColumnName, False)
        Me(Me.dtBIL_006.PrivilegiD5Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.PrivilegiD5Column)
        Me.SetField(v, value, Me.dtBIL_006.PrivilegiD5Column.ColumnName)
        Me(Me.dtBIL_006.PrivilegiD5Column) = v
    End Set
End Property
Public ReadOnly Property PrivilegiD5(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PrivilegiD5Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PrivilegiD5Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.PrivilegiD5Column) = v
        Return value
    End Get
End Property
''' <summary>
''' TotGaraD5 is read and written like any other column. Setting it does not change the D5 columns
''' it sits beside.
''' </summary>
Public Property TotGaraD5 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.TotGaraD5Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.TotGaraD5Column.ColumnName, False)
        Me(Me.dtBIL_006.TotGaraD5Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.TotGaraD5Column)
        Me.SetField(v, value, Me.dtBIL_006.TotGaraD5Column.ColumnName)
        Me(Me.dtBIL_006.TotGaraD5Column) = v
    End Set
End Property
Public ReadOnly Property TotGaraD5(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.TotGaraD5Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.TotGaraD5Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.TotGaraD5Column) = v
        Return value
    End Get
End Property
''' <summary>
''' NoGaraD5 is independent of TotGaraD5 in this code. Neither property reads or writes the other's
''' column.
''' </summary>
Public Property NoGaraD5 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.NoGaraD5Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.NoGaraD5Column.ColumnName, False)
        Me(Me.dtBIL_006.NoGaraD5Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.NoGaraD5Column)
        Me.SetField(v, value, Me.dtBIL_006.NoGaraD5Column.ColumnName)
        Me(Me.dtBIL_006.NoGaraD5Column) = v
    End Set
End Property
Public ReadOnly Property NoGaraD5(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.NoGaraD5Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.NoGaraD5Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.NoGaraD5Column) = v
        Return value
    End Get
End Property
''' <summary>
''' The D6 group repeats the D5 layout column for column, with a D6 suffix.
''' </summary>
Public Property IpotecheD6 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.IpotecheD6Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.IpotecheD6Column.ColumnName, False)
        Me(Me.dtBIL_006.IpotecheD6Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.IpotecheD6Column)
        Me.SetField(v, value, Me.dtBIL_006.IpotecheD6Column.ColumnName)
        Me(Me.dtBIL_006.IpotecheD6Column) = v
    End Set
End Property
Public ReadOnly Property IpotecheD6(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.IpotecheD6Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.IpotecheD6Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.IpotecheD6Column) = v
        Return value
    End Get
End Property
Public Property PegniD6 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PegniD6Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PegniD6Column.ColumnName, False)
        Me(Me.dtBIL_006.PegniD6Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.PegniD6Column)
        Me.SetField(v, value, Me.dtBIL_006.PegniD6Column.ColumnName)
        Me(Me.dtBIL_006.PegniD6Column) = v
    End Set
End Property
Public ReadOnly Property PegniD6(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PegniD6Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PegniD6Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.PegniD6Column) = v
        Return value
    End Get
End Property
Public Property PrivilegiD6 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PrivilegiD6Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PrivilegiD6Column.ColumnName, False)
        Me(Me.dtBIL_006.PrivilegiD6Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.PrivilegiD6Column)
        Me.SetField(v, value, Me.dtBIL_006.PrivilegiD6Column.ColumnName)
        Me(Me.dtBIL_006.PrivilegiD6Column) = v
    End Set
End Property
Public ReadOnly Property PrivilegiD6(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PrivilegiD6Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PrivilegiD6Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.PrivilegiD6Column) = v
        Return value
    End Get
End Property
''' <summary>
''' As with D5, TotGaraD6 is a stored value and not derived from IpotecheD6, PegniD6 or PrivilegiD6
''' here.
''' </summary>
Public Property TotGaraD6 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.TotGaraD6Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.TotGaraD6Column.ColumnName, False)
        Me(Me.dtBIL_006.TotGaraD6Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.TotGaraD6Column)
        Me.SetField(v, value, Me.dtBIL_006.TotGaraD6Column.ColumnName)
        Me(Me.dtBIL_006.TotGaraD6Column) = v
    End Set
End Property
Public ReadOnly Property TotGaraD6(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.TotGaraD6Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.TotGaraD6Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.TotGaraD6Column) = v
        Return value
    End Get
End Property
Public Property NoGaraD6 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.NoGaraD6Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.NoGaraD6Column.ColumnName, False)
        Me(Me.dtBIL_006.NoGaraD6Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.NoGaraD6Column)
        Me.SetField(v, value, Me.dtBIL_006.NoGaraD6Column.ColumnName)
        Me(Me.dtBIL_006.NoGaraD6Column) = v
    End Set
End Property
Public ReadOnly Property NoGaraD6(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.NoGaraD6Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.NoGaraD6Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.NoGaraD6Column) = v
        Return value
    End Get
End Property
''' <summary>
''' The D7 group repeats the same five columns with a D7 suffix.
''' </summary>
Public Property IpotecheD7 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.IpotecheD7Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.IpotecheD7Column.ColumnName, False)
        Me(Me.dtBIL_006.IpotecheD7Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.IpotecheD7Column)
        Me.SetField(v, value, Me.dtBIL_006.IpotecheD7Column.ColumnName)
        Me(Me.dtBIL_006.IpotecheD7Column) = v
    End Set
End Property
Public ReadOnly Property IpotecheD7(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.IpotecheD7Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.IpotecheD7Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.IpotecheD7Column) = v
        Return value
    End Get
End Property
Public Property PegniD7 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PegniD7Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PegniD7Column.ColumnName, False)
        Me(Me.dtBIL_006.PegniD7Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.PegniD7Column)
        Me.SetField(v, value, Me.dtBIL_006.PegniD7Column.ColumnName)
        Me(Me.dtBIL_006.PegniD7Column) = v
    End Set
End Property
Public ReadOnly Property PegniD7(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PegniD7Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PegniD7Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.PegniD7Column) = v
        Return value
    End Get
End Property
Public Property PrivilegiD7 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PrivilegiD7Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PrivilegiD7Column.ColumnName, False)
        Me(Me.dtBIL_006.PrivilegiD7Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.PrivilegiD7Column)
        Me.SetField(v, value, Me.dtBIL_006.PrivilegiD7Column.ColumnName)
        Me(Me.dtBIL_006.PrivilegiD7Column) = v
    End Set
End Property
Public ReadOnly Property PrivilegiD7(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PrivilegiD7Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PrivilegiD7Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.PrivilegiD7Column) = v
        Return value
    End Get
End Property
''' <summary>
''' As with the groups above, TotGaraD7 is a stored value and not derived from IpotecheD7, PegniD7
''' or PrivilegiD7 here.
''' </summary>
Public Property TotGaraD7 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.TotGaraD7Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.TotGaraD7Column.ColumnName, False)
        Me(Me.dtBIL_006.TotGaraD7Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.TotGaraD7Column)
        Me.SetField(v, value, Me.dtBIL_006.TotGaraD7Column.ColumnName)
        Me(Me.dtBIL_006.TotGaraD7Column) = v
    End Set
End Property
Public ReadOnly Property TotGaraD7(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.TotGaraD7Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.TotGaraD7Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.TotGaraD7Column) = v
        Return value
    End Get
End Property
Public Property NoGaraD7 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.NoGaraD7Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.NoGaraD7Column.ColumnName, False)
        Me(Me.dtBIL_006.NoGaraD7Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.NoGaraD7Column)
        Me.SetField(v, value, Me.dtBIL_006.NoGaraD7Column.ColumnName)
        Me(Me.dtBIL_006.NoGaraD7Column) = v
    End Set
End Property
Public ReadOnly Property NoGaraD7(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.NoGaraD7Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.NoGaraD7Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.NoGaraD7Column) = v
        Return value
    End Get
End Property
''' <summary>
''' The D8 group is the last one and has the same five columns. A new class would need bridator own five
''' pairs, each naming bridator own columns on the table.
''' </summary>
Public Property IpotecheD8 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.IpotecheD8Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.IpotecheD8Column.ColumnName, False)
        Me(Me.dtBIL_006.IpotecheD8Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.IpotecheD8Column)
        Me.SetField(v, value, Me.dtBIL_006.IpotecheD8Column.ColumnName)
        Me(Me.dtBIL_006.IpotecheD8Column) = v
    End Set
End Property
Public ReadOnly Property IpotecheD8(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.IpotecheD8Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.IpotecheD8Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.IpotecheD8Column) = v
        Return value
    End Get
End Property
Public Property PegniD8 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PegniD8Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PegniD8Column.ColumnName, False)
        Me(Me.dtBIL_006.PegniD8Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.PegniD8Column)
        Me.SetField(v, value, Me.dtBIL_006.PegniD8Column.ColumnName)
        Me(Me.dtBIL_006.PegniD8Column) = v
    End Set
End Property
Public ReadOnly Property PegniD8(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PegniD8Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PegniD8Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.PegniD8Column) = v
        Return value
    End Get
End Property
Public Property PrivilegiD8 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PrivilegiD8Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PrivilegiD8Column.ColumnName, False)
        Me(Me.dtBIL_006.PrivilegiD8Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.PrivilegiD8Column)
        Me.SetField(v, value, Me.dtBIL_006.PrivilegiD8Column.ColumnName)
        Me(Me.dtBIL_006.PrivilegiD8Column) = v
    End Set
End Property
Public ReadOnly Property PrivilegiD8(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.PrivilegiD8Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.PrivilegiD8Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.PrivilegiD8Column) = v
        Return value
    End Get
End Property
''' <summary>
''' As with the groups above, TotGaraD8 is a stored value and not derived from IpotecheD8, PegniD8
''' or PrivilegiD8 here.
''' </summary>
Public Property TotGaraD8 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.TotGaraD8Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.TotGaraD8Column.ColumnName, False)
        Me(Me.dtBIL_006.TotGaraD8Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.TotGaraD8Column)
        Me.SetField(v, value, Me.dtBIL_006.TotGaraD8Column.ColumnName)
        Me(Me.dtBIL_006.TotGaraD8Column) = v
    End Set
End Property
Public ReadOnly Property TotGaraD8(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.TotGaraD8Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.TotGaraD8Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.TotGaraD8Column) = v
        Return value
    End Get
End Property
Public Property NoGaraD8 As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.NoGaraD8Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.NoGaraD8Column.ColumnName, False)
        Me(Me.dtBIL_006.NoGaraD8Column) = v
        Return value
    End Get
    Set(ByVal value As Long)
        Dim v As Object = Me(Me.dtBIL_006.NoGaraD8Column)
        Me.SetField(v, value, Me.dtBIL_006.NoGaraD8Column.ColumnName)
        Me(Me.dtBIL_006.NoGaraD8Column) = v
    End Set
End Property
''' <summary>
''' As everywhere in this class, the overload must name the same column as bridator read-write property,
''' here NoGaraD8Column. Otherwise the flag variant would silently return a different amount.
''' </summary>
Public ReadOnly Property NoGaraD8(ByVal bolNegative As Boolean) As Long
    Get
        Dim v As Object = Me(Me.dtBIL_006.NoGaraD8Column)
        Dim value As Long = Me.GetFieldlong(v, Me.dtBIL_006.NoGaraD8Column.ColumnName, bolNegative)
        Me(Me.dtBIL_006.NoGaraD8Column) = v
        Return value
    End Get
End Property
End Class

End Class
