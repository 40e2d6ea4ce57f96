Partial Public Class ds750_109
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_109Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This is the read/write form for a line amount. Bridator getter always reads with the negative
        ''' flag False, so use the parameterised overload when negatives must be handled otherwise.
        ''' </summary>
        Public Property T103c1 As Long
            Get
                ' The cell value and the column name are passed separately. The base routine gets
                ' the raw content, which may be DBNull, along with a name to report or key on.
                Return GetFieldlong(Me(dt750_109.T103c1Column), dt750_109.T103c1Column.ColumnName, False)
            End Get
            Set
                ' Writes go through SetField with the current cell content and the column name
                ' instead of assigning Me(column) directly. Every column of this row is therefore
                ' stored by the same base routine.
                SetField(Me(dt750_109.T103c1Column), value, dt750_109.T103c1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' VB overloads the property by bridator parameter. This read-only form lets the caller choose
        ''' how GetFieldlong treats a negative stored value, while plain T103c1 always passes False.
        ''' The same cell can therefore read differently through the two forms when the flag is
        ''' True.
        ''' </summary>
        Public ReadOnly Property T103c1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T103c1Column), dt750_109.T103c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T103c2 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T103c2Column), dt750_109.T103c2Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T103c2Column), value, dt750_109.T103c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T103c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T103c2Column), dt750_109.T103c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T104 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T104Column), dt750_109.T104Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T104Column), value, dt750_109.T104Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T104(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T104Column), dt750_109.T104Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This counter is stored as Short. GetFieldShort takes no negative flag, so there is no
        ''' parameterised overload, and a negative count comes back however the base routine returns
        ''' it.
        ''' </summary>
        Public Property NumModPartR As Short
            Get
                ' Only the cell value and column name are passed, and that is the whole contract
                ' for Short reads.
                Return GetFieldShort(Me(dt750_109.NumModPartRColumn), dt750_109.NumModPartRColumn.ColumnName)
            End Get
            Set
                SetField(Me(dt750_109.NumModPartRColumn), value, dt750_109.NumModPartRColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' TotImpostaDaVers is a Long, while RataI_Nov, RataII_Nov and RataIII_Nov are Decimal.
        ''' Arithmetic between this total and the instalments mixes the two types.
        ''' </summary>
        Public Property TotImpostaDaVers As Long
            Get
                Return GetFieldlong(Me(dt750_109.TotImpostaDaVersColumn), dt750_109.TotImpostaDaVersColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.TotImpostaDaVersColumn), value, dt750_109.TotImpostaDaVersColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotImpostaDaVers(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.TotImpostaDaVersColumn), dt750_109.TotImpostaDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Instalment amounts are Decimal, not Long, so they keep fractional parts. They are read
        ''' through GetFieldDec, which takes the same negative flag as GetFieldlong.
        ''' </summary>
        Public Property RataI_Nov As Decimal
            Get
                ' The getter always passes False as the negative flag, as the Long getters do.
                Return GetFieldDec(Me(dt750_109.RataI_NovColumn), dt750_109.RataI_NovColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.RataI_NovColumn), value, dt750_109.RataI_NovColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is the Decimal counterpart of the Long overloads and gives the caller the same
        ''' choice of negative handling.
        ''' </summary>
        Public ReadOnly Property RataI_Nov(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_109.RataI_NovColumn), dt750_109.RataI_NovColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RataII_Nov As Decimal
            Get
                Return GetFieldDec(Me(dt750_109.RataII_NovColumn), dt750_109.RataII_NovColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.RataII_NovColumn), value, dt750_109.RataII_NovColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataII_Nov(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_109.RataII_NovColumn), dt750_109.RataII_NovColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RataIII_Nov As Decimal
            Get
                Return GetFieldDec(Me(dt750_109.RataIII_NovColumn), dt750_109.RataIII_NovColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.RataIII_NovColumn), value, dt750_109.RataIII_NovColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIII_Nov(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_109.RataIII_NovColumn), dt750_109.RataIII_NovColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This follows the NumModPartR pattern: a Short value with no overload for negative
        ''' handling.
        ''' </summary>
        Public Property Calc_T_Minus As Short
            Get
                Return GetFieldShort(Me(dt750_109.Calc_T_MinusColumn), dt750_109.Calc_T_MinusColumn.ColumnName)
            End Get
            Set
                SetField(Me(dt750_109.Calc_T_MinusColumn), value, dt750_109.Calc_T_MinusColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each _Ecc_Ins column is a separate cell from the T92c column with the same number. These
        ''' accessors read and write them independently.
        ''' </summary>
        Public Property T92c1_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c1_Ecc_InsColumn), dt750_109.T92c1_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c1_Ecc_InsColumn), value, dt750_109.T92c1_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c1_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c1_Ecc_InsColumn), dt750_109.T92c1_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T92c2_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c2_Ecc_InsColumn), dt750_109.T92c2_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c2_Ecc_InsColumn), value, dt750_109.T92c2_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c2_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c2_Ecc_InsColumn), dt750_109.T92c2_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T92c3_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c3_Ecc_InsColumn), dt750_109.T92c3_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c3_Ecc_InsColumn), value, dt750_109.T92c3_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c3_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c3_Ecc_InsColumn), dt750_109.T92c3_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T92c4_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c4_Ecc_InsColumn), dt750_109.T92c4_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c4_Ecc_InsColumn), value, dt750_109.T92c4_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c4_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c4_Ecc_InsColumn), dt750_109.T92c4_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The plain T92 set runs from c1 to c5, but the _Ecc_Ins set above stops at c4. T92c5
        ''' therefore has no _Ecc_Ins partner in this row.
        ''' </summary>
        Public Property T92c1 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c1Column), dt750_109.T92c1Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c1Column), value, dt750_109.T92c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c1Column), dt750_109.T92c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T92c2 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c2Column), dt750_109.T92c2Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c2Column), value, dt750_109.T92c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c2Column), dt750_109.T92c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T92c3 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c3Column), dt750_109.T92c3Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c3Column), value, dt750_109.T92c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c3(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c3Column), dt750_109.T92c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T92c4 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c4Column), dt750_109.T92c4Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c4Column), value, dt750_109.T92c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c4(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c4Column), dt750_109.T92c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T92c5 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c5Column), dt750_109.T92c5Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c5Column), value, dt750_109.T92c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c5(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c5Column), dt750_109.T92c5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The T93 _Ecc_Ins set has columns c1 to c4. Of the plain T93 columns, this class exposes
        ''' only T93c1.
        ''' </summary>
        Public Property T93c1_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c1_Ecc_InsColumn), dt750_109.T93c1_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T93c1_Ecc_InsColumn), value, dt750_109.T93c1_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c1_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c1_Ecc_InsColumn), dt750_109.T93c1_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T93c2_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c2_Ecc_InsColumn), dt750_109.T93c2_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T93c2_Ecc_InsColumn), value, dt750_109.T93c2_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c2_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c2_Ecc_InsColumn), dt750_109.T93c2_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T93c3_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c3_Ecc_InsColumn), dt750_109.T93c3_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T93c3_Ecc_InsColumn), value, dt750_109.T93c3_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c3_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c3_Ecc_InsColumn), dt750_109.T93c3_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T93c4_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c4_Ecc_InsColumn), dt750_109.T93c4_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T93c4_Ecc_InsColumn), value, dt750_109.T93c4_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c4_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c4_Ecc_InsColumn), dt750_109.T93c4_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T93c1 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c1Column), dt750_109.T93c1Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T93c1Column), value, dt750_109.T93c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c1Column), dt750_109.T93c1Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
