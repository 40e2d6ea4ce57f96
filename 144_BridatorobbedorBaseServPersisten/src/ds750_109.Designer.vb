Partial Public Class ds750_109
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_109Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_109 As _750_109DataTable
        
        Public Property T3Minusv() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T3MinusvColumn), dt750_109.T3MinusvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T3MinusvColumn), value, dt750_109.T3MinusvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T3Minusv(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T3MinusvColumn), dt750_109.T3MinusvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T3() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T3Column), dt750_109.T3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T3Column), value, dt750_109.T3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T3Column), dt750_109.T3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Calc_T4() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_109.Calc_T4Column), dt750_109.Calc_T4Column.ColumnName)
            End Get
            Set
                If ("0|1".Contains(value.ToString)) Then
                    Me.SetField(Of Short)(Me(dt750_109.Calc_T4Column), value, dt750_109.Calc_T4Column.ColumnName)
                Else
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_T4 della tabella 750_109", value.ToString))
                End If
            End Set
        End Property
        
        Public Property T4() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T4Column), dt750_109.T4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T4Column), value, dt750_109.T4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T4Column), dt750_109.T4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T4AltroC2() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T4AltroC2Column), dt750_109.T4AltroC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T4AltroC2Column), value, dt750_109.T4AltroC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T4AltroC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T4AltroC2Column), dt750_109.T4AltroC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T4AltroC3() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T4AltroC3Column), dt750_109.T4AltroC3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T4AltroC3Column), value, dt750_109.T4AltroC3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T4AltroC3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T4AltroC3Column), dt750_109.T4AltroC3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T5DiCui() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T5DiCuiColumn), dt750_109.T5DiCuiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T5DiCuiColumn), value, dt750_109.T5DiCuiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T5DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T5DiCuiColumn), dt750_109.T5DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T5() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T5Column), dt750_109.T5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T5Column), value, dt750_109.T5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T5Column), dt750_109.T5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T6() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T6Column), dt750_109.T6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T6Column), value, dt750_109.T6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T6Column), dt750_109.T6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T7() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T7Column), dt750_109.T7Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T7Column), value, dt750_109.T7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T7Column), dt750_109.T7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T8() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T8Column), dt750_109.T8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T8Column), value, dt750_109.T8Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T8Column), dt750_109.T8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T10() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T10Column), dt750_109.T10Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T10Column), value, dt750_109.T10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T10Column), dt750_109.T10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T11() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T11Column), dt750_109.T11Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T11Column), value, dt750_109.T11Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T11(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T11Column), dt750_109.T11Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T21DiCui() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T21DiCuiColumn), dt750_109.T21DiCuiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T21DiCuiColumn), value, dt750_109.T21DiCuiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T21DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T21DiCuiColumn), dt750_109.T21DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T21DiCuiPart() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T21DiCuiPartColumn), dt750_109.T21DiCuiPartColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T21DiCuiPartColumn), value, dt750_109.T21DiCuiPartColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T21DiCuiPart(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T21DiCuiPartColumn), dt750_109.T21DiCuiPartColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T21() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T21Column), dt750_109.T21Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T21Column), value, dt750_109.T21Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T21(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T21Column), dt750_109.T21Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T22CostoAff() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_109.T22CostoAffColumn), dt750_109.T22CostoAffColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3".Contains(value.ToString)) Then
                    Me.SetField(Of Short)(Me(dt750_109.T22CostoAffColumn), value, dt750_109.T22CostoAffColumn.ColumnName)
                Else
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna T22CostoAff della tabella 750_109", value.ToString))
                End If
            End Set
        End Property
        
        Public Property T22Bar() As String
            Get
                Return Me.GetFieldString(Me(dt750_109.T22BarColumn), dt750_109.T22BarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(dt750_109.T22BarColumn), value, dt750_109.T22BarColumn.ColumnName)
            End Set
        End Property
        
        Public Property T22DiCui() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T22DiCuiColumn), dt750_109.T22DiCuiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T22DiCuiColumn), value, dt750_109.T22DiCuiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T22DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T22DiCuiColumn), dt750_109.T22DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T22DiCuiPart() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T22DiCuiPartColumn), dt750_109.T22DiCuiPartColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T22DiCuiPartColumn), value, dt750_109.T22DiCuiPartColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T22DiCuiPart(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T22DiCuiPartColumn), dt750_109.T22DiCuiPartColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T22() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T22Column), dt750_109.T22Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T22Column), value, dt750_109.T22Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T22(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T22Column), dt750_109.T22Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T23Minusv() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T23MinusvColumn), dt750_109.T23MinusvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T23MinusvColumn), value, dt750_109.T23MinusvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T23Minusv(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T23MinusvColumn), dt750_109.T23MinusvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T23() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T23Column), dt750_109.T23Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(dt750_109.T23Column), value, dt750_109.T23Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T23(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_109.T23Column), dt750_109.T23Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Calc_T24() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_109.Calc_T24Column), dt750_109.Calc_T24Column.ColumnName)
            End Get
            Set
                If ("0|1".Contains(value.ToString)) Then
                    Me.SetField(Of Short)(Me(dt750_109.Calc_T24Column), value, dt750_109.Calc_T24Column.ColumnName)
                Else
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_T24 della tabella 750_109", value.ToString))
                End If
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_109
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_109Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_109.Sys_NumDicColumn), Me.dt750_109.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me(Me.dt750_109.Sys_NumDicColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
