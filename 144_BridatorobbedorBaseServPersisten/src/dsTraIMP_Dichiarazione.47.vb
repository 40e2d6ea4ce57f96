Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_072Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Every amount in this row follows the same pattern: a read/write Long property plus a
        ''' ReadOnly overload that takes bolNegative. The two getters differ only in the flag
        ''' they pass on. When adding a column, copy both forms so callers that use either one
        ''' keep working.
        ''' </summary>
        Public Property F121Att() As Long
            Get
                ' The plain getter always passes False as the third argument of GetFieldlong.
                ' F121Att and F121Att(False) therefore return the same value, and only
                ' F121Att(True) can differ.
                Return Me.GetFieldlong(Me(Me.dtIMP_072.F121AttColumn), Me.dtIMP_072.F121AttColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The column object and the column name passed here must name the same column.
                ' If one is edited without the other, the field that is changed and the name
                ' reported with it can disagree.
                Me.SetField(Me(Me.dtIMP_072.F121AttColumn), value, Me.dtIMP_072.F121AttColumn.ColumnName)
            End Set
        End Property ' F121Att

        ''' <summary>
        ''' This overload shares bridator name with the read/write property and differs only by bridator
        ''' Boolean argument. It is ReadOnly, so the sign option exists on reads only, and
        ''' nothing in this class reverses it when the value is written back.
        ''' </summary>
        Public ReadOnly Property [F121Att](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.F121AttColumn), Me.dtIMP_072.F121AttColumn.ColumnName, bolNegative)
            End Get
        End Property ' F121Att 

        Public Property F121_NoTras() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.F121_NoTrasColumn), Me.dtIMP_072.F121_NoTrasColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.F121_NoTrasColumn), value, Me.dtIMP_072.F121_NoTrasColumn.ColumnName)
            End Set
        End Property ' F121_NoTras

        Public ReadOnly Property [F121_NoTras](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.F121_NoTrasColumn), Me.dtIMP_072.F121_NoTrasColumn.ColumnName, bolNegative)
            End Get
        End Property ' F121_NoTras 

        Public Property F121() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.F121Column), Me.dtIMP_072.F121Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.F121Column), value, Me.dtIMP_072.F121Column.ColumnName)
            End Set
        End Property ' F121

        Public ReadOnly Property [F121](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.F121Column), Me.dtIMP_072.F121Column.ColumnName, bolNegative)
            End Get
        End Property ' F121 

        ''' <summary>
        ''' Short fields use GetFieldShort, which takes no sign argument, so counts and flags
        ''' have no signed overload. Do not add one by copying the Long pattern unless
        ''' GetFieldShort accepts the extra argument.
        ''' </summary>
        Public Property NumModECred() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_072.NumModECredColumn), Me.dtIMP_072.NumModECredColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The setter passes a Short. A value assigned through this property must fit
                ' in -32768 to 32767, or the conversion from a wider caller type fails before
                ' SetField is reached.
                Me.SetField(Me(Me.dtIMP_072.NumModECredColumn), value, Me.dtIMP_072.NumModECredColumn.ColumnName)
            End Set
        End Property ' NumModECred

        Public Property CR_AmmCompC1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_AmmCompC1Column), Me.dtIMP_072.CR_AmmCompC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.CR_AmmCompC1Column), value, Me.dtIMP_072.CR_AmmCompC1Column.ColumnName)
            End Set
        End Property ' CR_AmmCompC1

        Public ReadOnly Property [CR_AmmCompC1](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_AmmCompC1Column), Me.dtIMP_072.CR_AmmCompC1Column.ColumnName, bolNegative)
            End Get
        End Property ' CR_AmmCompC1 

        Public Property CR_AmmCompC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_AmmCompC2Column), Me.dtIMP_072.CR_AmmCompC2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.CR_AmmCompC2Column), value, Me.dtIMP_072.CR_AmmCompC2Column.ColumnName)
            End Set
        End Property ' CR_AmmCompC2

        Public ReadOnly Property [CR_AmmCompC2](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_AmmCompC2Column), Me.dtIMP_072.CR_AmmCompC2Column.ColumnName, bolNegative)
            End Get
        End Property ' CR_AmmCompC2 

        ''' <summary>
        ''' Each _Flag property sits beside the amount of the same column and is stored in bridator
        ''' own Short field. Reading or writing the flag never touches the amount, and reading
        ''' the amount never consults the flag.
        ''' </summary>
        Public Property CR_PerditeC1_Flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_072.CR_PerditeC1_FlagColumn), Me.dtIMP_072.CR_PerditeC1_FlagColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_072.CR_PerditeC1_FlagColumn), value, Me.dtIMP_072.CR_PerditeC1_FlagColumn.ColumnName)
            End Set
        End Property ' CR_PerditeC1_Flag

        Public Property CR_PerditeC1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_PerditeC1Column), Me.dtIMP_072.CR_PerditeC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.CR_PerditeC1Column), value, Me.dtIMP_072.CR_PerditeC1Column.ColumnName)
            End Set
        End Property ' CR_PerditeC1

        Public ReadOnly Property [CR_PerditeC1](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_PerditeC1Column), Me.dtIMP_072.CR_PerditeC1Column.ColumnName, bolNegative)
            End Get
        End Property ' CR_PerditeC1 

        Public Property CR_PerditeC2_Flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_072.CR_PerditeC2_FlagColumn), Me.dtIMP_072.CR_PerditeC2_FlagColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_072.CR_PerditeC2_FlagColumn), value, Me.dtIMP_072.CR_PerditeC2_FlagColumn.ColumnName)
            End Set
        End Property ' CR_PerditeC2_Flag

        Public Property CR_PerditeC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_PerditeC2Column), Me.dtIMP_072.CR_PerditeC2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.CR_PerditeC2Column), value, Me.dtIMP_072.CR_PerditeC2Column.ColumnName)
            End Set
        End Property ' CR_PerditeC2

        Public ReadOnly Property [CR_PerditeC2](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_PerditeC2Column), Me.dtIMP_072.CR_PerditeC2Column.ColumnName, bolNegative)
            End Get
        End Property ' CR_PerditeC2 

        ''' <summary>
        ''' Only a C2 form of this amount exists in the row, so code that loops over C1/C2 pairs
        ''' must treat it separately.
        ''' </summary>
        Public Property CR_DifferC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_DifferC2Column), Me.dtIMP_072.CR_DifferC2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.CR_DifferC2Column), value, Me.dtIMP_072.CR_DifferC2Column.ColumnName)
            End Set
        End Property ' CR_DifferC2

        Public ReadOnly Property [CR_DifferC2](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_DifferC2Column), Me.dtIMP_072.CR_DifferC2Column.ColumnName, bolNegative)
            End Get
        End Property ' CR_DifferC2 

        Public Property CR_RivCreC1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_RivCreC1Column), Me.dtIMP_072.CR_RivCreC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.CR_RivCreC1Column), value, Me.dtIMP_072.CR_RivCreC1Column.ColumnName)
            End Set
        End Property ' CR_RivCreC1

        Public ReadOnly Property [CR_RivCreC1](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_RivCreC1Column), Me.dtIMP_072.CR_RivCreC1Column.ColumnName, bolNegative)
            End Get
        End Property ' CR_RivCreC1 

        Public Property CR_SvalC1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_SvalC1Column), Me.dtIMP_072.CR_SvalC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.CR_SvalC1Column), value, Me.dtIMP_072.CR_SvalC1Column.ColumnName)
            End Set
        End Property ' CR_SvalC1

        Public ReadOnly Property [CR_SvalC1](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_SvalC1Column), Me.dtIMP_072.CR_SvalC1Column.ColumnName, bolNegative)
            End Get
        End Property ' CR_SvalC1 

        ''' <summary>
        ''' The member name ends in lower-case "flag", unlike CR_PerditeC1_Flag. References to
        ''' the column object must use the spelling of the table member exactly as it stands.
        ''' </summary>
        Public Property CR_SvalC2_flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_072.CR_SvalC2_flagColumn), Me.dtIMP_072.CR_SvalC2_flagColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_072.CR_SvalC2_flagColumn), value, Me.dtIMP_072.CR_SvalC2_flagColumn.ColumnName)
            End Set
        End Property ' CR_SvalC2_flag

        ''' <summary>
        ''' As with the other amounts, the plain getter equals CR_SvalC2(False). For example, if
        ''' the two forms ever show different values for the same row, the caller passed True.
        ''' </summary>
        Public Property CR_SvalC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_SvalC2Column), Me.dtIMP_072.CR_SvalC2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.CR_SvalC2Column), value, Me.dtIMP_072.CR_SvalC2Column.ColumnName)
            End Set
        End Property ' CR_SvalC2

        Public ReadOnly Property [CR_SvalC2](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_SvalC2Column), Me.dtIMP_072.CR_SvalC2Column.ColumnName, bolNegative)
            End Get
        End Property ' CR_SvalC2 

        Public Property CR_RisFinC1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_RisFinC1Column), Me.dtIMP_072.CR_RisFinC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.CR_RisFinC1Column), value, Me.dtIMP_072.CR_RisFinC1Column.ColumnName)
            End Set
        End Property ' CR_RisFinC1

        Public ReadOnly Property [CR_RisFinC1](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_RisFinC1Column), Me.dtIMP_072.CR_RisFinC1Column.ColumnName, bolNegative)
            End Get
        End Property ' CR_RisFinC1 

        ''' <summary>
        ''' Flag and amount are separate columns here as well. Setting CR_RisFinC2 does not set
        ''' CR_RisFinC2_flag, so callers that rely on the flag must assign it themselves.
        ''' </summary>
        Public Property CR_RisFinC2_flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_072.CR_RisFinC2_flagColumn), Me.dtIMP_072.CR_RisFinC2_flagColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_072.CR_RisFinC2_flagColumn), value, Me.dtIMP_072.CR_RisFinC2_flagColumn.ColumnName)
            End Set
        End Property ' CR_RisFinC2_flag

        Public Property CR_RisFinC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_RisFinC2Column), Me.dtIMP_072.CR_RisFinC2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.CR_RisFinC2Column), value, Me.dtIMP_072.CR_RisFinC2Column.ColumnName)
            End Set
        End Property ' CR_RisFinC2

        Public ReadOnly Property [CR_RisFinC2](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_RisFinC2Column), Me.dtIMP_072.CR_RisFinC2Column.ColumnName, bolNegative)
            End Get
        End Property ' CR_RisFinC2 

        Public Property CR_ValoreC1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_ValoreC1Column), Me.dtIMP_072.CR_ValoreC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.CR_ValoreC1Column), value, Me.dtIMP_072.CR_ValoreC1Column.ColumnName)
            End Set
        End Property ' CR_ValoreC1

        Public ReadOnly Property [CR_ValoreC1](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_ValoreC1Column), Me.dtIMP_072.CR_ValoreC1Column.ColumnName, bolNegative)
            End Get
        End Property ' CR_ValoreC1 

        Public Property CR_ValoreC2_Flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_072.CR_ValoreC2_FlagColumn), Me.dtIMP_072.CR_ValoreC2_FlagColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtIMP_072.CR_ValoreC2_FlagColumn), value, Me.dtIMP_072.CR_ValoreC2_FlagColumn.ColumnName)
            End Set
        End Property ' CR_ValoreC2_Flag

        Public Property CR_ValoreC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_ValoreC2Column), Me.dtIMP_072.CR_ValoreC2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.CR_ValoreC2Column), value, Me.dtIMP_072.CR_ValoreC2Column.ColumnName)
            End Set
        End Property ' CR_ValoreC2

        Public ReadOnly Property [CR_ValoreC2](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.CR_ValoreC2Column), Me.dtIMP_072.CR_ValoreC2Column.ColumnName, bolNegative)
            End Get
        End Property ' CR_ValoreC2 

        ''' <summary>
        ''' This amount and PerditaCrediti_Fis are read and written independently. Nothing in
        ''' the row keeps them equal or derives one from the other.
        ''' </summary>
        Public Property PerditaCrediti_Bil() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.PerditaCrediti_BilColumn), Me.dtIMP_072.PerditaCrediti_BilColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.PerditaCrediti_BilColumn), value, Me.dtIMP_072.PerditaCrediti_BilColumn.ColumnName)
            End Set
        End Property ' PerditaCrediti_Bil

        Public ReadOnly Property [PerditaCrediti_Bil](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.PerditaCrediti_BilColumn), Me.dtIMP_072.PerditaCrediti_BilColumn.ColumnName, bolNegative)
            End Get
        End Property ' PerditaCrediti_Bil 

        ''' <summary>
        ''' The signed overload below behaves like every other one in this row: the stored value
        ''' is read the same way, and only the third argument handed to GetFieldlong changes.
        ''' </summary>
        Public Property PerditaCrediti_Fis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.PerditaCrediti_FisColumn), Me.dtIMP_072.PerditaCrediti_FisColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.PerditaCrediti_FisColumn), value, Me.dtIMP_072.PerditaCrediti_FisColumn.ColumnName)
            End Set
        End Property ' PerditaCrediti_Fis

        Public ReadOnly Property [PerditaCrediti_Fis](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.PerditaCrediti_FisColumn), Me.dtIMP_072.PerditaCrediti_FisColumn.ColumnName, bolNegative)
            End Get
        End Property ' PerditaCrediti_Fis 

        Public Property UtilFondo_Bil() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.UtilFondo_BilColumn), Me.dtIMP_072.UtilFondo_BilColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtIMP_072.UtilFondo_BilColumn), value, Me.dtIMP_072.UtilFondo_BilColumn.ColumnName)
            End Set
        End Property ' UtilFondo_Bil

        Public ReadOnly Property [UtilFondo_Bil](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.UtilFondo_BilColumn), Me.dtIMP_072.UtilFondo_BilColumn.ColumnName, bolNegative)
            End Get
        End Property ' UtilFondo_Bil 

    End Class


End Class
