Partial Public Class ds750_035
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Every amount below follows this pattern: a read-write property with no arguments, plus a
        ''' read-only overload of the same name that takes bolNegative. Both use the same column, so
        ''' a value set here is the one the overload returns, changed only by the sign flag. Because
        ''' one of the pair is declared Overloads, Visual Basic requires both to be.
        ''' </summary>
        Public Overloads Property I_IvaStuF() As Decimal
            Get
                ' The raw value from the row indexer can be DBNull.Value, and GetFieldDec is left
                ' to turn it into a Decimal. This getter always passes False, so it never asks for
                ' the negative form. Callers who need that form must use the overload.
                Return GetFieldDec(Me(dt750_035.I_IvaStuFColumn), dt750_035.I_IvaStuFColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                ' The column name comes from the column object instead of a literal, so the name
                ' given to the helper always matches the column being written. Conversion and any
                ' checks on the value are left to SetField in the base row class.
                SetField(Me(dt750_035.I_IvaStuFColumn), value, dt750_035.I_IvaStuFColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only because the flag only changes how the stored amount is returned. Writes always
        ''' go through the setter without arguments, so there is a single stored value whichever
        ''' form is read.
        ''' </summary>
        Public Overloads ReadOnly Property I_IvaStuF(ByVal bolNegative As Boolean) As Decimal
            Get
                ' The flag is passed to GetFieldDec unchanged. This line and the getter above
                ' differ only in that argument.
                Return GetFieldDec(Me(dt750_035.I_IvaStuFColumn), dt750_035.I_IvaStuFColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_IvaStuG() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuGColumn), dt750_035.I_IvaStuGColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_IvaStuGColumn), value, dt750_035.I_IvaStuGColumn.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_IvaStuG(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuGColumn), dt750_035.I_IvaStuGColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_IvaStu() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuColumn), dt750_035.I_IvaStuColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_IvaStuColumn), value, dt750_035.I_IvaStuColumn.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_IvaStu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuColumn), dt750_035.I_IvaStuColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_SalSostQ8() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostQ8Column), dt750_035.I_SalSostQ8Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SalSostQ8Column), value, dt750_035.I_SalSostQ8Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_SalSostQ8(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostQ8Column), dt750_035.I_SalSostQ8Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_ImpSostQ14() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ14Column), dt750_035.I_ImpSostQ14Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ14Column), value, dt750_035.I_ImpSostQ14Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ14(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ14Column), dt750_035.I_ImpSostQ14Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_ImpSostQ19() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ19Column), dt750_035.I_ImpSostQ19Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ19Column), value, dt750_035.I_ImpSostQ19Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ19(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ19Column), dt750_035.I_ImpSostQ19Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_ImpSostQ24() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ24Column), dt750_035.I_ImpSostQ24Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ24Column), value, dt750_035.I_ImpSostQ24Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ24Column), dt750_035.I_ImpSostQ24Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_ImpSostQ25c4() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ25c4Column), dt750_035.I_ImpSostQ25c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ25c4Column), value, dt750_035.I_ImpSostQ25c4Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ25c4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ25c4Column), dt750_035.I_ImpSostQ25c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_ImpSostQ25c6() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ25c6Column), dt750_035.I_ImpSostQ25c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ25c6Column), value, dt750_035.I_ImpSostQ25c6Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ25c6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ25c6Column), dt750_035.I_ImpSostQ25c6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_ImpSostQ28() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ28Column), dt750_035.I_ImpSostQ28Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ28Column), value, dt750_035.I_ImpSostQ28Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ28(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ28Column), dt750_035.I_ImpSostQ28Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The column name contains an underscore, like I_SostM_SezVII and I_SalSostT105T106.
        ''' Renaming the property would not rename bridator column, so both must be kept in step by hand.
        ''' </summary>
        Public Overloads Property I_ImpSostQ69_1() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ69_1Column), dt750_035.I_ImpSostQ69_1Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ69_1Column), value, dt750_035.I_ImpSostQ69_1Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ69_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ69_1Column), dt750_035.I_ImpSostQ69_1Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The name is spelled ImpSos, not ImpSost like the amounts around it. Use it as written,
        ''' because the column accessor follows the same spelling.
        ''' </summary>
        Public Overloads Property I_ImpSosNoleggio() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSosNoleggioColumn), dt750_035.I_ImpSosNoleggioColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSosNoleggioColumn), value, dt750_035.I_ImpSosNoleggioColumn.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSosNoleggio(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSosNoleggioColumn), dt750_035.I_ImpSosNoleggioColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_ImpSostQ92() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ92Column), dt750_035.I_ImpSostQ92Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ92Column), value, dt750_035.I_ImpSostQ92Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ92(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ92Column), dt750_035.I_ImpSostQ92Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_ImpSostQ93() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ93Column), dt750_035.I_ImpSostQ93Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ93Column), value, dt750_035.I_ImpSostQ93Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ93(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ93Column), dt750_035.I_ImpSostQ93Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_SalSostT10() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostT10Column), dt750_035.I_SalSostT10Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SalSostT10Column), value, dt750_035.I_SalSostT10Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_SalSostT10(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostT10Column), dt750_035.I_SalSostT10Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_SalSostT29() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostT29Column), dt750_035.I_SalSostT29Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SalSostT29Column), value, dt750_035.I_SalSostT29Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_SalSostT29(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostT29Column), dt750_035.I_SalSostT29Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_SalSostT105T106() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostT105T106Column), dt750_035.I_SalSostT105T106Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SalSostT105T106Column), value, dt750_035.I_SalSostT105T106Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_SalSostT105T106(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostT105T106Column), dt750_035.I_SalSostT105T106Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_SalSostM17() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostM17Column), dt750_035.I_SalSostM17Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SalSostM17Column), value, dt750_035.I_SalSostM17Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_SalSostM17(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostM17Column), dt750_035.I_SalSostM17Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_SalSostM18() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostM18Column), dt750_035.I_SalSostM18Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SalSostM18Column), value, dt750_035.I_SalSostM18Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_SalSostM18(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostM18Column), dt750_035.I_SalSostM18Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_SostM_SezVII() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SostM_SezVIIColumn), dt750_035.I_SostM_SezVIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SostM_SezVIIColumn), value, dt750_035.I_SostM_SezVIIColumn.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_SostM_SezVII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SostM_SezVIIColumn), dt750_035.I_SostM_SezVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This is the last amount that has the read-only bolNegative overload.
        ''' </summary>
        Public Overloads Property I_EccVers09() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_EccVers09Column), dt750_035.I_EccVers09Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_EccVers09Column), value, dt750_035.I_EccVers09Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_EccVers09(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_EccVers09Column), dt750_035.I_EccVers09Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This amount has one property and no bolNegative overload, so Overloads is not used.
        ''' Reading it always passes False to GetFieldDec. Adding a second property of this name
        ''' would mean declaring both Overloads, as the pairs above do.
        ''' </summary>
        Public Property I_EccVersVS() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_EccVersVSColumn), dt750_035.I_EccVersVSColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_EccVersVSColumn), value, dt750_035.I_EccVersVSColumn.ColumnName)
            End Set
        End Property

    End Class
End Class
