Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_006Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Overloads Property OltreD2() As Long
            Get
                ' The cell value and the column name both come from the same column object, so
                ' they always name the same field and follow the schema if the column is renamed.
                ' This getter passes False for the sign flag, so OltreD2 and OltreD2(False) read
                ' alike.
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD2Column), Me.dtBIL_006.OltreD2Column.ColumnName, False)
            End Get
            Set
                ' Under Option Strict Off a caller can assign a Double, Decimal or String to this
                ' Long property, and VB converts it before the setter runs. Halves round to even,
                ' so 2.5 is stored as 2 and 3.5 as 4. A value outside the Int64 range throws
                ' OverflowException, and non-numeric text throws InvalidCastException. The same
                ' holds for every setter below.
                Me.SetField(Me(Me.dtBIL_006.OltreD2Column), value, Me.dtBIL_006.OltreD2Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The sign flag exists only on this read-only overload. No setter takes it, so every write
        ''' goes through the parameterless property. Both overloads share one name and are chosen by
        ''' argument count, so removing one rebinds or breaks existing calls.
        ''' </summary>
        Public Overloads ReadOnly Property OltreD2(ByVal bolNegative As Boolean) As Long
            Get
                ' This differs from the parameterless getter only in forwarding bolNegative, so
                ' both read the same cell.
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD2Column), Me.dtBIL_006.OltreD2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Oltre5D2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D2Column), Me.dtBIL_006.Oltre5D2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.Oltre5D2Column), value, Me.dtBIL_006.Oltre5D2Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Oltre5D2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D2Column), Me.dtBIL_006.Oltre5D2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' From here on, each column has the same four lines: a getter and a setter on the
        ''' read-write property, plus a flagged getter on the read-only overload. In each line the
        ''' column appears twice, once for the cell and once for bridator name, and both must be the same
        ''' column. Pasting a new accessor and renaming only one of the two would read one field
        ''' while reporting another.
        ''' </summary>
        Public Overloads Property D3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D3Column), Me.dtBIL_006.D3Column.ColumnName, False)
            End Get
            Set
                ' The setter hands SetField the current cell value, the new value and the column
                ' name, in that order, so it must use the same column as the getter above it.
                Me.SetField(Me(Me.dtBIL_006.D3Column), value, Me.dtBIL_006.D3Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property D3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D3Column), Me.dtBIL_006.D3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property VarD3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD3Column), Me.dtBIL_006.VarD3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.VarD3Column), value, Me.dtBIL_006.VarD3Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property VarD3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD3Column), Me.dtBIL_006.VarD3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property EntroD3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD3Column), Me.dtBIL_006.EntroD3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.EntroD3Column), value, Me.dtBIL_006.EntroD3Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property EntroD3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD3Column), Me.dtBIL_006.EntroD3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property OltreD3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD3Column), Me.dtBIL_006.OltreD3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.OltreD3Column), value, Me.dtBIL_006.OltreD3Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property OltreD3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD3Column), Me.dtBIL_006.OltreD3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Oltre5D3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D3Column), Me.dtBIL_006.Oltre5D3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.Oltre5D3Column), value, Me.dtBIL_006.Oltre5D3Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Oltre5D3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D3Column), Me.dtBIL_006.Oltre5D3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' A new column added to this row needs a matching column property on _BIL_006DataTable, or
        ''' the accessor will not compile.
        ''' </summary>
        Public Overloads Property D4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D4Column), Me.dtBIL_006.D4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.D4Column), value, Me.dtBIL_006.D4Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property D4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D4Column), Me.dtBIL_006.D4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property VarD4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD4Column), Me.dtBIL_006.VarD4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.VarD4Column), value, Me.dtBIL_006.VarD4Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property VarD4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD4Column), Me.dtBIL_006.VarD4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property EntroD4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD4Column), Me.dtBIL_006.EntroD4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.EntroD4Column), value, Me.dtBIL_006.EntroD4Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property EntroD4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD4Column), Me.dtBIL_006.EntroD4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property OltreD4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD4Column), Me.dtBIL_006.OltreD4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.OltreD4Column), value, Me.dtBIL_006.OltreD4Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property OltreD4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD4Column), Me.dtBIL_006.OltreD4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Oltre5D4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D4Column), Me.dtBIL_006.Oltre5D4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.Oltre5D4Column), value, Me.dtBIL_006.Oltre5D4Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Oltre5D4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D4Column), Me.dtBIL_006.Oltre5D4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property D5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D5Column), Me.dtBIL_006.D5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.D5Column), value, Me.dtBIL_006.D5Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property D5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D5Column), Me.dtBIL_006.D5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property VarD5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD5Column), Me.dtBIL_006.VarD5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.VarD5Column), value, Me.dtBIL_006.VarD5Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property VarD5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD5Column), Me.dtBIL_006.VarD5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property EntroD5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD5Column), Me.dtBIL_006.EntroD5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.EntroD5Column), value, Me.dtBIL_006.EntroD5Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property EntroD5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD5Column), Me.dtBIL_006.EntroD5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property OltreD5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD5Column), Me.dtBIL_006.OltreD5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.OltreD5Column), value, Me.dtBIL_006.OltreD5Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property OltreD5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD5Column), Me.dtBIL_006.OltreD5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Oltre5D5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D5Column), Me.dtBIL_006.Oltre5D5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.Oltre5D5Column), value, Me.dtBIL_006.Oltre5D5Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Oltre5D5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D5Column), Me.dtBIL_006.Oltre5D5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property D6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D6Column), Me.dtBIL_006.D6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.D6Column), value, Me.dtBIL_006.D6Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property D6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D6Column), Me.dtBIL_006.D6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property VarD6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD6Column), Me.dtBIL_006.VarD6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.VarD6Column), value, Me.dtBIL_006.VarD6Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property VarD6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD6Column), Me.dtBIL_006.VarD6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property EntroD6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD6Column), Me.dtBIL_006.EntroD6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.EntroD6Column), value, Me.dtBIL_006.EntroD6Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property EntroD6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD6Column), Me.dtBIL_006.EntroD6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property OltreD6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD6Column), Me.dtBIL_006.OltreD6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.OltreD6Column), value, Me.dtBIL_006.OltreD6Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property OltreD6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD6Column), Me.dtBIL_006.OltreD6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Oltre5D6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D6Column), Me.dtBIL_006.Oltre5D6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.Oltre5D6Column), value, Me.dtBIL_006.Oltre5D6Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Oltre5D6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D6Column), Me.dtBIL_006.Oltre5D6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' D7 exposes only the amount pair, with no Var, Entro, Oltre or Oltre5 accessors beside it
        ''' in this class.
        ''' </summary>
        Public Overloads Property D7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D7Column), Me.dtBIL_006.D7Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.D7Column), value, Me.dtBIL_006.D7Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property D7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D7Column), Me.dtBIL_006.D7Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class
