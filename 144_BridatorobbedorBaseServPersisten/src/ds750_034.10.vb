Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_034
    Inherits DataSetBase
    Partial Public Class _750_034Row
        Inherits DataRowBase

        ''' <summary>
        ''' Unlike the other amounts, Acc2IrapP is declared here only as a read-only overload, so
        ''' each read of this column must pass the sign flag explicitly.
        ''' </summary>
        Public ReadOnly Property Acc2IrapP(ByVal bolNegative As Boolean) As Decimal
            Get
                ' The value and the column name passed to GetFieldDec must come from the same
                ' column object. Mixing two columns would pair one field's value with another
                ' field's name.
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc2IrapPColumn), Me.dt750_034.Acc2IrapPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This read/write form and the flagged overload below read the same column. The getter is
        ''' fixed to False, so Acc2EticaP returns what Acc2EticaP(False) returns. A change to the
        ''' column used must be made in both, or the two will disagree.
        ''' </summary>
        Public Property Acc2EticaP() As Decimal
            Get
                ' Passing False keeps this getter identical to the overload called with False.
                ' Callers who need a different sign treatment use the overload.
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc2EticaPColumn), Me.dt750_034.Acc2EticaPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                ' Only reads take the sign flag. The setter hands value to SetField with no flag,
                ' so any sign handling applies on the read side alone.
                MyBase.SetField(MyBase.Item(Me.dt750_034.Acc2EticaPColumn), value, Me.dt750_034.Acc2EticaPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic allows the read/write and read-only properties to share one name because
        ''' their parameter lists differ. Removing either one changes which call sites compile.
        ''' </summary>
        Public ReadOnly Property Acc2EticaP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc2EticaPColumn), Me.dt750_034.Acc2EticaPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Every amount from here on repeats one pattern: a read/write property fixed to False,
        ''' plus a read-only overload taking the flag. A new amount column should copy both halves
        ''' and use the matching column in all three calls.
        ''' </summary>
        Public Property Tot2AccP() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Tot2AccPColumn), Me.dt750_034.Tot2AccPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.Tot2AccPColumn), value, Me.dt750_034.Tot2AccPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Tot2AccP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Tot2AccPColumn), Me.dt750_034.Tot2AccPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCreDimIIP() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotCreDimIIPColumn), Me.dt750_034.TotCreDimIIPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotCreDimIIPColumn), value, Me.dt750_034.TotCreDimIIPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCreDimIIP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotCreDimIIPColumn), Me.dt750_034.TotCreDimIIPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersIIP() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersIIPColumn), Me.dt750_034.TotVersIIPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotVersIIPColumn), value, Me.dt750_034.TotVersIIPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersIIP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersIIPColumn), Me.dt750_034.TotVersIIPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersP() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersPColumn), Me.dt750_034.TotVersPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotVersPColumn), value, Me.dt750_034.TotVersPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersPColumn), Me.dt750_034.TotVersPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From here the columns carry the D suffix and follow the same pairing as the P columns
        ''' above. Each D property uses bridator own column object, so writing a P amount leaves bridator D
        ''' counterpart untouched.
        ''' </summary>
        Public Property SalIrapD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.SalIrapDColumn), Me.dt750_034.SalIrapDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.SalIrapDColumn), value, Me.dt750_034.SalIrapDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalIrapD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.SalIrapDColumn), Me.dt750_034.SalIrapDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1IrapD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc1IrapDColumn), Me.dt750_034.Acc1IrapDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.Acc1IrapDColumn), value, Me.dt750_034.Acc1IrapDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc1IrapD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc1IrapDColumn), Me.dt750_034.Acc1IrapDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaParD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.IvaParDColumn), Me.dt750_034.IvaParDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.IvaParDColumn), value, Me.dt750_034.IvaParDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IvaParD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.IvaParDColumn), Me.dt750_034.IvaParDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStuD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.IvaStuDColumn), Me.dt750_034.IvaStuDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.IvaStuDColumn), value, Me.dt750_034.IvaStuDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IvaStuD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.IvaStuDColumn), Me.dt750_034.IvaStuDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotMagStudiD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotMagStudiDColumn), Me.dt750_034.TotMagStudiDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotMagStudiDColumn), value, Me.dt750_034.TotMagStudiDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotMagStudiD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotMagStudiDColumn), Me.dt750_034.TotMagStudiDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalAltreImpD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.SalAltreImpDColumn), Me.dt750_034.SalAltreImpDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.SalAltreImpDColumn), value, Me.dt750_034.SalAltreImpDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalAltreImpD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.SalAltreImpDColumn), Me.dt750_034.SalAltreImpDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotSalD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotSalDColumn), Me.dt750_034.TotSalDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotSalDColumn), value, Me.dt750_034.TotSalDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotSalD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotSalDColumn), Me.dt750_034.TotSalDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCreDimID() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotCreDimIDColumn), Me.dt750_034.TotCreDimIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotCreDimIDColumn), value, Me.dt750_034.TotCreDimIDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCreDimID(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotCreDimIDColumn), Me.dt750_034.TotCreDimIDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersID() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersIDColumn), Me.dt750_034.TotVersIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotVersIDColumn), value, Me.dt750_034.TotVersIDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersID(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersIDColumn), Me.dt750_034.TotVersIDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2IrapD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc2IrapDColumn), Me.dt750_034.Acc2IrapDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.Acc2IrapDColumn), value, Me.dt750_034.Acc2IrapDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2IrapD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc2IrapDColumn), Me.dt750_034.Acc2IrapDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2EticaD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc2EticaDColumn), Me.dt750_034.Acc2EticaDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.Acc2EticaDColumn), value, Me.dt750_034.Acc2EticaDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2EticaD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc2EticaDColumn), Me.dt750_034.Acc2EticaDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Tot2AccD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Tot2AccDColumn), Me.dt750_034.Tot2AccDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.Tot2AccDColumn), value, Me.dt750_034.Tot2AccDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Tot2AccD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Tot2AccDColumn), Me.dt750_034.Tot2AccDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCreDimIID() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotCreDimIIDColumn), Me.dt750_034.TotCreDimIIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotCreDimIIDColumn), value, Me.dt750_034.TotCreDimIIDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCreDimIID(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotCreDimIIDColumn), Me.dt750_034.TotCreDimIIDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersIID() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersIIDColumn), Me.dt750_034.TotVersIIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotVersIIDColumn), value, Me.dt750_034.TotVersIIDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersIID(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersIIDColumn), Me.dt750_034.TotVersIIDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersDColumn), Me.dt750_034.TotVersDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotVersDColumn), value, Me.dt750_034.TotVersDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersDColumn), Me.dt750_034.TotVersDColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The three text flags read through GetFieldString, which takes no sign flag, so each has
        ''' only the read/write form.
        ''' </summary>
        Public Property SaldoDebCred() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_034.SaldoDebCredColumn), Me.dt750_034.SaldoDebCredColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_034.SaldoDebCredColumn), value, Me.dt750_034.SaldoDebCredColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Like SaldoDebCred, this flag is stored as a string, and the setter passes value to
        ''' SetField without checking it here.
        ''' </summary>
        Public Property Iva_No241() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_034.Iva_No241Column), Me.dt750_034.Iva_No241Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_034.Iva_No241Column), value, Me.dt750_034.Iva_No241Column.ColumnName)
            End Set
        End Property

        Public Property Iva_NoVistoConf() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_034.Iva_NoVistoConfColumn), Me.dt750_034.Iva_NoVistoConfColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_034.Iva_NoVistoConfColumn), value, Me.dt750_034.Iva_NoVistoConfColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
