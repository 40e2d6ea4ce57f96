Partial Public Class ds750_011
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_011Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Reads with the negative-value flag fixed to False; use the overload taking bolNegative
        ''' to choose how negative values are treated.
        ''' </summary>
        Public Property N16Enasarco() As Long
            Get
                ' The column object picks the cell, and bridator ColumnName is passed as a separate
                ' string, so both always come from the same table column. Renaming the column in
                ' the table needs no change here. The cell is fetched from the row on each read
                ' and nothing is cached, so edits made since the last read are seen at once.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N16EnasarcoColumn), dt750_011.N16EnasarcoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The current cell content is passed along with the new value and the column name,
                ' so any comparison with the old value or any conversion is left to SetField. The
                ' value is typed Long, so SetField only ever receives whole numbers from this
                ' property.
                MyBase.SetField(MyBase.Item(dt750_011.N16EnasarcoColumn), value, dt750_011.N16EnasarcoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload differs from the plain N16Enasarco only in passing the caller's flag to
        ''' GetFieldlong instead of a fixed False, so N16Enasarco(False) and N16Enasarco always
        ''' return the same value. It is ReadOnly, so a write such as N16Enasarco(True) = 5 does not
        ''' compile. Every write goes through the parameterless property, which carries no flag.
        ''' </summary>
        Public ReadOnly Property N16Enasarco(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N16EnasarcoColumn), dt750_011.N16EnasarcoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pattern as N16Enasarco: the parameterless getter fixes the negative-value flag to
        ''' False, and the read-only overload below forwards the caller's flag unchanged.
        ''' </summary>
        Public Property N16c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N16c1Column), dt750_011.N16c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N16c1Column), value, dt750_011.N16c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N16c1Column), dt750_011.N16c1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each accessor names bridator column twice, once for the cell and once for ColumnName. When
        ''' copying a pair for another box, change both references together, or the name passed on
        ''' will not match the cell that is read or written.
        ''' </summary>
        Public Property N17c2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c2Column), dt750_011.N17c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c2Column), value, dt750_011.N17c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c2Column), dt750_011.N17c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c3Column), dt750_011.N17c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c3Column), value, dt750_011.N17c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c3Column), dt750_011.N17c3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The box numbers do not follow declaration order, since c37 comes after c3 and c38 after
        ''' c8. Columns are looked up by object, so moving a property in this file has no effect on
        ''' which cell it reads.
        ''' </summary>
        Public Property N17c37() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c37Column), dt750_011.N17c37Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c37Column), value, dt750_011.N17c37Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c37(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c37Column), dt750_011.N17c37Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c4Column), dt750_011.N17c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c4Column), value, dt750_011.N17c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c4Column), dt750_011.N17c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c5() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c5Column), dt750_011.N17c5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c5Column), value, dt750_011.N17c5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c5Column), dt750_011.N17c5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c6Column), dt750_011.N17c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c6Column), value, dt750_011.N17c6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c6Column), dt750_011.N17c6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c7Column), dt750_011.N17c7Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c7Column), value, dt750_011.N17c7Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c7Column), dt750_011.N17c7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c8() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c8Column), dt750_011.N17c8Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c8Column), value, dt750_011.N17c8Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c8(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c8Column), dt750_011.N17c8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c38() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c38Column), dt750_011.N17c38Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c38Column), value, dt750_011.N17c38Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c38(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c38Column), dt750_011.N17c38Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c10() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c10Column), dt750_011.N17c10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c10Column), value, dt750_011.N17c10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c10(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c10Column), dt750_011.N17c10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c11() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c11Column), dt750_011.N17c11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c11Column), value, dt750_011.N17c11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c11(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c11Column), dt750_011.N17c11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c12() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c12Column), dt750_011.N17c12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c12Column), value, dt750_011.N17c12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c12Column), dt750_011.N17c12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c13() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c13Column), dt750_011.N17c13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c13Column), value, dt750_011.N17c13Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c13(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c13Column), dt750_011.N17c13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c14() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c14Column), dt750_011.N17c14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c14Column), value, dt750_011.N17c14Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c14(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c14Column), dt750_011.N17c14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c15() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c15Column), dt750_011.N17c15Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c15Column), value, dt750_011.N17c15Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c15(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c15Column), dt750_011.N17c15Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c16() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c16Column), dt750_011.N17c16Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c16Column), value, dt750_011.N17c16Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c16(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c16Column), dt750_011.N17c16Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c17() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c17Column), dt750_011.N17c17Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c17Column), value, dt750_011.N17c17Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c17(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c17Column), dt750_011.N17c17Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c18() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c18Column), dt750_011.N17c18Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c18Column), value, dt750_011.N17c18Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c18(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c18Column), dt750_011.N17c18Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c19() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c19Column), dt750_011.N17c19Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c19Column), value, dt750_011.N17c19Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c19(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c19Column), dt750_011.N17c19Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c20() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c20Column), dt750_011.N17c20Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c20Column), value, dt750_011.N17c20Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c20(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c20Column), dt750_011.N17c20Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c21() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c21Column), dt750_011.N17c21Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c21Column), value, dt750_011.N17c21Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c21(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c21Column), dt750_011.N17c21Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Only the parameterless form exists for this box, so reads through this row always pass
        ''' False for the negative-value flag.
        ''' </summary>
        Public Property N17c29() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17c29Column), dt750_011.N17c29Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17c29Column), value, dt750_011.N17c29Column.ColumnName)
            End Set
        End Property

    End Class

End Class
