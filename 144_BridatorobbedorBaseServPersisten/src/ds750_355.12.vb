Partial Public Class ds750_355
Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_355Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Code half of pair 34. It shares the suffix 34 with F55_VarDimVal34, and both should
        ''' change together.
        ''' </summary>
        Public Property F55_VarDimCod34() As String
            Get
                ' The name is taken from the table's column object instead of being written as
                ' text, so it always matches the table definition even if the column is renamed
                ' there.
                Dim columnName As String = Me.dt750_355.F55_VarDimCod34Column.ColumnName
                ' GetFieldString gets the raw cell from the row indexer and the column name. It
                ' decides how an empty or null cell becomes text, so callers should not assume a
                ' particular result for a missing code.
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod34Column), columnName)
            End Get
            Set
                ' The current cell value is read and passed to SetField together with the new
                ' value, so the cell is read before it is written.
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod34Column), value, Me.dt750_355.F55_VarDimCod34Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Value half of pair 34, read and written as Long.
        ''' </summary>
        Public Property F55_VarDimVal34() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal34Column.ColumnName
                ' The value is returned as Long, so every value column in this row is read as a
                ' 64-bit whole number.
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal34Column), columnName)
            End Get
            Set
                ' Writes the value without changing bridator sign; only the read-only overload takes a
                ' sign flag.
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal34Column), value, Me.dt750_355.F55_VarDimVal34Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only overload that differs from the plain property only by bridator Boolean argument. It
        ''' has no setter, so writes always go through the parameterless F55_VarDimVal34.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal34(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal34Column.ColumnName
                ' bolNegative is passed unchanged to GetFieldlong, which decides how the sign of
                ' the stored value is applied; the stored cell itself is not changed by this read.
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal34Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 38 follows the same pattern as pair 34: the code is text, the value is Long, and a
        ''' read-only overload takes a sign flag.
        ''' </summary>
        Public Property F55_VarDimCod38() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod38Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod38Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod38Column), value, Me.dt750_355.F55_VarDimCod38Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal38() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal38Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal38Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal38Column), value, Me.dt750_355.F55_VarDimVal38Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 38's value. There is no matching setter.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal38(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal38Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal38Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 40 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod40() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod40Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod40Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod40Column), value, Me.dt750_355.F55_VarDimCod40Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal40() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal40Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal40Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal40Column), value, Me.dt750_355.F55_VarDimVal40Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 40's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal40(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal40Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal40Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 41 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod41() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod41Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod41Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod41Column), value, Me.dt750_355.F55_VarDimCod41Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal41() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal41Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal41Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal41Column), value, Me.dt750_355.F55_VarDimVal41Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 41's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal41(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal41Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal41Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 42 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod42() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod42Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod42Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod42Column), value, Me.dt750_355.F55_VarDimCod42Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal42() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal42Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal42Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal42Column), value, Me.dt750_355.F55_VarDimVal42Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 42's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal42(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal42Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal42Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 43 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod43() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod43Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod43Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod43Column), value, Me.dt750_355.F55_VarDimCod43Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal43() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal43Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal43Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal43Column), value, Me.dt750_355.F55_VarDimVal43Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 43's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal43(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal43Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal43Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 44 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod44() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod44Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod44Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod44Column), value, Me.dt750_355.F55_VarDimCod44Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal44() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal44Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal44Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal44Column), value, Me.dt750_355.F55_VarDimVal44Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 44's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal44(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal44Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal44Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 47 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod47() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod47Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod47Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod47Column), value, Me.dt750_355.F55_VarDimCod47Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal47() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal47Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal47Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal47Column), value, Me.dt750_355.F55_VarDimVal47Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 47's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal47(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal47Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal47Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 50 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod50() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod50Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod50Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod50Column), value, Me.dt750_355.F55_VarDimCod50Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal50() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal50Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal50Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal50Column), value, Me.dt750_355.F55_VarDimVal50Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 50's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal50(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal50Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal50Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 52 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod52() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod52Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod52Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod52Column), value, Me.dt750_355.F55_VarDimCod52Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal52() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal52Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal52Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal52Column), value, Me.dt750_355.F55_VarDimVal52Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 52's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal52(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal52Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal52Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 53 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod53() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod53Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod53Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod53Column), value, Me.dt750_355.F55_VarDimCod53Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal53() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal53Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal53Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal53Column), value, Me.dt750_355.F55_VarDimVal53Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 53's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal53(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal53Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal53Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 55 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod55() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod55Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod55Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod55Column), value, Me.dt750_355.F55_VarDimCod55Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal55() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal55Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal55Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal55Column), value, Me.dt750_355.F55_VarDimVal55Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 55's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal55(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal55Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal55Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 56 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod56() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod56Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod56Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod56Column), value, Me.dt750_355.F55_VarDimCod56Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal56() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal56Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal56Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal56Column), value, Me.dt750_355.F55_VarDimVal56Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 56's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal56(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal56Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal56Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Code column with suffix 57, read and written as text like the other codes.
        ''' </summary>
        Public Property F55_VarDimCod57() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod57Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod57Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod57Column), value, Me.dt750_355.F55_VarDimCod57Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
