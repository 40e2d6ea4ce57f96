Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_185
    Inherits DataSetBase

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_185Row
        Inherits DataRowBase

        ''' <summary>
        ''' This is the read/write form of the amount. Reading it gives the same result as
        ''' ImpN17c19Tipo1(False), so the two forms differ only when a caller passes True for the
        ''' negative option.
        ''' </summary>
        Public Overloads Property ImpN17c19Tipo1() As Long
            Get
                Dim obj As Object
                ' The cell is looked up by bridator DataColumn object, not by name. ColumnName is read
                ' from that same column only to pass to the helper, so the name and the cell
                ' always belong to the same column.
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo1Column)
                ' The fixed False means the plain getter never applies the negative option.
                ' Callers that need it must use the overload that takes bolNegative.
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c19Tipo1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                ' The current cell value is read before SetField runs, so the helper receives the
                ' old value together with the new one.
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo1Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c19Tipo1Column.ColumnName)
                ' Item returns the cell value as an Object, so changing obj alone does not change
                ' the row. This write-back is the only step that stores the value. If SetField
                ' leaves obj as it was, the old value is written back unchanged.
                Me.Item(Me.dt750_185.ImpN17c19Tipo1Column) = obj
            End Set
        End Property
        ''' <summary>
        ''' This overload is read-only. The setter exists only on the parameterless form, so
        ''' bolNegative affects reads only and is passed unchanged to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property ImpN17c19Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo1Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c19Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same read pattern and read, SetField, write-back order as ImpN17c19Tipo1. Any change to
        ''' that order has to be repeated in every property of this row, or the columns will behave
        ''' differently.
        ''' </summary>
        Public Overloads Property ImpN17c19Tipo2() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo2Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c19Tipo2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo2Column)
                ' As in the other setters, SetField receives the old cell value and the column
                ' name before obj is stored.
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c19Tipo2Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c19Tipo2Column) = obj
            End Set
        End Property
        ''' <summary>
        ''' The negative option can only be requested on read, through this overload.
        ''' </summary>
        Public Overloads ReadOnly Property ImpN17c19Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo2Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c19Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Third amount of the ImpN17c19 group. Bridator plain getter also fixes the negative option to
        ''' False.
        ''' </summary>
        Public Overloads Property ImpN17c19Tipo3() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo3Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c19Tipo3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo3Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c19Tipo3Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c19Tipo3Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c19Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo3Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c19Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each amount in the ImpN17c29 to ImpN17c36 run maps to bridator own column. A change to one
        ''' accessor in the run does not change the others.
        ''' </summary>
        Public Overloads Property ImpN17c29() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c29Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c29Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c29Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c29Column.ColumnName)
                ' Without this assignment the setter would have no effect on the row.
                Me.Item(Me.dt750_185.ImpN17c29Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c29(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c29Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c29Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The plain getter and the bolNegative overload read the same column, so both forms always
        ''' agree when the flag is False.
        ''' </summary>
        Public Overloads Property ImpN17c30() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c30Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c30Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c30Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c30Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c30Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c30(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c30Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c30Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property ImpN17c31() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c31Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c31Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c31Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c31Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c31Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c31(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c31Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c31Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property ImpN17c32() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c32Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c32Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c32Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c32Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c32Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c32(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c32Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c32Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property ImpN17c33() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c33Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c33Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c33Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c33Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c33Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c33(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c33Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c33Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property ImpN17c34() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c34Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c34Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c34Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c34Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c34Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c34(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c34Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c34Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property ImpN17c35() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c35Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c35Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c35Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c35Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c35Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c35(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c35Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c35Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property ImpN17c36() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c36Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c36Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c36Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c36Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c36Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c36(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c36Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c36Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' ImpN17c20 and ImpN17c21 follow the same layout as the amounts above, with a read/write
        ''' form and a read-only form that takes the negative option.
        ''' </summary>
        Public Overloads Property ImpN17c20() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c20Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c20Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c20Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c20Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c20Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c20(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c20Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c20Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property ImpN17c21() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c21Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c21Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c21Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c21Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c21Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c21(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c21Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c21Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This amount maps to ImpN17ErogONLUSColumn. The value is a whole number, like every other
        ''' accessor of this row.
        ''' </summary>
        Public Overloads Property ImpN17ErogONLUS() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogONLUSColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17ErogONLUSColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogONLUSColumn)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17ErogONLUSColumn.ColumnName)
                Me.Item(Me.dt750_185.ImpN17ErogONLUSColumn) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17ErogONLUS(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogONLUSColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17ErogONLUSColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This amount maps to ImpN17ErogOVColumn, with the same get and set pattern and the same
        ''' False default on plain reads.
        ''' </summary>
        Public Overloads Property ImpN17ErogOV() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogOVColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17ErogOVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogOVColumn)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17ErogOVColumn.ColumnName)
                Me.Item(Me.dt750_185.ImpN17ErogOVColumn) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17ErogOV(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogOVColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17ErogOVColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This amount maps to ImpN17ErogCalamColumn. Writing is possible only through the
        ''' parameterless form.
        ''' </summary>
        Public Overloads Property ImpN17ErogCalam() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogCalamColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17ErogCalamColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogCalamColumn)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17ErogCalamColumn.ColumnName)
                Me.Item(Me.dt750_185.ImpN17ErogCalamColumn) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17ErogCalam(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogCalamColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17ErogCalamColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' ImpN17c28 keeps the same read-modify-write order. The cell is read, passed to SetField,
        ''' then stored back.
        ''' </summary>
        Public Overloads Property ImpN17c28() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c28Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c28Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c28Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c28Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c28Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c28(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c28Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c28Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The Quota properties are stored and read as Long exactly like the Imp amounts. The
        ''' negative option is available on them too, through the overload.
        ''' </summary>
        Public Overloads Property QuotaN16Somme() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16SommeColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16SommeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16SommeColumn)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.QuotaN16SommeColumn.ColumnName)
                ' The quota is stored only by this assignment back to the row.
                Me.Item(Me.dt750_185.QuotaN16SommeColumn) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property QuotaN16Somme(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16SommeColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16SommeColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This quota maps to QuotaN16ContrColumn. Bridator plain getter is the same as
        ''' QuotaN16Contr(False).
        ''' </summary>
        Public Overloads Property QuotaN16Contr() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16ContrColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16ContrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16ContrColumn)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.QuotaN16ContrColumn.ColumnName)
                Me.Item(Me.dt750_185.QuotaN16ContrColumn) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property QuotaN16Contr(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16ContrColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16ContrColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This quota maps to QuotaN16IndenColumn and follows the same pattern as the other
        ''' QuotaN16 accessors.
        ''' </summary>
        Public Overloads Property QuotaN16Inden() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16IndenColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16IndenColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16IndenColumn)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.QuotaN16IndenColumn.ColumnName)
                Me.Item(Me.dt750_185.QuotaN16IndenColumn) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property QuotaN16Inden(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16IndenColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16IndenColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This quota maps to QuotaN16EnasarcoColumn, with the same False default on plain reads.
        ''' </summary>
        Public Overloads Property QuotaN16Enasarco() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16EnasarcoColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16EnasarcoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16EnasarcoColumn)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.QuotaN16EnasarcoColumn.ColumnName)
                Me.Item(Me.dt750_185.QuotaN16EnasarcoColumn) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property QuotaN16Enasarco(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16EnasarcoColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16EnasarcoColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' QuotaN19c2 is the last accessor of the row. It keeps the same rules, with False on plain
        ''' reads and the SetField result written back.
        ''' </summary>
        Public Overloads Property QuotaN19c2() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN19c2Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN19c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN19c2Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.QuotaN19c2Column.ColumnName)
                Me.Item(Me.dt750_185.QuotaN19c2Column) = obj
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload. The flag is passed to GetFieldlong unchanged.
        ''' </summary>
        Public Overloads ReadOnly Property QuotaN19c2(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN19c2Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN19c2Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
