Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class ds750_027
  Inherits DataSetBase

  Partial Public Class _750_027Row
    Inherits DataRowBase

    ''' <summary>
    ''' This is a sign-aware read of the N17c1 column. The flag goes straight to GetFieldlong, which
    ''' decides how the sign is applied, and the read never changes the cell.
    ''' </summary>
    Public ReadOnly Property N17c1(bolNegative As Boolean) As Long
      Get
        ' Me(column) passes the raw cell object, which is DBNull.Value when the cell is empty.
        ' Turning that into a Long is left to the base helper.
        Return MyBase.GetFieldlong(Me(dt750_027.N17c1Column), dt750_027.N17c1Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' This is the plain read-write view of the cell. VB picks between this and the indexed
    ''' overload by argument list: N17c2 selects this one and N17c2(True) the sign-aware one.
    ''' </summary>
    Public Property N17c2 As Long
      Get
        ' The plain read is the sign-aware read with the flag fixed to False, so N17c2 and
        ' N17c2(False) always return the same value. Keep the two calls in step if the helper's
        ' arguments change.
        Return MyBase.GetFieldlong(Me(dt750_027.N17c2Column), dt750_027.N17c2Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        ' Writes store the given value, and there is no sign-aware setter. Writing back what
        ' N17c2(True) returned stores that result, not necessarily what the cell held before.
        SetField(Of Long)(Me(dt750_027.N17c2Column), Value, dt750_027.N17c2Column.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' This overload has no setter, so assignments must go through the plain property above.
    ''' </summary>
    Public ReadOnly Property N17c2(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c2Column), dt750_027.N17c2Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Each numbered cell repeats the same pattern: a read-write property with the flag fixed to
    ''' False, plus a read-only overload that takes the flag. All of them must name the same column,
    ''' both as the indexed cell and as the column name passed to the helper.
    ''' </summary>
    Public Property N17c3 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c3Column), dt750_027.N17c3Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c3Column), Value, dt750_027.N17c3Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c3(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c3Column), dt750_027.N17c3Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property N17c4 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c4Column), dt750_027.N17c4Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c4Column), Value, dt750_027.N17c4Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c4(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c4Column), dt750_027.N17c4Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c5 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c5Column), dt750_027.N17c5Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c5Column), Value, dt750_027.N17c5Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c5(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c5Column), dt750_027.N17c5Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c6 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c6Column), dt750_027.N17c6Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c6Column), Value, dt750_027.N17c6Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c6(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c6Column), dt750_027.N17c6Column.ColumnName, bolNegative)
      End Get
    End Property


    Public Property N17c7 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c7Column), dt750_027.N17c7Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c7Column), Value, dt750_027.N17c7Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c7(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c7Column), dt750_027.N17c7Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c8 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c8Column), dt750_027.N17c8Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c8Column), Value, dt750_027.N17c8Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c8(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c8Column), dt750_027.N17c8Column.ColumnName, bolNegative)
      End Get
    End Property


    Public Property N17c9 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c9Column), dt750_027.N17c9Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c9Column), Value, dt750_027.N17c9Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c9(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c9Column), dt750_027.N17c9Column.ColumnName, bolNegative)
      End Get
    End Property


    Public Property N17c10 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c10Column), dt750_027.N17c10Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c10Column), Value, dt750_027.N17c10Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c10(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c10Column), dt750_027.N17c10Column.ColumnName, bolNegative)
      End Get
    End Property


    Public Property N17c11 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c11Column), dt750_027.N17c11Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c11Column), Value, dt750_027.N17c11Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c11(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c11Column), dt750_027.N17c11Column.ColumnName, bolNegative)
      End Get
    End Property


    Public Property N17c12 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c12Column), dt750_027.N17c12Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c12Column), Value, dt750_027.N17c12Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c12(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c12Column), dt750_027.N17c12Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c13 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c13Column), dt750_027.N17c13Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c13Column), Value, dt750_027.N17c13Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c13(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c13Column), dt750_027.N17c13Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c14 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c14Column), dt750_027.N17c14Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c14Column), Value, dt750_027.N17c14Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c14(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c14Column), dt750_027.N17c14Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c15 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c15Column), dt750_027.N17c15Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c15Column), Value, dt750_027.N17c15Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c15(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c15Column), dt750_027.N17c15Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c16 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c16Column), dt750_027.N17c16Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c16Column), Value, dt750_027.N17c16Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c16(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c16Column), dt750_027.N17c16Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c17 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c17Column), dt750_027.N17c17Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c17Column), Value, dt750_027.N17c17Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c17(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c17Column), dt750_027.N17c17Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c18 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c18Column), dt750_027.N17c18Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c18Column), Value, dt750_027.N17c18Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c18(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c18Column), dt750_027.N17c18Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c19 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c19Column), dt750_027.N17c19Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c19Column), Value, dt750_027.N17c19Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c19(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c19Column), dt750_027.N17c19Column.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' This counter is a Short, unlike the Long cells around it, so the setter only takes values
    ''' from -32768 to 32767. Converting a larger count, such as CShort(32768), throws
    ''' OverflowException by default before the setter is reached.
    ''' </summary>
    Public Property NumModRN17_11_19A As Short
      Get
        ' The Short helper takes no sign flag, so this counter has a single plain read.
        Return MyBase.GetFieldShort(Me(dt750_027.NumModRN17_11_19AColumn), dt750_027.NumModRN17_11_19AColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        ' The type argument is Short here, not Long. A copy of a neighbouring cell's setter would
        ' need this changed along with the property type.
        SetField(Of Short)(Me(dt750_027.NumModRN17_11_19AColumn), Value, dt750_027.NumModRN17_11_19AColumn.ColumnName)
      End Set
    End Property
    Public Property N17c20 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c20Column), dt750_027.N17c20Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c20Column), Value, dt750_027.N17c20Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c20(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c20Column), dt750_027.N17c20Column.ColumnName, bolNegative)
      End Get
    End Property


    Public Property N17c21 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c21Column), dt750_027.N17c21Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c21Column), Value, dt750_027.N17c21Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c21(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c21Column), dt750_027.N17c21Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c22 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c22Column), dt750_027.N17c22Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c22Column), Value, dt750_027.N17c22Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c22(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c22Column), dt750_027.N17c22Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c23 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c23Column), dt750_027.N17c23Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c23Column), Value, dt750_027.N17c23Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N17c23(bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c23Column), dt750_027.N17c23Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property N17c24 As Long
      Get
        Return MyBase.GetFieldlong(Me(dt750_027.N17c24Column), dt750_027.N17c24Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Of Long)(Me(dt750_027.N17c24Column), Value, dt750_027.N17c24Column.ColumnName)
      End Set
    End Property


  End Class

End Class
