Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
  Partial Public Class _750_034Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

    ''' <summary>
    ''' X2Ecc has only the flagged, read-only form, so callers pass False for the plain value and
    ''' cannot assign it through this row.
    ''' </summary>
    Public ReadOnly Property X2Ecc(ByVal bolNegative As Boolean) As Long
      Get
        ' The cell value and the column name go to the helper separately because the helper
        ' receives only the value, not the column it came from.
        Return GetFieldlong(Me(Me.dt750_034.X2EccColumn), Me.dt750_034.X2EccColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' The parameterless getter always passes False, so X2Rimb and X2Rimb(False) return the same
    ''' reading.
    ''' </summary>
    Public Property X2Rimb() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X2RimbColumn), Me.dt750_034.X2RimbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        ' The setter takes no flag. A value read with bolNegative = True is stored exactly as
        ' returned if it is written back here.
        SetField(Me(Me.dt750_034.X2RimbColumn), value, Me.dt750_034.X2RimbColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' VB chooses between the overloads by argument count: X2Rimb alone binds to the read/write
    ''' property and X2Rimb(True) binds to this one. Removing either form breaks callers that use
    ''' the other.
    ''' </summary>
    Public ReadOnly Property X2Rimb(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X2RimbColumn), Me.dt750_034.X2RimbColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' The remaining figures follow one pattern: a read/write Long that passes False, then a
    ''' read-only overload that forwards bolNegative. A new figure needs both forms and bridator own
    ''' column on the table.
    ''' </summary>
    Public Property X2Comp() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X2CompColumn), Me.dt750_034.X2CompColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X2CompColumn), value, Me.dt750_034.X2CompColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X2Comp(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X2CompColumn), Me.dt750_034.X2CompColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X3Debito() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3DebitoColumn), Me.dt750_034.X3DebitoColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X3DebitoColumn), value, Me.dt750_034.X3DebitoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X3Debito(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3DebitoColumn), Me.dt750_034.X3DebitoColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X3Ecc() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3EccColumn), Me.dt750_034.X3EccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X3EccColumn), value, Me.dt750_034.X3EccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X3Ecc(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3EccColumn), Me.dt750_034.X3EccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X3Rimb() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3RimbColumn), Me.dt750_034.X3RimbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X3RimbColumn), value, Me.dt750_034.X3RimbColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X3Rimb(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3RimbColumn), Me.dt750_034.X3RimbColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X3Comp() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3CompColumn), Me.dt750_034.X3CompColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X3CompColumn), value, Me.dt750_034.X3CompColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X3Comp(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3CompColumn), Me.dt750_034.X3CompColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X4Debito() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4DebitoColumn), Me.dt750_034.X4DebitoColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X4DebitoColumn), value, Me.dt750_034.X4DebitoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X4Debito(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4DebitoColumn), Me.dt750_034.X4DebitoColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X4Ecc() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4EccColumn), Me.dt750_034.X4EccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X4EccColumn), value, Me.dt750_034.X4EccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X4Ecc(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4EccColumn), Me.dt750_034.X4EccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X4Rimb() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4RimbColumn), Me.dt750_034.X4RimbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X4RimbColumn), value, Me.dt750_034.X4RimbColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X4Rimb(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4RimbColumn), Me.dt750_034.X4RimbColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' The 4A figures are a separate set of columns from the 4 figures, so each set is read and
    ''' written independently.
    ''' </summary>
    Public Property X4ADebito() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4ADebitoColumn), Me.dt750_034.X4ADebitoColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X4ADebitoColumn), value, Me.dt750_034.X4ADebitoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X4ADebito(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4ADebitoColumn), Me.dt750_034.X4ADebitoColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X4AEcc() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4AEccColumn), Me.dt750_034.X4AEccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X4AEccColumn), value, Me.dt750_034.X4AEccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X4AEcc(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4AEccColumn), Me.dt750_034.X4AEccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X4ARimb() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4ARimbColumn), Me.dt750_034.X4ARimbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X4ARimbColumn), value, Me.dt750_034.X4ARimbColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X4ARimb(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4ARimbColumn), Me.dt750_034.X4ARimbColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X5Debito() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X5DebitoColumn), Me.dt750_034.X5DebitoColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X5DebitoColumn), value, Me.dt750_034.X5DebitoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X5Debito(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X5DebitoColumn), Me.dt750_034.X5DebitoColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X5Ecc() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X5EccColumn), Me.dt750_034.X5EccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X5EccColumn), value, Me.dt750_034.X5EccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X5Ecc(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X5EccColumn), Me.dt750_034.X5EccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X5Rimb() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X5RimbColumn), Me.dt750_034.X5RimbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X5RimbColumn), value, Me.dt750_034.X5RimbColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X5Rimb(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X5RimbColumn), Me.dt750_034.X5RimbColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X6Debito() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6DebitoColumn), Me.dt750_034.X6DebitoColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X6DebitoColumn), value, Me.dt750_034.X6DebitoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X6Debito(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6DebitoColumn), Me.dt750_034.X6DebitoColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X6Ecc() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6EccColumn), Me.dt750_034.X6EccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X6EccColumn), value, Me.dt750_034.X6EccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X6Ecc(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6EccColumn), Me.dt750_034.X6EccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X6Rimb() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6RimbColumn), Me.dt750_034.X6RimbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X6RimbColumn), value, Me.dt750_034.X6RimbColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X6Rimb(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6RimbColumn), Me.dt750_034.X6RimbColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X6Comp() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6CompColumn), Me.dt750_034.X6CompColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X6CompColumn), value, Me.dt750_034.X6CompColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X6Comp(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6CompColumn), Me.dt750_034.X6CompColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X7Debito() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X7DebitoColumn), Me.dt750_034.X7DebitoColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X7DebitoColumn), value, Me.dt750_034.X7DebitoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X7Debito(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X7DebitoColumn), Me.dt750_034.X7DebitoColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X7Ecc() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X7EccColumn), Me.dt750_034.X7EccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X7EccColumn), value, Me.dt750_034.X7EccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X7Ecc(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X7EccColumn), Me.dt750_034.X7EccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X7Rimb() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X7RimbColumn), Me.dt750_034.X7RimbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X7RimbColumn), value, Me.dt750_034.X7RimbColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X7Rimb(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X7RimbColumn), Me.dt750_034.X7RimbColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' X8Debito has only the read/write form. Calling it with a flag argument does not bind to any
    ''' accessor here.
    ''' </summary>
    Public Property X8Debito() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X8DebitoColumn), Me.dt750_034.X8DebitoColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X8DebitoColumn), value, Me.dt750_034.X8DebitoColumn.ColumnName)
      End Set
    End Property

  End Class
End Class
