Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class ds750_040
    Inherits DataSetBase

    Partial Public Class _750_040Row
        Inherits DataRowBase
        ''' <summary>
        ''' Each amount is a pair of properties. This one always reads with bolNegative set to False
        ''' and is the only write path. The overload below reads the same column and passes on the
        ''' caller's flag. The pairs that follow repeat this shape for other columns.
        ''' </summary>
        Public Property ValProdS5C1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdS5C1Column), dt750_040.ValProdS5C1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' Every setter in this row hands SetField the current cell, the new value and the
                ' column name in the same order. A change to how values are stored belongs there,
                ' not in each property.
                Me.SetField(Me.Item(dt750_040.ValProdS5C1Column), Value, dt750_040.ValProdS5C1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload is read-only because it shares bridator column with the property above, so
        ''' writes go through that setter.
        ''' </summary>
        Public ReadOnly Property ValProdS5C1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdS5C1Column), dt750_040.ValProdS5C1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValProdS5C2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdS5C2Column), dt750_040.ValProdS5C2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.ValProdS5C2Column), Value, dt750_040.ValProdS5C2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValProdS5C2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdS5C2Column), dt750_040.ValProdS5C2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValProdS5C3() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdS5C3Column), dt750_040.ValProdS5C3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.ValProdS5C3Column), Value, dt750_040.ValProdS5C3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValProdS5C3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdS5C3Column), dt750_040.ValProdS5C3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotValProdNetc_3() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.TotValProdNetc_3Column), dt750_040.TotValProdNetc_3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.TotValProdNetc_3Column), Value, dt750_040.TotValProdNetc_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotValProdNetc_3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.TotValProdNetc_3Column), dt750_040.TotValProdNetc_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedArt11C1LettA() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedArt11C1LettAColumn), dt750_040.DedArt11C1LettAColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedArt11C1LettAColumn), Value, dt750_040.DedArt11C1LettAColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedArt11C1LettA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedArt11C1LettAColumn), dt750_040.DedArt11C1LettAColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedArt11c_4Bis() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedArt11c_4BisColumn), dt750_040.DedArt11c_4BisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedArt11c_4BisColumn), Value, dt750_040.DedArt11c_4BisColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedArt11c_4Bis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedArt11c_4BisColumn), dt750_040.DedArt11c_4BisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedCosResPersDip() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedCosResPersDipColumn), dt750_040.DedCosResPersDipColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedCosResPersDipColumn), Value, dt750_040.DedCosResPersDipColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedCosResPersDip(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedCosResPersDipColumn), dt750_040.DedCosResPersDipColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DeduzRicercatori() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DeduzRicercatoriColumn), dt750_040.DeduzRicercatoriColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DeduzRicercatoriColumn), Value, dt750_040.DeduzRicercatoriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DeduzRicercatori(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DeduzRicercatoriColumn), dt750_040.DeduzRicercatoriColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedContrCons() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedContrConsColumn), dt750_040.DedContrConsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedContrConsColumn), Value, dt750_040.DedContrConsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedContrCons(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedContrConsColumn), dt750_040.DedContrConsColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Only the setter limits the range; the getter returns whatever the column holds,
        ''' including values written to the row or table without going through this property.
        ''' </summary>
        Public Property FlagIC66IS5() As Short
            Get
                ' GetFieldShort takes no bolNegative argument, so the Short columns have no
                ' signed-read overload.
                Return Me.GetFieldShort(Me.Item(dt750_040.FlagIC66IS5Column), dt750_040.FlagIC66IS5Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Short.ToString produces only digits and an optional minus sign, and the digits
                ' in "0|1|2" are separated by bars, so this substring test passes exactly 0, 1 and
                ' 2. For example, 12 gives "12" and -1 gives "-1", and neither appears in the
                ' string.
                If Not "0|1|2".Contains(Value.ToString) Then
                    ' A rejected value opens a modal message box naming the value and the column,
                    ' so this setter needs an environment that can show one. With Value = 3 the
                    ' text starts "Il valore 3 non e' un valore ammesso".
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FlagIC66IS5 della tabella 750_040", Value.ToString))
                    ' Returning here leaves the stored flag unchanged and raises no exception, so
                    ' the caller gets no signal that the assignment was dropped; read the property
                    ' back if the outcome matters.
                    Return
                End If
                Me.SetField(Me.Item(dt750_040.FlagIC66IS5Column), Value, dt750_040.FlagIC66IS5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Unlike the flag above, this day count is written with no range check, so any Short,
        ''' negative ones included, reaches the column.
        ''' </summary>
        Public Property GiorniIC66IS5() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_040.GiorniIC66IS5Column), dt750_040.GiorniIC66IS5Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me.Item(dt750_040.GiorniIC66IS5Column), Value, dt750_040.GiorniIC66IS5Column.ColumnName)
            End Set
        End Property

        Public Property UltDeduzione() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.UltDeduzioneColumn), dt750_040.UltDeduzioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.UltDeduzioneColumn), Value, dt750_040.UltDeduzioneColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property UltDeduzione(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.UltDeduzioneColumn), dt750_040.UltDeduzioneColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property UltDedEsclGEIE() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.UltDedEsclGEIEColumn), dt750_040.UltDedEsclGEIEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.UltDedEsclGEIEColumn), Value, dt750_040.UltDedEsclGEIEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property UltDedEsclGEIE(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.UltDedEsclGEIEColumn), dt750_040.UltDedEsclGEIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValoreProdNetta() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValoreProdNettaColumn), dt750_040.ValoreProdNettaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.ValoreProdNettaColumn), Value, dt750_040.ValoreProdNettaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValoreProdNetta(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValoreProdNettaColumn), dt750_040.ValoreProdNettaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValProdNettaPrec() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdNettaPrecColumn), dt750_040.ValProdNettaPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.ValProdNettaPrecColumn), Value, dt750_040.ValProdNettaPrecColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValProdNettaPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdNettaPrecColumn), dt750_040.ValProdNettaPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValProdNettaCorr() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdNettaCorrColumn), dt750_040.ValProdNettaCorrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.ValProdNettaCorrColumn), Value, dt750_040.ValProdNettaCorrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValProdNettaCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdNettaCorrColumn), dt750_040.ValProdNettaCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiPrecBis() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CostiPrecBisColumn), dt750_040.CostiPrecBisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.CostiPrecBisColumn), Value, dt750_040.CostiPrecBisColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CostiPrecBis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CostiPrecBisColumn), dt750_040.CostiPrecBisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiLavAssPrec() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CostiLavAssPrecColumn), dt750_040.CostiLavAssPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.CostiLavAssPrecColumn), Value, dt750_040.CostiLavAssPrecColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CostiLavAssPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CostiLavAssPrecColumn), dt750_040.CostiLavAssPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedSpettPrec1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettPrec1Column), dt750_040.DedSpettPrec1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedSpettPrec1Column), Value, dt750_040.DedSpettPrec1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedSpettPrec1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettPrec1Column), dt750_040.DedSpettPrec1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedSpettCorr1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettCorr1Column), dt750_040.DedSpettCorr1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedSpettCorr1Column), Value, dt750_040.DedSpettCorr1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedSpettCorr1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettCorr1Column), dt750_040.DedSpettCorr1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedSpettPrec6() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettPrec6Column), dt750_040.DedSpettPrec6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedSpettPrec6Column), Value, dt750_040.DedSpettPrec6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedSpettPrec6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettPrec6Column), dt750_040.DedSpettPrec6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedSpettCorr6() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettCorr6Column), dt750_040.DedSpettCorr6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedSpettCorr6Column), Value, dt750_040.DedSpettCorr6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedSpettCorr6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettCorr6Column), dt750_040.DedSpettCorr6Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This amount has only the parameterless accessor, so reads always pass False for
        ''' bolNegative and no overload exists to pass True.
        ''' </summary>
        Public Property DedSpettPrec8() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettPrec8Column), dt750_040.DedSpettPrec8Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedSpettPrec8Column), Value, dt750_040.DedSpettPrec8Column.ColumnName)
            End Set
        End Property
    End Class
End Class
