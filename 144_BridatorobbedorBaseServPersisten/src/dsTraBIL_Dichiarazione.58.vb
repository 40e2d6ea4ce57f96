Imports System.Data.SqlClient
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.ComponentModel
Imports System.Xml.XPath

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _BIL_006Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

    ''' <summary>
    ''' This is the signed read of the other-uses amount. bolNegative is passed unchanged to
    ''' GetFieldlong, and GetFieldlong alone decides how the sign is applied.
    ''' </summary>
    Public ReadOnly Property [AVI7AltreDest](ByVal bolNegative As Boolean) As Int64
      Get
        ' The column object and bridator ColumnName come from the same table property, so both
        ' arguments always name the same column. Keep them paired when copying this pattern for a
        ' new field.
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI7AltreDestColumn), Me.dtBIL_006.AVI7AltreDestColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' This is the read-write increase amount. The plain getter always passes False, so it returns
    ''' the same as AVI7Incre(False).
    ''' </summary>
    Public Property [AVI7Incre] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI7IncreColumn), Me.dtBIL_006.AVI7IncreColumn.ColumnName, False)
      End Get
      Set
        ' Value is handed to SetField as given. Only reads accept a sign flag, so no sign handling
        ' happens on write.
        SetField(Me.Item(Me.dtBIL_006.AVI7IncreColumn), Value, Me.dtBIL_006.AVI7IncreColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' VB allows this parameterised read-only overload to share bridator name with the read-write
    ''' property above. Callers pick it by supplying the flag, as in AVI7Incre(True).
    ''' </summary>
    Public ReadOnly Property [AVI7Incre](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI7IncreColumn), Me.dtBIL_006.AVI7IncreColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI7Decre] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI7DecreColumn), Me.dtBIL_006.AVI7DecreColumn.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI7DecreColumn), Value, Me.dtBIL_006.AVI7DecreColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI7Decre](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI7DecreColumn), Me.dtBIL_006.AVI7DecreColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI7Ricla] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI7RiclaColumn), Me.dtBIL_006.AVI7RiclaColumn.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI7RiclaColumn), Value, Me.dtBIL_006.AVI7RiclaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI7Ricla](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI7RiclaColumn), Me.dtBIL_006.AVI7RiclaColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Every amount follows the same pattern: a read-write property whose getter passes False, plus
    ''' a read-only overload that forwards the caller's flag. A new column needs both forms, and all
    ''' of them must use that column's own property.
    ''' </summary>
    Public Property [AVI8] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI8Column), Me.dtBIL_006.AVI8Column.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI8Column), Value, Me.dtBIL_006.AVI8Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI8](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI8Column), Me.dtBIL_006.AVI8Column.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Q_AVI8 is typed Int64 like the amounts beside it, so it holds whole numbers only.
    ''' </summary>
    Public Property [Q_AVI8] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.Q_AVI8Column), Me.dtBIL_006.Q_AVI8Column.ColumnName, False)
      End Get
      Set
        ' A fractional value assigned here is converted to Int64 before SetField receives it. With
        ' Option Strict off, VB rounds to even, so 2.5 becomes 2 and 3.5 becomes 4. With Option
        ' Strict on, such an assignment does not compile.
        SetField(Me.Item(Me.dtBIL_006.Q_AVI8Column), Value, Me.dtBIL_006.Q_AVI8Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [Q_AVI8](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.Q_AVI8Column), Me.dtBIL_006.Q_AVI8Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI8Attr] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI8AttrColumn), Me.dtBIL_006.AVI8AttrColumn.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI8AttrColumn), Value, Me.dtBIL_006.AVI8AttrColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' The read-only overload never writes. Reading with either flag leaves the stored value
    ''' untouched.
    ''' </summary>
    Public ReadOnly Property [AVI8Attr](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI8AttrColumn), Me.dtBIL_006.AVI8AttrColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI8AltreDest] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI8AltreDestColumn), Me.dtBIL_006.AVI8AltreDestColumn.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI8AltreDestColumn), Value, Me.dtBIL_006.AVI8AltreDestColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI8AltreDest](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI8AltreDestColumn), Me.dtBIL_006.AVI8AltreDestColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI8Incre] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI8IncreColumn), Me.dtBIL_006.AVI8IncreColumn.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI8IncreColumn), Value, Me.dtBIL_006.AVI8IncreColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI8Incre](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI8IncreColumn), Me.dtBIL_006.AVI8IncreColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI8Decre] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI8DecreColumn), Me.dtBIL_006.AVI8DecreColumn.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI8DecreColumn), Value, Me.dtBIL_006.AVI8DecreColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI8Decre](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI8DecreColumn), Me.dtBIL_006.AVI8DecreColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI8Ricla] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI8RiclaColumn), Me.dtBIL_006.AVI8RiclaColumn.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI8RiclaColumn), Value, Me.dtBIL_006.AVI8RiclaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI8Ricla](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI8RiclaColumn), Me.dtBIL_006.AVI8RiclaColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI9] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI9Column), Me.dtBIL_006.AVI9Column.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI9Column), Value, Me.dtBIL_006.AVI9Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI9](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI9Column), Me.dtBIL_006.AVI9Column.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Q_AVI9 behaves like Q_AVI8: whole numbers only, with no sign handling on write.
    ''' </summary>
    Public Property [Q_AVI9] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.Q_AVI9Column), Me.dtBIL_006.Q_AVI9Column.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.Q_AVI9Column), Value, Me.dtBIL_006.Q_AVI9Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [Q_AVI9](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.Q_AVI9Column), Me.dtBIL_006.Q_AVI9Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI9Attr] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI9AttrColumn), Me.dtBIL_006.AVI9AttrColumn.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI9AttrColumn), Value, Me.dtBIL_006.AVI9AttrColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI9Attr](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI9AttrColumn), Me.dtBIL_006.AVI9AttrColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI9AltreDest] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI9AltreDestColumn), Me.dtBIL_006.AVI9AltreDestColumn.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI9AltreDestColumn), Value, Me.dtBIL_006.AVI9AltreDestColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI9AltreDest](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI9AltreDestColumn), Me.dtBIL_006.AVI9AltreDestColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI9Incre] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI9IncreColumn), Me.dtBIL_006.AVI9IncreColumn.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI9IncreColumn), Value, Me.dtBIL_006.AVI9IncreColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI9Incre](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI9IncreColumn), Me.dtBIL_006.AVI9IncreColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI9Decre] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI9DecreColumn), Me.dtBIL_006.AVI9DecreColumn.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI9DecreColumn), Value, Me.dtBIL_006.AVI9DecreColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI9Decre](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI9DecreColumn), Me.dtBIL_006.AVI9DecreColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI9Ricla] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI9RiclaColumn), Me.dtBIL_006.AVI9RiclaColumn.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI9RiclaColumn), Value, Me.dtBIL_006.AVI9RiclaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI9Ricla](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI9RiclaColumn), Me.dtBIL_006.AVI9RiclaColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' The AVI10 group keeps the same suffixes as AVI7 to AVI9 (Attr, AltreDest, Incre, Decre,
    ''' Ricla). Callers that build names by group number depend on that alignment, so keep it when
    ''' adding columns.
    ''' </summary>
    Public Property [AVI10] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI10Column), Me.dtBIL_006.AVI10Column.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI10Column), Value, Me.dtBIL_006.AVI10Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI10](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI10Column), Me.dtBIL_006.AVI10Column.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Q_AVI10 follows the same Int64 rule as the other Q_ fields.
    ''' </summary>
    Public Property [Q_AVI10] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.Q_AVI10Column), Me.dtBIL_006.Q_AVI10Column.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.Q_AVI10Column), Value, Me.dtBIL_006.Q_AVI10Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [Q_AVI10](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.Q_AVI10Column), Me.dtBIL_006.Q_AVI10Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI10Attr] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI10AttrColumn), Me.dtBIL_006.AVI10AttrColumn.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI10AttrColumn), Value, Me.dtBIL_006.AVI10AttrColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI10Attr](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI10AttrColumn), Me.dtBIL_006.AVI10AttrColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI10AltreDest] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI10AltreDestColumn), Me.dtBIL_006.AVI10AltreDestColumn.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI10AltreDestColumn), Value, Me.dtBIL_006.AVI10AltreDestColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property [AVI10AltreDest](ByVal bolNegative As Boolean) As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI10AltreDestColumn), Me.dtBIL_006.AVI10AltreDestColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property [AVI10Incre] As Int64
      Get
        Return GetFieldlong(Me.Item(Me.dtBIL_006.AVI10IncreColumn), Me.dtBIL_006.AVI10IncreColumn.ColumnName, False)
      End Get
      Set
        SetField(Me.Item(Me.dtBIL_006.AVI10IncreColumn), Value, Me.dtBIL_006.AVI10IncreColumn.ColumnName)
      End Set
    End Property
    End Class
End Class
