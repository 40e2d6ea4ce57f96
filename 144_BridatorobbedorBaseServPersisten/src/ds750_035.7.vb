Partial Public Class ds750_035
	Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

#Region " variabili "

#End Region

#Region " proprietà inserite manualmente "

		''' <summary>
		''' Only the flagged read exists for QSez24Q102, so this name cannot be written through this
		''' class. I_QSez24Q102 is a separate column with bridator own setter.
		''' </summary>
		Public ReadOnly Property QSez24Q102(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.QSez24Q102Column), dt750_035.QSez24Q102Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IVAFE_Comp() As Decimal
            Get
                ' The plain getter always passes False, so it never asks for the negative form.
                ' Code that needs the sign must use the overload that takes bolNegative.
                Return GetFieldDec(Me(dt750_035.IVAFE_CompColumn), dt750_035.IVAFE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                ' Writes go only through this setter, because the flagged overload has no Set. A
                ' value stored here is read back by both forms from the same column.
                SetField(Me(dt750_035.IVAFE_CompColumn), Value, dt750_035.IVAFE_CompColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of IVAFE_Comp over the same column. bolNegative goes straight to
        ''' GetFieldDec, so the flag decides whether the stored figure may come back as a negative
        ''' value. The parameterless form makes this same call with False, so the two forms agree
        ''' whenever the flag is False.
        ''' </summary>
        Public ReadOnly Property IVAFE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.IVAFE_CompColumn), dt750_035.IVAFE_CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IVIE_Comp() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.IVIE_CompColumn), dt750_035.IVIE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.IVIE_CompColumn), Value, dt750_035.IVIE_CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IVIE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.IVIE_CompColumn), dt750_035.IVIE_CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Every figure from here on follows the same pair: a read/write property and a read-only
        ''' overload taking bolNegative, both bound to one column. A new figure needs both, pointed
        ''' at the same ...Column member, or the two forms will read different data.
        ''' </summary>
        Public Property I_SalIVAFE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIVAFEColumn), dt750_035.I_SalIVAFEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_SalIVAFEColumn), Value, dt750_035.I_SalIVAFEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_SalIVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIVAFEColumn), dt750_035.I_SalIVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_Acc1IVAFE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IVAFEColumn), dt750_035.I_Acc1IVAFEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_Acc1IVAFEColumn), Value, dt750_035.I_Acc1IVAFEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_Acc1IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IVAFEColumn), dt750_035.I_Acc1IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_SalIVIE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIVIEColumn), dt750_035.I_SalIVIEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_SalIVIEColumn), Value, dt750_035.I_SalIVIEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_SalIVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIVIEColumn), dt750_035.I_SalIVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_Acc1IVIE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IVIEColumn), dt750_035.I_Acc1IVIEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_Acc1IVIEColumn), Value, dt750_035.I_Acc1IVIEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_Acc1IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IVIEColumn), dt750_035.I_Acc1IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_QSez24Q102 is bridator own column, distinct from the one read by QSez24Q102 above. Neither
        ''' property ever returns the other's value.
        ''' </summary>
        Public Property I_QSez24Q102() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_QSez24Q102Column), dt750_035.I_QSez24Q102Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_QSez24Q102Column), Value, dt750_035.I_QSez24Q102Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_QSez24Q102(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_QSez24Q102Column), dt750_035.I_QSez24Q102Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_IVAFE_Comp() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IVAFE_CompColumn), dt750_035.I_IVAFE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_IVAFE_CompColumn), Value, dt750_035.I_IVAFE_CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_IVAFE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IVAFE_CompColumn), dt750_035.I_IVAFE_CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_IVIE_Comp() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IVIE_CompColumn), dt750_035.I_IVIE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_IVIE_CompColumn), Value, dt750_035.I_IVIE_CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_IVIE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IVIE_CompColumn), dt750_035.I_IVIE_CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Counters are Long and are read through GetFieldlong instead of GetFieldDec. The Long
        ''' Value is handed to the same SetField used for the decimal figures.
        ''' </summary>
        Public Property X2Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.X2CompColumn), dt750_035.X2CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.X2CompColumn), Value, dt750_035.X2CompColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flag is passed to GetFieldlong just as the decimal overloads pass it to GetFieldDec.
        ''' Whatever it does, the result stays a whole number because the property type is Long.
        ''' </summary>
        Public ReadOnly Property X2Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.X2CompColumn), dt750_035.X2CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X4Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.X4CompColumn), dt750_035.X4CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.X4CompColumn), Value, dt750_035.X4CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X4Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.X4CompColumn), dt750_035.X4CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X20Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.X20CompColumn), dt750_035.X20CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.X20CompColumn), Value, dt750_035.X20CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X20Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.X20CompColumn), dt750_035.X20CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X23Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.X23CompColumn), dt750_035.X23CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.X23CompColumn), Value, dt750_035.X23CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X23Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.X23CompColumn), dt750_035.X23CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The I_ counters are separate columns from X2Comp, X4Comp, X20Comp and X23Comp above.
        ''' I_X4Comp comes last here, out of the earlier order, which has no effect because each
        ''' property names bridator own column.
        ''' </summary>
        Public Property I_X2Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X2CompColumn), dt750_035.I_X2CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.I_X2CompColumn), Value, dt750_035.I_X2CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_X2Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X2CompColumn), dt750_035.I_X2CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_X20Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X20CompColumn), dt750_035.I_X20CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.I_X20CompColumn), Value, dt750_035.I_X20CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_X20Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X20CompColumn), dt750_035.I_X20CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_X23Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X23CompColumn), dt750_035.I_X23CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.I_X23CompColumn), Value, dt750_035.I_X23CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_X23Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X23CompColumn), dt750_035.I_X23CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_X4Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X4CompColumn), dt750_035.I_X4CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.I_X4CompColumn), Value, dt750_035.I_X4CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_X4Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X4CompColumn), dt750_035.I_X4CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The ImpSost replacement amounts are decimal figures with the same plain and flagged pair
        ''' as the balances and advances above.
        ''' </summary>
        Public Property ImpSostQ96() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ96Column), dt750_035.ImpSostQ96Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.ImpSostQ96Column), Value, dt750_035.ImpSostQ96Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSostQ96(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ96Column), dt750_035.ImpSostQ96Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ97() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ97Column), dt750_035.ImpSostQ97Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.ImpSostQ97Column), Value, dt750_035.ImpSostQ97Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSostQ97(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ97Column), dt750_035.ImpSostQ97Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q101 has two columns, _1 and _2, each with bridator own pair of properties. Neither property
        ''' reads the other's column, so a total of the two must be formed by the caller.
        ''' </summary>
        Public Property ImpSostQ101_1() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ101_1Column), dt750_035.ImpSostQ101_1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.ImpSostQ101_1Column), Value, dt750_035.ImpSostQ101_1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSostQ101_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ101_1Column), dt750_035.ImpSostQ101_1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ101_2() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ101_2Column), dt750_035.ImpSostQ101_2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.ImpSostQ101_2Column), Value, dt750_035.ImpSostQ101_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSostQ101_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ101_2Column), dt750_035.ImpSostQ101_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ105() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ105Column), dt750_035.ImpSostQ105Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.ImpSostQ105Column), Value, dt750_035.ImpSostQ105Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSostQ105(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ105Column), dt750_035.ImpSostQ105Column.ColumnName, bolNegative)
            End Get
        End Property

#End Region

	End Class ' _750_035Row

End Class ' ds750_035
