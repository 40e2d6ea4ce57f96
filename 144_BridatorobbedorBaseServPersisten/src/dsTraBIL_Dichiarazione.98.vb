Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_008Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each field comes as a pair: this read/write property and a read-only overload that takes
        ''' bolNegative. Only this form has a setter, so every write goes through it with the value
        ''' as given. The overload only offers another way to read the value.
        ''' </summary>
        Public Property ImpIres() As Long
            Get
                ' Passing False fixes the plain reading, so ImpIres and ImpIres(False) always
                ' return the same value. The same holds for every other pair in this class.
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpIresColumn), dtBIL_008.ImpIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The cell and the column name must come from the same column. A copied accessor
                ' that changes one reference but not the other would pair one column's value with
                ' another column's name.
                MyBase.SetField(MyBase.Item(dtBIL_008.ImpIresColumn), Value, dtBIL_008.ImpIresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The flag goes to GetFieldlong unchanged, so the caller chooses how to read the field on
        ''' each call. There is no setter here, so a value read with True has no matching write path
        ''' through this overload.
        ''' </summary>
        Public ReadOnly Property ImpIres(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpIresColumn), dtBIL_008.ImpIresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SalIrap() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.SalIrapColumn), dtBIL_008.SalIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.SalIrapColumn), Value, dtBIL_008.SalIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.SalIrapColumn), dtBIL_008.SalIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The rate is the only Decimal field in this row; every other figure is a Long read
        ''' through GetFieldlong. Moving it to Long, or to GetFieldlong, would drop bridator fractional
        ''' part, so a rate with decimals would no longer round-trip.
        ''' </summary>
        Public Property AliqIrap() As Decimal
            Get
                ' GetFieldDec is the Decimal counterpart used only by this field. It takes the
                ' same False default as the Long getters, so AliqIrap equals AliqIrap(False).
                Return MyBase.GetFieldDec(MyBase.Item(dtBIL_008.AliqIrapColumn), dtBIL_008.AliqIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(MyBase.Item(dtBIL_008.AliqIrapColumn), Value, dtBIL_008.AliqIrapColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same read option as the Long fields, applied to a rate. Callers must not mix readings
        ''' taken with True and False when comparing rates.
        ''' </summary>
        Public ReadOnly Property AliqIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dtBIL_008.AliqIrapColumn), dtBIL_008.AliqIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property OnFiscIrap() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.OnFiscIrapColumn), dtBIL_008.OnFiscIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.OnFiscIrapColumn), Value, dtBIL_008.OnFiscIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property OnFiscIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.OnFiscIrapColumn), dtBIL_008.OnFiscIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DiffAumIrap() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.DiffAumIrapColumn), dtBIL_008.DiffAumIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.DiffAumIrapColumn), Value, dtBIL_008.DiffAumIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiffAumIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.DiffAumIrapColumn), dtBIL_008.DiffAumIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DiffDimIrap() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.DiffDimIrapColumn), dtBIL_008.DiffDimIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.DiffDimIrapColumn), Value, dtBIL_008.DiffDimIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiffDimIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.DiffDimIrapColumn), dtBIL_008.DiffDimIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SalIrapDiff() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.SalIrapDiffColumn), dtBIL_008.SalIrapDiffColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.SalIrapDiffColumn), Value, dtBIL_008.SalIrapDiffColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalIrapDiff(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.SalIrapDiffColumn), dtBIL_008.SalIrapDiffColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpIrap() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpIrapColumn), dtBIL_008.ImpIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.ImpIrapColumn), Value, dtBIL_008.ImpIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpIrapColumn), dtBIL_008.ImpIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpIncrIres() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpIncrIresColumn), dtBIL_008.ImpIncrIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.ImpIncrIresColumn), Value, dtBIL_008.ImpIncrIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpIncrIres(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpIncrIresColumn), dtBIL_008.ImpIncrIresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpUtIres() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpUtIresColumn), dtBIL_008.ImpUtIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.ImpUtIresColumn), Value, dtBIL_008.ImpUtIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpUtIres(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpUtIresColumn), dtBIL_008.ImpUtIresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpEscluseIres() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpEscluseIresColumn), dtBIL_008.ImpEscluseIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.ImpEscluseIresColumn), Value, dtBIL_008.ImpEscluseIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpEscluseIres(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpEscluseIresColumn), dtBIL_008.ImpEscluseIresColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The total has bridator own column. This class never computes it from ImpIncrIres, ImpUtIres
        ''' or ImpEscluseIres, so keeping it in line with them is up to whoever sets those fields.
        ''' </summary>
        Public Property TotImpIres() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.TotImpIresColumn), dtBIL_008.TotImpIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.TotImpIresColumn), Value, dtBIL_008.TotImpIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotImpIres(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.TotImpIresColumn), dtBIL_008.TotImpIresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpIncrIrap() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpIncrIrapColumn), dtBIL_008.ImpIncrIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.ImpIncrIrapColumn), Value, dtBIL_008.ImpIncrIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpIncrIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpIncrIrapColumn), dtBIL_008.ImpIncrIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpUtIrap() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpUtIrapColumn), dtBIL_008.ImpUtIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.ImpUtIrapColumn), Value, dtBIL_008.ImpUtIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpUtIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpUtIrapColumn), dtBIL_008.ImpUtIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpEscluseIrap() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpEscluseIrapColumn), dtBIL_008.ImpEscluseIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.ImpEscluseIrapColumn), Value, dtBIL_008.ImpEscluseIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpEscluseIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.ImpEscluseIrapColumn), dtBIL_008.ImpEscluseIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Like TotImpIres, this total is stored, not derived. Setting ImpIncrIrap, ImpUtIrap or
        ''' ImpEscluseIrap here leaves it unchanged.
        ''' </summary>
        Public Property TotImpIrap() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.TotImpIrapColumn), dtBIL_008.TotImpIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.TotImpIrapColumn), Value, dtBIL_008.TotImpIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotImpIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.TotImpIrapColumn), dtBIL_008.TotImpIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Deductions are plain Long values like the taxable figures above. Any sign a caller wants
        ''' to see comes from the bolNegative overloads, not from a separate column.
        ''' </summary>
        Public Property DedIncrIres() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.DedIncrIresColumn), dtBIL_008.DedIncrIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.DedIncrIresColumn), Value, dtBIL_008.DedIncrIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedIncrIres(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.DedIncrIresColumn), dtBIL_008.DedIncrIresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DedUtIres() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.DedUtIresColumn), dtBIL_008.DedUtIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.DedUtIresColumn), Value, dtBIL_008.DedUtIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedUtIres(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.DedUtIresColumn), dtBIL_008.DedUtIresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DedEscluseIres() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.DedEscluseIresColumn), dtBIL_008.DedEscluseIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.DedEscluseIresColumn), Value, dtBIL_008.DedEscluseIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedEscluseIres(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.DedEscluseIresColumn), dtBIL_008.DedEscluseIresColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Stored total for the Ires deductions. It is not recomputed from DedIncrIres, DedUtIres
        ''' or DedEscluseIres when they change.
        ''' </summary>
        Public Property TotDedIres() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.TotDedIresColumn), dtBIL_008.TotDedIresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.TotDedIresColumn), Value, dtBIL_008.TotDedIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotDedIres(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.TotDedIresColumn), dtBIL_008.TotDedIresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DedIncrIrap() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.DedIncrIrapColumn), dtBIL_008.DedIncrIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.DedIncrIrapColumn), Value, dtBIL_008.DedIncrIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedIncrIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.DedIncrIrapColumn), dtBIL_008.DedIncrIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DedUtIrap() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.DedUtIrapColumn), dtBIL_008.DedUtIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_008.DedUtIrapColumn), Value, dtBIL_008.DedUtIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedUtIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_008.DedUtIrapColumn), dtBIL_008.DedUtIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
