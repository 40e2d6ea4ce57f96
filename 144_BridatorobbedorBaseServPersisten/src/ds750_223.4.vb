Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_223
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_223Row
        Inherits DataRowBase

        ''' <summary>
        ''' This is the read-only overload. The caller chooses the flag passed to GetFieldDec, and
        ''' there is no setter here, so this form cannot be used to write the column.
        ''' </summary>
        Public ReadOnly Property N2_Minimo(ByVal bolNegative As Boolean) As Decimal
            Get
                ' Me(column) is the DataRow indexer and reads the current version of the value. On
                ' a deleted row it throws instead of returning the old value.
                Return GetFieldDec(Me(Me.dt750_223.N2_MinimoColumn), Me.dt750_223.N2_MinimoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This plain form reads and writes. Bridator getter is the flagged overload with False fixed,
        ''' so N2_Massimo and N2_Massimo(False) must return the same value. Keep the two getters in
        ''' step if the GetFieldDec arguments change.
        ''' </summary>
        Public Property N2_Massimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N2_MassimoColumn), Me.dt750_223.N2_MassimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                ' Like every setter in this class, this one passes the value to SetField with the
                ' column name. Nothing here checks range or order, so a maximum below the minimum
                ' is stored as given.
                SetField(Me(Me.dt750_223.N2_MassimoColumn), Value, Me.dt750_223.N2_MassimoColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' VB allows this overload beside the plain property because bridator parameter list differs. A
        ''' use with no argument resolves to the plain property above.
        ''' </summary>
        Public ReadOnly Property N2_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N2_MassimoColumn), Me.dt750_223.N2_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Per follows the same pairing: a writable form that reads with False, and a read-only
        ''' form that takes the flag.
        ''' </summary>
        Public Property N2_Per() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N2_PerColumn), Me.dt750_223.N2_PerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N2_PerColumn), Value, Me.dt750_223.N2_PerColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N2_Per(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N2_PerColumn), Me.dt750_223.N2_PerColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' From tier 3 on, each tier has Da, A, Minimo, Massimo and Per. Each one is a writable
        ''' property plus a read-only flagged overload. Adding a field means adding both forms and a
        ''' matching column property on _750_223DataTable.
        ''' </summary>
        Public Property N3_Da() As Decimal
            Get
                ' Da and A are read independently. Nothing in this row requires A to be at or
                ' above Da, or ties one tier's start to the previous tier's end.
                Return GetFieldDec(Me(Me.dt750_223.N3_DaColumn), Me.dt750_223.N3_DaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N3_DaColumn), Value, Me.dt750_223.N3_DaColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N3_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_DaColumn), Me.dt750_223.N3_DaColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N3_A() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_AColumn), Me.dt750_223.N3_AColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N3_AColumn), Value, Me.dt750_223.N3_AColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N3_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_AColumn), Me.dt750_223.N3_AColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N3_Minimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_MinimoColumn), Me.dt750_223.N3_MinimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N3_MinimoColumn), Value, Me.dt750_223.N3_MinimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N3_Minimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_MinimoColumn), Me.dt750_223.N3_MinimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N3_Massimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_MassimoColumn), Me.dt750_223.N3_MassimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N3_MassimoColumn), Value, Me.dt750_223.N3_MassimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N3_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_MassimoColumn), Me.dt750_223.N3_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N3_Per() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_PerColumn), Me.dt750_223.N3_PerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N3_PerColumn), Value, Me.dt750_223.N3_PerColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N3_Per(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_PerColumn), Me.dt750_223.N3_PerColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Tier 4 repeats tier 3's layout field for field. Each property must name bridator own tier's
        ''' column, because the compiler cannot notice a property reading another tier's column.
        ''' </summary>
        Public Property N4_Da() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_DaColumn), Me.dt750_223.N4_DaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N4_DaColumn), Value, Me.dt750_223.N4_DaColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N4_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_DaColumn), Me.dt750_223.N4_DaColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N4_A() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_AColumn), Me.dt750_223.N4_AColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N4_AColumn), Value, Me.dt750_223.N4_AColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N4_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_AColumn), Me.dt750_223.N4_AColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N4_Minimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_MinimoColumn), Me.dt750_223.N4_MinimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N4_MinimoColumn), Value, Me.dt750_223.N4_MinimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N4_Minimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_MinimoColumn), Me.dt750_223.N4_MinimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N4_Massimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_MassimoColumn), Me.dt750_223.N4_MassimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N4_MassimoColumn), Value, Me.dt750_223.N4_MassimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N4_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_MassimoColumn), Me.dt750_223.N4_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N4_Per() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_PerColumn), Me.dt750_223.N4_PerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N4_PerColumn), Value, Me.dt750_223.N4_PerColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N4_Per(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_PerColumn), Me.dt750_223.N4_PerColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Tier 5 uses the same layout. Check that both the getter and the setter use the N5
        ''' column, since a mismatch between them would write one column and read another.
        ''' </summary>
        Public Property N5_Da() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_DaColumn), Me.dt750_223.N5_DaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N5_DaColumn), Value, Me.dt750_223.N5_DaColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N5_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_DaColumn), Me.dt750_223.N5_DaColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N5_A() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_AColumn), Me.dt750_223.N5_AColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N5_AColumn), Value, Me.dt750_223.N5_AColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N5_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_AColumn), Me.dt750_223.N5_AColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N5_Minimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_MinimoColumn), Me.dt750_223.N5_MinimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N5_MinimoColumn), Value, Me.dt750_223.N5_MinimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N5_Minimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_MinimoColumn), Me.dt750_223.N5_MinimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N5_Massimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_MassimoColumn), Me.dt750_223.N5_MassimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N5_MassimoColumn), Value, Me.dt750_223.N5_MassimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N5_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_MassimoColumn), Me.dt750_223.N5_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N5_Per() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_PerColumn), Me.dt750_223.N5_PerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N5_PerColumn), Value, Me.dt750_223.N5_PerColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N5_Per(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_PerColumn), Me.dt750_223.N5_PerColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Tier 6 is the last tier in this row. A further tier needs new columns on the table as
        ''' well as new properties here.
        ''' </summary>
        Public Property N6_Da() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_DaColumn), Me.dt750_223.N6_DaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N6_DaColumn), Value, Me.dt750_223.N6_DaColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N6_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_DaColumn), Me.dt750_223.N6_DaColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N6_A() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_AColumn), Me.dt750_223.N6_AColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N6_AColumn), Value, Me.dt750_223.N6_AColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N6_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_AColumn), Me.dt750_223.N6_AColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N6_Minimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_MinimoColumn), Me.dt750_223.N6_MinimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N6_MinimoColumn), Value, Me.dt750_223.N6_MinimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N6_Minimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_MinimoColumn), Me.dt750_223.N6_MinimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N6_Massimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_MassimoColumn), Me.dt750_223.N6_MassimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N6_MassimoColumn), Value, Me.dt750_223.N6_MassimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N6_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_MassimoColumn), Me.dt750_223.N6_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N6_Per() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_PerColumn), Me.dt750_223.N6_PerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N6_PerColumn), Value, Me.dt750_223.N6_PerColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N6_Per(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_PerColumn), Me.dt750_223.N6_PerColumn.ColumnName, bolNegative)
            End Get
        End Property


    End Class

End Class
