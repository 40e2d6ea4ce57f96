Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase


    Partial Public Class _BIL_006Row
        Inherits DataRowBase

        ''' <summary>
        ''' Plain reader and writer for the VarD7 amount. The getter always passes False as the sign
        ''' flag, and the parameterized overload below lets the caller choose. Every amount in this
        ''' row follows the same pair of accessors.
        ''' </summary>
        Public Property VarD7 As Long
            Get
                ' The column object indexes the row and bridator ColumnName is passed separately. Both
                ' come from the same column, so renaming a column in the table changes the name
                ' GetFieldlong receives without touching this line.
                Return Me.GetFieldlong(Me(dtBIL_006.VarD7Column), dtBIL_006.VarD7Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Me(column) is evaluated before SetField runs, so the current value is read
                ' first. On a row in the Deleted state ADO.NET throws at that read, and the new
                ' value is never written.
                Me.SetField(Me(dtBIL_006.VarD7Column), value, dtBIL_006.VarD7Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Reads the same column as the plain property, with the Boolean handed straight to
        ''' GetFieldlong as bridator third argument. Passing False gives exactly what the plain getter
        ''' returns. It is read-only, so every write goes through the parameterless property.
        ''' </summary>
        Public ReadOnly Property VarD7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.VarD7Column), dtBIL_006.VarD7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EntroD7Leas As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.EntroD7LeasColumn), dtBIL_006.EntroD7LeasColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.EntroD7LeasColumn), value, dtBIL_006.EntroD7LeasColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property EntroD7Leas(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.EntroD7LeasColumn), dtBIL_006.EntroD7LeasColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EntroD7Altri As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.EntroD7AltriColumn), dtBIL_006.EntroD7AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.EntroD7AltriColumn), value, dtBIL_006.EntroD7AltriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property EntroD7Altri(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.EntroD7AltriColumn), dtBIL_006.EntroD7AltriColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EntroD7 lives in bridator own column next to EntroD7Leas and EntroD7Altri. Each setter writes
        ''' one column only, so nothing here keeps the three in step, and a caller that changes one
        ''' part must set the others itself.
        ''' </summary>
        Public Property EntroD7 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.EntroD7Column), dtBIL_006.EntroD7Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.EntroD7Column), value, dtBIL_006.EntroD7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property EntroD7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.EntroD7Column), dtBIL_006.EntroD7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OltreD7Leas As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.OltreD7LeasColumn), dtBIL_006.OltreD7LeasColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.OltreD7LeasColumn), value, dtBIL_006.OltreD7LeasColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property OltreD7Leas(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.OltreD7LeasColumn), dtBIL_006.OltreD7LeasColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OltreD7Altri As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.OltreD7AltriColumn), dtBIL_006.OltreD7AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.OltreD7AltriColumn), value, dtBIL_006.OltreD7AltriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property OltreD7Altri(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.OltreD7AltriColumn), dtBIL_006.OltreD7AltriColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' As with the within-year group, OltreD7 is stored apart from OltreD7Leas and
        ''' OltreD7Altri. Writing one of them leaves the other two untouched.
        ''' </summary>
        Public Property OltreD7 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.OltreD7Column), dtBIL_006.OltreD7Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.OltreD7Column), value, dtBIL_006.OltreD7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property OltreD7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.OltreD7Column), dtBIL_006.OltreD7Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The beyond-five-years amount is a separate column and is not derived from OltreD7 here.
        ''' Setting OltreD7 leaves Oltre5D7 unchanged, and the reverse holds too.
        ''' </summary>
        Public Property Oltre5D7 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.Oltre5D7Column), dtBIL_006.Oltre5D7Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.Oltre5D7Column), value, dtBIL_006.Oltre5D7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Oltre5D7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.Oltre5D7Column), dtBIL_006.Oltre5D7Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From D8 on, each group opens with a base amount (D8, D9, D10) followed by bridator variation
        ''' and term columns, and has no Leas or Altri split. Code that walks the groups cannot
        ''' assume the D7 layout.
        ''' </summary>
        Public Property D8 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.D8Column), dtBIL_006.D8Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.D8Column), value, dtBIL_006.D8Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property D8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.D8Column), dtBIL_006.D8Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' VarD8 is stored, not computed from D8. Changing D8 leaves the variation as it was until
        ''' a caller sets it.
        ''' </summary>
        Public Property VarD8 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.VarD8Column), dtBIL_006.VarD8Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.VarD8Column), value, dtBIL_006.VarD8Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarD8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.VarD8Column), dtBIL_006.VarD8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EntroD8 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.EntroD8Column), dtBIL_006.EntroD8Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.EntroD8Column), value, dtBIL_006.EntroD8Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property EntroD8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.EntroD8Column), dtBIL_006.EntroD8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OltreD8 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.OltreD8Column), dtBIL_006.OltreD8Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.OltreD8Column), value, dtBIL_006.OltreD8Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property OltreD8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.OltreD8Column), dtBIL_006.OltreD8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Oltre5D8 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.Oltre5D8Column), dtBIL_006.Oltre5D8Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.Oltre5D8Column), value, dtBIL_006.Oltre5D8Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Oltre5D8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.Oltre5D8Column), dtBIL_006.Oltre5D8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property D9 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.D9Column), dtBIL_006.D9Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.D9Column), value, dtBIL_006.D9Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property D9(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.D9Column), dtBIL_006.D9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarD9 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.VarD9Column), dtBIL_006.VarD9Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.VarD9Column), value, dtBIL_006.VarD9Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarD9(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.VarD9Column), dtBIL_006.VarD9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EntroD9 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.EntroD9Column), dtBIL_006.EntroD9Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.EntroD9Column), value, dtBIL_006.EntroD9Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property EntroD9(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.EntroD9Column), dtBIL_006.EntroD9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OltreD9 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.OltreD9Column), dtBIL_006.OltreD9Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.OltreD9Column), value, dtBIL_006.OltreD9Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property OltreD9(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.OltreD9Column), dtBIL_006.OltreD9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Oltre5D9 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.Oltre5D9Column), dtBIL_006.Oltre5D9Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.Oltre5D9Column), value, dtBIL_006.Oltre5D9Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Oltre5D9(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.Oltre5D9Column), dtBIL_006.Oltre5D9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property D10 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.D10Column), dtBIL_006.D10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.D10Column), value, dtBIL_006.D10Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property D10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.D10Column), dtBIL_006.D10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarD10 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.VarD10Column), dtBIL_006.VarD10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.VarD10Column), value, dtBIL_006.VarD10Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarD10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.VarD10Column), dtBIL_006.VarD10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EntroD10 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.EntroD10Column), dtBIL_006.EntroD10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.EntroD10Column), value, dtBIL_006.EntroD10Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property EntroD10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.EntroD10Column), dtBIL_006.EntroD10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OltreD10 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.OltreD10Column), dtBIL_006.OltreD10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.OltreD10Column), value, dtBIL_006.OltreD10Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property OltreD10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.OltreD10Column), dtBIL_006.OltreD10Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Unlike every other amount in this row, Oltre5D10 has no Boolean overload. Every read of
        ''' it through this class passes False to GetFieldlong, so a caller that needs the other
        ''' sign handling has no accessor here for it.
        ''' </summary>
        Public Property Oltre5D10 As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.Oltre5D10Column), dtBIL_006.Oltre5D10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dtBIL_006.Oltre5D10Column), value, dtBIL_006.Oltre5D10Column.ColumnName)
            End Set
        End Property

    End Class

End Class
