Partial Public Class ds750_034
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_034Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' X2Ecc is read with a sign setting chosen by the caller, and bolNegative is passed to
        ''' GetFieldlong unchanged. Like every getter here, reading it also writes the cell back.
        ''' </summary>
        Public ReadOnly Property X2Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X2EccColumn
                ' The cell is taken as Object rather than Long, so DBNull or any other stored
                ' value reaches GetFieldlong unconverted. Turning it into a Long, including what
                ' an empty cell yields, is left to that call.
                Dim obj As Object = Me(col)
                ' The name passed here must belong to the same column as col. The cell is read
                ' through col while GetFieldlong only gets the name, so editing one without the
                ' other would pair one column's value with a different column's name.
                Dim value As Long = GetFieldlong(obj, dt750_034.X2EccColumn.ColumnName, bolNegative)
                ' This stores obj back into the cell, so whatever obj holds after GetFieldlong
                ' returns becomes the row's value. If GetFieldlong takes obj by reference and
                ' replaces it, removing this line would leave that replacement out of the row. It
                ' also makes a read a column assignment through the DataRow indexer, raising
                ' ColumnChanging and ColumnChanged and applying the column's constraints, as a set
                ' does.
                Me(col) = obj
                Return value
            End Get
        End Property

        ''' <summary>
        ''' Read/write amount for X2Rimb. Both the get and the set read the cell, pass it through a
        ''' helper and write it back, so either one touches the row.
        ''' </summary>
        Public Property X2Rimb As Long
            Get
                Dim col As DataColumn = dt750_034.X2RimbColumn
                Dim obj As Object = Me(col)
                ' The plain getter fixes the sign setting to False, so X2Rimb and X2Rimb(False)
                ' return the same number for the same cell.
                Dim value As Long = GetFieldlong(obj, dt750_034.X2RimbColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X2RimbColumn
                Dim obj As Object = Me(col)
                ' SetField gets the current cell value, the new Long and the column name. The cell
                ' is read first so that obj holds the old value when SetField sees it. The result
                ' in obj is stored on the next line.
                SetField(obj, value, dt750_034.X2RimbColumn.ColumnName)
                ' As in the getter, the row changes only through this assignment, so obj must
                ' leave SetField holding the value to keep. Reordering these lines, or storing
                ' value directly, would bypass whatever SetField does with it.
                Me(col) = obj
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic allows this read-only X2Rimb(bolNegative) beside the read/write X2Rimb
        ''' because their parameter lists differ. A call with no argument binds to the read/write
        ''' property, and only the other one accepts a sign setting.
        ''' </summary>
        Public ReadOnly Property X2Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X2RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X2RimbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X2Comp As Long
            Get
                Dim col As DataColumn = dt750_034.X2CompColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X2CompColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X2CompColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X2CompColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        ''' <summary>
        ''' The sign-setting overloads differ from the plain getters only in passing bolNegative
        ''' instead of False. The write-back step is the same, so they also assign the cell on each
        ''' read.
        ''' </summary>
        Public ReadOnly Property X2Comp(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X2CompColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X2CompColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X3Debito As Long
            Get
                Dim col As DataColumn = dt750_034.X3DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3DebitoColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X3DebitoColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X3DebitoColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X3Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X3DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3DebitoColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X3Ecc As Long
            Get
                Dim col As DataColumn = dt750_034.X3EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3EccColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X3EccColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X3EccColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X3Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X3EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3EccColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X3Rimb As Long
            Get
                Dim col As DataColumn = dt750_034.X3RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3RimbColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X3RimbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X3RimbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X3Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X3RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3RimbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X3Comp As Long
            Get
                Dim col As DataColumn = dt750_034.X3CompColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3CompColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X3CompColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X3CompColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X3Comp(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X3CompColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3CompColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X4Debito As Long
            Get
                Dim col As DataColumn = dt750_034.X4DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4DebitoColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X4DebitoColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X4DebitoColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X4Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X4DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4DebitoColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X4Ecc As Long
            Get
                Dim col As DataColumn = dt750_034.X4EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4EccColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X4EccColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X4EccColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X4Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X4EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4EccColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X4Rimb As Long
            Get
                Dim col As DataColumn = dt750_034.X4RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4RimbColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X4RimbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X4RimbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X4Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X4RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4RimbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        ''' <summary>
        ''' X4ADebito, X4AEcc and X4ARimb map to their own columns, apart from X4Debito, X4Ecc and
        ''' X4Rimb. Copying an accessor between the two groups means changing every ...Column
        ''' reference in it, in the col line and in the name argument.
        ''' </summary>
        Public Property X4ADebito As Long
            Get
                Dim col As DataColumn = dt750_034.X4ADebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4ADebitoColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X4ADebitoColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X4ADebitoColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X4ADebito(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X4ADebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4ADebitoColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X4AEcc As Long
            Get
                Dim col As DataColumn = dt750_034.X4AEccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4AEccColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X4AEccColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X4AEccColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X4AEcc(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X4AEccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4AEccColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X4ARimb As Long
            Get
                Dim col As DataColumn = dt750_034.X4ARimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4ARimbColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X4ARimbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X4ARimbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X4ARimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X4ARimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4ARimbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X5Debito As Long
            Get
                Dim col As DataColumn = dt750_034.X5DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X5DebitoColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X5DebitoColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X5DebitoColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X5Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X5DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X5DebitoColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X5Ecc As Long
            Get
                Dim col As DataColumn = dt750_034.X5EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X5EccColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X5EccColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X5EccColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X5Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X5EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X5EccColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X5Rimb As Long
            Get
                Dim col As DataColumn = dt750_034.X5RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X5RimbColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X5RimbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X5RimbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X5Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X5RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X5RimbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X6Debito As Long
            Get
                Dim col As DataColumn = dt750_034.X6DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6DebitoColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X6DebitoColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X6DebitoColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X6Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X6DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6DebitoColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X6Ecc As Long
            Get
                Dim col As DataColumn = dt750_034.X6EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6EccColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X6EccColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X6EccColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X6Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X6EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6EccColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X6Rimb As Long
            Get
                Dim col As DataColumn = dt750_034.X6RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6RimbColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X6RimbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X6RimbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X6Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X6RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6RimbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X6Comp As Long
            Get
                Dim col As DataColumn = dt750_034.X6CompColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6CompColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X6CompColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X6CompColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X6Comp(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X6CompColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6CompColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X7Debito As Long
            Get
                Dim col As DataColumn = dt750_034.X7DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X7DebitoColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X7DebitoColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X7DebitoColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X7Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X7DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X7DebitoColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X7Ecc As Long
            Get
                Dim col As DataColumn = dt750_034.X7EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X7EccColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X7EccColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X7EccColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X7Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X7EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X7EccColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X7Rimb As Long
            Get
                Dim col As DataColumn = dt750_034.X7RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X7RimbColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X7RimbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X7RimbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X7Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X7RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X7RimbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        ''' <summary>
        ''' X8Debito follows the same read, pass, write-back order as the other amounts. Bridator getter
        ''' fixes the sign setting to False, and bridator setter stores whatever SetField leaves in obj.
        ''' </summary>
        Public Property X8Debito As Long
            Get
                Dim col As DataColumn = dt750_034.X8DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X8DebitoColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X8DebitoColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X8DebitoColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

    End Class

End Class
