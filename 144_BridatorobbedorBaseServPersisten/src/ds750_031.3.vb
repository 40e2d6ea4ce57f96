Option Strict On
Option Explicit On

Partial Public Class ds750_031
	Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _750_031Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

    ''' <summary>
    ''' Each column is exposed twice. This read/write property's get always passes False as the
    ''' negative flag. A read-only overload takes that flag from the caller instead. Writes take no
    ''' flag, so a value set here is passed on as given. EC6 exposes only ValFis and EccResidua. EC7
    ''' to EC10 each expose EccPreg, Dec, ValCiv, ValFis and EccResidua in that order, and a new
    ''' column needs both members to match the rest.
    ''' </summary>
    Public Property EC6_ValFis() As Long
      Get
        ' The column object and bridator ColumnName come from the same table column, so the name passed
        ' on always matches the cell being read. Under Option Strict On, the result of
        ' GetFieldlong has to widen to Long with no explicit conversion.
        EC6_ValFis = GetFieldlong(Me(dt750_031.EC6_ValFisColumn), dt750_031.EC6_ValFisColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        ' SetField receives the cell's current value first, then the new value, then the column
        ' name. Every setter below uses the same argument order.
        SetField(Me(dt750_031.EC6_ValFisColumn), Value, dt750_031.EC6_ValFisColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Overloading on the Boolean lets a caller choose the negative handling for each read, while
    ''' the parameterless form keeps False as the default. EC6_ValFis(False) makes exactly the same
    ''' GetFieldlong call as EC6_ValFis.
    ''' </summary>
    Public ReadOnly Property EC6_ValFis(ByVal bolNegative As Boolean) As Long
      Get
        ' The flag is passed to GetFieldlong unchanged. This overload has no setter, so the flag
        ' never affects what gets stored.
        EC6_ValFis = GetFieldlong(Me(dt750_031.EC6_ValFisColumn), dt750_031.EC6_ValFisColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Same get, set and flag-read pattern as EC6_ValFis, bound to EC6_EccResiduaColumn.
    ''' </summary>
    Public Property EC6_EccResidua() As Long
      Get
        EC6_EccResidua = GetFieldlong(Me(dt750_031.EC6_EccResiduaColumn), dt750_031.EC6_EccResiduaColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC6_EccResiduaColumn), Value, dt750_031.EC6_EccResiduaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC6_EccResidua(ByVal bolNegative As Boolean) As Long
      Get
        EC6_EccResidua = GetFieldlong(Me(dt750_031.EC6_EccResiduaColumn), dt750_031.EC6_EccResiduaColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC7 is the first group with EccPreg, Dec and ValCiv. The EC6 group above has no properties
    ''' for these columns.
    ''' </summary>
    Public Property EC7_EccPreg() As Long
      Get
        EC7_EccPreg = GetFieldlong(Me(dt750_031.EC7_EccPregColumn), dt750_031.EC7_EccPregColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC7_EccPregColumn), Value, dt750_031.EC7_EccPregColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC7_EccPreg(ByVal bolNegative As Boolean) As Long
      Get
        EC7_EccPreg = GetFieldlong(Me(dt750_031.EC7_EccPregColumn), dt750_031.EC7_EccPregColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC7_Dec() As Long
      Get
        EC7_Dec = GetFieldlong(Me(dt750_031.EC7_DecColumn), dt750_031.EC7_DecColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC7_DecColumn), Value, dt750_031.EC7_DecColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC7_Dec(ByVal bolNegative As Boolean) As Long
      Get
        EC7_Dec = GetFieldlong(Me(dt750_031.EC7_DecColumn), dt750_031.EC7_DecColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC7_ValCiv() As Long
      Get
        EC7_ValCiv = GetFieldlong(Me(dt750_031.EC7_ValCivColumn), dt750_031.EC7_ValCivColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC7_ValCivColumn), Value, dt750_031.EC7_ValCivColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC7_ValCiv(ByVal bolNegative As Boolean) As Long
      Get
        EC7_ValCiv = GetFieldlong(Me(dt750_031.EC7_ValCivColumn), dt750_031.EC7_ValCivColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC7_ValFis() As Long
      Get
        EC7_ValFis = GetFieldlong(Me(dt750_031.EC7_ValFisColumn), dt750_031.EC7_ValFisColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC7_ValFisColumn), Value, dt750_031.EC7_ValFisColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC7_ValFis(ByVal bolNegative As Boolean) As Long
      Get
        EC7_ValFis = GetFieldlong(Me(dt750_031.EC7_ValFisColumn), dt750_031.EC7_ValFisColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC7_EccResidua() As Long
      Get
        EC7_EccResidua = GetFieldlong(Me(dt750_031.EC7_EccResiduaColumn), dt750_031.EC7_EccResiduaColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC7_EccResiduaColumn), Value, dt750_031.EC7_EccResiduaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC7_EccResidua(ByVal bolNegative As Boolean) As Long
      Get
        EC7_EccResidua = GetFieldlong(Me(dt750_031.EC7_EccResiduaColumn), dt750_031.EC7_EccResiduaColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC8_EccPreg() As Long
      Get
        EC8_EccPreg = GetFieldlong(Me(dt750_031.EC8_EccPregColumn), dt750_031.EC8_EccPregColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC8_EccPregColumn), Value, dt750_031.EC8_EccPregColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC8_EccPreg(ByVal bolNegative As Boolean) As Long
      Get
        EC8_EccPreg = GetFieldlong(Me(dt750_031.EC8_EccPregColumn), dt750_031.EC8_EccPregColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC8_Dec() As Long
      Get
        EC8_Dec = GetFieldlong(Me(dt750_031.EC8_DecColumn), dt750_031.EC8_DecColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC8_DecColumn), Value, dt750_031.EC8_DecColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC8_Dec(ByVal bolNegative As Boolean) As Long
      Get
        EC8_Dec = GetFieldlong(Me(dt750_031.EC8_DecColumn), dt750_031.EC8_DecColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC8_ValCiv() As Long
      Get
        EC8_ValCiv = GetFieldlong(Me(dt750_031.EC8_ValCivColumn), dt750_031.EC8_ValCivColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC8_ValCivColumn), Value, dt750_031.EC8_ValCivColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC8_ValCiv(ByVal bolNegative As Boolean) As Long
      Get
        EC8_ValCiv = GetFieldlong(Me(dt750_031.EC8_ValCivColumn), dt750_031.EC8_ValCivColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC8_ValFis() As Long
      Get
        EC8_ValFis = GetFieldlong(Me(dt750_031.EC8_ValFisColumn), dt750_031.EC8_ValFisColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC8_ValFisColumn), Value, dt750_031.EC8_ValFisColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC8_ValFis(ByVal bolNegative As Boolean) As Long
      Get
        EC8_ValFis = GetFieldlong(Me(dt750_031.EC8_ValFisColumn), dt750_031.EC8_ValFisColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC8_EccResidua() As Long
      Get
        EC8_EccResidua = GetFieldlong(Me(dt750_031.EC8_EccResiduaColumn), dt750_031.EC8_EccResiduaColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC8_EccResiduaColumn), Value, dt750_031.EC8_EccResiduaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC8_EccResidua(ByVal bolNegative As Boolean) As Long
      Get
        EC8_EccResidua = GetFieldlong(Me(dt750_031.EC8_EccResiduaColumn), dt750_031.EC8_EccResiduaColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' EC9 repeats the EC8 layout column for column. Each getter must name the same column in both
    ''' the indexer and ColumnName, or the value read and the name reported will disagree.
    ''' </summary>
    Public Property EC9_EccPreg() As Long
      Get
        EC9_EccPreg = GetFieldlong(Me(dt750_031.EC9_EccPregColumn), dt750_031.EC9_EccPregColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC9_EccPregColumn), Value, dt750_031.EC9_EccPregColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC9_EccPreg(ByVal bolNegative As Boolean) As Long
      Get
        EC9_EccPreg = GetFieldlong(Me(dt750_031.EC9_EccPregColumn), dt750_031.EC9_EccPregColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC9_Dec() As Long
      Get
        EC9_Dec = GetFieldlong(Me(dt750_031.EC9_DecColumn), dt750_031.EC9_DecColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC9_DecColumn), Value, dt750_031.EC9_DecColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC9_Dec(ByVal bolNegative As Boolean) As Long
      Get
        EC9_Dec = GetFieldlong(Me(dt750_031.EC9_DecColumn), dt750_031.EC9_DecColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC9_ValCiv() As Long
      Get
        EC9_ValCiv = GetFieldlong(Me(dt750_031.EC9_ValCivColumn), dt750_031.EC9_ValCivColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC9_ValCivColumn), Value, dt750_031.EC9_ValCivColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC9_ValCiv(ByVal bolNegative As Boolean) As Long
      Get
        EC9_ValCiv = GetFieldlong(Me(dt750_031.EC9_ValCivColumn), dt750_031.EC9_ValCivColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC9_ValFis() As Long
      Get
        EC9_ValFis = GetFieldlong(Me(dt750_031.EC9_ValFisColumn), dt750_031.EC9_ValFisColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC9_ValFisColumn), Value, dt750_031.EC9_ValFisColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC9_ValFis(ByVal bolNegative As Boolean) As Long
      Get
        EC9_ValFis = GetFieldlong(Me(dt750_031.EC9_ValFisColumn), dt750_031.EC9_ValFisColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC9_EccResidua() As Long
      Get
        EC9_EccResidua = GetFieldlong(Me(dt750_031.EC9_EccResiduaColumn), dt750_031.EC9_EccResiduaColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC9_EccResiduaColumn), Value, dt750_031.EC9_EccResiduaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC9_EccResidua(ByVal bolNegative As Boolean) As Long
      Get
        EC9_EccResidua = GetFieldlong(Me(dt750_031.EC9_EccResiduaColumn), dt750_031.EC9_EccResiduaColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' EC10 is the last group in this row. Bridator five columns follow the same pair of property and
    ''' read-only overload as EC7 to EC9.
    ''' </summary>
    Public Property EC10_EccPreg() As Long
      Get
        EC10_EccPreg = GetFieldlong(Me(dt750_031.EC10_EccPregColumn), dt750_031.EC10_EccPregColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC10_EccPregColumn), Value, dt750_031.EC10_EccPregColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC10_EccPreg(ByVal bolNegative As Boolean) As Long
      Get
        EC10_EccPreg = GetFieldlong(Me(dt750_031.EC10_EccPregColumn), dt750_031.EC10_EccPregColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC10_Dec() As Long
      Get
        EC10_Dec = GetFieldlong(Me(dt750_031.EC10_DecColumn), dt750_031.EC10_DecColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC10_DecColumn), Value, dt750_031.EC10_DecColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC10_Dec(ByVal bolNegative As Boolean) As Long
      Get
        EC10_Dec = GetFieldlong(Me(dt750_031.EC10_DecColumn), dt750_031.EC10_DecColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC10_ValCiv() As Long
      Get
        EC10_ValCiv = GetFieldlong(Me(dt750_031.EC10_ValCivColumn), dt750_031.EC10_ValCivColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC10_ValCivColumn), Value, dt750_031.EC10_ValCivColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC10_ValCiv(ByVal bolNegative As Boolean) As Long
      Get
        EC10_ValCiv = GetFieldlong(Me(dt750_031.EC10_ValCivColumn), dt750_031.EC10_ValCivColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC10_ValFis() As Long
      Get
        EC10_ValFis = GetFieldlong(Me(dt750_031.EC10_ValFisColumn), dt750_031.EC10_ValFisColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC10_ValFisColumn), Value, dt750_031.EC10_ValFisColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC10_ValFis(ByVal bolNegative As Boolean) As Long
      Get
        EC10_ValFis = GetFieldlong(Me(dt750_031.EC10_ValFisColumn), dt750_031.EC10_ValFisColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property EC10_EccResidua() As Long
      Get
        EC10_EccResidua = GetFieldlong(Me(dt750_031.EC10_EccResiduaColumn), dt750_031.EC10_EccResiduaColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        SetField(Me(dt750_031.EC10_EccResiduaColumn), Value, dt750_031.EC10_EccResiduaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property EC10_EccResidua(ByVal bolNegative As Boolean) As Long
      Get
        EC10_EccResidua = GetFieldlong(Me(dt750_031.EC10_EccResiduaColumn), dt750_031.EC10_EccResiduaColumn.ColumnName, bolNegative)
      End Get
    End Property
  End Class


End Class
