Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_034Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property CreImp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.CreImpColumn), Me.dt750_034.CreImpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.CreImpColumn), value, Me.dt750_034.CreImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.CreImpColumn), Me.dt750_034.CreImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IR30() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IR30Column), Me.dt750_034.IR30Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.IR30Column), value, Me.dt750_034.IR30Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IR30(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IR30Column), Me.dt750_034.IR30Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Prato() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_034.PratoColumn), Me.dt750_034.PratoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.PratoColumn), value, Me.dt750_034.PratoColumn.ColumnName)
            End Set
        End Property
        
        Public Property W2_CalcCredIRES() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.W2_CalcCredIRESColumn), Me.dt750_034.W2_CalcCredIRESColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5|6".Contains(value.ToString) Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna W2_CalcCredIRES della tabella 750_034")
                Else
                    Me.SetField(Me(Me.dt750_034.W2_CalcCredIRESColumn), value, Me.dt750_034.W2_CalcCredIRESColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property W_CalcCredIRES() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.W_CalcCredIRESColumn), Me.dt750_034.W_CalcCredIRESColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5|6".Contains(value.ToString) Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna W_CalcCredIRES della tabella 750_034")
                Else
                    Me.SetField(Me(Me.dt750_034.W_CalcCredIRESColumn), value, Me.dt750_034.W_CalcCredIRESColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property W8_CalcCredIRES() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.W8_CalcCredIRESColumn), Me.dt750_034.W8_CalcCredIRESColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5|6".Contains(value.ToString) Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna W8_CalcCredIRES della tabella 750_034")
                Else
                    Me.SetField(Me(Me.dt750_034.W8_CalcCredIRESColumn), value, Me.dt750_034.W8_CalcCredIRESColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TipoCalcolo() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.TipoCalcoloColumn), Me.dt750_034.TipoCalcoloColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna TipoCalcolo della tabella 750_034")
                Else
                    Me.SetField(Me(Me.dt750_034.TipoCalcoloColumn), value, Me.dt750_034.TipoCalcoloColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Calc_RavvAcc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.Calc_RavvAccColumn), Me.dt750_034.Calc_RavvAccColumn.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna Calc_RavvAcc della tabella 750_034")
                Else
                    Me.SetField(Me(Me.dt750_034.Calc_RavvAccColumn), value, Me.dt750_034.Calc_RavvAccColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property IAccIrap_Prec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IAccIrap_PrecColumn), Me.dt750_034.IAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.IAccIrap_PrecColumn), value, Me.dt750_034.IAccIrap_PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IAccIrap_Prec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IAccIrap_PrecColumn), Me.dt750_034.IAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IIAccIrap_Prec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IIAccIrap_PrecColumn), Me.dt750_034.IIAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.IIAccIrap_PrecColumn), value, Me.dt750_034.IIAccIrap_PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IIAccIrap_Prec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IIAccIrap_PrecColumn), Me.dt750_034.IIAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IAccIrapVers_Prec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IAccIrapVers_PrecColumn), Me.dt750_034.IAccIrapVers_PrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.IAccIrapVers_PrecColumn), value, Me.dt750_034.IAccIrapVers_PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IAccIrapVers_Prec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IAccIrapVers_PrecColumn), Me.dt750_034.IAccIrapVers_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IIAccIrapVers_Prec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IIAccIrapVers_PrecColumn), Me.dt750_034.IIAccIrapVers_PrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.IIAccIrapVers_PrecColumn), value, Me.dt750_034.IIAccIrapVers_PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IIAccIrapVers_Prec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IIAccIrapVers_PrecColumn), Me.dt750_034.IIAccIrapVers_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IAccIrap_Ric() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IAccIrap_RicColumn), Me.dt750_034.IAccIrap_RicColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.IAccIrap_RicColumn), value, Me.dt750_034.IAccIrap_RicColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IAccIrap_Ric(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IAccIrap_RicColumn), Me.dt750_034.IAccIrap_RicColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IIAccIrap_Ric() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IIAccIrap_RicColumn), Me.dt750_034.IIAccIrap_RicColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.IIAccIrap_RicColumn), value, Me.dt750_034.IIAccIrap_RicColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IIAccIrap_Ric(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IIAccIrap_RicColumn), Me.dt750_034.IIAccIrap_RicColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R_IAccIrap_Prec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.R_IAccIrap_PrecColumn), Me.dt750_034.R_IAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.R_IAccIrap_PrecColumn), value, Me.dt750_034.R_IAccIrap_PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R_IAccIrap_Prec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.R_IAccIrap_PrecColumn), Me.dt750_034.R_IAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R_IIAccIrap_Prec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.R_IIAccIrap_PrecColumn), Me.dt750_034.R_IIAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.R_IIAccIrap_PrecColumn), value, Me.dt750_034.R_IIAccIrap_PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R_IIAccIrap_Prec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.R_IIAccIrap_PrecColumn), Me.dt750_034.R_IIAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ96() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSostQ96Column), Me.dt750_034.ImpSostQ96Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.ImpSostQ96Column), value, Me.dt750_034.ImpSostQ96Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ96(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSostQ96Column), Me.dt750_034.ImpSostQ96Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost24_Q96() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost24_Q96Column), Me.dt750_034.ImpSost24_Q96Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.ImpSost24_Q96Column), value, Me.dt750_034.ImpSost24_Q96Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost24_Q96(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost24_Q96Column), Me.dt750_034.ImpSost24_Q96Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost24_Q97() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost24_Q97Column), Me.dt750_034.ImpSost24_Q97Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.ImpSost24_Q97Column), value, Me.dt750_034.ImpSost24_Q97Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost24_Q97(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost24_Q97Column), Me.dt750_034.ImpSost24_Q97Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q92Min3_3() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Min3_3Column), Me.dt750_034.ImpSost23_Q92Min3_3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q92Min3_3Column), value, Me.dt750_034.ImpSost23_Q92Min3_3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q92Min3_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Min3_3Column), Me.dt750_034.ImpSost23_Q92Min3_3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q92Sup3_5() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_5Column), Me.dt750_034.ImpSost23_Q92Sup3_5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q92Sup3_5Column), value, Me.dt750_034.ImpSost23_Q92Sup3_5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q92Sup3_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_5Column), Me.dt750_034.ImpSost23_Q92Sup3_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q92Sup3_6() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_6Column), Me.dt750_034.ImpSost23_Q92Sup3_6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q92Sup3_6Column), value, Me.dt750_034.ImpSost23_Q92Sup3_6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q92Sup3_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_6Column), Me.dt750_034.ImpSost23_Q92Sup3_6Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
