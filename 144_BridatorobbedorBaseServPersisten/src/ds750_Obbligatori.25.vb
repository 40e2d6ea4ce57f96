Imports System
Imports System.Data


Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_034Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each amount column in this row has the same pair of members: a read-write property whose
        ''' getter passes False as the negative-value flag, and a read-only overload that takes the
        ''' flag from the caller. When a column is renamed or retyped, change both members together,
        ''' since each names the column twice.
        ''' </summary>
        Public Property ImpSost21_Q14_4 As Decimal
            Get
                ' The row indexer returns the stored object, which can be DBNull. This getter has
                ' no null check of bridator own; conversion to Decimal and handling of that case are
                ' left to GetFieldDec.
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost21_Q14_4Column), Me.dt750_034.ImpSost21_Q14_4Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                ' The current cell value goes first, the new value second and the column name
                ' third. If SetField declares bridator first parameter ByRef, Visual Basic copies the
                ' result back through the row indexer after the call.
                Me.SetField(Me(Me.dt750_034.ImpSost21_Q14_4Column), value, Me.dt750_034.ImpSost21_Q14_4Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Overload of the property above on the same column. The plain getter is the same as
        ''' calling this one with False. Visual Basic chooses between the two by argument count, so
        ''' ImpSost21_Q14_4 with no argument always reaches the read-write form.
        ''' </summary>
        Public ReadOnly Property ImpSost21_Q14_4(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost21_Q14_4Column), Me.dt750_034.ImpSost21_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q14_3 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_3Column), Me.dt750_034.ImpSost22_Q14_3Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q14_3Column), value, Me.dt750_034.ImpSost22_Q14_3Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload has no setter, like every flag overload here. Writes to the column go only
        ''' through the plain property.
        ''' </summary>
        Public ReadOnly Property ImpSost22_Q14_3(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_3Column), Me.dt750_034.ImpSost22_Q14_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q19_3 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3Column), Me.dt750_034.ImpSost22_Q19_3Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q19_3Column), value, Me.dt750_034.ImpSost22_Q19_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q19_3(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3Column), Me.dt750_034.ImpSost22_Q19_3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This column is separate from ImpSost22_Q19_3. The two properties read and write
        ''' different cells, and nothing in this class copies a value from one to the other.
        ''' </summary>
        Public Property ImpSost22_Q19_3Rid As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3RidColumn), Me.dt750_034.ImpSost22_Q19_3RidColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q19_3RidColumn), value, Me.dt750_034.ImpSost22_Q19_3RidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q19_3Rid(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3RidColumn), Me.dt750_034.ImpSost22_Q19_3RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q24_3 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q24_3Column), Me.dt750_034.ImpSost22_Q24_3Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q24_3Column), value, Me.dt750_034.ImpSost22_Q24_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q24_3(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q24_3Column), Me.dt750_034.ImpSost22_Q24_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q92_III As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_IIIColumn), Me.dt750_034.ImpSost22_Q92_IIIColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q92_IIIColumn), value, Me.dt750_034.ImpSost22_Q92_IIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q92_III(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_IIIColumn), Me.dt750_034.ImpSost22_Q92_IIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q93_3 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_3Column), Me.dt750_034.ImpSost22_Q93_3Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q93_3Column), value, Me.dt750_034.ImpSost22_Q93_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q93_3(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_3Column), Me.dt750_034.ImpSost22_Q93_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q100_3 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q100_3Column), Me.dt750_034.ImpSost22_Q100_3Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q100_3Column), value, Me.dt750_034.ImpSost22_Q100_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q100_3(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q100_3Column), Me.dt750_034.ImpSost22_Q100_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q110_3 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_3Column), Me.dt750_034.ImpSost22_Q110_3Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q110_3Column), value, Me.dt750_034.ImpSost22_Q110_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q110_3(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_3Column), Me.dt750_034.ImpSost22_Q110_3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This value is stored like any other column. Nothing in this class sums the amount
        ''' columns into it, so the code that fills the row must keep it consistent with them.
        ''' </summary>
        Public Property TotSaldo As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotSaldoColumn), Me.dt750_034.TotSaldoColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.TotSaldoColumn), value, Me.dt750_034.TotSaldoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotSaldo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotSaldoColumn), Me.dt750_034.TotSaldoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' TotCreDimI and TotCreDimII are separate columns. Neither property reads or derives the
        ''' other.
        ''' </summary>
        Public Property TotCreDimI As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotCreDimIColumn), Me.dt750_034.TotCreDimIColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.TotCreDimIColumn), value, Me.dt750_034.TotCreDimIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotCreDimI(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotCreDimIColumn), Me.dt750_034.TotCreDimIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersI As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersIColumn), Me.dt750_034.TotVersIColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.TotVersIColumn), value, Me.dt750_034.TotVersIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotVersI(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersIColumn), Me.dt750_034.TotVersIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Irap As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2IrapColumn), Me.dt750_034.Acc2IrapColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.Acc2IrapColumn), value, Me.dt750_034.Acc2IrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc2Irap(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2IrapColumn), Me.dt750_034.Acc2IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Etica As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2EticaColumn), Me.dt750_034.Acc2EticaColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.Acc2EticaColumn), value, Me.dt750_034.Acc2EticaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc2Etica(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2EticaColumn), Me.dt750_034.Acc2EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2IVAFE As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2IVAFEColumn), Me.dt750_034.Acc2IVAFEColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.Acc2IVAFEColumn), value, Me.dt750_034.Acc2IVAFEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc2IVAFE(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2IVAFEColumn), Me.dt750_034.Acc2IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2IVIE As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2IVIEColumn), Me.dt750_034.Acc2IVIEColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.Acc2IVIEColumn), value, Me.dt750_034.Acc2IVIEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc2IVIE(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2IVIEColumn), Me.dt750_034.Acc2IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Cripto As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2CriptoColumn), Me.dt750_034.Acc2CriptoColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.Acc2CriptoColumn), value, Me.dt750_034.Acc2CriptoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc2Cripto(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2CriptoColumn), Me.dt750_034.Acc2CriptoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Tot2Acc is stored, not computed from the Acc2 columns above it. Changing an Acc2 amount
        ''' leaves this value as it was until someone sets it.
        ''' </summary>
        Public Property Tot2Acc As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Tot2AccColumn), Me.dt750_034.Tot2AccColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.Tot2AccColumn), value, Me.dt750_034.Tot2AccColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Tot2Acc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Tot2AccColumn), Me.dt750_034.Tot2AccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCreDimII As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotCreDimIIColumn), Me.dt750_034.TotCreDimIIColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.TotCreDimIIColumn), value, Me.dt750_034.TotCreDimIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotCreDimII(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotCreDimIIColumn), Me.dt750_034.TotCreDimIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersII As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersIIColumn), Me.dt750_034.TotVersIIColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.TotVersIIColumn), value, Me.dt750_034.TotVersIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotVersII(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersIIColumn), Me.dt750_034.TotVersIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' TotVers, TotVersI and TotVersII are independent columns here. No property derives one
        ''' from the others, so updating a part does not update the total.
        ''' </summary>
        Public Property TotVers As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersColumn), Me.dt750_034.TotVersColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.TotVersColumn), value, Me.dt750_034.TotVersColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotVers(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersColumn), Me.dt750_034.TotVersColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This column is exposed only through the read-write property, so every read of it through
        ''' this class passes False as the flag.
        ''' </summary>
        Public Property ImpSost21_Q14_5 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost21_Q14_5Column), Me.dt750_034.ImpSost21_Q14_5Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost21_Q14_5Column), value, Me.dt750_034.ImpSost21_Q14_5Column.ColumnName)
            End Set
        End Property

    End Class

End Class
