Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _IMP_072Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Each amount has two forms: this read-write property and a read-only overload that takes
        ''' bolNegative. This getter always passes False, so reading VarAumVal35 gives the same
        ''' result as reading VarAumVal35(False).
        ''' </summary>
        Public Property VarAumVal35() As Long
            Get
                ' The raw cell value, which can be DBNull, goes to the base helper together with
                ' the column name. Null handling and conversion to Long happen there, not in this
                ' class.
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal35Column), Me.dtIMP_072.VarAumVal35Column.ColumnName, False)
            End Get
            Set
                ' Writes go through the base SetField with the current cell value and the column
                ' name rather than assigning the column directly. This keeps every write in this
                ' row on the base class path.
                Me.SetField(Of Long)(Me(Me.dtIMP_072.VarAumVal35Column), value, Me.dtIMP_072.VarAumVal35Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The sign mode applies only to reading. There is no setter overload, so an amount is
        ''' stored exactly as it is given. bolNegative is only passed on to GetFieldlong, which
        ''' decides what it changes in the returned value.
        ''' </summary>
        Public ReadOnly Property VarAumVal35(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal35Column), Me.dtIMP_072.VarAumVal35Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Codes are read through GetFieldString, which takes no sign argument. A code and bridator
        ''' amount are separate columns, and each has bridator own setter.
        ''' </summary>
        Public Property VarAumCod39() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarAumCod39Column), Me.dtIMP_072.VarAumCod39Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_072.VarAumCod39Column), value, Me.dtIMP_072.VarAumCod39Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The numeric suffix is part of the column name, not a position. Codes run 39 to 50 and
        ''' then 52, and amounts run 35 and 39 to 50. Code that builds names from a running number
        ''' must therefore skip the numbers that have no property.
        ''' </summary>
        Public Property VarAumVal39() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal39Column), Me.dtIMP_072.VarAumVal39Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtIMP_072.VarAumVal39Column), value, Me.dtIMP_072.VarAumVal39Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal39(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal39Column), Me.dtIMP_072.VarAumVal39Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod40() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarAumCod40Column), Me.dtIMP_072.VarAumCod40Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_072.VarAumCod40Column), value, Me.dtIMP_072.VarAumCod40Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal40() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal40Column), Me.dtIMP_072.VarAumVal40Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtIMP_072.VarAumVal40Column), value, Me.dtIMP_072.VarAumVal40Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal40(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal40Column), Me.dtIMP_072.VarAumVal40Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod41() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarAumCod41Column), Me.dtIMP_072.VarAumCod41Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_072.VarAumCod41Column), value, Me.dtIMP_072.VarAumCod41Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Art106_c2_Flag sits between VarAumCod41 and VarAumVal41. Every accessor binds to bridator own
        ''' named column, so the order of the properties in this class has no effect on the data.
        ''' Flags are Short and are read through GetFieldShort, which has no sign mode.
        ''' </summary>
        Public Property Art106_c2_Flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_072.Art106_c2_FlagColumn), Me.dtIMP_072.Art106_c2_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_072.Art106_c2_FlagColumn), value, Me.dtIMP_072.Art106_c2_FlagColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' As with the other amounts, only the parameterless form can be assigned. The bolNegative
        ''' form below is read-only.
        ''' </summary>
        Public Property VarAumVal41() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal41Column), Me.dtIMP_072.VarAumVal41Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtIMP_072.VarAumVal41Column), value, Me.dtIMP_072.VarAumVal41Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal41(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal41Column), Me.dtIMP_072.VarAumVal41Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod42() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarAumCod42Column), Me.dtIMP_072.VarAumCod42Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_072.VarAumCod42Column), value, Me.dtIMP_072.VarAumCod42Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal42() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal42Column), Me.dtIMP_072.VarAumVal42Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtIMP_072.VarAumVal42Column), value, Me.dtIMP_072.VarAumVal42Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal42(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal42Column), Me.dtIMP_072.VarAumVal42Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod43() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarAumCod43Column), Me.dtIMP_072.VarAumCod43Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_072.VarAumCod43Column), value, Me.dtIMP_072.VarAumCod43Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal43() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal43Column), Me.dtIMP_072.VarAumVal43Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtIMP_072.VarAumVal43Column), value, Me.dtIMP_072.VarAumVal43Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal43(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal43Column), Me.dtIMP_072.VarAumVal43Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod44() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarAumCod44Column), Me.dtIMP_072.VarAumCod44Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_072.VarAumCod44Column), value, Me.dtIMP_072.VarAumCod44Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal44() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal44Column), Me.dtIMP_072.VarAumVal44Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtIMP_072.VarAumVal44Column), value, Me.dtIMP_072.VarAumVal44Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal44(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal44Column), Me.dtIMP_072.VarAumVal44Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod45() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarAumCod45Column), Me.dtIMP_072.VarAumCod45Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_072.VarAumCod45Column), value, Me.dtIMP_072.VarAumCod45Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' FlagVarAumVal45 is bridator own Short column beside amount 45. The VarAumVal45 setter writes
        ''' only VarAumVal45Column, so a caller that needs both must set both.
        ''' </summary>
        Public Property FlagVarAumVal45() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_072.FlagVarAumVal45Column), Me.dtIMP_072.FlagVarAumVal45Column.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_072.FlagVarAumVal45Column), value, Me.dtIMP_072.FlagVarAumVal45Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Reading through this parameterless getter never applies the negative mode, even if
        ''' FlagVarAumVal45 is set. The flag is not consulted here.
        ''' </summary>
        Public Property VarAumVal45() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal45Column), Me.dtIMP_072.VarAumVal45Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtIMP_072.VarAumVal45Column), value, Me.dtIMP_072.VarAumVal45Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This getter does not consult FlagVarAumVal45 either. The caller chooses bolNegative,
        ''' perhaps from that flag, and passes it in.
        ''' </summary>
        Public ReadOnly Property VarAumVal45(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal45Column), Me.dtIMP_072.VarAumVal45Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod46() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarAumCod46Column), Me.dtIMP_072.VarAumCod46Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_072.VarAumCod46Column), value, Me.dtIMP_072.VarAumCod46Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal46() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal46Column), Me.dtIMP_072.VarAumVal46Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtIMP_072.VarAumVal46Column), value, Me.dtIMP_072.VarAumVal46Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal46(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal46Column), Me.dtIMP_072.VarAumVal46Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod47() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarAumCod47Column), Me.dtIMP_072.VarAumCod47Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_072.VarAumCod47Column), value, Me.dtIMP_072.VarAumCod47Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal47() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal47Column), Me.dtIMP_072.VarAumVal47Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtIMP_072.VarAumVal47Column), value, Me.dtIMP_072.VarAumVal47Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal47(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal47Column), Me.dtIMP_072.VarAumVal47Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod48() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarAumCod48Column), Me.dtIMP_072.VarAumCod48Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_072.VarAumCod48Column), value, Me.dtIMP_072.VarAumCod48Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal48() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal48Column), Me.dtIMP_072.VarAumVal48Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtIMP_072.VarAumVal48Column), value, Me.dtIMP_072.VarAumVal48Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal48(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal48Column), Me.dtIMP_072.VarAumVal48Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod49() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarAumCod49Column), Me.dtIMP_072.VarAumCod49Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_072.VarAumCod49Column), value, Me.dtIMP_072.VarAumCod49Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal49() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal49Column), Me.dtIMP_072.VarAumVal49Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtIMP_072.VarAumVal49Column), value, Me.dtIMP_072.VarAumVal49Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal49(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal49Column), Me.dtIMP_072.VarAumVal49Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod50() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarAumCod50Column), Me.dtIMP_072.VarAumCod50Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_072.VarAumCod50Column), value, Me.dtIMP_072.VarAumCod50Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal50() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal50Column), Me.dtIMP_072.VarAumVal50Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtIMP_072.VarAumVal50Column), value, Me.dtIMP_072.VarAumVal50Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarAumVal50(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarAumVal50Column), Me.dtIMP_072.VarAumVal50Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' VarAumCod52 is a code column with no matching amount property in this row.
        ''' </summary>
        Public Property VarAumCod52() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarAumCod52Column), Me.dtIMP_072.VarAumCod52Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_072.VarAumCod52Column), value, Me.dtIMP_072.VarAumCod52Column.ColumnName)
            End Set
        End Property
    End Class
    
End Class
