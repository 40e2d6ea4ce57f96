Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_223

    Inherits DataSetBase

    Partial Public Class _750_223Row

        Inherits DataRowBase

        ''' <summary>
        ''' Each field is exposed twice: this read-write form and a read-only overload that
        ''' takes bolNegative. Both must name the same column. When adding or renaming a field,
        ''' change the getter, the setter and the overload together, or the two reads will drift
        ''' onto different columns.
        ''' </summary>
        Public Property MovFra_RM() As Decimal
            Get
                ' Me(column) returns the raw cell as Object, which is DBNull.Value for an
                ' empty cell. Turning that into a Decimal is left entirely to GetFieldDec,
                ' which also receives the column name.
                Return GetFieldDec(Me(dt750_223.MovFra_RMColumn), dt750_223.MovFra_RMColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                ' The column is changed only through SetField, never by assigning Me(column)
                ' here. SetField gets the current cell value, the new value and the column
                ' name in that order.
                SetField(Me(dt750_223.MovFra_RMColumn), Value, dt750_223.MovFra_RMColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Supplying an argument, as in row.MovFra_RM(True), always selects this overload. It
        ''' is read-only, so assignment still goes through the parameterless form.
        ''' </summary>
        Public ReadOnly Property MovFra_RM(ByVal bolNegative As Boolean) As Decimal
            Get
                ' This uses the same column and name as the plain getter. The only difference
                ' is that bolNegative is passed unchanged as a third argument to GetFieldDec.
                Return GetFieldDec(Me(dt750_223.MovFra_RMColumn), dt750_223.MovFra_RMColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Every field follows one naming rule: a property X reads and writes the XColumn
        ''' member of the table, using that column's own ColumnName. A column renamed in the
        ''' table is therefore picked up here without editing a string.
        ''' </summary>
        Public Property MovFra_RL() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RLColumn), dt750_223.MovFra_RLColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                ' The setter takes a Decimal, so a value such as 0.1 is held exactly rather
                ' than as a binary floating-point approximation. Callers holding a Double are
                ' converted before the call.
                SetField(Me(dt750_223.MovFra_RLColumn), Value, dt750_223.MovFra_RLColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' As with every overload in this class, no setter exists here. Code that assigns
        ''' through the flagged form does not compile.
        ''' </summary>
        Public ReadOnly Property MovFra_RL(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RLColumn), dt750_223.MovFra_RLColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' MovFra_RO_I and MovFra_RO_II below are separate columns. Nothing in this class ties
        ''' them to each other or to the other MovFra_ fields.
        ''' </summary>
        Public Property MovFra_RO_I() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RO_IColumn), dt750_223.MovFra_RO_IColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.MovFra_RO_IColumn), Value, dt750_223.MovFra_RO_IColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property MovFra_RO_I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RO_IColumn), dt750_223.MovFra_RO_IColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property MovFra_RO_II() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RO_IIColumn), dt750_223.MovFra_RO_IIColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.MovFra_RO_IIColumn), Value, dt750_223.MovFra_RO_IIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property MovFra_RO_II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RO_IIColumn), dt750_223.MovFra_RO_IIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property MovFra_RW() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RWColumn), dt750_223.MovFra_RWColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.MovFra_RWColumn), Value, dt750_223.MovFra_RWColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property MovFra_RW(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RWColumn), dt750_223.MovFra_RWColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property MovFra_RH() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RHColumn), dt750_223.MovFra_RHColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.MovFra_RHColumn), Value, dt750_223.MovFra_RHColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property MovFra_RH(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RHColumn), dt750_223.MovFra_RHColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property MovFra_RP() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RPColumn), dt750_223.MovFra_RPColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.MovFra_RPColumn), Value, dt750_223.MovFra_RPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property MovFra_RP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RPColumn), dt750_223.MovFra_RPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The Comp_ fields repeat the same three-call pattern as the MovFra_ fields. No
        ''' accessor here reads or writes more than one column, so any field can be set without
        ''' touching the others.
        ''' </summary>
        Public Property Comp_AC() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_ACColumn), dt750_223.Comp_ACColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_ACColumn), Value, dt750_223.Comp_ACColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Writing a field and reading it back through this overload returns whatever
        ''' GetFieldDec yields for that stored value and flag. The stored value itself is not
        ''' changed by the read.
        ''' </summary>
        Public ReadOnly Property Comp_AC(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_ACColumn), dt750_223.Comp_ACColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_DI() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_DIColumn), dt750_223.Comp_DIColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_DIColumn), Value, dt750_223.Comp_DIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_DI(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_DIColumn), dt750_223.Comp_DIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_FC() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_FCColumn), dt750_223.Comp_FCColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_FCColumn), Value, dt750_223.Comp_FCColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_FC(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_FCColumn), dt750_223.Comp_FCColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_IQ() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_IQColumn), dt750_223.Comp_IQColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_IQColumn), Value, dt750_223.Comp_IQColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_IQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_IQColumn), dt750_223.Comp_IQColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_IS() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_ISColumn), dt750_223.Comp_ISColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_ISColumn), Value, dt750_223.Comp_ISColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_IS(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_ISColumn), dt750_223.Comp_ISColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_IR() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_IRColumn), dt750_223.Comp_IRColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_IRColumn), Value, dt750_223.Comp_IRColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_IR(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_IRColumn), dt750_223.Comp_IRColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_OP() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_OPColumn), dt750_223.Comp_OPColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_OPColumn), Value, dt750_223.Comp_OPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_OP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_OPColumn), dt750_223.Comp_OPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_RA() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RAColumn), dt750_223.Comp_RAColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_RAColumn), Value, dt750_223.Comp_RAColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RA(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RAColumn), dt750_223.Comp_RAColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The Comp_R* properties are independent columns. Skipped letters in the sequence
        ''' carry no meaning this class relies on.
        ''' </summary>
        Public Property Comp_RB() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RBColumn), dt750_223.Comp_RBColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_RBColumn), Value, dt750_223.Comp_RBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RB(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RBColumn), dt750_223.Comp_RBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_RD() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RDColumn), dt750_223.Comp_RDColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_RDColumn), Value, dt750_223.Comp_RDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RDColumn), dt750_223.Comp_RDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_RE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_REColumn), dt750_223.Comp_REColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_REColumn), Value, dt750_223.Comp_REColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_REColumn), dt750_223.Comp_REColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_RF() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RFColumn), dt750_223.Comp_RFColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_RFColumn), Value, dt750_223.Comp_RFColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RF(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RFColumn), dt750_223.Comp_RFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_RG() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RGColumn), dt750_223.Comp_RGColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_RGColumn), Value, dt750_223.Comp_RGColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RG(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RGColumn), dt750_223.Comp_RGColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_RH() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RHColumn), dt750_223.Comp_RHColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_RHColumn), Value, dt750_223.Comp_RHColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RH(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RHColumn), dt750_223.Comp_RHColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_RJ() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RJColumn), dt750_223.Comp_RJColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_RJColumn), Value, dt750_223.Comp_RJColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RJ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RJColumn), dt750_223.Comp_RJColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
