Imports Bridator.Framework.Base.Serv_DefBase
Imports System.ComponentModel
Imports System.Data.SqlTypes
Imports System.Xml.Serialization


Partial Public Class ds750_355
  Inherits DataSetBase

  Partial Public Class _750_355Row
    Inherits DataRowBase
    ''' <summary>
    ''' Each Val property has two forms with the same name: this read-write form with no
    ''' parameter, and a read-only form that takes bolNegative. VB chooses between them by
    ''' parameter list, so a call with no arguments always reaches this form. Val12 has no
    ''' matching Cod12 accessor in this class.
    ''' </summary>
    Public Property F55_VarDimVal12() As Long
      Get
        ' Me(column) hands over the raw stored object, which is DBNull.Value for an unset field.
        ' GetFieldlong does the conversion to Long. This form always passes False as the third
        ' argument.
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal12Column), dt750_355.F55_VarDimVal12Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        ' The value currently stored is read first. SetField receives that old value, the new
        ' value and the column name, in that order.
        Me.SetField(Me(dt750_355.F55_VarDimVal12Column), value, dt750_355.F55_VarDimVal12Column.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' This form reads the same column through the same helper. It differs only in forwarding the
    ''' caller's bolNegative where the parameterless getter passes False, so calling it with False
    ''' gives the same result. It has no setter, so writes always go through the parameterless
    ''' property.
    ''' </summary>
    Public ReadOnly Property F55_VarDimVal12(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal12Column), dt750_355.F55_VarDimVal12Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Code columns are read as text through GetFieldString and have no bolNegative form.
    ''' </summary>
    Public Property F55_VarDimCod14() As String
      Get
        ' As with the numeric fields, the raw object can be DBNull.Value. GetFieldString decides
        ' what comes back for an empty field.
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod14Column), dt750_355.F55_VarDimCod14Column.ColumnName)
      End Get
      Set(ByVal value As String)
        ' A Nothing value is passed to SetField unchanged; this setter does no check of bridator own.
        Me.SetField(Me(dt750_355.F55_VarDimCod14Column), value, dt750_355.F55_VarDimCod14Column.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' From here on, every Cod/Val pair repeats the pattern above and changes only the column.
    ''' The suffixes run 12, 14 to 17, 21, 22, 24 and 28 to 33. Copy the pattern, not the
    ''' numbering, when adding a pair.
    ''' </summary>
    Public Property F55_VarDimVal14() As Long
      Get
        ' The column appears twice in each call: once in the indexer and once for bridator name. Both
        ' must name the same column, or the value handled and the name passed with it will
        ' disagree.
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal14Column), dt750_355.F55_VarDimVal14Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal14Column), value, dt750_355.F55_VarDimVal14Column.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' This is the read-only counterpart of F55_VarDimVal14. Both must stay on the same column,
    ''' or the two forms of one property would return different fields.
    ''' </summary>
    Public ReadOnly Property F55_VarDimVal14(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal14Column), dt750_355.F55_VarDimVal14Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod15() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod15Column), dt750_355.F55_VarDimCod15Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod15Column), value, dt750_355.F55_VarDimCod15Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal15() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal15Column), dt750_355.F55_VarDimVal15Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal15Column), value, dt750_355.F55_VarDimVal15Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal15(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal15Column), dt750_355.F55_VarDimVal15Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod16() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod16Column), dt750_355.F55_VarDimCod16Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod16Column), value, dt750_355.F55_VarDimCod16Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal16() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal16Column), dt750_355.F55_VarDimVal16Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal16Column), value, dt750_355.F55_VarDimVal16Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal16(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal16Column), dt750_355.F55_VarDimVal16Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod17() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod17Column), dt750_355.F55_VarDimCod17Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod17Column), value, dt750_355.F55_VarDimCod17Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal17() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal17Column), dt750_355.F55_VarDimVal17Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal17Column), value, dt750_355.F55_VarDimVal17Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal17(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal17Column), dt750_355.F55_VarDimVal17Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' The suffixes jump from 17 to 21 here. Accessors exist only for the columns listed in this
    ''' class.
    ''' </summary>
    Public Property F55_VarDimCod21() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod21Column), dt750_355.F55_VarDimCod21Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod21Column), value, dt750_355.F55_VarDimCod21Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal21() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal21Column), dt750_355.F55_VarDimVal21Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal21Column), value, dt750_355.F55_VarDimVal21Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal21(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal21Column), dt750_355.F55_VarDimVal21Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod22() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod22Column), dt750_355.F55_VarDimCod22Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod22Column), value, dt750_355.F55_VarDimCod22Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal22() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal22Column), dt750_355.F55_VarDimVal22Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal22Column), value, dt750_355.F55_VarDimVal22Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal22(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal22Column), dt750_355.F55_VarDimVal22Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod24() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod24Column), dt750_355.F55_VarDimCod24Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod24Column), value, dt750_355.F55_VarDimCod24Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal24() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal24Column), dt750_355.F55_VarDimVal24Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal24Column), value, dt750_355.F55_VarDimVal24Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal24(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal24Column), dt750_355.F55_VarDimVal24Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' The suffixes jump from 24 to 28. As elsewhere, each Cod accessor is followed by bridator Val
    ''' pair.
    ''' </summary>
    Public Property F55_VarDimCod28() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod28Column), dt750_355.F55_VarDimCod28Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod28Column), value, dt750_355.F55_VarDimCod28Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal28() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal28Column), dt750_355.F55_VarDimVal28Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal28Column), value, dt750_355.F55_VarDimVal28Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal28(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal28Column), dt750_355.F55_VarDimVal28Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod29() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod29Column), dt750_355.F55_VarDimCod29Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod29Column), value, dt750_355.F55_VarDimCod29Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal29() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal29Column), dt750_355.F55_VarDimVal29Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal29Column), value, dt750_355.F55_VarDimVal29Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal29(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal29Column), dt750_355.F55_VarDimVal29Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod30() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod30Column), dt750_355.F55_VarDimCod30Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod30Column), value, dt750_355.F55_VarDimCod30Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal30() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal30Column), dt750_355.F55_VarDimVal30Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal30Column), value, dt750_355.F55_VarDimVal30Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal30(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal30Column), dt750_355.F55_VarDimVal30Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod31() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod31Column), dt750_355.F55_VarDimCod31Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod31Column), value, dt750_355.F55_VarDimCod31Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal31() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal31Column), dt750_355.F55_VarDimVal31Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal31Column), value, dt750_355.F55_VarDimVal31Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal31(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal31Column), dt750_355.F55_VarDimVal31Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod32() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod32Column), dt750_355.F55_VarDimCod32Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod32Column), value, dt750_355.F55_VarDimCod32Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal32() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal32Column), dt750_355.F55_VarDimVal32Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal32Column), value, dt750_355.F55_VarDimVal32Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal32(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal32Column), dt750_355.F55_VarDimVal32Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' This is the last pair in the class. A new pair needs all three accessors: Cod read-write,
    ''' Val read-write and Val read-only with bolNegative.
    ''' </summary>
    Public Property F55_VarDimCod33() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod33Column), dt750_355.F55_VarDimCod33Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod33Column), value, dt750_355.F55_VarDimCod33Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal33() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal33Column), dt750_355.F55_VarDimVal33Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal33Column), value, dt750_355.F55_VarDimVal33Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal33(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal33Column), dt750_355.F55_VarDimVal33Column.ColumnName, bolNegative)
      End Get
    End Property

  End Class

End Class
