Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_006Row
        Inherits DataRowBase

        ''' <summary>
        ''' This property is read-only, so Oltre5D10 cannot be assigned through it. Pass False
        ''' for the stored sign and True for the reversed one.
        ''' </summary>
        Public ReadOnly Property Oltre5D10(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D10Column), Me.dtBIL_006.Oltre5D10Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each amount has two forms that share one column: a read-write property with no
        ''' argument and a read-only overload taking bolNegative. A value set through D11 is the
        ''' same value D11(True) later returns with bridator sign reversed.
        ''' </summary>
        Public Property D11() As Int64
            Get
                ' The parameterless getter always passes False, so it returns the stored sign.
                ' Only the overload taking the flag can reverse it.
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D11Column), Me.dtBIL_006.D11Column.ColumnName, False)
            End Get
            Set(value As Int64)
                ' The current cell is read through the row indexer before SetField is called.
                ' Assigning to a row in the Deleted state therefore throws from ADO.NET before
                ' the new value reaches SetField.
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.D11Column), value, Me.dtBIL_006.D11Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload only reads; writes go through the parameterless D11. With True the
        ''' amount comes back with bridator sign reversed, so a stored 1500 reads as -1500. With
        ''' False it returns what D11 returns.
        ''' </summary>
        Public ReadOnly Property D11(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D11Column), Me.dtBIL_006.D11Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' VarD11 is read and written on bridator own column. This accessor does not derive it from
        ''' D11.
        ''' </summary>
        Public Property VarD11() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD11Column), Me.dtBIL_006.VarD11Column.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.VarD11Column), value, Me.dtBIL_006.VarD11Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' With True the change comes back reversed, so a stored -200 reads as 200.
        ''' </summary>
        Public ReadOnly Property VarD11(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD11Column), Me.dtBIL_006.VarD11Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EntroD11, OltreD11 and Oltre5D11 each map to their own column. Nothing in these
        ''' accessors checks them against the D11 total, so any rule tying them together has to
        ''' be enforced by the caller.
        ''' </summary>
        Public Property EntroD11() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD11Column), Me.dtBIL_006.EntroD11Column.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.EntroD11Column), value, Me.dtBIL_006.EntroD11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EntroD11(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD11Column), Me.dtBIL_006.EntroD11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OltreD11() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD11Column), Me.dtBIL_006.OltreD11Column.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.OltreD11Column), value, Me.dtBIL_006.OltreD11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property OltreD11(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD11Column), Me.dtBIL_006.OltreD11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Oltre5D11() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D11Column), Me.dtBIL_006.Oltre5D11Column.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.Oltre5D11Column), value, Me.dtBIL_006.Oltre5D11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Oltre5D11(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D11Column), Me.dtBIL_006.Oltre5D11Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The D11b group repeats the D11 layout on bridator own columns, D11bColumn and the
        ''' matching Var, Entro, Oltre and Oltre5 columns. None of them points at a D11 column.
        ''' </summary>
        Public Property D11b() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D11bColumn), Me.dtBIL_006.D11bColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.D11bColumn), value, Me.dtBIL_006.D11bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property D11b(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D11bColumn), Me.dtBIL_006.D11bColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarD11b() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD11bColumn), Me.dtBIL_006.VarD11bColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.VarD11bColumn), value, Me.dtBIL_006.VarD11bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarD11b(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD11bColumn), Me.dtBIL_006.VarD11bColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EntroD11b() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD11bColumn), Me.dtBIL_006.EntroD11bColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.EntroD11bColumn), value, Me.dtBIL_006.EntroD11bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EntroD11b(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD11bColumn), Me.dtBIL_006.EntroD11bColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OltreD11b() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD11bColumn), Me.dtBIL_006.OltreD11bColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.OltreD11bColumn), value, Me.dtBIL_006.OltreD11bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property OltreD11b(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD11bColumn), Me.dtBIL_006.OltreD11bColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Oltre5D11b() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D11bColumn), Me.dtBIL_006.Oltre5D11bColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.Oltre5D11bColumn), value, Me.dtBIL_006.Oltre5D11bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Oltre5D11b(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D11bColumn), Me.dtBIL_006.Oltre5D11bColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' D12 follows the same pattern: a read-write Int64 property paired with a read-only
        ''' overload that takes the sign flag.
        ''' </summary>
        Public Property D12() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D12Column), Me.dtBIL_006.D12Column.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.D12Column), value, Me.dtBIL_006.D12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property D12(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D12Column), Me.dtBIL_006.D12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarD12() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD12Column), Me.dtBIL_006.VarD12Column.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.VarD12Column), value, Me.dtBIL_006.VarD12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarD12(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD12Column), Me.dtBIL_006.VarD12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EntroD12() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD12Column), Me.dtBIL_006.EntroD12Column.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.EntroD12Column), value, Me.dtBIL_006.EntroD12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EntroD12(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD12Column), Me.dtBIL_006.EntroD12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OltreD12() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD12Column), Me.dtBIL_006.OltreD12Column.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.OltreD12Column), value, Me.dtBIL_006.OltreD12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property OltreD12(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD12Column), Me.dtBIL_006.OltreD12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Oltre5D12() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D12Column), Me.dtBIL_006.Oltre5D12Column.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.Oltre5D12Column), value, Me.dtBIL_006.Oltre5D12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Oltre5D12(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D12Column), Me.dtBIL_006.Oltre5D12Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' D12DaContab and D12DaImposte are the only Decimal amounts in this row. They go
        ''' through GetFieldDec and SetField(Of Decimal), while every other amount here is Int64
        ''' and goes through GetFieldlong. Changing a column's type means changing the getter
        ''' helper, the SetField type argument and both overloads together.
        ''' </summary>
        Public Property D12DaContab() As Decimal
            Get
                ' GetFieldDec receives False here, so this form returns the Decimal with bridator
                ' stored sign.
                Return Me.GetFieldDec(Me(Me.dtBIL_006.D12DaContabColumn), Me.dtBIL_006.D12DaContabColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dtBIL_006.D12DaContabColumn), value, Me.dtBIL_006.D12DaContabColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property D12DaContab(ByVal bolNegative As Boolean) As Decimal
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldDec(Me(Me.dtBIL_006.D12DaContabColumn), Me.dtBIL_006.D12DaContabColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Like D12DaContab, this amount is Decimal. Assigning it to an Int64 needs an explicit
        ''' conversion, or is rounded when Option Strict is Off, so any fractional part is lost.
        ''' </summary>
        Public Property D12DaImposte() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_006.D12DaImposteColumn), Me.dtBIL_006.D12DaImposteColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dtBIL_006.D12DaImposteColumn), value, Me.dtBIL_006.D12DaImposteColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property D12DaImposte(ByVal bolNegative As Boolean) As Decimal
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldDec(Me(Me.dtBIL_006.D12DaImposteColumn), Me.dtBIL_006.D12DaImposteColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' D13 follows the same pattern as D11 and D12, with one column for each of the total,
        ''' the change and the three maturity amounts.
        ''' </summary>
        Public Property D13() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D13Column), Me.dtBIL_006.D13Column.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.D13Column), value, Me.dtBIL_006.D13Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property D13(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D13Column), Me.dtBIL_006.D13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarD13() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD13Column), Me.dtBIL_006.VarD13Column.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.VarD13Column), value, Me.dtBIL_006.VarD13Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarD13(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VarD13Column), Me.dtBIL_006.VarD13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EntroD13() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD13Column), Me.dtBIL_006.EntroD13Column.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.EntroD13Column), value, Me.dtBIL_006.EntroD13Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EntroD13(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroD13Column), Me.dtBIL_006.EntroD13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OltreD13() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD13Column), Me.dtBIL_006.OltreD13Column.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.OltreD13Column), value, Me.dtBIL_006.OltreD13Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property OltreD13(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreD13Column), Me.dtBIL_006.OltreD13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Oltre5D13() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D13Column), Me.dtBIL_006.Oltre5D13Column.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.Oltre5D13Column), value, Me.dtBIL_006.Oltre5D13Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Oltre5D13(ByVal bolNegative As Boolean) As Int64
            Get
                'Restituiscono errore in cast tipo di dato se lasciate senza parametro!!!
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5D13Column), Me.dtBIL_006.Oltre5D13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property D14() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.D14Column), Me.dtBIL_006.D14Column.ColumnName, False)
            End Get
            Set(value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.D14Column), value, Me.dtBIL_006.D14Column.ColumnName)
            End Set
        End Property

    End Class

End Class
