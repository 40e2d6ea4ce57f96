Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

#Region " Designer "
    Partial Public Class _750_034Row
        Inherits DataRowBase

        ''' <summary>
        ''' The flag goes unchanged to GetFieldlong, which decides how a negative stored amount is
        ''' returned; this row class applies no sign handling of bridator own, so two callers passing
        ''' different flags can see different values for the same stored amount.
        ''' </summary>
        Public ReadOnly Property X8Debito(ByVal bolNegative As Boolean) As Long
            Get
                ' The column object indexes the row and bridator ColumnName is passed alongside it, so
                ' both always refer to the same column of dt750_034 and renaming the column needs
                ' no string edits here.
                Return GetFieldlong(Me(dt750_034.X8DebitoColumn), dt750_034.X8DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The parameterless form reads with the flag fixed at False, so X8Ecc and X8Ecc(False)
        ''' always return the same value. Only this form can be assigned, because the flagged
        ''' overload is ReadOnly and VB tells the two apart by their parameter lists.
        ''' </summary>
        Public Property X8Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8EccColumn), dt750_034.X8EccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' With Option Strict Off, a Double assigned here is implicitly narrowed to Long
                ' using round-half-to-even, so 12.5 stores 12 and 13.5 stores 14. A value outside
                ' the Long range throws OverflowException before SetField is reached.
                SetField(Me(dt750_034.X8EccColumn), Value, dt750_034.X8EccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This reads the same stored value as X8Ecc; only the caller's flag replaces the fixed
        ''' False, so there is nothing separate to keep in sync when writing.
        ''' </summary>
        Public ReadOnly Property X8Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8EccColumn), dt750_034.X8EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This follows the same pair pattern as X8Ecc: a read/write form that reads with False and
        ''' a ReadOnly form that takes the flag, both bound to one column.
        ''' </summary>
        Public Property X8Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8RimbColumn), dt750_034.X8RimbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X8RimbColumn), Value, dt750_034.X8RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X8Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8RimbColumn), dt750_034.X8RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X8Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8CompColumn), dt750_034.X8CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X8CompColumn), Value, dt750_034.X8CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X8Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8CompColumn), dt750_034.X8CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The X9 to X13 groups repeat the X8 layout for the Debito, Ecc, Rimb and Comp columns.
        ''' When adding a column, add both the read/write form that passes False and the ReadOnly
        ''' flagged form, so callers using either signature keep compiling.
        ''' </summary>
        Public Property X9Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9DebitoColumn), dt750_034.X9DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' Each setter writes only bridator own column. No total or related amount in the row is
                ' recalculated here, so callers that need such amounts consistent must update them
                ' themselves.
                SetField(Me(dt750_034.X9DebitoColumn), Value, dt750_034.X9DebitoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' If a caller changes between this overload and X9Debito without the flag, negative
        ''' amounts may come back differently, because only the parameterless getter pins the flag
        ''' to False.
        ''' </summary>
        Public ReadOnly Property X9Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9DebitoColumn), dt750_034.X9DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X9Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9EccColumn), dt750_034.X9EccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X9EccColumn), Value, dt750_034.X9EccColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X9RimbColumn), Value, dt750_034.X9RimbColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X9CompColumn), Value, dt750_034.X9CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X9Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9CompColumn), dt750_034.X9CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X10Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10DebitoColumn), dt750_034.X10DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X10DebitoColumn), Value, dt750_034.X10DebitoColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X10EccColumn), Value, dt750_034.X10EccColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X10RimbColumn), Value, dt750_034.X10RimbColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X10CompColumn), Value, dt750_034.X10CompColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X11DebitoColumn), Value, dt750_034.X11DebitoColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X11EccColumn), Value, dt750_034.X11EccColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X11RimbColumn), Value, dt750_034.X11RimbColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X11CompColumn), Value, dt750_034.X11CompColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X12DebitoColumn), Value, dt750_034.X12DebitoColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X12EccColumn), Value, dt750_034.X12EccColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X12RimbColumn), Value, dt750_034.X12RimbColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X12CompColumn), Value, dt750_034.X12CompColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X13DebitoColumn), Value, dt750_034.X13DebitoColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X13EccColumn), Value, dt750_034.X13EccColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X13RimbColumn), Value, dt750_034.X13RimbColumn.ColumnName)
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
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X13CompColumn), Value, dt750_034.X13CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X13Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13CompColumn), dt750_034.X13CompColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class
#End Region

End Class
