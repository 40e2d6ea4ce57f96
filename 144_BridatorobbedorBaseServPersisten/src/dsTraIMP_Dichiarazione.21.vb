Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Short fields are read through GetFieldShort, which takes no sign flag, so they have no
        ''' bolNegative overload. This applies to DiCuiAmmo_Calc_N, Q_Calc167a, RiassoCanoniFlag,
        ''' RiassoCanoniFlag2 and IE_VarAumQuoteCalc.
        ''' </summary>
        Public Property DiCuiAmmo_Calc_N() As Short
            Get
                ' Me(column) gives the helper the raw stored value, which is DBNull for a column
                ' that was never set. Any conversion of that value is left to GetFieldShort.
                Return GetFieldShort(Me(dtIMP_035.DiCuiAmmo_Calc_NColumn), dtIMP_035.DiCuiAmmo_Calc_NColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Each setter hands the helper the column's current value, the new value and the
                ' column name. Any comparison with the old value or change tracking is left to
                ' SetField.
                SetField(Me(dtIMP_035.DiCuiAmmo_Calc_NColumn), Value, dtIMP_035.DiCuiAmmo_Calc_NColumn.ColumnName)
            End Set
        End Property

        Public Property Q_Ammo02_N() As Decimal
            Get
                ' The parameterless getter always passes False as the sign flag. A caller that
                ' needs True must use the overload that takes bolNegative. The same pairing
                ' applies to every Decimal amount in this row.
                Return GetFieldDec(Me(dtIMP_035.Q_Ammo02_NColumn), dtIMP_035.Q_Ammo02_NColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dtIMP_035.Q_Ammo02_NColumn), Value, dtIMP_035.Q_Ammo02_NColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This read-only overload is the only accessor that lets a caller choose the flag passed
        ''' to GetFieldDec. Writes must go through the parameterless property because this one has
        ''' no setter. With bolNegative False it makes the same call as the parameterless getter.
        ''' </summary>
        Public ReadOnly Property Q_Ammo02_N(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.Q_Ammo02_NColumn), dtIMP_035.Q_Ammo02_NColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_Minu02Tot_N() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.Q_Minu02Tot_NColumn), dtIMP_035.Q_Minu02Tot_NColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dtIMP_035.Q_Minu02Tot_NColumn), Value, dtIMP_035.Q_Minu02Tot_NColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_Minu02Tot_N(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.Q_Minu02Tot_NColumn), dtIMP_035.Q_Minu02Tot_NColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_Calc167a() As Short
            Get
                Return GetFieldShort(Me(dtIMP_035.Q_Calc167aColumn), dtIMP_035.Q_Calc167aColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtIMP_035.Q_Calc167aColumn), Value, dtIMP_035.Q_Calc167aColumn.ColumnName)
            End Set
        End Property

        Public Property Q_167a() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.Q_167aColumn), dtIMP_035.Q_167aColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dtIMP_035.Q_167aColumn), Value, dtIMP_035.Q_167aColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_167a(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.Q_167aColumn), dtIMP_035.Q_167aColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriRicaviCont() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.AltriRicaviContColumn), dtIMP_035.AltriRicaviContColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dtIMP_035.AltriRicaviContColumn), Value, dtIMP_035.AltriRicaviContColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltriRicaviCont(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.AltriRicaviContColumn), dtIMP_035.AltriRicaviContColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' RiassoCanoniFlag, RiassoCanoniCalc and RiassoCanoniMan are separate columns. This row
        ''' never derives one from another, so setting one leaves the others as they were. The same
        ''' holds for the set ending in 2.
        ''' </summary>
        Public Property RiassoCanoniFlag() As Short
            Get
                Return GetFieldShort(Me(dtIMP_035.RiassoCanoniFlagColumn), dtIMP_035.RiassoCanoniFlagColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtIMP_035.RiassoCanoniFlagColumn), Value, dtIMP_035.RiassoCanoniFlagColumn.ColumnName)
            End Set
        End Property

        Public Property RiassoCanoniCalc() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.RiassoCanoniCalcColumn), dtIMP_035.RiassoCanoniCalcColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dtIMP_035.RiassoCanoniCalcColumn), Value, dtIMP_035.RiassoCanoniCalcColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiassoCanoniCalc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.RiassoCanoniCalcColumn), dtIMP_035.RiassoCanoniCalcColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiassoCanoniMan() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.RiassoCanoniManColumn), dtIMP_035.RiassoCanoniManColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dtIMP_035.RiassoCanoniManColumn), Value, dtIMP_035.RiassoCanoniManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiassoCanoniMan(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.RiassoCanoniManColumn), dtIMP_035.RiassoCanoniManColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is independent of RiassoCanoniFlag. The two flags are separate columns, and nothing
        ''' here keeps them in step.
        ''' </summary>
        Public Property RiassoCanoniFlag2() As Short
            Get
                Return GetFieldShort(Me(dtIMP_035.RiassoCanoniFlag2Column), dtIMP_035.RiassoCanoniFlag2Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtIMP_035.RiassoCanoniFlag2Column), Value, dtIMP_035.RiassoCanoniFlag2Column.ColumnName)
            End Set
        End Property

        Public Property RiassoCanoniCalc2() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.RiassoCanoniCalc2Column), dtIMP_035.RiassoCanoniCalc2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dtIMP_035.RiassoCanoniCalc2Column), Value, dtIMP_035.RiassoCanoniCalc2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiassoCanoniCalc2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.RiassoCanoniCalc2Column), dtIMP_035.RiassoCanoniCalc2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiassoCanoniMan2() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.RiassoCanoniMan2Column), dtIMP_035.RiassoCanoniMan2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dtIMP_035.RiassoCanoniMan2Column), Value, dtIMP_035.RiassoCanoniMan2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiassoCanoniMan2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.RiassoCanoniMan2Column), dtIMP_035.RiassoCanoniMan2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpContrMan() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.ImpContrManColumn), dtIMP_035.ImpContrManColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dtIMP_035.ImpContrManColumn), Value, dtIMP_035.ImpContrManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpContrMan(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.ImpContrManColumn), dtIMP_035.ImpContrManColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Impo01() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.Impo01Column), dtIMP_035.Impo01Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dtIMP_035.Impo01Column), Value, dtIMP_035.Impo01Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Impo01(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.Impo01Column), dtIMP_035.Impo01Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Impo02() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.Impo02Column), dtIMP_035.Impo02Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dtIMP_035.Impo02Column), Value, dtIMP_035.Impo02Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Impo02(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.Impo02Column), dtIMP_035.Impo02Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Description fields are read through GetFieldString, with no sign flag and no overload.
        ''' Only the column value and bridator name reach the helper.
        ''' </summary>
        Public Property DesQ_8() As String
            Get
                Return GetFieldString(Me(dtIMP_035.DesQ_8Column), dtIMP_035.DesQ_8Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtIMP_035.DesQ_8Column), Value, dtIMP_035.DesQ_8Column.ColumnName)
            End Set
        End Property

        Public Property DesQ_94() As String
            Get
                Return GetFieldString(Me(dtIMP_035.DesQ_94Column), dtIMP_035.DesQ_94Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtIMP_035.DesQ_94Column), Value, dtIMP_035.DesQ_94Column.ColumnName)
            End Set
        End Property

        Public Property DesQ_105() As String
            Get
                Return GetFieldString(Me(dtIMP_035.DesQ_105Column), dtIMP_035.DesQ_105Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtIMP_035.DesQ_105Column), Value, dtIMP_035.DesQ_105Column.ColumnName)
            End Set
        End Property

        Public Property DesQ_143() As String
            Get
                Return GetFieldString(Me(dtIMP_035.DesQ_143Column), dtIMP_035.DesQ_143Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtIMP_035.DesQ_143Column), Value, dtIMP_035.DesQ_143Column.ColumnName)
            End Set
        End Property

        Public Property DesQ_159() As String
            Get
                Return GetFieldString(Me(dtIMP_035.DesQ_159Column), dtIMP_035.DesQ_159Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtIMP_035.DesQ_159Column), Value, dtIMP_035.DesQ_159Column.ColumnName)
            End Set
        End Property

        Public Property DesQ_167() As String
            Get
                Return GetFieldString(Me(dtIMP_035.DesQ_167Column), dtIMP_035.DesQ_167Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtIMP_035.DesQ_167Column), Value, dtIMP_035.DesQ_167Column.ColumnName)
            End Set
        End Property

        Public Property DesQ_176() As String
            Get
                Return GetFieldString(Me(dtIMP_035.DesQ_176Column), dtIMP_035.DesQ_176Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtIMP_035.DesQ_176Column), Value, dtIMP_035.DesQ_176Column.ColumnName)
            End Set
        End Property

        Public Property DesQ_183() As String
            Get
                Return GetFieldString(Me(dtIMP_035.DesQ_183Column), dtIMP_035.DesQ_183Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtIMP_035.DesQ_183Column), Value, dtIMP_035.DesQ_183Column.ColumnName)
            End Set
        End Property

        Public Property DesQ_195() As String
            Get
                Return GetFieldString(Me(dtIMP_035.DesQ_195Column), dtIMP_035.DesQ_195Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtIMP_035.DesQ_195Column), Value, dtIMP_035.DesQ_195Column.ColumnName)
            End Set
        End Property

        Public Property AltreVarAum() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.AltreVarAumColumn), dtIMP_035.AltreVarAumColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dtIMP_035.AltreVarAumColumn), Value, dtIMP_035.AltreVarAumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltreVarAum(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.AltreVarAumColumn), dtIMP_035.AltreVarAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IE_VarAumQuoteCalc() As Short
            Get
                Return GetFieldShort(Me(dtIMP_035.IE_VarAumQuoteCalcColumn), dtIMP_035.IE_VarAumQuoteCalcColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtIMP_035.IE_VarAumQuoteCalcColumn), Value, dtIMP_035.IE_VarAumQuoteCalcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Unlike the other amounts, this quantity is typed Long and read through GetFieldlong,
        ''' which still takes the sign flag. A caller holding a Decimal must convert it to Long
        ''' before assigning. A fractional part or an out-of-range value is handled by that
        ''' conversion, not here.
        ''' </summary>
        Public Property IE_VarAumQuote() As Long
            Get
                Return GetFieldlong(Me(dtIMP_035.IE_VarAumQuoteColumn), dtIMP_035.IE_VarAumQuoteColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_035.IE_VarAumQuoteColumn), Value, dtIMP_035.IE_VarAumQuoteColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload follows the same rule as the Decimal ones. It has no setter, and with
        ''' bolNegative False it matches the parameterless getter.
        ''' </summary>
        Public ReadOnly Property IE_VarAumQuote(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_035.IE_VarAumQuoteColumn), dtIMP_035.IE_VarAumQuoteColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
