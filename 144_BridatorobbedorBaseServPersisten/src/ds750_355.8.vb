Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_355
  Inherits DataSetBase

  Partial Public Class _750_355Row
    Inherits DataRowBase

#Region "membri"
#End Region

#Region "proprietà"

    ''' <summary>
    ''' Each coded entry is a pair: a String code property and a Long amount property with the same
    ''' suffix. The same read and write pattern repeats for every pair below and for the total, so a
    ''' change to one accessor should be made to all of them.
    ''' </summary>
    Public Property F31_VarAumCod47() As String
      Get
        ' Indexing the row by a DataColumn throws if that column does not belong to this row's
        ' table. This only works while dt750_355 is the table that owns the row.
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod47Column), dt750_355.F31_VarAumCod47Column.ColumnName)
      End Get
      Set(ByVal value As String)
        ' The column name is passed along with the cell so SetField knows which field it is
        ' writing. Writes always go through SetField and never assign Me.Item directly.
        SetField(Me.Item(dt750_355.F31_VarAumCod47Column), value, dt750_355.F31_VarAumCod47Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' The getter hard-codes False for the sign option. Reading F31_VarAumVal47 therefore gives the
    ''' same result as reading F31_VarAumVal47(False).
    ''' </summary>
    Public Property F31_VarAumVal47() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal47Column), dt750_355.F31_VarAumVal47Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        ' This setter is the only way to write the amount. The overload that takes bolNegative is
        ' ReadOnly, so the sign option affects reads only.
        SetField(Me.Item(dt750_355.F31_VarAumVal47Column), value, dt750_355.F31_VarAumVal47Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' This overload shares the name of the plain amount property and differs only by the Boolean
    ''' parameter. The caller's flag is passed straight through to GetFieldlong, where the plain
    ''' getter passes False.
    ''' </summary>
    Public ReadOnly Property F31_VarAumVal47(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal47Column), dt750_355.F31_VarAumVal47Column.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' This is the same code and amount pattern as 47, bound to the columns with suffix 52.
    ''' </summary>
    Public Property F31_VarAumCod52() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod52Column), dt750_355.F31_VarAumCod52Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod52Column), value, dt750_355.F31_VarAumCod52Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal52() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal52Column), dt750_355.F31_VarAumVal52Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal52Column), value, dt750_355.F31_VarAumVal52Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal52(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal52Column), dt750_355.F31_VarAumVal52Column.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' From here on, each suffix (56 through 99) repeats the pattern exactly. Only the column names
    ''' change, so adding a new code means adding all three members: the code, the amount, and the
    ''' amount with bolNegative.
    ''' </summary>
    Public Property F31_VarAumCod56() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod56Column), dt750_355.F31_VarAumCod56Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod56Column), value, dt750_355.F31_VarAumCod56Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal56() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal56Column), dt750_355.F31_VarAumVal56Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal56Column), value, dt750_355.F31_VarAumVal56Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal56(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal56Column), dt750_355.F31_VarAumVal56Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod57() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod57Column), dt750_355.F31_VarAumCod57Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod57Column), value, dt750_355.F31_VarAumCod57Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal57() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal57Column), dt750_355.F31_VarAumVal57Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal57Column), value, dt750_355.F31_VarAumVal57Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal57(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal57Column), dt750_355.F31_VarAumVal57Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod58() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod58Column), dt750_355.F31_VarAumCod58Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod58Column), value, dt750_355.F31_VarAumCod58Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal58() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal58Column), dt750_355.F31_VarAumVal58Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal58Column), value, dt750_355.F31_VarAumVal58Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal58(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal58Column), dt750_355.F31_VarAumVal58Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod59() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod59Column), dt750_355.F31_VarAumCod59Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod59Column), value, dt750_355.F31_VarAumCod59Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal59() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal59Column), dt750_355.F31_VarAumVal59Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal59Column), value, dt750_355.F31_VarAumVal59Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal59(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal59Column), dt750_355.F31_VarAumVal59Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod62() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod62Column), dt750_355.F31_VarAumCod62Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod62Column), value, dt750_355.F31_VarAumCod62Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal62() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal62Column), dt750_355.F31_VarAumVal62Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal62Column), value, dt750_355.F31_VarAumVal62Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal62(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal62Column), dt750_355.F31_VarAumVal62Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod63() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod63Column), dt750_355.F31_VarAumCod63Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod63Column), value, dt750_355.F31_VarAumCod63Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal63() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal63Column), dt750_355.F31_VarAumVal63Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal63Column), value, dt750_355.F31_VarAumVal63Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal63(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal63Column), dt750_355.F31_VarAumVal63Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod66() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod66Column), dt750_355.F31_VarAumCod66Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod66Column), value, dt750_355.F31_VarAumCod66Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal66() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal66Column), dt750_355.F31_VarAumVal66Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal66Column), value, dt750_355.F31_VarAumVal66Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal66(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal66Column), dt750_355.F31_VarAumVal66Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod67() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod67Column), dt750_355.F31_VarAumCod67Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod67Column), value, dt750_355.F31_VarAumCod67Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal67() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal67Column), dt750_355.F31_VarAumVal67Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal67Column), value, dt750_355.F31_VarAumVal67Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal67(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal67Column), dt750_355.F31_VarAumVal67Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod68() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod68Column), dt750_355.F31_VarAumCod68Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod68Column), value, dt750_355.F31_VarAumCod68Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal68() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal68Column), dt750_355.F31_VarAumVal68Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal68Column), value, dt750_355.F31_VarAumVal68Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal68(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal68Column), dt750_355.F31_VarAumVal68Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod69() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod69Column), dt750_355.F31_VarAumCod69Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod69Column), value, dt750_355.F31_VarAumCod69Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal69() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal69Column), dt750_355.F31_VarAumVal69Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal69Column), value, dt750_355.F31_VarAumVal69Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal69(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal69Column), dt750_355.F31_VarAumVal69Column.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Suffix 99 follows the same three-member pattern as the numbered codes above it.
    ''' </summary>
    Public Property F31_VarAumCod99() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod99Column), dt750_355.F31_VarAumCod99Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod99Column), value, dt750_355.F31_VarAumCod99Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal99() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal99Column), dt750_355.F31_VarAumVal99Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal99Column), value, dt750_355.F31_VarAumVal99Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal99(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal99Column), dt750_355.F31_VarAumVal99Column.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' The total is a stored column, not a computed value. None of the entry setters above touch
    ''' it, so changing an amount leaves this total as it was until it is written separately.
    ''' </summary>
    Public Property F31_AltreVarAumTOT() As Long
      Get
        ' Unlike the entry amounts, the total has no overload with a sign option. It is always
        ' read with False.
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_AltreVarAumTOTColumn), dt750_355.F31_AltreVarAumTOTColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        ' Writing the total does not check it against the entry amounts. Nothing in this row keeps
        ' it equal to their sum.
        SetField(Me.Item(dt750_355.F31_AltreVarAumTOTColumn), value, dt750_355.F31_AltreVarAumTOTColumn.ColumnName)
      End Set
    End Property
#End Region
  End Class
End Class
