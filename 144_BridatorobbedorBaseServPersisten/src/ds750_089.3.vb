Option Strict Off
Option Explicit On

Partial Public Class ds750_089
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_089Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Amount for code AC. The plain getter always passes False for the sign flag, and the
        ''' setter hands the value to SetField with no flag.
        ''' </summary>
        Public Property D_AC() As Decimal
            Get
                ' The DataRow indexer fetches the stored value before GetFieldDec runs. On a
                ' deleted row the indexer throws DeletedRowInaccessibleException before the helper
                ' sees anything. Passing False makes this getter return exactly what D_AC(False)
                ' returns.
                Return Me.GetFieldDec(Me(Me.dt750_089.D_ACColumn), Me.dt750_089.D_ACColumn.ColumnName, false)
            End Get
            Set
                ' SetField gets the row's current value as well as the new one, so even a write
                ' reads the row first. It fails the same way on a deleted row.
                Me.SetField(Me(Me.dt750_089.D_ACColumn), value, Me.dt750_089.D_ACColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The sign flag exists only for reads; the overload is ReadOnly, so no write takes it. If
        ''' True flips the sign, an amount stored as 150.00 reads back as -150.00, and assigning
        ''' that result to D_AC stores -150.00. Only values read with False can be written back
        ''' unchanged.
        ''' </summary>
        Public ReadOnly Property D_AC(ByVal bolNegative As Boolean) As Decimal
            Get
                ' This uses the same column and helper as the parameterless getter, and only the
                ' flag differs. Keep the two calls identical apart from it, or D_AC() and
                ' D_AC(False) will drift apart.
                Return Me.GetFieldDec(Me(Me.dt750_089.D_ACColumn), Me.dt750_089.D_ACColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The modification counter is a Short, so it holds -32768 through 32767. Code that
        ''' increments it must handle the limit at 32767 before assigning, since 32768 cannot be
        ''' stored.
        ''' </summary>
        Public Property D_DINumMod() As Short
            Get
                ' Counters are read through GetFieldShort, which takes no sign flag, so no counter
                ' has a sign-flipping overload.
                Return Me.GetFieldShort(Me(Me.dt750_089.D_DINumModColumn), Me.dt750_089.D_DINumModColumn.ColumnName)
            End Get
            Set
                ' Option Strict is Off, so an Integer assigned here is narrowed to Short
                ' implicitly. A value outside the Short range cannot be stored.
                Me.SetField(Me(Me.dt750_089.D_DINumModColumn), value, Me.dt750_089.D_DINumModColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Each later code repeats the AC shape: a Decimal amount with a read-write property, a
        ''' read-only overload taking the sign flag, and a Short counter named with the NumMod
        ''' suffix. A new code should copy all of these pieces so callers can handle every code the
        ''' same way.
        ''' </summary>
        Public Property D_DI() As Decimal
            Get
                ' As with D_AC, the False flag makes the plain getter equal to D_DI(False).
                Return Me.GetFieldDec(Me(Me.dt750_089.D_DIColumn), Me.dt750_089.D_DIColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_DIColumn), value, Me.dt750_089.D_DIColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Flagged read of D_DI. A value obtained with True should not be assigned back to D_DI
        ''' unless the flipped sign is meant to be stored.
        ''' </summary>
        Public ReadOnly Property D_DI(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_DIColumn), Me.dt750_089.D_DIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Counter for FC, declared before bridator amount like the other NumMod pairs. The Short range
        ''' limit applies here too.
        ''' </summary>
        Public Property D_FCNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_FCNumModColumn), Me.dt750_089.D_FCNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_FCNumModColumn), value, Me.dt750_089.D_FCNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_FC() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_FCColumn), Me.dt750_089.D_FCColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_FCColumn), value, Me.dt750_089.D_FCColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_FC(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_FCColumn), Me.dt750_089.D_FCColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_IQNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_IQNumModColumn), Me.dt750_089.D_IQNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_IQNumModColumn), value, Me.dt750_089.D_IQNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_IQ() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_IQColumn), Me.dt750_089.D_IQColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_IQColumn), value, Me.dt750_089.D_IQColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_IQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_IQColumn), Me.dt750_089.D_IQColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_IRNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_IRNumModColumn), Me.dt750_089.D_IRNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_IRNumModColumn), value, Me.dt750_089.D_IRNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_IR() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_IRColumn), Me.dt750_089.D_IRColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_IRColumn), value, Me.dt750_089.D_IRColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_IR(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_IRColumn), Me.dt750_089.D_IRColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_ISNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_ISNumModColumn), Me.dt750_089.D_ISNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_ISNumModColumn), value, Me.dt750_089.D_ISNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_IS() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_ISColumn), Me.dt750_089.D_ISColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_ISColumn), value, Me.dt750_089.D_ISColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_IS(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_ISColumn), Me.dt750_089.D_ISColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_OPNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_OPNumModColumn), Me.dt750_089.D_OPNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_OPNumModColumn), value, Me.dt750_089.D_OPNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_OP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_OPColumn), Me.dt750_089.D_OPColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_OPColumn), value, Me.dt750_089.D_OPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_OP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_OPColumn), Me.dt750_089.D_OPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RANumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RANumModColumn), Me.dt750_089.D_RANumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RANumModColumn), value, Me.dt750_089.D_RANumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RA() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RAColumn), Me.dt750_089.D_RAColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RAColumn), value, Me.dt750_089.D_RAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RA(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RAColumn), Me.dt750_089.D_RAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RBNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RBNumModColumn), Me.dt750_089.D_RBNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RBNumModColumn), value, Me.dt750_089.D_RBNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RB() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RBColumn), Me.dt750_089.D_RBColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RBColumn), value, Me.dt750_089.D_RBColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RB(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RBColumn), Me.dt750_089.D_RBColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RDNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RDNumModColumn), Me.dt750_089.D_RDNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RDNumModColumn), value, Me.dt750_089.D_RDNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RD() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RDColumn), Me.dt750_089.D_RDColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RDColumn), value, Me.dt750_089.D_RDColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RDColumn), Me.dt750_089.D_RDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RENumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RENumModColumn), Me.dt750_089.D_RENumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RENumModColumn), value, Me.dt750_089.D_RENumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RE() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_REColumn), Me.dt750_089.D_REColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_REColumn), value, Me.dt750_089.D_REColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_REColumn), Me.dt750_089.D_REColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RFNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RFNumModColumn), Me.dt750_089.D_RFNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RFNumModColumn), value, Me.dt750_089.D_RFNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RF() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RFColumn), Me.dt750_089.D_RFColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RFColumn), value, Me.dt750_089.D_RFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RF(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RFColumn), Me.dt750_089.D_RFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RGNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RGNumModColumn), Me.dt750_089.D_RGNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RGNumModColumn), value, Me.dt750_089.D_RGNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RG() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RGColumn), Me.dt750_089.D_RGColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RGColumn), value, Me.dt750_089.D_RGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RG(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RGColumn), Me.dt750_089.D_RGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RHNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RHNumModColumn), Me.dt750_089.D_RHNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RHNumModColumn), value, Me.dt750_089.D_RHNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RH() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RHColumn), Me.dt750_089.D_RHColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RHColumn), value, Me.dt750_089.D_RHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RH(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RHColumn), Me.dt750_089.D_RHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RJNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RJNumModColumn), Me.dt750_089.D_RJNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RJNumModColumn), value, Me.dt750_089.D_RJNumModColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
