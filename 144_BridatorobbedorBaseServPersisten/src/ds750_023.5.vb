Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_023
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_023Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        Public ReadOnly Property Q21c1(bolNegative As Boolean) As Int64
            Get
                ' Only the flagged read is declared for Q21c1 here, so callers must always pass
                ' bolNegative. The flag goes to GetFieldlong unchanged.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c1Column), Me.dt750_023.Q21c1Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q21c2Domain)" domain="Q21c2Domain"></BRIDATOR>
        Public Property Q21c2() As Int64
            Get
                ' The plain getter and the bolNegative overload read the same column. This one
                ' always passes False, so Q21c2 and Q21c2(False) return the same value.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c2Column), Me.dt750_023.Q21c2Column.ColumnName, False)
            End Get
            Set(value As Int64)
                ' The cell and the column name both come from Q21c2Column, so they stay in step if
                ' the column is renamed in the table.
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q21c2Column), value, Me.dt750_023.Q21c2Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload has no setter, so writes to Q21c2 always go through the parameterless
        ''' property. Visual Basic picks this form only when an argument is given.
        ''' </summary>
        Public ReadOnly Property Q21c2(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c2Column), Me.dt750_023.Q21c2Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q21c3Domain)" domain="Q21c3Domain"></BRIDATOR>
        Public Property Q21c3() As Int64
            Get
                ' The pattern is the same as for Q21c2: the plain read fixes the flag at False,
                ' and the overload forwards the caller's flag.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c3Column), Me.dt750_023.Q21c3Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q21c3Column), value, Me.dt750_023.Q21c3Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' A caller that needs the flag on a read must use this overload. The settable property
        ''' never passes True.
        ''' </summary>
        Public ReadOnly Property Q21c3(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c3Column), Me.dt750_023.Q21c3Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q21c4Domain)" domain="Q21c4Domain"></BRIDATOR>
        Public Property Q21c4() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c4Column), Me.dt750_023.Q21c4Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q21c4Column), value, Me.dt750_023.Q21c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q21c4(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c4Column), Me.dt750_023.Q21c4Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q21c5Domain)" domain="Q21c5Domain"></BRIDATOR>
        Public Property Q21c5() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c5Column), Me.dt750_023.Q21c5Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q21c5Column), value, Me.dt750_023.Q21c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q21c5(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q21c5Column), Me.dt750_023.Q21c5Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q22c1Domain)" domain="Q22c1Domain"></BRIDATOR>
        Public Property Q22c1() As Int64
            Get
                ' The Q22 amounts follow the Q21 pattern. Each property reads and writes only bridator
                ' own column, so changing one leaves the others untouched.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c1Column), Me.dt750_023.Q22c1Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q22c1Column), value, Me.dt750_023.Q22c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q22c1(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c1Column), Me.dt750_023.Q22c1Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q22c2Domain)" domain="Q22c2Domain"></BRIDATOR>
        Public Property Q22c2() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c2Column), Me.dt750_023.Q22c2Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q22c2Column), value, Me.dt750_023.Q22c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q22c2(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c2Column), Me.dt750_023.Q22c2Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q22c3Domain)" domain="Q22c3Domain"></BRIDATOR>
        Public Property Q22c3() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c3Column), Me.dt750_023.Q22c3Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q22c3Column), value, Me.dt750_023.Q22c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q22c3(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c3Column), Me.dt750_023.Q22c3Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q22c5Domain)" domain="Q22c5Domain"></BRIDATOR>
        Public Property Q22c5() As Int64
            Get
                ' Q22c5 reads the Q22c5 column directly, like the other Q22 properties.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c5Column), Me.dt750_023.Q22c5Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q22c5Column), value, Me.dt750_023.Q22c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q22c5(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q22c5Column), Me.dt750_023.Q22c5Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q23Domain)" domain="Q23Domain"></BRIDATOR>
        Public Property Q23() As Int64
            Get
                ' Q23 is a single Int64 amount with the same plain and flagged reads as the
                ' columned fields above.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q23Column), Me.dt750_023.Q23Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q23Column), value, Me.dt750_023.Q23Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q23(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q23Column), Me.dt750_023.Q23Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q24Domain)" domain="Q24Domain"></BRIDATOR>
        Public Property Q24() As Int64
            Get
                ' Q24 is held as Int64, while the Q24 rata amounts below are Decimal. Copying a
                ' rata value into Q24 needs an explicit conversion, and any fraction is lost in
                ' it.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q24Column), Me.dt750_023.Q24Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q24Column), value, Me.dt750_023.Q24Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q24(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q24Column), Me.dt750_023.Q24Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q24IIRataDomain)" domain="Q24IIRataDomain"></BRIDATOR>
        Public Property Q24IIRata() As Decimal
            Get
                ' The rata amounts are Decimal and use GetFieldDec rather than GetFieldlong. The
                ' helper must match the property type, or the getter would return an Int64 where a
                ' Decimal is declared.
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIRataColumn), Me.dt750_023.Q24IIRataColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                ' The setter passes the Decimal as given, so fractional digits reach the column
                ' without rounding in this property.
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q24IIRataColumn), value, Me.dt750_023.Q24IIRataColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q24IIRata(bolNegative As Boolean) As Decimal
            Get
                ' Like the Int64 overloads, this flagged read differs from the plain getter only
                ' in the bolNegative argument.
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIRataColumn), Me.dt750_023.Q24IIRataColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q24IIRataIntDomain)" domain="Q24IIRataIntDomain"></BRIDATOR>
        Public Property Q24IIRataInt() As Decimal
            Get
                ' Q24IIRataInt has bridator own column and is stored separately from Q24IIRata. Setting
                ' one does not change the other.
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIRataIntColumn), Me.dt750_023.Q24IIRataIntColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q24IIRataIntColumn), value, Me.dt750_023.Q24IIRataIntColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q24IIRataInt(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIRataIntColumn), Me.dt750_023.Q24IIRataIntColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q24IIRataTotDomain)" domain="Q24IIRataTotDomain"></BRIDATOR>
        Public Property Q24IIRataTot() As Decimal
            Get
                ' Q24IIRataTot is a separate stored column. Nothing in this property derives it
                ' from Q24IIRata or Q24IIRataInt, so whoever writes those must also write this one
                ' if the values are to agree.
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIRataTotColumn), Me.dt750_023.Q24IIRataTotColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q24IIRataTotColumn), value, Me.dt750_023.Q24IIRataTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q24IIRataTot(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIRataTotColumn), Me.dt750_023.Q24IIRataTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q24IIIRataDomain)" domain="Q24IIIRataDomain"></BRIDATOR>
        Public Property Q24IIIRata() As Decimal
            Get
                ' The Q24III rata group has the same three Decimal columns as the Q24II group,
                ' each read and written on bridator own.
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIIRataColumn), Me.dt750_023.Q24IIIRataColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q24IIIRataColumn), value, Me.dt750_023.Q24IIIRataColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q24IIIRata(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIIRataColumn), Me.dt750_023.Q24IIIRataColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q24IIIRataIntDomain)" domain="Q24IIIRataIntDomain"></BRIDATOR>
        Public Property Q24IIIRataInt() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIIRataIntColumn), Me.dt750_023.Q24IIIRataIntColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q24IIIRataIntColumn), value, Me.dt750_023.Q24IIIRataIntColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q24IIIRataInt(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIIRataIntColumn), Me.dt750_023.Q24IIIRataIntColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q24IIIRataTotDomain)" domain="Q24IIIRataTotDomain"></BRIDATOR>
        Public Property Q24IIIRataTot() As Decimal
            Get
                ' Q24IIIRataTot is stored, not computed here, just like Q24IIRataTot. A change to
                ' Q24IIIRata or Q24IIIRataInt leaves it unchanged.
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIIRataTotColumn), Me.dt750_023.Q24IIIRataTotColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q24IIIRataTotColumn), value, Me.dt750_023.Q24IIIRataTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q24IIIRataTot(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_023.Q24IIIRataTotColumn), Me.dt750_023.Q24IIIRataTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q25c1Domain)" domain="Q25c1Domain"></BRIDATOR>
        Public Property Q25c1() As Int64
            Get
                ' The Q25 amounts return to Int64 and GetFieldlong, with the plain read fixed at
                ' False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c1Column), Me.dt750_023.Q25c1Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q25c1Column), value, Me.dt750_023.Q25c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q25c1(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c1Column), Me.dt750_023.Q25c1Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q25c2Domain)" domain="Q25c2Domain"></BRIDATOR>
        Public Property Q25c2() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c2Column), Me.dt750_023.Q25c2Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q25c2Column), value, Me.dt750_023.Q25c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q25c2(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c2Column), Me.dt750_023.Q25c2Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q25c3Domain)" domain="Q25c3Domain"></BRIDATOR>
        Public Property Q25c3() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c3Column), Me.dt750_023.Q25c3Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q25c3Column), value, Me.dt750_023.Q25c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q25c3(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c3Column), Me.dt750_023.Q25c3Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q25c4Domain)" domain="Q25c4Domain"></BRIDATOR>
        Public Property Q25c4() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c4Column), Me.dt750_023.Q25c4Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q25c4Column), value, Me.dt750_023.Q25c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q25c4(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c4Column), Me.dt750_023.Q25c4Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q25c5Domain)" domain="Q25c5Domain"></BRIDATOR>
        Public Property Q25c5() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c5Column), Me.dt750_023.Q25c5Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q25c5Column), value, Me.dt750_023.Q25c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q25c5(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c5Column), Me.dt750_023.Q25c5Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!VALORINEG,Q25c6Domain)" domain="Q25c6Domain"></BRIDATOR>
        Public Property Q25c6() As Int64
            Get
                ' Q25c6 is the last flagged amount. Every amount property in this row offers a
                ' bolNegative read overload.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c6Column), Me.dt750_023.Q25c6Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dt750_023.Q25c6Column), value, Me.dt750_023.Q25c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q25c6(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_023.Q25c6Column), Me.dt750_023.Q25c6Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<BRIDATOR group="String" evd="Y" summable="Y" required="Y" metadata="Domain(!CONTATORE,NumMod_VIBDomain)" domain="NumMod_VIBDomain"></BRIDATOR>
        Public Property NumMod_VIB() As Int16
            Get
                ' NumMod_VIB is an Int16 counter read through GetFieldShort, which takes no
                ' bolNegative argument, and it has no flagged overload.
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_023.NumMod_VIBColumn), Me.dt750_023.NumMod_VIBColumn.ColumnName)
            End Get
            Set(value As Int16)
                ' The setter accepts only Int16. A caller holding an Integer must convert it
                ' first, and a value outside -32768 to 32767 overflows in that conversion.
                MyBase.SetField(MyBase.Item(Me.dt750_023.NumMod_VIBColumn), value, Me.dt750_023.NumMod_VIBColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
