Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_185
    Inherits DataSetBase

    Partial Public Class _750_185Row
        Inherits DataRowBase

        '''<summary>
        '''Represents the column ImpN17c24Tipo2 in table <750_185>
        '''</summary>
        Public Property ImpN17c24Tipo2() As Long
            Get
                ' The plain getter always passes False, so ImpN17c24Tipo2 reads the same as
                ' ImpN17c24Tipo2(False). If either call changes, keep the two in step. The stored
                ' cell value and the column name both go to the base routine.
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c24Tipo2Column), dt750_185.ImpN17c24Tipo2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The type argument fixes the written value to Long, the same type the getters
                ' return. The current cell value goes to the base routine along with the new value
                ' and the column name.
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c24Tipo2Column), Value, dt750_185.ImpN17c24Tipo2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic tells this overload apart from the read-write property by bridator argument.
        ''' ImpN17c24Tipo2 with no argument resolves to the read-write form, and
        ''' ImpN17c24Tipo2(True) resolves to this one. It has no setter, so writes must use the
        ''' plain form.
        ''' </summary>
        Public ReadOnly Property ImpN17c24Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                ' The flag is forwarded unchanged. This is the only way a caller can pass True
                ' when reading this column.
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c24Tipo2Column), dt750_185.ImpN17c24Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c24Tipo3 in table <750_185>
        '''</summary>
        Public Property ImpN17c24Tipo3() As Long
            Get
                ' As with ImpN17c24Tipo2, the fixed False must match the overload below when it is
                ' called with False.
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c24Tipo3Column), dt750_185.ImpN17c24Tipo3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c24Tipo3Column), Value, dt750_185.ImpN17c24Tipo3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only; the caller's flag reaches the base routine unchanged.
        ''' </summary>
        Public ReadOnly Property ImpN17c24Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c24Tipo3Column), dt750_185.ImpN17c24Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN20c2 in table <750_185>
        '''</summary>
        Public Property ImpN20c2() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN20c2(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN20c2Column), dt750_185.ImpN20c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN20c2Column), Value, dt750_185.ImpN20c2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only; writes go through the plain ImpN20c2 property.
        ''' </summary>
        Public ReadOnly Property ImpN20c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN20c2Column), dt750_185.ImpN20c2Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c2 in table <750_185>
        '''</summary>
        Public Property ImpN17c2() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c2(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c2Column), dt750_185.ImpN17c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c2Column), Value, dt750_185.ImpN17c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c2Column), dt750_185.ImpN17c2Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c3 in table <750_185>
        '''</summary>
        Public Property ImpN17c3() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c3(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c3Column), dt750_185.ImpN17c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c3Column), Value, dt750_185.ImpN17c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c3Column), dt750_185.ImpN17c3Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c25 in table <750_185>
        '''</summary>
        Public Property ImpN17c25() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c25(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c25Column), dt750_185.ImpN17c25Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c25Column), Value, dt750_185.ImpN17c25Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c25(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c25Column), dt750_185.ImpN17c25Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c26 in table <750_185>
        '''</summary>
        Public Property ImpN17c26() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c26(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c26Column), dt750_185.ImpN17c26Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c26Column), Value, dt750_185.ImpN17c26Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c26(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c26Column), dt750_185.ImpN17c26Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c22 in table <750_185>
        '''</summary>
        Public Property ImpN17c22() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c22(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c22Column), dt750_185.ImpN17c22Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c22Column), Value, dt750_185.ImpN17c22Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c22(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c22Column), dt750_185.ImpN17c22Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c23 in table <750_185>
        '''</summary>
        Public Property ImpN17c23() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c23(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c23Column), dt750_185.ImpN17c23Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c23Column), Value, dt750_185.ImpN17c23Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c23(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c23Column), dt750_185.ImpN17c23Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c4 in table <750_185>
        '''</summary>
        Public Property ImpN17c4() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c4(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c4Column), dt750_185.ImpN17c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c4Column), Value, dt750_185.ImpN17c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c4Column), dt750_185.ImpN17c4Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c5 in table <750_185>
        '''</summary>
        Public Property ImpN17c5() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c5(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c5Column), dt750_185.ImpN17c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c5Column), Value, dt750_185.ImpN17c5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c5Column), dt750_185.ImpN17c5Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c6 in table <750_185>
        '''</summary>
        Public Property ImpN17c6() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c6(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c6Column), dt750_185.ImpN17c6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c6Column), Value, dt750_185.ImpN17c6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c6Column), dt750_185.ImpN17c6Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c7 in table <750_185>
        '''</summary>
        Public Property ImpN17c7() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c7(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c7Column), dt750_185.ImpN17c7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c7Column), Value, dt750_185.ImpN17c7Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c7Column), dt750_185.ImpN17c7Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c8 in table <750_185>
        '''</summary>
        Public Property ImpN17c8() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c8(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c8Column), dt750_185.ImpN17c8Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c8Column), Value, dt750_185.ImpN17c8Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c8Column), dt750_185.ImpN17c8Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17Verde in table <750_185>
        '''</summary>
        Public Property ImpN17Verde() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17Verde(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17VerdeColumn), dt750_185.ImpN17VerdeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The column object and the column name must belong to the same column, as they do
                ' in every setter here. A mismatched pair would pass the base routine one column's
                ' value under another's name.
                Me.SetField(Of Long)(Me(dt750_185.ImpN17VerdeColumn), Value, dt750_185.ImpN17VerdeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17Verde(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17VerdeColumn), dt750_185.ImpN17VerdeColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17VerdeCond in table <750_185>
        '''</summary>
        Public Property ImpN17VerdeCond() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17VerdeCond(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17VerdeCondColumn), dt750_185.ImpN17VerdeCondColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17VerdeCondColumn), Value, dt750_185.ImpN17VerdeCondColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17VerdeCond(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17VerdeCondColumn), dt750_185.ImpN17VerdeCondColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c15Tipo1 in table <750_185>
        '''</summary>
        Public Property ImpN17c15Tipo1() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c15Tipo1(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c15Tipo1Column), dt750_185.ImpN17c15Tipo1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c15Tipo1Column), Value, dt750_185.ImpN17c15Tipo1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c15Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c15Tipo1Column), dt750_185.ImpN17c15Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c15Tipo2 in table <750_185>
        '''</summary>
        Public Property ImpN17c15Tipo2() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c15Tipo2(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c15Tipo2Column), dt750_185.ImpN17c15Tipo2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c15Tipo2Column), Value, dt750_185.ImpN17c15Tipo2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c15Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c15Tipo2Column), dt750_185.ImpN17c15Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c15Tipo3 in table <750_185>
        '''</summary>
        Public Property ImpN17c15Tipo3() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c15Tipo3(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c15Tipo3Column), dt750_185.ImpN17c15Tipo3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c15Tipo3Column), Value, dt750_185.ImpN17c15Tipo3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c15Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c15Tipo3Column), dt750_185.ImpN17c15Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c18Tipo1 in table <750_185>
        '''</summary>
        Public Property ImpN17c18Tipo1() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c18Tipo1(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c18Tipo1Column), dt750_185.ImpN17c18Tipo1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c18Tipo1Column), Value, dt750_185.ImpN17c18Tipo1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c18Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c18Tipo1Column), dt750_185.ImpN17c18Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c18Tipo2 in table <750_185>
        '''</summary>
        Public Property ImpN17c18Tipo2() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c18Tipo2(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c18Tipo2Column), dt750_185.ImpN17c18Tipo2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c18Tipo2Column), Value, dt750_185.ImpN17c18Tipo2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c18Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c18Tipo2Column), dt750_185.ImpN17c18Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c18Tipo3 in table <750_185>
        '''</summary>
        Public Property ImpN17c18Tipo3() As Long
            Get
                ' The fixed False keeps this getter equal to ImpN17c18Tipo3(False).
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c18Tipo3Column), dt750_185.ImpN17c18Tipo3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c18Tipo3Column), Value, dt750_185.ImpN17c18Tipo3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A new column needs the same three pieces as each column above: a getter passing False, a
        ''' Long setter, and a read-only overload taking the flag. Each piece must use the same
        ''' column object and name.
        ''' </summary>
        Public ReadOnly Property ImpN17c18Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c18Tipo3Column), dt750_185.ImpN17c18Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
