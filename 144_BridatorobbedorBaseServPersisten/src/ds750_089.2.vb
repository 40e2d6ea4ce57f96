Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_089
    Inherits DataSetBase

    Partial Public Class _750_089Row
        Inherits DataRowBase

        '* Numero Rigo
        Public Property C_Num_RH() As Short
            Get
                ' The row number is a Short read through GetFieldShort, which takes no
                ' negative-value flag, so this field has no bolNegative overload, unlike the box
                ' amounts and counts.
                Return GetFieldShort(Me(dt750_089.C_Num_RHColumn), dt750_089.C_Num_RHColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Writes take no negative-value flag. That option exists only on the read side, so
                ' one setter serves both getters.
                SetField(Me(dt750_089.C_Num_RHColumn), Value, dt750_089.C_Num_RHColumn.ColumnName)
            End Set
        End Property

        '* Riquadro H
        Public Property C_RH() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RHColumn), dt750_089.C_RHColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_RHColumn), Value, dt750_089.C_RHColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload reads the same column as the read-write C_RH above. The plain getter is
        ''' this same call with bolNegative fixed to False, so any difference between the two reads
        ''' comes only from how GetFieldDec treats that flag.
        ''' </summary>
        Public ReadOnly Property C_RH(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RHColumn), dt750_089.C_RHColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Importo Frazione Riquadro H
        Public Property C_FraRH() As Decimal
            Get
                ' The fractional amount sits in bridator own column, separate from C_RH. Writing either
                ' one never changes the other.
                Return GetFieldDec(Me(dt750_089.C_FraRHColumn), dt750_089.C_FraRHColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_FraRHColumn), Value, dt750_089.C_FraRHColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_FraRH(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRHColumn), dt750_089.C_FraRHColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Numero Riquadro L
        Public Property C_Num_RL() As Long
            Get
                ' The box counts for L, M, O (I), O (II), W and P are Long, wider than the Short
                ' row number. They are read with GetFieldlong, which accepts the negative-value
                ' flag.
                Return GetFieldlong(Me(dt750_089.C_Num_RLColumn), dt750_089.C_Num_RLColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_089.C_Num_RLColumn), Value, dt750_089.C_Num_RLColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The plain C_Num_RL getter is this call with bolNegative set to False.
        ''' </summary>
        Public ReadOnly Property C_Num_RL(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RLColumn), dt750_089.C_Num_RLColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Riquadro L
        Public Property C_RL() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RLColumn), dt750_089.C_RLColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_RLColumn), Value, dt750_089.C_RLColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_RL(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RLColumn), dt750_089.C_RLColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Importo Frazione Riquadro L
        Public Property C_FraRL() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRLColumn), dt750_089.C_FraRLColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_FraRLColumn), Value, dt750_089.C_FraRLColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_FraRL(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRLColumn), dt750_089.C_FraRLColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Numero Riquadro M
        Public Property C_Num_RM() As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RMColumn), dt750_089.C_Num_RMColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_089.C_Num_RMColumn), Value, dt750_089.C_Num_RMColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_Num_RM(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RMColumn), dt750_089.C_Num_RMColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Riquadro M
        Public Property C_RM() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RMColumn), dt750_089.C_RMColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_RMColumn), Value, dt750_089.C_RMColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_RM(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RMColumn), dt750_089.C_RMColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Importo Frazione Riquadro M
        Public Property C_FraRM() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRMColumn), dt750_089.C_FraRMColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_FraRMColumn), Value, dt750_089.C_FraRMColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_FraRM(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRMColumn), dt750_089.C_FraRMColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* NUMERO riquadro O (I)
        Public Property C_Num_RO_I() As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RO_IColumn), dt750_089.C_Num_RO_IColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_089.C_Num_RO_IColumn), Value, dt750_089.C_Num_RO_IColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_Num_RO_I(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RO_IColumn), dt750_089.C_Num_RO_IColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Riquadro O (I)
        Public Property C_RO_I() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RO_IColumn), dt750_089.C_RO_IColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_RO_IColumn), Value, dt750_089.C_RO_IColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_RO_I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RO_IColumn), dt750_089.C_RO_IColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Importo Frazione riquadro O (I)
        Public Property C_FraRO_I() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRO_IColumn), dt750_089.C_FraRO_IColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_FraRO_IColumn), Value, dt750_089.C_FraRO_IColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_FraRO_I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRO_IColumn), dt750_089.C_FraRO_IColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* NUMERO riquadro O (II)
        Public Property C_Num_RO_II() As Long
            Get
                ' Second instance of box O. It mirrors the O (I) accessors column for column, so a
                ' change to one pair usually needs the same change in the other.
                Return GetFieldlong(Me(dt750_089.C_Num_RO_IIColumn), dt750_089.C_Num_RO_IIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_089.C_Num_RO_IIColumn), Value, dt750_089.C_Num_RO_IIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_Num_RO_II(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RO_IIColumn), dt750_089.C_Num_RO_IIColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Riquadro O (II)
        Public Property C_RO_II() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RO_IIColumn), dt750_089.C_RO_IIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_RO_IIColumn), Value, dt750_089.C_RO_IIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_RO_II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RO_IIColumn), dt750_089.C_RO_IIColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Importo Frazione riquadro O (II)
        Public Property C_FraRO_II() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRO_IIColumn), dt750_089.C_FraRO_IIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_FraRO_IIColumn), Value, dt750_089.C_FraRO_IIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_FraRO_II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRO_IIColumn), dt750_089.C_FraRO_IIColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* NUMERO Riquadro W
        Public Property C_Num_RW() As Long
            Get
                ' Box W sits between O and P in this row, as listed. Adding a box means repeating
                ' the same three property pairs: count, amount and fraction.
                Return GetFieldlong(Me(dt750_089.C_Num_RWColumn), dt750_089.C_Num_RWColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_089.C_Num_RWColumn), Value, dt750_089.C_Num_RWColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_Num_RW(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RWColumn), dt750_089.C_Num_RWColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Riquadro W
        Public Property C_RW() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RWColumn), dt750_089.C_RWColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_RWColumn), Value, dt750_089.C_RWColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_RW(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RWColumn), dt750_089.C_RWColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Importo Frazione Riquadro W
        Public Property C_FraRW() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRWColumn), dt750_089.C_FraRWColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_FraRWColumn), Value, dt750_089.C_FraRWColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_FraRW(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRWColumn), dt750_089.C_FraRWColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* NUMERO Riquadro P
        Public Property C_Num_RP() As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RPColumn), dt750_089.C_Num_RPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_089.C_Num_RPColumn), Value, dt750_089.C_Num_RPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_Num_RP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RPColumn), dt750_089.C_Num_RPColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Riquadro P
        Public Property C_RP() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RPColumn), dt750_089.C_RPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_RPColumn), Value, dt750_089.C_RPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_RP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RPColumn), dt750_089.C_RPColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Importo Frazione Riquadro P
        Public Property C_FraRP() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRPColumn), dt750_089.C_FraRPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_FraRPColumn), Value, dt750_089.C_FraRPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_FraRP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRPColumn), dt750_089.C_FraRPColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Riquadro Totale
        Public Property C_Totale() As Decimal
            Get
                ' The total has bridator own column and nothing in this row sums the boxes. Setting a
                ' box amount or fraction leaves this value unchanged until it is set here.
                Return GetFieldDec(Me(dt750_089.C_TotaleColumn), dt750_089.C_TotaleColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_TotaleColumn), Value, dt750_089.C_TotaleColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The total keeps the same negative-value read option as the single boxes. Both getters
        ''' read the one C_Totale column.
        ''' </summary>
        Public ReadOnly Property C_Totale(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_TotaleColumn), dt750_089.C_TotaleColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Numero Modulo
        Public Property D_ACNumMod() As Short
            Get
                ' The module number follows the same Short pattern as C_Num_RH, so it has no
                ' negative-value overload.
                Return GetFieldShort(Me(dt750_089.D_ACNumModColumn), dt750_089.D_ACNumModColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The module number is written with the same SetField call as the amounts. Only
                ' the declared type, Short, differs.
                SetField(Me(dt750_089.D_ACNumModColumn), Value, dt750_089.D_ACNumModColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
