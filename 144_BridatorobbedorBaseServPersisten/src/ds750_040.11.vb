Partial Public Class ds750_040
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Sign-aware reads are overloads with the same name taking bolNegative, which is passed
        ''' unchanged to GetFieldlong; the parameterless form of each amount always passes False.
        ''' </summary>
        Public ReadOnly Property DedSpettPrec8(bolNegative As Boolean) As Long
            Get
                ' The raw cell value and the column name both go to the helper, so how DBNull or
                ' an unexpected type is turned into a number is decided there, not in this row.
                Return Me.GetFieldlong(Me(Me.dt750_040.DedSpettPrec8Column), Me.dt750_040.DedSpettPrec8Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Write and default read for this amount; writes go through SetField with the column name,
        ''' so whatever the base row does on a change applies to every property here alike.
        ''' </summary>
        Public Property DedSpettCorr8() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedSpettCorr8Column), Me.dt750_040.DedSpettCorr8Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.DedSpettCorr8Column), value, Me.dt750_040.DedSpettCorr8Column.ColumnName)

            End Set
        End Property


        ''' <summary>
        ''' Passing an argument selects this read-only overload; with no argument the read-write
        ''' property above is used, so assignments can only target that one.
        ''' </summary>
        Public ReadOnly Property DedSpettCorr8(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedSpettCorr8Column), Me.dt750_040.DedSpettCorr8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedSpettPrec7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedSpettPrec7Column), Me.dt750_040.DedSpettPrec7Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.DedSpettPrec7Column), value, Me.dt750_040.DedSpettPrec7Column.ColumnName)

            End Set
        End Property


        Public ReadOnly Property DedSpettPrec7(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedSpettPrec7Column), Me.dt750_040.DedSpettPrec7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedSpettCorr7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedSpettCorr7Column), Me.dt750_040.DedSpettCorr7Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.DedSpettCorr7Column), value, Me.dt750_040.DedSpettCorr7Column.ColumnName)

            End Set
        End Property


        Public ReadOnly Property DedSpettCorr7(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedSpettCorr7Column), Me.dt750_040.DedSpettCorr7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiLavAssPrecBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiLavAssPrecBisColumn), Me.dt750_040.CostiLavAssPrecBisColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.CostiLavAssPrecBisColumn), value, Me.dt750_040.CostiLavAssPrecBisColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property CostiLavAssPrecBis(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiLavAssPrecBisColumn), Me.dt750_040.CostiLavAssPrecBisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiLavAssCorrBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiLavAssCorrBisColumn), Me.dt750_040.CostiLavAssCorrBisColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.CostiLavAssCorrBisColumn), value, Me.dt750_040.CostiLavAssCorrBisColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property CostiLavAssCorrBis(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiLavAssCorrBisColumn), Me.dt750_040.CostiLavAssCorrBisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OneriFinPrecBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.OneriFinPrecBisColumn), Me.dt750_040.OneriFinPrecBisColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.OneriFinPrecBisColumn), value, Me.dt750_040.OneriFinPrecBisColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property OneriFinPrecBis(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.OneriFinPrecBisColumn), Me.dt750_040.OneriFinPrecBisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OneriFinPrec() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.OneriFinPrecColumn), Me.dt750_040.OneriFinPrecColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.OneriFinPrecColumn), value, Me.dt750_040.OneriFinPrecColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property OneriFinPrec(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.OneriFinPrecColumn), Me.dt750_040.OneriFinPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This quota is stored as Decimal and read with GetFieldDec, so it keeps the fractional
        ''' digits that the Long amounts around it cannot hold; moving it to Long would truncate
        ''' them.
        ''' </summary>
        Public Property QuoCostEsPrec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_040.QuoCostEsPrecColumn), Me.dt750_040.QuoCostEsPrecColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_040.QuoCostEsPrecColumn), value, Me.dt750_040.QuoCostEsPrecColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property QuoCostEsPrec(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_040.QuoCostEsPrecColumn), Me.dt750_040.QuoCostEsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuoCostEsCorr() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_040.QuoCostEsCorrColumn), Me.dt750_040.QuoCostEsCorrColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_040.QuoCostEsCorrColumn), value, Me.dt750_040.QuoCostEsCorrColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property QuoCostEsCorr(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_040.QuoCostEsCorrColumn), Me.dt750_040.QuoCostEsCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IRAPDovCorr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IRAPDovCorrColumn), Me.dt750_040.IRAPDovCorrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.IRAPDovCorrColumn), value, Me.dt750_040.IRAPDovCorrColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property IRAPDovCorr(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IRAPDovCorrColumn), Me.dt750_040.IRAPDovCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Unlike OpzDedIRAP and RipContrAssi, this Short flag is written without a range check, so
        ''' any Short value reaches the row.
        ''' </summary>
        Public Property AccVerLordo_Flag() As Short
            Get
                ' GetFieldShort takes no bolNegative argument, so flags and options have no
                ' sign-aware overload.
                Return Me.GetFieldShort(Me(Me.dt750_040.AccVerLordo_FlagColumn), Me.dt750_040.AccVerLordo_FlagColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me(Me.dt750_040.AccVerLordo_FlagColumn), value, Me.dt750_040.AccVerLordo_FlagColumn.ColumnName)

            End Set
        End Property

        Public Property AccVerLordo() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AccVerLordoColumn), Me.dt750_040.AccVerLordoColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.AccVerLordoColumn), value, Me.dt750_040.AccVerLordoColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property AccVerLordo(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AccVerLordoColumn), Me.dt750_040.AccVerLordoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DovutoIrapIRPrec() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DovutoIrapIRPrecColumn), Me.dt750_040.DovutoIrapIRPrecColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.DovutoIrapIRPrecColumn), value, Me.dt750_040.DovutoIrapIRPrecColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property DovutoIrapIRPrec(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DovutoIrapIRPrecColumn), Me.dt750_040.DovutoIrapIRPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SaldoIrapPrec() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SaldoIrapPrecColumn), Me.dt750_040.SaldoIrapPrecColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.SaldoIrapPrecColumn), value, Me.dt750_040.SaldoIrapPrecColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property SaldoIrapPrec(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SaldoIrapPrecColumn), Me.dt750_040.SaldoIrapPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalIRAPRavv() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SalIRAPRavvColumn), Me.dt750_040.SalIRAPRavvColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.SalIRAPRavvColumn), value, Me.dt750_040.SalIRAPRavvColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property SalIRAPRavv(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SalIRAPRavvColumn), Me.dt750_040.SalIRAPRavvColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AccVerRavv() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AccVerRavvColumn), Me.dt750_040.AccVerRavvColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.AccVerRavvColumn), value, Me.dt750_040.AccVerRavvColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property AccVerRavv(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AccVerRavvColumn), Me.dt750_040.AccVerRavvColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Option field limited to the entries of bridator combo, 0, 1 or 2; the getter reads whatever
        ''' the row holds, including values stored by other paths.
        ''' </summary>
        Public Property OpzDedIRAP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.OpzDedIRAPColumn), Me.dt750_040.OpzDedIRAPColumn.ColumnName)
            End Get
            Set(value As Short)
                ' The check is a substring test on the value's decimal text. Digits never contain
                ' the separator, so only "0", "1" and "2" match; for example 12 gives "12", which
                ' is not in "0|1|2", and -1 gives "-1", which is rejected too.
                If Not "0|1|2".Contains(value.ToString) Then
                    ' A rejected value shows a modal message and returns without throwing, so the
                    ' row keeps bridator previous value and the caller is never told the write was
                    ' refused; the assignment does not finish until the message is dismissed.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna OpzDedIRAP della tabella 750_040", value.ToString), MsgBoxStyle.OkOnly)
                Else
                    ' Only a value that passed the check reaches the row.
                    Me.SetField(Me(Me.dt750_040.OpzDedIRAPColumn), value, Me.dt750_040.OpzDedIRAPColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property DedCod12() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCod12Column), Me.dt750_040.DedCod12Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.DedCod12Column), value, Me.dt750_040.DedCod12Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property DedCod12(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCod12Column), Me.dt750_040.DedCod12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedCod33() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCod33Column), Me.dt750_040.DedCod33Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.DedCod33Column), value, Me.dt750_040.DedCod33Column.ColumnName)

            End Set
        End Property


        Public ReadOnly Property DedCod33(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCod33Column), Me.dt750_040.DedCod33Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RipContrAssi() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.RipContrAssiColumn), Me.dt750_040.RipContrAssiColumn.ColumnName)
            End Get
            Set(value As Short)
                ' Same rule as OpzDedIRAP: only 0, 1 or 2 are stored, and anything else shows the
                ' message and leaves the cell unchanged.
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna RipContrAssi della tabella 750_040", value.ToString), MsgBoxStyle.OkOnly)
                Else
                    Me.SetField(Me(Me.dt750_040.RipContrAssiColumn), value, Me.dt750_040.RipContrAssiColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property IS1c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS1c2Column), Me.dt750_040.IS1c2Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.IS1c2Column), value, Me.dt750_040.IS1c2Column.ColumnName)

            End Set
        End Property


        Public ReadOnly Property IS1c2(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS1c2Column), Me.dt750_040.IS1c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS4DiCuiAdd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS4DiCuiAddColumn), Me.dt750_040.IS4DiCuiAddColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.IS4DiCuiAddColumn), value, Me.dt750_040.IS4DiCuiAddColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property IS4DiCuiAdd(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS4DiCuiAddColumn), Me.dt750_040.IS4DiCuiAddColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
