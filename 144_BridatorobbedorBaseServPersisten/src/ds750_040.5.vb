Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Text setters pass the value to SetField unchanged. Among the columns here, only Calc_Q
        ''' is validated before writing.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return GetFieldString(Me(dt750_040.ChiavePadreColumn), dt750_040.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_040.ChiavePadreColumn), value, dt750_040.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(Me(dt750_040.ChiaveCustomColumn), dt750_040.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_040.ChiaveCustomColumn), value, dt750_040.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        Public Property ForzaQuadro() As String
            Get
                Return GetFieldString(Me(dt750_040.ForzaQuadroColumn), dt750_040.ForzaQuadroColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_040.ForzaQuadroColumn), value, dt750_040.ForzaQuadroColumn.ColumnName)
            End Set
        End Property
        Public Property QuadroChiuso() As String
            Get
                Return GetFieldString(Me(dt750_040.QuadroChiusoColumn), dt750_040.QuadroChiusoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_040.QuadroChiusoColumn), value, dt750_040.QuadroChiusoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Short columns have no sign-flag overload, and their setters store any Short unchecked,
        ''' negatives included.
        ''' </summary>
        Public Property TipoIns() As Short
            Get
                Return GetFieldShort(Me(dt750_040.TipoInsColumn), dt750_040.TipoInsColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.TipoInsColumn), value, dt750_040.TipoInsColumn.ColumnName)
            End Set
        End Property
        Public Property ProvenienzaISI() As Short
            Get
                Return GetFieldShort(Me(dt750_040.ProvenienzaISIColumn), dt750_040.ProvenienzaISIColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.ProvenienzaISIColumn), value, dt750_040.ProvenienzaISIColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The getter does no check. A value that reached the column some other way, such as from
        ''' loaded data, comes back as stored even when it is outside 0 and 1.
        ''' </summary>
        Public Property Calc_Q() As Short
            Get
                Return GetFieldShort(Me(dt750_040.Calc_QColumn), dt750_040.Calc_QColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Only 0 and 1 pass. Short.ToString gives just digits and an optional minus sign,
                ' so the substring test on "0|1" matches only "0" or "1". For example, 10 gives
                ' "10" and -1 gives "-1", and neither occurs in "0|1", so both are refused.
                If Not "0|1".Contains(value.ToString) Then
                    ' On refusal the user gets a modal message, the column keeps bridator previous
                    ' value and no exception is raised. A caller can only tell the write was
                    ' refused by reading Calc_Q back.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Q della tabella 750_040", value.ToString))
                Else
                    ' This is the only write path for Calc_Q, so the 0/1 rule holds only for
                    ' values assigned through this setter.
                    SetField(Me(dt750_040.Calc_QColumn), value, dt750_040.Calc_QColumn.ColumnName)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Each long amount comes as a pair. This parameterless form always reads with the sign
        ''' flag False, and it is the only one that can write.
        ''' </summary>
        Public Property MagRicSts() As Long
            Get
                Return GetFieldlong(Me(dt750_040.MagRicStsColumn), dt750_040.MagRicStsColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.MagRicStsColumn), value, dt750_040.MagRicStsColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload differs only by the Boolean argument, so MagRicSts and MagRicSts(True) are
        ''' separate calls. Being ReadOnly, it cannot be assigned, so writes go through the
        ''' parameterless form.
        ''' </summary>
        Public ReadOnly Property MagRicSts(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.MagRicStsColumn), dt750_040.MagRicStsColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property MaggComp() As Long
            Get
                Return GetFieldlong(Me(dt750_040.MaggCompColumn), dt750_040.MaggCompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.MaggCompColumn), value, dt750_040.MaggCompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property MaggComp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.MaggCompColumn), dt750_040.MaggCompColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Semplif() As String
            Get
                Return GetFieldString(Me(dt750_040.SemplifColumn), dt750_040.SemplifColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_040.SemplifColumn), value, dt750_040.SemplifColumn.ColumnName)
            End Set
        End Property
        Public Property Ricart85Man() As Long
            Get
                Return GetFieldlong(Me(dt750_040.Ricart85ManColumn), dt750_040.Ricart85ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.Ricart85ManColumn), value, dt750_040.Ricart85ManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Ricart85Man(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.Ricart85ManColumn), dt750_040.Ricart85ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Ricart85IRAP() As Long
            Get
                Return GetFieldlong(Me(dt750_040.Ricart85IRAPColumn), dt750_040.Ricart85IRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.Ricart85IRAPColumn), value, dt750_040.Ricart85IRAPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Ricart85IRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.Ricart85IRAPColumn), dt750_040.Ricart85IRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property VarRimFinIRAP() As Long
            Get
                Return GetFieldlong(Me(dt750_040.VarRimFinIRAPColumn), dt750_040.VarRimFinIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.VarRimFinIRAPColumn), value, dt750_040.VarRimFinIRAPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarRimFinIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.VarRimFinIRAPColumn), dt750_040.VarRimFinIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ContErLeggeIRAP_RG() As Long
            Get
                Return GetFieldlong(Me(dt750_040.ContErLeggeIRAP_RGColumn), dt750_040.ContErLeggeIRAP_RGColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.ContErLeggeIRAP_RGColumn), value, dt750_040.ContErLeggeIRAP_RGColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ContErLeggeIRAP_RG(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.ContErLeggeIRAP_RGColumn), dt750_040.ContErLeggeIRAP_RGColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ContErLeggeIRAP() As Long
            Get
                Return GetFieldlong(Me(dt750_040.ContErLeggeIRAPColumn), dt750_040.ContErLeggeIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.ContErLeggeIRAPColumn), value, dt750_040.ContErLeggeIRAPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ContErLeggeIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.ContErLeggeIRAPColumn), dt750_040.ContErLeggeIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotCompPosIRAP() As Long
            Get
                Return GetFieldlong(Me(dt750_040.TotCompPosIRAPColumn), dt750_040.TotCompPosIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.TotCompPosIRAPColumn), value, dt750_040.TotCompPosIRAPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotCompPosIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.TotCompPosIRAPColumn), dt750_040.TotCompPosIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CostMatPrimeIRAP() As Long
            Get
                Return GetFieldlong(Me(dt750_040.CostMatPrimeIRAPColumn), dt750_040.CostMatPrimeIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.CostMatPrimeIRAPColumn), value, dt750_040.CostMatPrimeIRAPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CostMatPrimeIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.CostMatPrimeIRAPColumn), dt750_040.CostMatPrimeIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each numbered column, 1 to 3, is read and written on bridator own, and nothing in this row
        ''' keeps the numbered columns consistent with one another.
        ''' </summary>
        Public Property NumGGItaIRAP1() As Short
            Get
                Return GetFieldShort(Me(dt750_040.NumGGItaIRAP1Column), dt750_040.NumGGItaIRAP1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.NumGGItaIRAP1Column), value, dt750_040.NumGGItaIRAP1Column.ColumnName)
            End Set
        End Property
        Public Property NumGGItaIRAP2() As Short
            Get
                Return GetFieldShort(Me(dt750_040.NumGGItaIRAP2Column), dt750_040.NumGGItaIRAP2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.NumGGItaIRAP2Column), value, dt750_040.NumGGItaIRAP2Column.ColumnName)
            End Set
        End Property
        Public Property NumGGItaIRAP3() As Short
            Get
                Return GetFieldShort(Me(dt750_040.NumGGItaIRAP3Column), dt750_040.NumGGItaIRAP3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.NumGGItaIRAP3Column), value, dt750_040.NumGGItaIRAP3Column.ColumnName)
            End Set
        End Property
        Public Property NumGGEstIRAP1() As Short
            Get
                Return GetFieldShort(Me(dt750_040.NumGGEstIRAP1Column), dt750_040.NumGGEstIRAP1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.NumGGEstIRAP1Column), value, dt750_040.NumGGEstIRAP1Column.ColumnName)
            End Set
        End Property
        Public Property NumGGEstIRAP2() As Short
            Get
                Return GetFieldShort(Me(dt750_040.NumGGEstIRAP2Column), dt750_040.NumGGEstIRAP2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.NumGGEstIRAP2Column), value, dt750_040.NumGGEstIRAP2Column.ColumnName)
            End Set
        End Property
        Public Property NumGGEstIRAP3() As Short
            Get
                Return GetFieldShort(Me(dt750_040.NumGGEstIRAP3Column), dt750_040.NumGGEstIRAP3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.NumGGEstIRAP3Column), value, dt750_040.NumGGEstIRAP3Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The numbered long amounts follow the same pair pattern, with the flag False by default
        ''' and an indexed read-only overload. Any Long is stored without a range check.
        ''' </summary>
        Public Property SpeTrasCorrIRAP1() As Long
            Get
                Return GetFieldlong(Me(dt750_040.SpeTrasCorrIRAP1Column), dt750_040.SpeTrasCorrIRAP1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.SpeTrasCorrIRAP1Column), value, dt750_040.SpeTrasCorrIRAP1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpeTrasCorrIRAP1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.SpeTrasCorrIRAP1Column), dt750_040.SpeTrasCorrIRAP1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SpeTrasCorrIRAP2() As Long
            Get
                Return GetFieldlong(Me(dt750_040.SpeTrasCorrIRAP2Column), dt750_040.SpeTrasCorrIRAP2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.SpeTrasCorrIRAP2Column), value, dt750_040.SpeTrasCorrIRAP2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpeTrasCorrIRAP2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.SpeTrasCorrIRAP2Column), dt750_040.SpeTrasCorrIRAP2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SpeTrasCorrIRAP3() As Long
            Get
                Return GetFieldlong(Me(dt750_040.SpeTrasCorrIRAP3Column), dt750_040.SpeTrasCorrIRAP3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.SpeTrasCorrIRAP3Column), value, dt750_040.SpeTrasCorrIRAP3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpeTrasCorrIRAP3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.SpeTrasCorrIRAP3Column), dt750_040.SpeTrasCorrIRAP3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotCostiTrasIRAP1() As Long
            Get
                Return GetFieldlong(Me(dt750_040.TotCostiTrasIRAP1Column), dt750_040.TotCostiTrasIRAP1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.TotCostiTrasIRAP1Column), value, dt750_040.TotCostiTrasIRAP1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotCostiTrasIRAP1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.TotCostiTrasIRAP1Column), dt750_040.TotCostiTrasIRAP1Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class ' _750_040Row
End Class ' ds750_040
