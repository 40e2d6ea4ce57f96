Partial Public Class ds750_185
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_185Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Each box of the section has the same pair of members: a read/write property and a
        ''' read-only overload taking a Boolean. All four column references in a pair must name the
        ''' same column, so a renamed or replaced column has to be changed in the getter, the setter
        ''' and the overload together.
        ''' </summary>
        Public Property QuotaN17c13Tipo3() As Long
            Get
                ' The third argument is fixed at False for every plain getter in this row. Code
                ' that needs the negative flag must call the overload with the Boolean parameter.
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c13Tipo3Column), Me.dt750_185.QuotaN17c13Tipo3Column.ColumnName, False)
            End Get
            Set
                ' The base method gets the current cell value and the column name as separate
                ' arguments. The value alone does not identify bridator column, so the name must come
                ' from the same column object as the indexer or the two will disagree.
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c13Tipo3Column), value, Me.dt750_185.QuotaN17c13Tipo3Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This read-only overload shares bridator name with the read/write property above and is told
        ''' apart only by the Boolean argument. A call without an argument always binds to the
        ''' read/write form, so QuotaN17c13Tipo3(False) and QuotaN17c13Tipo3 return the same value.
        ''' Only the overload takes a caller-chosen flag.
        ''' </summary>
        Public ReadOnly Property QuotaN17c13Tipo3(ByVal bolNegative as boolean) As Long
            Get
                ' The caller's flag is handed to the base reader unchanged. The read/write form
                ' always sends False, so this overload is the only way to read the box with the
                ' negative flag set.
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c13Tipo3Column), Me.dt750_185.QuotaN17c13Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c14Tipo1() As Long
            Get
                ' Values are Long, so each box holds a whole number between
                ' -9,223,372,036,854,775,808 and 9,223,372,036,854,775,807. No rounding or scaling
                ' is done in this row.
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c14Tipo1Column), Me.dt750_185.QuotaN17c14Tipo1Column.ColumnName, False)
            End Get
            Set
                ' Setters do no range or sign check of their own. Any Long, negative ones
                ' included, is passed to the base method as given.
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c14Tipo1Column), value, Me.dt750_185.QuotaN17c14Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c14Tipo1(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c14Tipo1Column), Me.dt750_185.QuotaN17c14Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c14Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c14Tipo2Column), Me.dt750_185.QuotaN17c14Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c14Tipo2Column), value, Me.dt750_185.QuotaN17c14Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c14Tipo2(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c14Tipo2Column), Me.dt750_185.QuotaN17c14Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c14Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c14Tipo3Column), Me.dt750_185.QuotaN17c14Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c14Tipo3Column), value, Me.dt750_185.QuotaN17c14Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c14Tipo3(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c14Tipo3Column), Me.dt750_185.QuotaN17c14Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c16Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c16Tipo1Column), Me.dt750_185.QuotaN17c16Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c16Tipo1Column), value, Me.dt750_185.QuotaN17c16Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c16Tipo1(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c16Tipo1Column), Me.dt750_185.QuotaN17c16Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c16Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c16Tipo2Column), Me.dt750_185.QuotaN17c16Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c16Tipo2Column), value, Me.dt750_185.QuotaN17c16Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c16Tipo2(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c16Tipo2Column), Me.dt750_185.QuotaN17c16Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c16Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c16Tipo3Column), Me.dt750_185.QuotaN17c16Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c16Tipo3Column), value, Me.dt750_185.QuotaN17c16Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c16Tipo3(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c16Tipo3Column), Me.dt750_185.QuotaN17c16Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c17Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c17Tipo1Column), Me.dt750_185.QuotaN17c17Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c17Tipo1Column), value, Me.dt750_185.QuotaN17c17Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c17Tipo1(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c17Tipo1Column), Me.dt750_185.QuotaN17c17Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c17Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c17Tipo2Column), Me.dt750_185.QuotaN17c17Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c17Tipo2Column), value, Me.dt750_185.QuotaN17c17Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c17Tipo2(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c17Tipo2Column), Me.dt750_185.QuotaN17c17Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c17Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c17Tipo3Column), Me.dt750_185.QuotaN17c17Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c17Tipo3Column), value, Me.dt750_185.QuotaN17c17Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c17Tipo3(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c17Tipo3Column), Me.dt750_185.QuotaN17c17Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c24Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c24Tipo1Column), Me.dt750_185.QuotaN17c24Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c24Tipo1Column), value, Me.dt750_185.QuotaN17c24Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c24Tipo1(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c24Tipo1Column), Me.dt750_185.QuotaN17c24Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c24Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c24Tipo2Column), Me.dt750_185.QuotaN17c24Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c24Tipo2Column), value, Me.dt750_185.QuotaN17c24Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c24Tipo2(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c24Tipo2Column), Me.dt750_185.QuotaN17c24Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c24Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c24Tipo3Column), Me.dt750_185.QuotaN17c24Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c24Tipo3Column), value, Me.dt750_185.QuotaN17c24Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c24Tipo3(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c24Tipo3Column), Me.dt750_185.QuotaN17c24Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This box belongs to a different numbered group from the neighbouring boxes but follows
        ''' the same getter, setter and overload pattern, with bridator own column.
        ''' </summary>
        Public Property QuotaN20c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN20c2Column), Me.dt750_185.QuotaN20c2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN20c2Column), value, Me.dt750_185.QuotaN20c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN20c2(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN20c2Column), Me.dt750_185.QuotaN20c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The member order here does not follow the box numbers (c2, c3, c25, c26, c22, c23, c4,
        ''' c5). Nothing in the row depends on that order, because each property reaches bridator cell
        ''' through bridator own column object and not by position.
        ''' </summary>
        Public Property QuotaN17c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c2Column), Me.dt750_185.QuotaN17c2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c2Column), value, Me.dt750_185.QuotaN17c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c2(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c2Column), Me.dt750_185.QuotaN17c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c3Column), Me.dt750_185.QuotaN17c3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c3Column), value, Me.dt750_185.QuotaN17c3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c3(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c3Column), Me.dt750_185.QuotaN17c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c25() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c25Column), Me.dt750_185.QuotaN17c25Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c25Column), value, Me.dt750_185.QuotaN17c25Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c25(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c25Column), Me.dt750_185.QuotaN17c25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c26() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c26Column), Me.dt750_185.QuotaN17c26Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c26Column), value, Me.dt750_185.QuotaN17c26Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c26(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c26Column), Me.dt750_185.QuotaN17c26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c22() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c22Column), Me.dt750_185.QuotaN17c22Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c22Column), value, Me.dt750_185.QuotaN17c22Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c22(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c22Column), Me.dt750_185.QuotaN17c22Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c23() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c23Column), Me.dt750_185.QuotaN17c23Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c23Column), value, Me.dt750_185.QuotaN17c23Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c23(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c23Column), Me.dt750_185.QuotaN17c23Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c4() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c4Column), Me.dt750_185.QuotaN17c4Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c4Column), value, Me.dt750_185.QuotaN17c4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c4(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c4Column), Me.dt750_185.QuotaN17c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The getter and setter follow the same pattern as the other boxes. They read with the
        ''' flag fixed at False and write through the base method with this box's column name.
        ''' </summary>
        Public Property QuotaN17c5() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c5Column), Me.dt750_185.QuotaN17c5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c5Column), value, Me.dt750_185.QuotaN17c5Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
