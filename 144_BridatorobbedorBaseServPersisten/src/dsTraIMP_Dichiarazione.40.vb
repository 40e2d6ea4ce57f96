Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
  Inherits DataSetBase

  Partial Public Class _IMP_072Row
    Inherits DataRowBase

    ''' <summary>
    ''' This form is read-only. bolNegative is passed unchanged to GetFieldlong and only affects
    ''' how the stored amount is read back.
    ''' </summary>
    Public ReadOnly Property VarDimVal31(ByVal bolNegative As Boolean) As Int64
      Get
        ' Me(column) reads the Current version of the field. On a row whose RowState is Deleted
        ' it throws DeletedRowInaccessibleException before GetFieldlong runs.
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal31Column), Me.dtIMP_072.VarDimVal31Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Each VarDimCodNN is paired with the VarDimValNN of the same number. A copied block that
    ''' names another number's column would make the code and bridator amount disagree.
    ''' </summary>
    Public Property VarDimCod32() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarDimCod32Column), Me.dtIMP_072.VarDimCod32Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimCod32Column), Value, Me.dtIMP_072.VarDimCod32Column.ColumnName)
      End Set
    End Property

    Public Property VarDimVal32() As Int64
      Get
        ' The parameterless getter fixes bolNegative to False, so VarDimVal32 and
        ' VarDimVal32(False) return the same value. Callers needing the other handling must use
        ' the overload below.
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal32Column), Me.dtIMP_072.VarDimVal32Column.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        ' SetField takes no bolNegative argument, so the sign handling offered by the overload
        ' applies only when reading.
        MyBase.SetField(Me(Me.dtIMP_072.VarDimVal32Column), Value, Me.dtIMP_072.VarDimVal32Column.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' This overload differs from the property above only by bridator parameter and must read the same
    ''' column. If the column is changed in one and not the other, the two forms will return
    ''' different fields.
    ''' </summary>
    Public ReadOnly Property VarDimVal32(ByVal bolNegative As Boolean) As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal32Column), Me.dtIMP_072.VarDimVal32Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property VarDimCod33() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarDimCod33Column), Me.dtIMP_072.VarDimCod33Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimCod33Column), Value, Me.dtIMP_072.VarDimCod33Column.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' This flag is an Int16 read with GetFieldShort, not a Boolean. Any value assigned must fit
    ''' in Int16.
    ''' </summary>
    Public Property FlagIrapCod33() As Int16
      Get
        Return MyBase.GetFieldShort(Me(Me.dtIMP_072.FlagIrapCod33Column), Me.dtIMP_072.FlagIrapCod33Column.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        MyBase.SetField(Me(Me.dtIMP_072.FlagIrapCod33Column), Value, Me.dtIMP_072.FlagIrapCod33Column.ColumnName)
      End Set
    End Property

    Public Property VarDimVal33() As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal33Column), Me.dtIMP_072.VarDimVal33Column.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimVal33Column), Value, Me.dtIMP_072.VarDimVal33Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property VarDimVal33(ByVal bolNegative As Boolean) As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal33Column), Me.dtIMP_072.VarDimVal33Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property VarDimCod34() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarDimCod34Column), Me.dtIMP_072.VarDimCod34Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimCod34Column), Value, Me.dtIMP_072.VarDimCod34Column.ColumnName)
      End Set
    End Property

    Public Property VarDimVal34() As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal34Column), Me.dtIMP_072.VarDimVal34Column.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimVal34Column), Value, Me.dtIMP_072.VarDimVal34Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property VarDimVal34(ByVal bolNegative As Boolean) As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal34Column), Me.dtIMP_072.VarDimVal34Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property VarDimCod37() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarDimCod37Column), Me.dtIMP_072.VarDimCod37Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimCod37Column), Value, Me.dtIMP_072.VarDimCod37Column.ColumnName)
      End Set
    End Property

    Public Property VarDimVal37() As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal37Column), Me.dtIMP_072.VarDimVal37Column.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimVal37Column), Value, Me.dtIMP_072.VarDimVal37Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property VarDimVal37(ByVal bolNegative As Boolean) As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal37Column), Me.dtIMP_072.VarDimVal37Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property VarDimCod40() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarDimCod40Column), Me.dtIMP_072.VarDimCod40Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimCod40Column), Value, Me.dtIMP_072.VarDimCod40Column.ColumnName)
      End Set
    End Property

    Public Property VarDimVal40() As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal40Column), Me.dtIMP_072.VarDimVal40Column.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimVal40Column), Value, Me.dtIMP_072.VarDimVal40Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property VarDimVal40(ByVal bolNegative As Boolean) As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal40Column), Me.dtIMP_072.VarDimVal40Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property VarDimCod41() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarDimCod41Column), Me.dtIMP_072.VarDimCod41Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimCod41Column), Value, Me.dtIMP_072.VarDimCod41Column.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' This flag is a separate column from VarDimVal41. Bridator setter writes only
    ''' FlagVarDimVal41Column, so the amount and the flag are kept in step by the caller.
    ''' </summary>
    Public Property FlagVarDimVal41() As Int16
      Get
        Return MyBase.GetFieldShort(Me(Me.dtIMP_072.FlagVarDimVal41Column), Me.dtIMP_072.FlagVarDimVal41Column.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        MyBase.SetField(Me(Me.dtIMP_072.FlagVarDimVal41Column), Value, Me.dtIMP_072.FlagVarDimVal41Column.ColumnName)
      End Set
    End Property

    Public Property VarDimVal41() As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal41Column), Me.dtIMP_072.VarDimVal41Column.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimVal41Column), Value, Me.dtIMP_072.VarDimVal41Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property VarDimVal41(ByVal bolNegative As Boolean) As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal41Column), Me.dtIMP_072.VarDimVal41Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property VarDimCod42() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarDimCod42Column), Me.dtIMP_072.VarDimCod42Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimCod42Column), Value, Me.dtIMP_072.VarDimCod42Column.ColumnName)
      End Set
    End Property

    Public Property VarDimVal42() As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal42Column), Me.dtIMP_072.VarDimVal42Column.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimVal42Column), Value, Me.dtIMP_072.VarDimVal42Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property VarDimVal42(ByVal bolNegative As Boolean) As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal42Column), Me.dtIMP_072.VarDimVal42Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property VarDimCod46() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarDimCod46Column), Me.dtIMP_072.VarDimCod46Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimCod46Column), Value, Me.dtIMP_072.VarDimCod46Column.ColumnName)
      End Set
    End Property

    Public Property VarDimVal46() As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal46Column), Me.dtIMP_072.VarDimVal46Column.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimVal46Column), Value, Me.dtIMP_072.VarDimVal46Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property VarDimVal46(ByVal bolNegative As Boolean) As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal46Column), Me.dtIMP_072.VarDimVal46Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property VarDimCod47() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarDimCod47Column), Me.dtIMP_072.VarDimCod47Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimCod47Column), Value, Me.dtIMP_072.VarDimCod47Column.ColumnName)
      End Set
    End Property

    Public Property VarDimVal47() As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal47Column), Me.dtIMP_072.VarDimVal47Column.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimVal47Column), Value, Me.dtIMP_072.VarDimVal47Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property VarDimVal47(ByVal bolNegative As Boolean) As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal47Column), Me.dtIMP_072.VarDimVal47Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property VarDimCod48() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarDimCod48Column), Me.dtIMP_072.VarDimCod48Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimCod48Column), Value, Me.dtIMP_072.VarDimCod48Column.ColumnName)
      End Set
    End Property

    Public Property VarDimVal48() As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal48Column), Me.dtIMP_072.VarDimVal48Column.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimVal48Column), Value, Me.dtIMP_072.VarDimVal48Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property VarDimVal48(ByVal bolNegative As Boolean) As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal48Column), Me.dtIMP_072.VarDimVal48Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property VarDimCod49() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarDimCod49Column), Me.dtIMP_072.VarDimCod49Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimCod49Column), Value, Me.dtIMP_072.VarDimCod49Column.ColumnName)
      End Set
    End Property

    Public Property VarDimVal49() As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal49Column), Me.dtIMP_072.VarDimVal49Column.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimVal49Column), Value, Me.dtIMP_072.VarDimVal49Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property VarDimVal49(ByVal bolNegative As Boolean) As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal49Column), Me.dtIMP_072.VarDimVal49Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property VarDimCod50() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarDimCod50Column), Me.dtIMP_072.VarDimCod50Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimCod50Column), Value, Me.dtIMP_072.VarDimCod50Column.ColumnName)
      End Set
    End Property

    Public Property VarDimVal50() As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal50Column), Me.dtIMP_072.VarDimVal50Column.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimVal50Column), Value, Me.dtIMP_072.VarDimVal50Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property VarDimVal50(ByVal bolNegative As Boolean) As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal50Column), Me.dtIMP_072.VarDimVal50Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property VarDimCod52() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dtIMP_072.VarDimCod52Column), Me.dtIMP_072.VarDimCod52Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimCod52Column), Value, Me.dtIMP_072.VarDimCod52Column.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' VarDimVal52 has no bolNegative overload after it, so this getter reads the amount only
    ''' with bolNegative set to False.
    ''' </summary>
    Public Property VarDimVal52() As Int64
      Get
        Return MyBase.GetFieldlong(Me(Me.dtIMP_072.VarDimVal52Column), Me.dtIMP_072.VarDimVal52Column.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        MyBase.SetField(Me(Me.dtIMP_072.VarDimVal52Column), Value, Me.dtIMP_072.VarDimVal52Column.ColumnName)
      End Set
    End Property

  End Class

End Class
