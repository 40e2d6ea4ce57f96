Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_034
    Inherits DataSetBase

    Partial Public Class _750_034Row
        Inherits DataRowBase

        ''' <summary>
        ''' The Boolean overloads are read-only and let the caller pick the sign at read time.
        ''' The parameterless properties of the same name always pass False to the same helper,
        ''' so X8Ecc and X8Ecc(False) return the same result for the same cell.
        ''' </summary>
        Public ReadOnly Property X8Debito(ByVal bolNegative As Boolean) As Long
            Get
                ' The DataColumn indexer throws ArgumentException if the column belongs to
                ' another table. For an empty cell it returns DBNull.Value rather than
                ' throwing, so GetFieldlong must deal with that value.
                Return GetFieldlong(Me(dt750_034.X8DebitoColumn), dt750_034.X8DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the read/write form of the column and holds an Int64, so only whole amounts
        ''' within that range can be stored. A call written with an argument, such as
        ''' X8Ecc(True), binds to the read-only overload, so a sign-adjusted value can never be
        ''' assigned back through it.
        ''' </summary>
        Public Property X8Ecc() As Long
            Get
                ' Passing False here, rather than a stored default, keeps the plain getter
                ' tied to the same reading rule as the Boolean overload.
                Return GetFieldlong(Me(dt750_034.X8EccColumn), dt750_034.X8EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The current cell value and the column name are passed along with the new
                ' value because the helper receives a bare value and has no DataColumn to find
                ' the name from.
                SetField(Me(dt750_034.X8EccColumn), value, dt750_034.X8EccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The sign choice is passed unchanged to GetFieldlong, which decides what True does to
        ''' the value. The property itself adds no logic of bridator own.
        ''' </summary>
        Public ReadOnly Property X8Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8EccColumn), dt750_034.X8EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This follows the same pattern as X8Ecc: the plain getter passes False, and the
        ''' setter forwards the cell value, the new value and the column name.
        ''' </summary>
        Public Property X8Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8RimbColumn), dt750_034.X8RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X8RimbColumn), value, dt750_034.X8RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X8Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8RimbColumn), dt750_034.X8RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This follows the same pattern as X8Ecc. Each column's members reference only their
        ''' own Column property, so renaming a column on the table breaks just these lines.
        ''' </summary>
        Public Property X8Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8CompColumn), dt750_034.X8CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X8CompColumn), value, dt750_034.X8CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X8Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8CompColumn), dt750_034.X8CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The X9 to X13 blocks repeat the X8 pattern member for member. A change to how one
        ''' column is read, written or sign-adjusted must be copied into every block, or the
        ''' periods will read differently.
        ''' </summary>
        Public Property X9Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9DebitoColumn), dt750_034.X9DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X9DebitoColumn), value, dt750_034.X9DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X9Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9DebitoColumn), dt750_034.X9DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X9Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9EccColumn), dt750_034.X9EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X9EccColumn), value, dt750_034.X9EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X9Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9EccColumn), dt750_034.X9EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X9Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9RimbColumn), dt750_034.X9RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X9RimbColumn), value, dt750_034.X9RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X9Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9RimbColumn), dt750_034.X9RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X9Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9CompColumn), dt750_034.X9CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X9CompColumn), value, dt750_034.X9CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X9Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9CompColumn), dt750_034.X9CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' X10 onward uses two-digit period numbers in the names. Code that builds member or
        ''' column names from a period number must allow for both widths.
        ''' </summary>
        Public Property X10Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10DebitoColumn), dt750_034.X10DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X10DebitoColumn), value, dt750_034.X10DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X10Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10DebitoColumn), dt750_034.X10DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X10Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10EccColumn), dt750_034.X10EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X10EccColumn), value, dt750_034.X10EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X10Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10EccColumn), dt750_034.X10EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X10Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10RimbColumn), dt750_034.X10RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X10RimbColumn), value, dt750_034.X10RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X10Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10RimbColumn), dt750_034.X10RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X10Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10CompColumn), dt750_034.X10CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X10CompColumn), value, dt750_034.X10CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X10Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10CompColumn), dt750_034.X10CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X11Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11DebitoColumn), dt750_034.X11DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X11DebitoColumn), value, dt750_034.X11DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X11Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11DebitoColumn), dt750_034.X11DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X11Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11EccColumn), dt750_034.X11EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X11EccColumn), value, dt750_034.X11EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X11Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11EccColumn), dt750_034.X11EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X11Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11RimbColumn), dt750_034.X11RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X11RimbColumn), value, dt750_034.X11RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X11Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11RimbColumn), dt750_034.X11RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X11Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11CompColumn), dt750_034.X11CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X11CompColumn), value, dt750_034.X11CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X11Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11CompColumn), dt750_034.X11CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X12Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12DebitoColumn), dt750_034.X12DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X12DebitoColumn), value, dt750_034.X12DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X12Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12DebitoColumn), dt750_034.X12DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X12Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12EccColumn), dt750_034.X12EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X12EccColumn), value, dt750_034.X12EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X12Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12EccColumn), dt750_034.X12EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X12Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12RimbColumn), dt750_034.X12RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X12RimbColumn), value, dt750_034.X12RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X12Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12RimbColumn), dt750_034.X12RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X12Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12CompColumn), dt750_034.X12CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X12CompColumn), value, dt750_034.X12CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X12Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12CompColumn), dt750_034.X12CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X13Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13DebitoColumn), dt750_034.X13DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X13DebitoColumn), value, dt750_034.X13DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X13Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13DebitoColumn), dt750_034.X13DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X13Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13EccColumn), dt750_034.X13EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X13EccColumn), value, dt750_034.X13EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X13Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13EccColumn), dt750_034.X13EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X13Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13RimbColumn), dt750_034.X13RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X13RimbColumn), value, dt750_034.X13RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X13Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13RimbColumn), dt750_034.X13RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X13Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13CompColumn), dt750_034.X13CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X13CompColumn), value, dt750_034.X13CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X13Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13CompColumn), dt750_034.X13CompColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
