Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_109
    Inherits DataSetBase

    Partial Public Class _750_109Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each column is exposed as a pair: this read/write property and a read-only overload
        ''' taking a Boolean. Both pass the column object and bridator ColumnName rather than a string
        ''' literal, so a column renamed in the table definition still lines up here.
        ''' </summary>
        Public Property T93c2 As Long
            Get
                ' Every getter reads the cell through the DataRow indexer before GetFieldlong
                ' runs. So on a row that has been deleted, reading any of these properties throws
                ' DeletedRowInaccessibleException before the helper ever sees the value. Passing
                ' False here makes this getter return exactly what the overload below returns for
                ' False. If that default changes, change it in every plain getter so all columns
                ' keep the same behaviour.
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c2Column), Me.dt750_109.T93c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The current cell value is read first and handed to SetField along with the new
                ' value and the column name. The helper therefore gets both old and new values in
                ' one call. The value is already a Long, so no narrowing happens before the write.
                Me.SetField(Me(Me.dt750_109.T93c2Column), Value, Me.dt750_109.T93c2Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Visual Basic tells this overload apart from the read/write property only by bridator Boolean
        ''' parameter. The two must keep the same name and differ in their parameter list. There is
        ''' no setter, so code that writes the column has to go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property T93c2(ByVal bolNegative As Boolean) As Long
            Get
                ' Column object and column name must match the ones in the plain getter and setter
                ' above. If a copied block is edited in only one place, the overload reads a
                ' different column from the one the property writes, and nothing flags it.
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c2Column), Me.dt750_109.T93c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T93c3 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c3Column), Me.dt750_109.T93c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T93c3Column), Value, Me.dt750_109.T93c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c3Column), Me.dt750_109.T93c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T93c4 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c4Column), Me.dt750_109.T93c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T93c4Column), Value, Me.dt750_109.T93c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c4Column), Me.dt750_109.T93c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T93c5 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c5Column), Me.dt750_109.T93c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T93c5Column), Value, Me.dt750_109.T93c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c5Column), Me.dt750_109.T93c5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The _Ecc_Ins columns follow the same three-accessor pattern but map to their own
        ''' columns, separate from T94c1 to T94c4 further down. The two sets must not be mixed up
        ''' when a block is copied.
        ''' </summary>
        Public Property T94c1_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c1_Ecc_InsColumn), Me.dt750_109.T94c1_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c1_Ecc_InsColumn), Value, Me.dt750_109.T94c1_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c1_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c1_Ecc_InsColumn), Me.dt750_109.T94c1_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T94c2_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c2_Ecc_InsColumn), Me.dt750_109.T94c2_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c2_Ecc_InsColumn), Value, Me.dt750_109.T94c2_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c2_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c2_Ecc_InsColumn), Me.dt750_109.T94c2_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T94c3_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c3_Ecc_InsColumn), Me.dt750_109.T94c3_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c3_Ecc_InsColumn), Value, Me.dt750_109.T94c3_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c3_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c3_Ecc_InsColumn), Me.dt750_109.T94c3_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T94c4_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c4_Ecc_InsColumn), Me.dt750_109.T94c4_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c4_Ecc_InsColumn), Value, Me.dt750_109.T94c4_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c4_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c4_Ecc_InsColumn), Me.dt750_109.T94c4_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pattern as the columns above. The getter, setter and overload each name
        ''' T94c1Column, and a new column added here needs all three lines changed together.
        ''' </summary>
        Public Property T94c1 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c1Column), Me.dt750_109.T94c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c1Column), Value, Me.dt750_109.T94c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c1Column), Me.dt750_109.T94c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T94c2 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c2Column), Me.dt750_109.T94c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c2Column), Value, Me.dt750_109.T94c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c2Column), Me.dt750_109.T94c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T94c3 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c3Column), Me.dt750_109.T94c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c3Column), Value, Me.dt750_109.T94c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c3Column), Me.dt750_109.T94c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T94c4 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c4Column), Me.dt750_109.T94c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c4Column), Value, Me.dt750_109.T94c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c4Column), Me.dt750_109.T94c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T94c5 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c5Column), Me.dt750_109.T94c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c5Column), Value, Me.dt750_109.T94c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c5Column), Me.dt750_109.T94c5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pattern for the T95 _Ecc_Ins columns. The getter and the overload differ only in
        ''' the flag passed to GetFieldlong, so the two reads agree whenever the overload is called
        ''' with False.
        ''' </summary>
        Public Property T95c1_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c1_Ecc_InsColumn), Me.dt750_109.T95c1_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c1_Ecc_InsColumn), Value, Me.dt750_109.T95c1_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c1_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c1_Ecc_InsColumn), Me.dt750_109.T95c1_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T95c2_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c2_Ecc_InsColumn), Me.dt750_109.T95c2_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c2_Ecc_InsColumn), Value, Me.dt750_109.T95c2_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c2_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c2_Ecc_InsColumn), Me.dt750_109.T95c2_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T95c3_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c3_Ecc_InsColumn), Me.dt750_109.T95c3_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c3_Ecc_InsColumn), Value, Me.dt750_109.T95c3_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c3_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c3_Ecc_InsColumn), Me.dt750_109.T95c3_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T95c4_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c4_Ecc_InsColumn), Me.dt750_109.T95c4_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c4_Ecc_InsColumn), Value, Me.dt750_109.T95c4_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c4_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c4_Ecc_InsColumn), Me.dt750_109.T95c4_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pattern for the plain T95 columns, which hold values separate from their _Ecc_Ins
        ''' counterparts above. Writing one never changes the other.
        ''' </summary>
        Public Property T95c1 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c1Column), Me.dt750_109.T95c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c1Column), Value, Me.dt750_109.T95c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c1Column), Me.dt750_109.T95c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T95c2 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c2Column), Me.dt750_109.T95c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c2Column), Value, Me.dt750_109.T95c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c2Column), Me.dt750_109.T95c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T95c3 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c3Column), Me.dt750_109.T95c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c3Column), Value, Me.dt750_109.T95c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c3Column), Me.dt750_109.T95c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T95c4 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c4Column), Me.dt750_109.T95c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c4Column), Value, Me.dt750_109.T95c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c4Column), Me.dt750_109.T95c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T95c5 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c5Column), Me.dt750_109.T95c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c5Column), Value, Me.dt750_109.T95c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c5Column), Me.dt750_109.T95c5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same read/write pattern as above, for this column's own cell. The getter passes False,
        ''' as every plain getter here does.
        ''' </summary>
        Public Property T96c1_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c1_Ecc_InsColumn), Me.dt750_109.T96c1_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c1_Ecc_InsColumn), Value, Me.dt750_109.T96c1_Ecc_InsColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
