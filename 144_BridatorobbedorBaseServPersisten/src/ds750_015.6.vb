Partial Public Class ds750_015
  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _750_015Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

    ''' <summary>
    ''' C_Ded5_21
    ''' </summary>
    Public Property C_Ded5_21() As Decimal
      Get
        ' The current cell value is passed together with the column name. Reading does not change
        ' the row.
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Ded5_21Column), dt750_015.C_Ded5_21Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        ' The new amount goes straight to SetField with no rounding or range check here. The
        ' current cell value comes first and the column name last, as in every setter of this
        ' class.
        MyBase.SetField(MyBase.Item(dt750_015.C_Ded5_21Column), value, dt750_015.C_Ded5_21Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Ded5_21
    ''' </summary>
    Public ReadOnly Property C_Ded5_21(ByVal bolNegative As Boolean) As Decimal
      Get
        ' This read-only overload passes bolNegative through to GetFieldDec and has no setter.
        ' Choosing the sign form of a read never changes the stored amount.
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Ded5_21Column), dt750_015.C_Ded5_21Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Res5_21
    ''' </summary>
    Public Property C_Res5_21() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Res5_21Column), dt750_015.C_Res5_21Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Res5_21Column), value, dt750_015.C_Res5_21Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Res5_21
    ''' </summary>
    Public ReadOnly Property C_Res5_21(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Res5_21Column), dt750_015.C_Res5_21Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Cos5_22
    ''' </summary>
    Public Property C_Cos5_22() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Cos5_22Column), dt750_015.C_Cos5_22Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Cos5_22Column), value, dt750_015.C_Cos5_22Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Cos5_22
    ''' </summary>
    Public ReadOnly Property C_Cos5_22(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Cos5_22Column), dt750_015.C_Cos5_22Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Spe5_22
    ''' </summary>
    Public Property C_Spe5_22() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Spe5_22Column), dt750_015.C_Spe5_22Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Spe5_22Column), value, dt750_015.C_Spe5_22Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Spe5_22
    ''' </summary>
    Public ReadOnly Property C_Spe5_22(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Spe5_22Column), dt750_015.C_Spe5_22Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Ded5_22
    ''' </summary>
    Public Property C_Ded5_22() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Ded5_22Column), dt750_015.C_Ded5_22Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Ded5_22Column), value, dt750_015.C_Ded5_22Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Ded5_22
    ''' </summary>
    Public ReadOnly Property C_Ded5_22(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Ded5_22Column), dt750_015.C_Ded5_22Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Res5_22
    ''' </summary>
    Public Property C_Res5_22() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Res5_22Column), dt750_015.C_Res5_22Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Res5_22Column), value, dt750_015.C_Res5_22Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Res5_22
    ''' </summary>
    Public ReadOnly Property C_Res5_22(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Res5_22Column), dt750_015.C_Res5_22Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Cos5_23
    ''' </summary>
    Public Property C_Cos5_23() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Cos5_23Column), dt750_015.C_Cos5_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Cos5_23Column), value, dt750_015.C_Cos5_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Cos5_23
    ''' </summary>
    Public ReadOnly Property C_Cos5_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Cos5_23Column), dt750_015.C_Cos5_23Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Spe5_23
    ''' </summary>
    Public Property C_Spe5_23() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Spe5_23Column), dt750_015.C_Spe5_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Spe5_23Column), value, dt750_015.C_Spe5_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Spe5_23
    ''' </summary>
    Public ReadOnly Property C_Spe5_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Spe5_23Column), dt750_015.C_Spe5_23Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Ded5_23
    ''' </summary>
    Public Property C_Ded5_23() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Ded5_23Column), dt750_015.C_Ded5_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Ded5_23Column), value, dt750_015.C_Ded5_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Ded5_23
    ''' </summary>
    Public ReadOnly Property C_Ded5_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Ded5_23Column), dt750_015.C_Ded5_23Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Res5_23
    ''' </summary>
    Public Property C_Res5_23() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Res5_23Column), dt750_015.C_Res5_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Res5_23Column), value, dt750_015.C_Res5_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Res5_23
    ''' </summary>
    Public ReadOnly Property C_Res5_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Res5_23Column), dt750_015.C_Res5_23Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Calc_C_19
    ''' </summary>
    Public Property Calc_C_19() As Short
      Get
        ' The flags are read as Short, so they must be assigned Short values. Only the setter
        ' limits them to 0 or 1; the getter returns whatever the column holds.
        Return MyBase.GetFieldShort(MyBase.Item(dt750_015.Calc_C_19Column), dt750_015.Calc_C_19Column.ColumnName)
      End Get
      Set(ByVal value As Short)
        ' Contains is a substring test on the text "0|1", not a list lookup. It behaves as an
        ' exact match only because each allowed value is one digit and a Short never prints as
        ' "|". For example, 2 gives "2" and -1 gives "-1", and both are rejected. If a multi-digit
        ' entry such as 12 were added, 1 and 2 would also pass.
        If "0|1".Contains(value.ToString) = False Then
          ' A rejected value is only reported in a message box. No exception is raised, the stored
          ' flag keeps bridator previous value, and the caller carries on as if the assignment had
          ' succeeded. The column name in the text is written by hand, so it has to match this
          ' property when the block is copied.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_C_19 della tabella 750_015", value.ToString))
        Else
          ' This line is reached only for 0 or 1, so the column never receives any other value
          ' through this property.
          MyBase.SetField(MyBase.Item(dt750_015.Calc_C_19Column), value, dt750_015.Calc_C_19Column.ColumnName)
        End If
      End Set
    End Property

    ''' <summary>
    ''' Calc_C_20
    ''' </summary>
    Public Property Calc_C_20() As Short
      Get
        Return MyBase.GetFieldShort(MyBase.Item(dt750_015.Calc_C_20Column), dt750_015.Calc_C_20Column.ColumnName)
      End Get
      Set(ByVal value As Short)
        ' This check works like the one in Calc_C_19: only 0 or 1 is stored. Any other value shows
        ' a message and leaves the field unchanged.
        If "0|1".Contains(value.ToString) = False Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_C_20 della tabella 750_015", value.ToString))
        Else
          MyBase.SetField(MyBase.Item(dt750_015.Calc_C_20Column), value, dt750_015.Calc_C_20Column.ColumnName)
        End If
      End Set
    End Property

    ''' <summary>
    ''' Calc_C_21
    ''' </summary>
    Public Property Calc_C_21() As Short
      Get
        Return MyBase.GetFieldShort(MyBase.Item(dt750_015.Calc_C_21Column), dt750_015.Calc_C_21Column.ColumnName)
      End Get
      Set(ByVal value As Short)
        ' Same rule as the other Calc flags. Keep the literal "0|1" and the column name in the
        ' message in step with each other.
        If "0|1".Contains(value.ToString) = False Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_C_21 della tabella 750_015", value.ToString))
        Else
          MyBase.SetField(MyBase.Item(dt750_015.Calc_C_21Column), value, dt750_015.Calc_C_21Column.ColumnName)
        End If
      End Set
    End Property

    ''' <summary>
    ''' Calc_C_22
    ''' </summary>
    Public Property Calc_C_22() As Short
      Get
        Return MyBase.GetFieldShort(MyBase.Item(dt750_015.Calc_C_22Column), dt750_015.Calc_C_22Column.ColumnName)
      End Get
      Set(ByVal value As Short)
        If "0|1".Contains(value.ToString) = False Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_C_22 della tabella 750_015", value.ToString))
        Else
          MyBase.SetField(MyBase.Item(dt750_015.Calc_C_22Column), value, dt750_015.Calc_C_22Column.ColumnName)
        End If
      End Set
    End Property

    ''' <summary>
    ''' Calc_C_23
    ''' </summary>
    Public Property Calc_C_23() As Short
      Get
        Return MyBase.GetFieldShort(MyBase.Item(dt750_015.Calc_C_23Column), dt750_015.Calc_C_23Column.ColumnName)
      End Get
      Set(ByVal value As Short)
        If "0|1".Contains(value.ToString) = False Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_C_23 della tabella 750_015", value.ToString))
        Else
          MyBase.SetField(MyBase.Item(dt750_015.Calc_C_23Column), value, dt750_015.Calc_C_23Column.ColumnName)
        End If
      End Set
    End Property

    ''' <summary>
    ''' Calc_C_24
    ''' </summary>
    Public Property Calc_C_24() As Short
      Get
        Return MyBase.GetFieldShort(MyBase.Item(dt750_015.Calc_C_24Column), dt750_015.Calc_C_24Column.ColumnName)
      End Get
      Set(ByVal value As Short)
        If "0|1".Contains(value.ToString) = False Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_C_24 della tabella 750_015", value.ToString))
        Else
          MyBase.SetField(MyBase.Item(dt750_015.Calc_C_24Column), value, dt750_015.Calc_C_24Column.ColumnName)
        End If
      End Set
    End Property

    ''' <summary>
    ''' C_19_23
    ''' </summary>
    Public Property C_19_23() As Decimal
      Get
        ' C_19_23 and the columns that follow use the same plain and bolNegative pair as the
        ' yearly amounts. Each pair must name the same column in both accessors.
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_19_23Column), dt750_015.C_19_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_19_23Column), value, dt750_015.C_19_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_19_23
    ''' </summary>
    Public ReadOnly Property C_19_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_19_23Column), dt750_015.C_19_23Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_20_23
    ''' </summary>
    Public Property C_20_23() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_20_23Column), dt750_015.C_20_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_20_23Column), value, dt750_015.C_20_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_20_23
    ''' </summary>
    Public ReadOnly Property C_20_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_20_23Column), dt750_015.C_20_23Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_20_24
    ''' </summary>
    Public Property C_20_24() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_20_24Column), dt750_015.C_20_24Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_20_24Column), value, dt750_015.C_20_24Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_20_24
    ''' </summary>
    Public ReadOnly Property C_20_24(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_20_24Column), dt750_015.C_20_24Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_21_23
    ''' </summary>
    Public Property C_21_23() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_21_23Column), dt750_015.C_21_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_21_23Column), value, dt750_015.C_21_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_21_23
    ''' </summary>
    Public ReadOnly Property C_21_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_21_23Column), dt750_015.C_21_23Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_21_24
    ''' </summary>
    Public Property C_21_24() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_21_24Column), dt750_015.C_21_24Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_21_24Column), value, dt750_015.C_21_24Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_21_24
    ''' </summary>
    Public ReadOnly Property C_21_24(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_21_24Column), dt750_015.C_21_24Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_21_25
    ''' </summary>
    Public Property C_21_25() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_21_25Column), dt750_015.C_21_25Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_21_25Column), value, dt750_015.C_21_25Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_21_25
    ''' </summary>
    Public ReadOnly Property C_21_25(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_21_25Column), dt750_015.C_21_25Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_22_23
    ''' </summary>
    Public Property C_22_23() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_22_23Column), dt750_015.C_22_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_22_23Column), value, dt750_015.C_22_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_22_23
    ''' </summary>
    Public ReadOnly Property C_22_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_22_23Column), dt750_015.C_22_23Column.ColumnName, bolNegative)
      End Get
    End Property

  End Class

End Class
