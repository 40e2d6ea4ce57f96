Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_034Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property ImpSost21_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost21_Q14_5Column), Me.dt750_034.ImpSost21_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q14_4() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_4Column), Me.dt750_034.ImpSost22_Q14_4Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q14_4Column), value, Me.dt750_034.ImpSost22_Q14_4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q14_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_4Column), Me.dt750_034.ImpSost22_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q14_5() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_5Column), Me.dt750_034.ImpSost22_Q14_5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q14_5Column), value, Me.dt750_034.ImpSost22_Q14_5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_5Column), Me.dt750_034.ImpSost22_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q92_5() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_5Column), Me.dt750_034.ImpSost22_Q92_5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q92_5Column), value, Me.dt750_034.ImpSost22_Q92_5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q92_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_5Column), Me.dt750_034.ImpSost22_Q92_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q92_6() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_6Column), Me.dt750_034.ImpSost22_Q92_6Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q92_6Column), value, Me.dt750_034.ImpSost22_Q92_6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q92_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_6Column), Me.dt750_034.ImpSost22_Q92_6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q93_5() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_5Column), Me.dt750_034.ImpSost22_Q93_5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q93_5Column), value, Me.dt750_034.ImpSost22_Q93_5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q93_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_5Column), Me.dt750_034.ImpSost22_Q93_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q93_6() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_6Column), Me.dt750_034.ImpSost22_Q93_6Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q93_6Column), value, Me.dt750_034.ImpSost22_Q93_6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q93_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_6Column), Me.dt750_034.ImpSost22_Q93_6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q110_5() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_5Column), Me.dt750_034.ImpSost22_Q110_5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q110_5Column), value, Me.dt750_034.ImpSost22_Q110_5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q110_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_5Column), Me.dt750_034.ImpSost22_Q110_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q110_6() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_6Column), Me.dt750_034.ImpSost22_Q110_6Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q110_6Column), value, Me.dt750_034.ImpSost22_Q110_6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q110_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_6Column), Me.dt750_034.ImpSost22_Q110_6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q14_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_3Column), Me.dt750_034.ImpSost23_Q14_3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_Q14_3Column), value, Me.dt750_034.ImpSost23_Q14_3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q14_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_3Column), Me.dt750_034.ImpSost23_Q14_3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q14_4() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_4Column), Me.dt750_034.ImpSost23_Q14_4Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_Q14_4Column), value, Me.dt750_034.ImpSost23_Q14_4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q14_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_4Column), Me.dt750_034.ImpSost23_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q14_5() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_5Column), Me.dt750_034.ImpSost23_Q14_5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_Q14_5Column), value, Me.dt750_034.ImpSost23_Q14_5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_5Column), Me.dt750_034.ImpSost23_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q19_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_3Column), Me.dt750_034.ImpSost23_Q19_3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_Q19_3Column), value, Me.dt750_034.ImpSost23_Q19_3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q19_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_3Column), Me.dt750_034.ImpSost23_Q19_3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q19_3Rid() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_3RidColumn), Me.dt750_034.ImpSost23_Q19_3RidColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_Q19_3RidColumn), value, Me.dt750_034.ImpSost23_Q19_3RidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q19_3Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_3RidColumn), Me.dt750_034.ImpSost23_Q19_3RidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q24_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q24_3Column), Me.dt750_034.ImpSost23_Q24_3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_Q24_3Column), value, Me.dt750_034.ImpSost23_Q24_3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q24_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q24_3Column), Me.dt750_034.ImpSost23_Q24_3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_RM_3NovNew() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_RM_3NovNewColumn), Me.dt750_034.ImpSost23_RM_3NovNewColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_RM_3NovNewColumn), value, Me.dt750_034.ImpSost23_RM_3NovNewColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_RM_3NovNew(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_RM_3NovNewColumn), Me.dt750_034.ImpSost23_RM_3NovNewColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_RT_3NovNew() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_RT_3NovNewColumn), Me.dt750_034.ImpSost23_RT_3NovNewColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_RT_3NovNewColumn), value, Me.dt750_034.ImpSost23_RT_3NovNewColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_RT_3NovNew(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_RT_3NovNewColumn), Me.dt750_034.ImpSost23_RT_3NovNewColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_RT_3GiuNew() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_RT_3GiuNewColumn), Me.dt750_034.ImpSost23_RT_3GiuNewColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_RT_3GiuNewColumn), value, Me.dt750_034.ImpSost23_RT_3GiuNewColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_RT_3GiuNew(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_RT_3GiuNewColumn), Me.dt750_034.ImpSost23_RT_3GiuNewColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSosResidua() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosResiduaColumn), Me.dt750_034.ImpSosResiduaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSosResiduaColumn), value, Me.dt750_034.ImpSosResiduaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSosResidua(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosResiduaColumn), Me.dt750_034.ImpSosResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Annotazioni() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_034.AnnotazioniColumn), Me.dt750_034.AnnotazioniColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.AnnotazioniColumn), value, Me.dt750_034.AnnotazioniColumn.ColumnName)
            End Set
        End Property
        
        Public Property Calc_Cam() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_034.Calc_CamColumn), Me.dt750_034.Calc_CamColumn.ColumnName)
            End Get
            Set
                If ("0|1".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Cam della tabella 750_034", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_034.Calc_CamColumn), value, Me.dt750_034.Calc_CamColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TipoSez() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_034.TipoSezColumn), Me.dt750_034.TipoSezColumn.ColumnName)
            End Get
            Set
                If ("0|1".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoSez della tabella 750_034", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_034.TipoSezColumn), value, Me.dt750_034.TipoSezColumn.ColumnName)
                End If
            End Set
        End Property
        
    End Class
    
End Class
