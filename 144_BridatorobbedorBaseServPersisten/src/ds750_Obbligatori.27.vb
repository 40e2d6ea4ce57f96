Imports Bridator.Framework.Base

Partial Public Class ds750_Obbligatori
    Inherits Serv_DefBase.DataSetBase

    Partial Public Class _750_034Row
        Inherits Serv_DefBase.DataRowBase
        'StartFold

        ''' <summary>
        ''' Every accessor below reaches bridator column through dt750_034, so that field must refer to
        ''' this row's _750_034DataTable before any property is read or written. Acc2IrapP appears
        ''' here only in the read-only form, so callers must supply bolNegative.
        ''' </summary>
        Public ReadOnly Property [Acc2IrapP](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc2IrapPColumn), dt750_034.Acc2IrapPColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each amount is a pair of overloads: this read/write one and a read-only one that takes
        ''' bolNegative. This getter passes False, so Acc2EticaP and Acc2EticaP(False) return the
        ''' same value.
        ''' </summary>
        Public Property [Acc2EticaP]() As System.Decimal
            Get
                ' The column object picks the cell and bridator ColumnName goes along as a separate
                ' argument. When copying this pattern, take both arguments from the same column.
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc2EticaPColumn), dt750_034.Acc2EticaPColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                ' The value goes to SetField as given, with no sign flag, whatever flag is used
                ' when reading. Writes are possible only through this parameterless overload.
                Me.SetField(Me.Item(dt750_034.Acc2EticaPColumn), value, dt750_034.Acc2EticaPColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' bolNegative is passed unchanged to GetFieldDec. It is the only argument that differs
        ''' from the parameterless getter above.
        ''' </summary>
        Public ReadOnly Property [Acc2EticaP](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc2EticaPColumn), dt750_034.Acc2EticaPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [Tot2AccP]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Tot2AccPColumn), dt750_034.Tot2AccPColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.Tot2AccPColumn), value, dt750_034.Tot2AccPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [Tot2AccP](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Tot2AccPColumn), dt750_034.Tot2AccPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotCreDimIIP]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotCreDimIIPColumn), dt750_034.TotCreDimIIPColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotCreDimIIPColumn), value, dt750_034.TotCreDimIIPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotCreDimIIP](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotCreDimIIPColumn), dt750_034.TotCreDimIIPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotVersIIP]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersIIPColumn), dt750_034.TotVersIIPColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotVersIIPColumn), value, dt750_034.TotVersIIPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotVersIIP](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersIIPColumn), dt750_034.TotVersIIPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotVersP]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersPColumn), dt750_034.TotVersPColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotVersPColumn), value, dt750_034.TotVersPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotVersP](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersPColumn), dt750_034.TotVersPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [SalIrapD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.SalIrapDColumn), dt750_034.SalIrapDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.SalIrapDColumn), value, dt750_034.SalIrapDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [SalIrapD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.SalIrapDColumn), dt750_034.SalIrapDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [Acc1IrapD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc1IrapDColumn), dt750_034.Acc1IrapDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.Acc1IrapDColumn), value, dt750_034.Acc1IrapDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [Acc1IrapD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc1IrapDColumn), dt750_034.Acc1IrapDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [IvaParD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.IvaParDColumn), dt750_034.IvaParDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.IvaParDColumn), value, dt750_034.IvaParDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [IvaParD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.IvaParDColumn), dt750_034.IvaParDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [IvaStuD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.IvaStuDColumn), dt750_034.IvaStuDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.IvaStuDColumn), value, dt750_034.IvaStuDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [IvaStuD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.IvaStuDColumn), dt750_034.IvaStuDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotMagStudiD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotMagStudiDColumn), dt750_034.TotMagStudiDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotMagStudiDColumn), value, dt750_034.TotMagStudiDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotMagStudiD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotMagStudiDColumn), dt750_034.TotMagStudiDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [SalAltreImpD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.SalAltreImpDColumn), dt750_034.SalAltreImpDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.SalAltreImpDColumn), value, dt750_034.SalAltreImpDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [SalAltreImpD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.SalAltreImpDColumn), dt750_034.SalAltreImpDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotSalD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotSalDColumn), dt750_034.TotSalDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotSalDColumn), value, dt750_034.TotSalDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotSalD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotSalDColumn), dt750_034.TotSalDColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' TotCreDimID, TotCreDimIID and TotCreDimIIP differ only by letters in their suffix and
        ''' each maps to bridator own column. Check the column reference on every line of the pair when
        ''' editing one of them.
        ''' </summary>
        Public Property [TotCreDimID]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotCreDimIDColumn), dt750_034.TotCreDimIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotCreDimIDColumn), value, dt750_034.TotCreDimIDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotCreDimID](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotCreDimIDColumn), dt750_034.TotCreDimIDColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' TotVersID, TotVersIID, TotVersD and their P counterparts are separate columns with
        ''' near-identical names. A wrong column here still compiles and silently reads or writes
        ''' the wrong amount.
        ''' </summary>
        Public Property [TotVersID]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersIDColumn), dt750_034.TotVersIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotVersIDColumn), value, dt750_034.TotVersIDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotVersID](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersIDColumn), dt750_034.TotVersIDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [Acc2IrapD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc2IrapDColumn), dt750_034.Acc2IrapDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.Acc2IrapDColumn), value, dt750_034.Acc2IrapDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [Acc2IrapD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc2IrapDColumn), dt750_034.Acc2IrapDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [Acc2EticaD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc2EticaDColumn), dt750_034.Acc2EticaDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.Acc2EticaDColumn), value, dt750_034.Acc2EticaDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [Acc2EticaD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc2EticaDColumn), dt750_034.Acc2EticaDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [Tot2AccD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Tot2AccDColumn), dt750_034.Tot2AccDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.Tot2AccDColumn), value, dt750_034.Tot2AccDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [Tot2AccD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Tot2AccDColumn), dt750_034.Tot2AccDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotCreDimIID]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotCreDimIIDColumn), dt750_034.TotCreDimIIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotCreDimIIDColumn), value, dt750_034.TotCreDimIIDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotCreDimIID](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotCreDimIIDColumn), dt750_034.TotCreDimIIDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotVersIID]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersIIDColumn), dt750_034.TotVersIIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotVersIIDColumn), value, dt750_034.TotVersIIDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotVersIID](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersIIDColumn), dt750_034.TotVersIIDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotVersD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersDColumn), dt750_034.TotVersDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotVersDColumn), value, dt750_034.TotVersDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotVersD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersDColumn), dt750_034.TotVersDColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The remaining fields are strings read through GetFieldString, which takes no sign flag,
        ''' so they have no bolNegative overload.
        ''' </summary>
        Public Property [SaldoDebCred]() As System.String
            Get
                Return Me.GetFieldString(Me.Item(dt750_034.SaldoDebCredColumn), dt750_034.SaldoDebCredColumn.ColumnName)
            End Get
            Set(ByVal value As System.String)
                Me.SetField(Me.Item(dt750_034.SaldoDebCredColumn), value, dt750_034.SaldoDebCredColumn.ColumnName)
            End Set
        End Property
        Public Property [Iva_No241]() As System.String
            Get
                Return Me.GetFieldString(Me.Item(dt750_034.Iva_No241Column), dt750_034.Iva_No241Column.ColumnName)
            End Get
            Set(ByVal value As System.String)
                Me.SetField(Me.Item(dt750_034.Iva_No241Column), value, dt750_034.Iva_No241Column.ColumnName)
            End Set
        End Property
        Public Property [Iva_NoVistoConf]() As System.String
            Get
                Return Me.GetFieldString(Me.Item(dt750_034.Iva_NoVistoConfColumn), dt750_034.Iva_NoVistoConfColumn.ColumnName)
            End Get
            Set(ByVal value As System.String)
                Me.SetField(Me.Item(dt750_034.Iva_NoVistoConfColumn), value, dt750_034.Iva_NoVistoConfColumn.ColumnName)
            End Set
        End Property
        'EndFold
    End Class

End Class
