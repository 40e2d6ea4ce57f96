Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase
    Partial Public Class _IMP_035Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Calculation flag for box Q_89. Only some boxes carry such a flag: Q_89, Q_90, Q_92,
        ''' Q_101, Q_103, Q_CompAmmin, Q_CompCorrFut, Q_110 and Q_CompCorrPre. The others have only
        ''' an amount.
        ''' </summary>
        Public Property Q_89_Calc() As Short
            Get
                ' Me(column) reads the current version of the row. On a deleted row, ADO.NET
                ' throws DeletedRowInaccessibleException here, before the helper runs.
                Return Me.GetFieldShort(Me(dtIMP_035.Q_89_CalcColumn), dtIMP_035.Q_89_CalcColumn.ColumnName)
            End Get
            Set
                ' Value is a Short and cannot be Nothing, so this setter can never write DBNull.
                ' Any stored flag must fit from -32768 to 32767.
                SetField(Me(dtIMP_035.Q_89_CalcColumn), Value, dtIMP_035.Q_89_CalcColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The plain getter always passes False as the sign argument, so Q_89 reads the same as
        ''' Q_89(False).
        ''' </summary>
        Public Property Q_89() As Decimal
            Get
                ' The column object and bridator ColumnName both come from the same table column.
                ' Renaming the column in the schema keeps the two in step without touching this
                ' line.
                Return Me.GetFieldDec(Me(dtIMP_035.Q_89Column), dtIMP_035.Q_89Column.ColumnName, False)
            End Get
            Set
                ' The setter also reads Me(column) first, so writing to a deleted row throws just
                ' as reading does. A Decimal value cannot carry DBNull, so a cleared box cannot be
                ' stored through this property.
                SetField(Me(dtIMP_035.Q_89Column), Value, dtIMP_035.Q_89Column.ColumnName)
            End Set
        End Property
        
       ''' <summary>
       ''' This read-only overload adds no setter, so all writes to box Q_89 go through the
       ''' parameterless property. The caller's flag is passed to GetFieldDec unchanged. It is the
       ''' only difference from the plain getter.
       ''' </summary>
       Public ReadOnly Property Q_89(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_89Column), dtIMP_035.Q_89Column.ColumnName, bolNegative)
            End Get
       End Property
        
        ''' <summary>
        ''' Each flag is a column separate from bridator amount. Setting Q_90 does not change Q_90_Calc,
        ''' and the reverse is also true.
        ''' </summary>
        Public Property Q_90_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(dtIMP_035.Q_90_CalcColumn), dtIMP_035.Q_90_CalcColumn.ColumnName)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_90_CalcColumn), Value, dtIMP_035.Q_90_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_90() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_90Column), dtIMP_035.Q_90Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_90Column), Value, dtIMP_035.Q_90Column.ColumnName)
            End Set
        End Property
        
       Public ReadOnly Property Q_90(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_90Column), dtIMP_035.Q_90Column.ColumnName, bolNegative)
            End Get
       End Property
        
        ''' <summary>
        ''' Q_91 has no calculation flag. The same holds for Q_93, Q_94, Q_105, Q_109, Q_111, Q_112
        ''' and Q_113.
        ''' </summary>
        Public Property Q_91() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_91Column), dtIMP_035.Q_91Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_91Column), Value, dtIMP_035.Q_91Column.ColumnName)
            End Set
        End Property
        
       Public ReadOnly Property Q_91(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_91Column), dtIMP_035.Q_91Column.ColumnName, bolNegative)
            End Get
       End Property
        
        Public Property Q_92_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(dtIMP_035.Q_92_CalcColumn), dtIMP_035.Q_92_CalcColumn.ColumnName)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_92_CalcColumn), Value, dtIMP_035.Q_92_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_92() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_92Column), dtIMP_035.Q_92Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_92Column), Value, dtIMP_035.Q_92Column.ColumnName)
            End Set
        End Property
        
       Public ReadOnly Property Q_92(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_92Column), dtIMP_035.Q_92Column.ColumnName, bolNegative)
            End Get
       End Property
        
        Public Property Q_93() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_93Column), dtIMP_035.Q_93Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_93Column), Value, dtIMP_035.Q_93Column.ColumnName)
            End Set
        End Property
        
       Public ReadOnly Property Q_93(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_93Column), dtIMP_035.Q_93Column.ColumnName, bolNegative)
            End Get
       End Property
        
        Public Property Q_94() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_94Column), dtIMP_035.Q_94Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_94Column), Value, dtIMP_035.Q_94Column.ColumnName)
            End Set
        End Property
        
       Public ReadOnly Property Q_94(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_94Column), dtIMP_035.Q_94Column.ColumnName, bolNegative)
            End Get
       End Property
        
        Public Property Q_101_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(dtIMP_035.Q_101_CalcColumn), dtIMP_035.Q_101_CalcColumn.ColumnName)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_101_CalcColumn), Value, dtIMP_035.Q_101_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_101() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_101Column), dtIMP_035.Q_101Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_101Column), Value, dtIMP_035.Q_101Column.ColumnName)
            End Set
        End Property
        
       Public ReadOnly Property Q_101(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_101Column), dtIMP_035.Q_101Column.ColumnName, bolNegative)
            End Get
       End Property
        
        Public Property Q_103_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(dtIMP_035.Q_103_CalcColumn), dtIMP_035.Q_103_CalcColumn.ColumnName)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_103_CalcColumn), Value, dtIMP_035.Q_103_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_103() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_103Column), dtIMP_035.Q_103Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_103Column), Value, dtIMP_035.Q_103Column.ColumnName)
            End Set
        End Property
        
       Public ReadOnly Property Q_103(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_103Column), dtIMP_035.Q_103Column.ColumnName, bolNegative)
            End Get
       End Property
        
        ''' <summary>
        ''' These boxes have names rather than numbers but follow the same pattern as the numbered
        ''' boxes: a Short flag, a Decimal amount, and a signed read-only overload.
        ''' </summary>
        Public Property Q_CompAmmin_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(dtIMP_035.Q_CompAmmin_CalcColumn), dtIMP_035.Q_CompAmmin_CalcColumn.ColumnName)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_CompAmmin_CalcColumn), Value, dtIMP_035.Q_CompAmmin_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_CompAmmin() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_CompAmminColumn), dtIMP_035.Q_CompAmminColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_CompAmminColumn), Value, dtIMP_035.Q_CompAmminColumn.ColumnName)
            End Set
        End Property
        
       Public ReadOnly Property Q_CompAmmin(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_CompAmminColumn), dtIMP_035.Q_CompAmminColumn.ColumnName, bolNegative)
            End Get
       End Property
        
        Public Property Q_CompCorrFut_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(dtIMP_035.Q_CompCorrFut_CalcColumn), dtIMP_035.Q_CompCorrFut_CalcColumn.ColumnName)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_CompCorrFut_CalcColumn), Value, dtIMP_035.Q_CompCorrFut_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_CompCorrFut() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_CompCorrFutColumn), dtIMP_035.Q_CompCorrFutColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_CompCorrFutColumn), Value, dtIMP_035.Q_CompCorrFutColumn.ColumnName)
            End Set
        End Property
        
       Public ReadOnly Property Q_CompCorrFut(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_CompCorrFutColumn), dtIMP_035.Q_CompCorrFutColumn.ColumnName, bolNegative)
            End Get
       End Property
        
        ''' <summary>
        ''' Q_105 and Q_109 sit between flagged boxes but have no flag. Code that loops over the
        ''' flags must not assume that every amount has one.
        ''' </summary>
        Public Property Q_105() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_105Column), dtIMP_035.Q_105Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_105Column), Value, dtIMP_035.Q_105Column.ColumnName)
            End Set
        End Property
        
       Public ReadOnly Property Q_105(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_105Column), dtIMP_035.Q_105Column.ColumnName, bolNegative)
            End Get
       End Property
        
        Public Property Q_109() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_109Column), dtIMP_035.Q_109Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_109Column), Value, dtIMP_035.Q_109Column.ColumnName)
            End Set
        End Property
        
       Public ReadOnly Property Q_109(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_109Column), dtIMP_035.Q_109Column.ColumnName, bolNegative)
            End Get
       End Property
        
        Public Property Q_110_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(dtIMP_035.Q_110_CalcColumn), dtIMP_035.Q_110_CalcColumn.ColumnName)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_110_CalcColumn), Value, dtIMP_035.Q_110_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_110() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_110Column), dtIMP_035.Q_110Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_110Column), Value, dtIMP_035.Q_110Column.ColumnName)
            End Set
        End Property
        
       Public ReadOnly Property Q_110(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_110Column), dtIMP_035.Q_110Column.ColumnName, bolNegative)
            End Get
       End Property
        
        Public Property Q_CompCorrPre_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(dtIMP_035.Q_CompCorrPre_CalcColumn), dtIMP_035.Q_CompCorrPre_CalcColumn.ColumnName)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_CompCorrPre_CalcColumn), Value, dtIMP_035.Q_CompCorrPre_CalcColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The getter, setter and signed overload must all name Q_CompCorrPreColumn. A mismatch in
        ''' one of them would silently read or write a different box.
        ''' </summary>
        Public Property Q_CompCorrPre() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_CompCorrPreColumn), dtIMP_035.Q_CompCorrPreColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_CompCorrPreColumn), Value, dtIMP_035.Q_CompCorrPreColumn.ColumnName)
            End Set
        End Property
        
       Public ReadOnly Property Q_CompCorrPre(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_CompCorrPreColumn), dtIMP_035.Q_CompCorrPreColumn.ColumnName, bolNegative)
            End Get
       End Property
        
        Public Property Q_111() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_111Column), dtIMP_035.Q_111Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_111Column), Value, dtIMP_035.Q_111Column.ColumnName)
            End Set
        End Property
        
       Public ReadOnly Property Q_111(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_111Column), dtIMP_035.Q_111Column.ColumnName, bolNegative)
            End Get
       End Property
        
        Public Property Q_112() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_112Column), dtIMP_035.Q_112Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_112Column), Value, dtIMP_035.Q_112Column.ColumnName)
            End Set
        End Property
        
       Public ReadOnly Property Q_112(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_112Column), dtIMP_035.Q_112Column.ColumnName, bolNegative)
            End Get
       End Property
        
        ''' <summary>
        ''' Q_113 is the only box here without a signed read-only overload. Callers that need a sign
        ''' argument for it cannot write Q_113(True). Only the False behaviour of the plain getter
        ''' is available.
        ''' </summary>
        Public Property Q_113() As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_035.Q_113Column), dtIMP_035.Q_113Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_035.Q_113Column), Value, dtIMP_035.Q_113Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
