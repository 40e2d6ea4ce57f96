Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_008Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' In Visual Basic, a call with an argument, such as B9b(True), binds to this read-only
        ''' form. Bridator result cannot be assigned back to the row.
        ''' </summary>
        Public ReadOnly Property B9b(ByVal bolNegative As Boolean) As Long
            Get
                ' This differs from a plain read of the B9b column only in passing the caller's
                ' bolNegative to GetFieldlong instead of a fixed False. The column and bridator name
                ' are the same.
                Return MyBase.GetFieldlong(Me(dtBIL_008.B9bColumn), dtBIL_008.B9bColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each line item has a pair of columns, the amount and bridator Var counterpart. Each column
        ''' gets a read/write property and a read-only overload that takes bolNegative. A call with
        ''' no argument binds here, and passing False to the overload reads the same column the same
        ''' way.
        ''' </summary>
        Public Property B9bVar() As Long
            Get
                ' Plain reads always pass False, so bolNegative affects a read only when a caller
                ' uses one of the overloads.
                Return MyBase.GetFieldlong(Me(dtBIL_008.B9bVarColumn), dtBIL_008.B9bVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The type argument Of Long has to stay in step with the property type. If a
                ' column's property type changes, change it here and in the matching getters
                ' together.
                MyBase.SetField(Of Long)(Me(dtBIL_008.B9bVarColumn), value, dtBIL_008.B9bVarColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only counterpart of B9bVar. It reads the same Var column, with the caller's
        ''' bolNegative in place of the fixed False.
        ''' </summary>
        Public ReadOnly Property B9bVar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B9bVarColumn), dtBIL_008.B9bVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B9c() As Long
            Get
                ' Amounts are read and written as Long, so a value with a fractional part cannot
                ' go through these properties.
                Return MyBase.GetFieldlong(Me(dtBIL_008.B9cColumn), dtBIL_008.B9cColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Writes go through the base SetField rather than assigning Me(column) directly.
                ' Keep it that way, so every column in this row is written by the same route as
                ' the others.
                MyBase.SetField(Of Long)(Me(dtBIL_008.B9cColumn), value, dtBIL_008.B9cColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B9c(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B9cColumn), dtBIL_008.B9cColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B9cVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B9cVarColumn), dtBIL_008.B9cVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B9cVarColumn), value, dtBIL_008.B9cVarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B9cVar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B9cVarColumn), dtBIL_008.B9cVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B9d() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B9dColumn), dtBIL_008.B9dColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B9dColumn), value, dtBIL_008.B9dColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B9d(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B9dColumn), dtBIL_008.B9dColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B9dVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B9dVarColumn), dtBIL_008.B9dVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B9dVarColumn), value, dtBIL_008.B9dVarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B9dVar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B9dVarColumn), dtBIL_008.B9dVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B9e() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B9eColumn), dtBIL_008.B9eColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B9eColumn), value, dtBIL_008.B9eColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B9e(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B9eColumn), dtBIL_008.B9eColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B9eVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B9eVarColumn), dtBIL_008.B9eVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B9eVarColumn), value, dtBIL_008.B9eVarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B9eVar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B9eVarColumn), dtBIL_008.B9eVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The B10 items a to d repeat the B9 pattern and bridator column naming, XColumn and
        ''' XVarColumn. Adding an item needs both columns on the table and four accessors here:
        ''' get/set and the bolNegative overload for the amount, and the same two for bridator Var.
        ''' </summary>
        Public Property B10a() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10aColumn), dtBIL_008.B10aColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B10aColumn), value, dtBIL_008.B10aColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B10a(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10aColumn), dtBIL_008.B10aColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B10aVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10aVarColumn), dtBIL_008.B10aVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B10aVarColumn), value, dtBIL_008.B10aVarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B10aVar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10aVarColumn), dtBIL_008.B10aVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B10b() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10bColumn), dtBIL_008.B10bColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B10bColumn), value, dtBIL_008.B10bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B10b(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10bColumn), dtBIL_008.B10bColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B10bVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10bVarColumn), dtBIL_008.B10bVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B10bVarColumn), value, dtBIL_008.B10bVarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B10bVar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10bVarColumn), dtBIL_008.B10bVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B10c() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10cColumn), dtBIL_008.B10cColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B10cColumn), value, dtBIL_008.B10cColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B10c(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10cColumn), dtBIL_008.B10cColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B10cVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10cVarColumn), dtBIL_008.B10cVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B10cVarColumn), value, dtBIL_008.B10cVarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B10cVar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10cVarColumn), dtBIL_008.B10cVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B10d() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10dColumn), dtBIL_008.B10dColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B10dColumn), value, dtBIL_008.B10dColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B10d(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10dColumn), dtBIL_008.B10dColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B10dVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10dVarColumn), dtBIL_008.B10dVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B10dVarColumn), value, dtBIL_008.B10dVarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B10dVar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B10dVarColumn), dtBIL_008.B10dVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' B11 to B14 have no letter suffix but keep the same amount/Var pairing and accessor
        ''' layout as the lettered items.
        ''' </summary>
        Public Property B11() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B11Column), dtBIL_008.B11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B11Column), value, dtBIL_008.B11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B11(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B11Column), dtBIL_008.B11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B11Var() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B11VarColumn), dtBIL_008.B11VarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B11VarColumn), value, dtBIL_008.B11VarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B11Var(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B11VarColumn), dtBIL_008.B11VarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B12() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B12Column), dtBIL_008.B12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B12Column), value, dtBIL_008.B12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B12Column), dtBIL_008.B12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B12Var() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B12VarColumn), dtBIL_008.B12VarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B12VarColumn), value, dtBIL_008.B12VarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B12Var(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B12VarColumn), dtBIL_008.B12VarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B13() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B13Column), dtBIL_008.B13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B13Column), value, dtBIL_008.B13Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B13(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B13Column), dtBIL_008.B13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B13Var() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B13VarColumn), dtBIL_008.B13VarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B13VarColumn), value, dtBIL_008.B13VarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B13Var(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B13VarColumn), dtBIL_008.B13VarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B14() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B14Column), dtBIL_008.B14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B14Column), value, dtBIL_008.B14Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property B14(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B14Column), dtBIL_008.B14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B14Var() As Long
            Get
                Return MyBase.GetFieldlong(Me(dtBIL_008.B14VarColumn), dtBIL_008.B14VarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dtBIL_008.B14VarColumn), value, dtBIL_008.B14VarColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
