Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _IMP_035Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Q_113 is exposed only as this signed read; this class declares no plain Q_113 property
        ''' and no setter for it.
        ''' </summary>
        Public ReadOnly Property Q_113(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    ' The raw cell comes back boxed as Object and is DBNull.Value when the cell
                    ' holds no value; GetFieldDec gets it together with the column name, not the
                    ' row.
                    objRet = Me(.Q_113Column)
                    ' Assigning to the property name sets the return value of Get; it does not
                    ' call any setter.
                    Q_113 = GetFieldDec(objRet, .Q_113Column.ColumnName, bolNegative)
                    ' Whatever objRet holds after GetFieldDec is stored back into the same cell,
                    ' so a read is also a column assignment and raises the table's ColumnChanging
                    ' and ColumnChanged events. This line must stay after the GetFieldDec call, or
                    ' the cell would receive the value from before the call.
                    Me(.Q_113Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_114. The getter passes False for the sign option, so Q_114
        ''' reads the same as Q_114(False).
        ''' </summary>
        Public Property Q_114() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_114Column)
                    ' As in every getter here, the cell is read, passed through GetFieldDec and
                    ' then written back.
                    Q_114 = GetFieldDec(objRet, .Q_114Column.ColumnName, False)
                    Me(.Q_114Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    ' The current cell content is read first because SetField receives it along
                    ' with the new value and the column name.
                    Dim RetField As Object = Me(.Q_114Column)
                    ' Value is a Decimal, so the setter never passes DBNull to SetField; anything
                    ' stored in the cell comes from what SetField leaves in RetField.
                    SetField(Of Decimal)(RetField, Value, .Q_114Column.ColumnName)
                    ' The row changes through this assignment; the cell receives whatever RetField
                    ' holds after SetField returns.
                    Me(.Q_114Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_114. With bolNegative False it returns the same as the plain Q_114
        ''' property.
        ''' </summary>
        Public ReadOnly Property Q_114(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_114Column)
                    Q_114 = GetFieldDec(objRet, .Q_114Column.ColumnName, bolNegative)
                    Me(.Q_114Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_115, same pattern as Q_114; the getter equals Q_115(False).
        ''' </summary>
        Public Property Q_115() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_115Column)
                    Q_115 = GetFieldDec(objRet, .Q_115Column.ColumnName, False)
                    Me(.Q_115Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_115Column)
                    SetField(Of Decimal)(RetField, Value, .Q_115Column.ColumnName)
                    Me(.Q_115Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_115; like every getter here it writes the cell back after reading.
        ''' </summary>
        Public ReadOnly Property Q_115(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_115Column)
                    Q_115 = GetFieldDec(objRet, .Q_115Column.ColumnName, bolNegative)
                    Me(.Q_115Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_116; the getter equals Q_116(False).
        ''' </summary>
        Public Property Q_116() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_116Column)
                    Q_116 = GetFieldDec(objRet, .Q_116Column.ColumnName, False)
                    Me(.Q_116Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_116Column)
                    SetField(Of Decimal)(RetField, Value, .Q_116Column.ColumnName)
                    Me(.Q_116Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_116, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_116(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_116Column)
                    Q_116 = GetFieldDec(objRet, .Q_116Column.ColumnName, bolNegative)
                    Me(.Q_116Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_117; the getter equals Q_117(False).
        ''' </summary>
        Public Property Q_117() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_117Column)
                    Q_117 = GetFieldDec(objRet, .Q_117Column.ColumnName, False)
                    Me(.Q_117Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_117Column)
                    SetField(Of Decimal)(RetField, Value, .Q_117Column.ColumnName)
                    Me(.Q_117Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_117, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_117(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_117Column)
                    Q_117 = GetFieldDec(objRet, .Q_117Column.ColumnName, bolNegative)
                    Me(.Q_117Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_118; the getter equals Q_118(False).
        ''' </summary>
        Public Property Q_118() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_118Column)
                    Q_118 = GetFieldDec(objRet, .Q_118Column.ColumnName, False)
                    Me(.Q_118Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_118Column)
                    SetField(Of Decimal)(RetField, Value, .Q_118Column.ColumnName)
                    Me(.Q_118Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_118, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_118(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_118Column)
                    Q_118 = GetFieldDec(objRet, .Q_118Column.ColumnName, bolNegative)
                    Me(.Q_118Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_119; the getter equals Q_119(False).
        ''' </summary>
        Public Property Q_119() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_119Column)
                    Q_119 = GetFieldDec(objRet, .Q_119Column.ColumnName, False)
                    Me(.Q_119Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_119Column)
                    SetField(Of Decimal)(RetField, Value, .Q_119Column.ColumnName)
                    Me(.Q_119Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_119, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_119(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_119Column)
                    Q_119 = GetFieldDec(objRet, .Q_119Column.ColumnName, bolNegative)
                    Me(.Q_119Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_120; the getter equals Q_120(False).
        ''' </summary>
        Public Property Q_120() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_120Column)
                    Q_120 = GetFieldDec(objRet, .Q_120Column.ColumnName, False)
                    Me(.Q_120Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_120Column)
                    SetField(Of Decimal)(RetField, Value, .Q_120Column.ColumnName)
                    Me(.Q_120Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_120, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_120(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_120Column)
                    Q_120 = GetFieldDec(objRet, .Q_120Column.ColumnName, bolNegative)
                    Me(.Q_120Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_121; the getter equals Q_121(False).
        ''' </summary>
        Public Property Q_121() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_121Column)
                    Q_121 = GetFieldDec(objRet, .Q_121Column.ColumnName, False)
                    Me(.Q_121Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_121Column)
                    SetField(Of Decimal)(RetField, Value, .Q_121Column.ColumnName)
                    Me(.Q_121Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_121, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_121(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_121Column)
                    Q_121 = GetFieldDec(objRet, .Q_121Column.ColumnName, bolNegative)
                    Me(.Q_121Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_122; the getter equals Q_122(False).
        ''' </summary>
        Public Property Q_122() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_122Column)
                    Q_122 = GetFieldDec(objRet, .Q_122Column.ColumnName, False)
                    Me(.Q_122Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_122Column)
                    SetField(Of Decimal)(RetField, Value, .Q_122Column.ColumnName)
                    Me(.Q_122Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_122, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_122(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_122Column)
                    Q_122 = GetFieldDec(objRet, .Q_122Column.ColumnName, bolNegative)
                    Me(.Q_122Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_123; the getter equals Q_123(False).
        ''' </summary>
        Public Property Q_123() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_123Column)
                    Q_123 = GetFieldDec(objRet, .Q_123Column.ColumnName, False)
                    Me(.Q_123Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_123Column)
                    SetField(Of Decimal)(RetField, Value, .Q_123Column.ColumnName)
                    Me(.Q_123Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_123, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_123(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_123Column)
                    Q_123 = GetFieldDec(objRet, .Q_123Column.ColumnName, bolNegative)
                    Me(.Q_123Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_125; the getter equals Q_125(False).
        ''' </summary>
        Public Property Q_125() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_125Column)
                    Q_125 = GetFieldDec(objRet, .Q_125Column.ColumnName, False)
                    Me(.Q_125Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_125Column)
                    SetField(Of Decimal)(RetField, Value, .Q_125Column.ColumnName)
                    Me(.Q_125Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_125, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_125(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_125Column)
                    Q_125 = GetFieldDec(objRet, .Q_125Column.ColumnName, bolNegative)
                    Me(.Q_125Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_126; the getter equals Q_126(False).
        ''' </summary>
        Public Property Q_126() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_126Column)
                    Q_126 = GetFieldDec(objRet, .Q_126Column.ColumnName, False)
                    Me(.Q_126Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_126Column)
                    SetField(Of Decimal)(RetField, Value, .Q_126Column.ColumnName)
                    Me(.Q_126Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_126, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_126(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_126Column)
                    Q_126 = GetFieldDec(objRet, .Q_126Column.ColumnName, bolNegative)
                    Me(.Q_126Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_127; the getter equals Q_127(False).
        ''' </summary>
        Public Property Q_127() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_127Column)
                    Q_127 = GetFieldDec(objRet, .Q_127Column.ColumnName, False)
                    Me(.Q_127Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_127Column)
                    SetField(Of Decimal)(RetField, Value, .Q_127Column.ColumnName)
                    Me(.Q_127Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_127, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_127(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_127Column)
                    Q_127 = GetFieldDec(objRet, .Q_127Column.ColumnName, bolNegative)
                    Me(.Q_127Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_128; the getter equals Q_128(False).
        ''' </summary>
        Public Property Q_128() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_128Column)
                    Q_128 = GetFieldDec(objRet, .Q_128Column.ColumnName, False)
                    Me(.Q_128Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_128Column)
                    SetField(Of Decimal)(RetField, Value, .Q_128Column.ColumnName)
                    Me(.Q_128Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_128, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_128(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_128Column)
                    Q_128 = GetFieldDec(objRet, .Q_128Column.ColumnName, bolNegative)
                    Me(.Q_128Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_129; the getter equals Q_129(False).
        ''' </summary>
        Public Property Q_129() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_129Column)
                    Q_129 = GetFieldDec(objRet, .Q_129Column.ColumnName, False)
                    Me(.Q_129Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_129Column)
                    SetField(Of Decimal)(RetField, Value, .Q_129Column.ColumnName)
                    Me(.Q_129Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_129, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_129(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_129Column)
                    Q_129 = GetFieldDec(objRet, .Q_129Column.ColumnName, bolNegative)
                    Me(.Q_129Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_130; the getter equals Q_130(False).
        ''' </summary>
        Public Property Q_130() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_130Column)
                    Q_130 = GetFieldDec(objRet, .Q_130Column.ColumnName, False)
                    Me(.Q_130Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_130Column)
                    SetField(Of Decimal)(RetField, Value, .Q_130Column.ColumnName)
                    Me(.Q_130Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_130, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_130(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_130Column)
                    Q_130 = GetFieldDec(objRet, .Q_130Column.ColumnName, bolNegative)
                    Me(.Q_130Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_131; the getter equals Q_131(False).
        ''' </summary>
        Public Property Q_131() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_131Column)
                    Q_131 = GetFieldDec(objRet, .Q_131Column.ColumnName, False)
                    Me(.Q_131Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_131Column)
                    SetField(Of Decimal)(RetField, Value, .Q_131Column.ColumnName)
                    Me(.Q_131Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_131, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_131(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_131Column)
                    Q_131 = GetFieldDec(objRet, .Q_131Column.ColumnName, bolNegative)
                    Me(.Q_131Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_132; the getter equals Q_132(False).
        ''' </summary>
        Public Property Q_132() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_132Column)
                    Q_132 = GetFieldDec(objRet, .Q_132Column.ColumnName, False)
                    Me(.Q_132Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_132Column)
                    SetField(Of Decimal)(RetField, Value, .Q_132Column.ColumnName)
                    Me(.Q_132Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_132, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_132(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_132Column)
                    Q_132 = GetFieldDec(objRet, .Q_132Column.ColumnName, bolNegative)
                    Me(.Q_132Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_133; the getter equals Q_133(False).
        ''' </summary>
        Public Property Q_133() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_133Column)
                    Q_133 = GetFieldDec(objRet, .Q_133Column.ColumnName, False)
                    Me(.Q_133Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_133Column)
                    SetField(Of Decimal)(RetField, Value, .Q_133Column.ColumnName)
                    Me(.Q_133Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_133, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_133(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_133Column)
                    Q_133 = GetFieldDec(objRet, .Q_133Column.ColumnName, bolNegative)
                    Me(.Q_133Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' The calculation flag is stored as Short, not Decimal. GetFieldShort takes no sign
        ''' option, so this field has no bolNegative overload.
        ''' </summary>
        Public Property Q_134_Calc() As Short
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_134_CalcColumn)
                    ' Same read-then-write-back order as the Decimal getters, but through
                    ' GetFieldShort.
                    Q_134_Calc = GetFieldShort(objRet, .Q_134_CalcColumn.ColumnName)
                    Me(.Q_134_CalcColumn) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_134_CalcColumn)
                    ' The type argument is Short here; a Decimal argument would not match the
                    ' property type.
                    SetField(Of Short)(RetField, Value, .Q_134_CalcColumn.ColumnName)
                    Me(.Q_134_CalcColumn) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Q_134 and Q_134_Calc are separate columns; setting one here never touches the other. The
        ''' plain getter equals Q_134(False).
        ''' </summary>
        Public Property Q_134() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_134Column)
                    Q_134 = GetFieldDec(objRet, .Q_134Column.ColumnName, False)
                    Me(.Q_134Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_134Column)
                    SetField(Of Decimal)(RetField, Value, .Q_134Column.ColumnName)
                    Me(.Q_134Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_134, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_134(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_134Column)
                    Q_134 = GetFieldDec(objRet, .Q_134Column.ColumnName, bolNegative)
                    Me(.Q_134Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_135; the getter equals Q_135(False).
        ''' </summary>
        Public Property Q_135() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_135Column)
                    Q_135 = GetFieldDec(objRet, .Q_135Column.ColumnName, False)
                    Me(.Q_135Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_135Column)
                    SetField(Of Decimal)(RetField, Value, .Q_135Column.ColumnName)
                    Me(.Q_135Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_135, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_135(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_135Column)
                    Q_135 = GetFieldDec(objRet, .Q_135Column.ColumnName, bolNegative)
                    Me(.Q_135Column) = objRet
                End With
            End Get
        End Property
        
        ''' <summary>
        ''' Plain read and write of Q_136; the getter equals Q_136(False).
        ''' </summary>
        Public Property Q_136() As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_136Column)
                    Q_136 = GetFieldDec(objRet, .Q_136Column.ColumnName, False)
                    Me(.Q_136Column) = objRet
                End With
            End Get
            Set
                With dtIMP_035
                    Dim RetField As Object = Me(.Q_136Column)
                    SetField(Of Decimal)(RetField, Value, .Q_136Column.ColumnName)
                    Me(.Q_136Column) = RetField
                End With
            End Set
        End Property
        
        ''' <summary>
        ''' Signed read of Q_136, writing the cell back after GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Q_136(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objRet As Object
                With dtIMP_035
                    objRet = Me(.Q_136Column)
                    Q_136 = GetFieldDec(objRet, .Q_136Column.ColumnName, bolNegative)
                    Me(.Q_136Column) = objRet
                End With
            End Get
        End Property
    End Class
    
End Class
