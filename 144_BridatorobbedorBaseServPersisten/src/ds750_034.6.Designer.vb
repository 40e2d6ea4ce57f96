Imports System
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_034
    Inherits DataSetBase

    Partial Public Class _750_034Row
        Inherits DataRowBase

#Region "Properties"

        Public ReadOnly Property ImpSost21_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost21_Q14_5Column), dt750_034.ImpSost21_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q14_4 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q14_4Column), dt750_034.ImpSost22_Q14_4Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q14_4Column), value, Me.dt750_034.ImpSost22_Q14_4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q14_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q14_4Column), dt750_034.ImpSost22_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost22_Q14_5 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q14_5Column), dt750_034.ImpSost22_Q14_5Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q14_5Column), value, Me.dt750_034.ImpSost22_Q14_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q14_5Column), dt750_034.ImpSost22_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q92_5 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q92_5Column), dt750_034.ImpSost22_Q92_5Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q92_5Column), value, Me.dt750_034.ImpSost22_Q92_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q92_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q92_5Column), dt750_034.ImpSost22_Q92_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q92_6 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q92_6Column), dt750_034.ImpSost22_Q92_6Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q92_6Column), value, Me.dt750_034.ImpSost22_Q92_6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q92_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q92_6Column), dt750_034.ImpSost22_Q92_6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost22_Q93_5 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q93_5Column), dt750_034.ImpSost22_Q93_5Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q93_5Column), value, Me.dt750_034.ImpSost22_Q93_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q93_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q93_5Column), dt750_034.ImpSost22_Q93_5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost22_Q93_6 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q93_6Column), dt750_034.ImpSost22_Q93_6Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q93_6Column), value, Me.dt750_034.ImpSost22_Q93_6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q93_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q93_6Column), dt750_034.ImpSost22_Q93_6Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ImpSost22_Q110_5 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q110_5Column), dt750_034.ImpSost22_Q110_5Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q110_5Column), value, Me.dt750_034.ImpSost22_Q110_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q110_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q110_5Column), dt750_034.ImpSost22_Q110_5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost22_Q110_6 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q110_6Column), dt750_034.ImpSost22_Q110_6Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q110_6Column), value, Me.dt750_034.ImpSost22_Q110_6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q110_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q110_6Column), dt750_034.ImpSost22_Q110_6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_Q14_3 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q14_3Column), dt750_034.ImpSost23_Q14_3Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_Q14_3Column), value, Me.dt750_034.ImpSost23_Q14_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q14_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q14_3Column), dt750_034.ImpSost23_Q14_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q14_4 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q14_4Column), dt750_034.ImpSost23_Q14_4Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_Q14_4Column), value, Me.dt750_034.ImpSost23_Q14_4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q14_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q14_4Column), dt750_034.ImpSost23_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_Q14_5 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q14_5Column), dt750_034.ImpSost23_Q14_5Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_Q14_5Column), value, Me.dt750_034.ImpSost23_Q14_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q14_5Column), dt750_034.ImpSost23_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_Q19_3 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q19_3Column), dt750_034.ImpSost23_Q19_3Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_Q19_3Column), value, Me.dt750_034.ImpSost23_Q19_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q19_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q19_3Column), dt750_034.ImpSost23_Q19_3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_Q19_3Rid As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q19_3RidColumn), dt750_034.ImpSost23_Q19_3RidColumn.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_Q19_3RidColumn), value, Me.dt750_034.ImpSost23_Q19_3RidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q19_3Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q19_3RidColumn), dt750_034.ImpSost23_Q19_3RidColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_Q24_3 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q24_3Column), dt750_034.ImpSost23_Q24_3Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_Q24_3Column), value, Me.dt750_034.ImpSost23_Q24_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q24_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q24_3Column), dt750_034.ImpSost23_Q24_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_RM_3NovNew As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_RM_3NovNewColumn), dt750_034.ImpSost23_RM_3NovNewColumn.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_RM_3NovNewColumn), value, Me.dt750_034.ImpSost23_RM_3NovNewColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_RM_3NovNew(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_RM_3NovNewColumn), dt750_034.ImpSost23_RM_3NovNewColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_RT_3NovNew As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_RT_3NovNewColumn), dt750_034.ImpSost23_RT_3NovNewColumn.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_RT_3NovNewColumn), value, Me.dt750_034.ImpSost23_RT_3NovNewColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_RT_3NovNew(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_RT_3NovNewColumn), dt750_034.ImpSost23_RT_3NovNewColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_RT_3GiuNew As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_RT_3GiuNewColumn), dt750_034.ImpSost23_RT_3GiuNewColumn.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_RT_3GiuNewColumn), value, Me.dt750_034.ImpSost23_RT_3GiuNewColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_RT_3GiuNew(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_RT_3GiuNewColumn), dt750_034.ImpSost23_RT_3GiuNewColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSosResidua As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSosResiduaColumn), dt750_034.ImpSosResiduaColumn.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSosResiduaColumn), value, Me.dt750_034.ImpSosResiduaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSosResidua(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSosResiduaColumn), dt750_034.ImpSosResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Annotazioni As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_034.AnnotazioniColumn), dt750_034.AnnotazioniColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_034.AnnotazioniColumn), value, Me.dt750_034.AnnotazioniColumn.ColumnName)
            End Set
        End Property
        Public Property Calc_Cam As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_034.Calc_CamColumn), dt750_034.Calc_CamColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Cam della tabella 750_034", value.ToString))
                    Exit Property
                End If
                SetField(Me.Item(Me.dt750_034.Calc_CamColumn), value, Me.dt750_034.Calc_CamColumn.ColumnName)
            End Set
        End Property
        Public Property TipoSez As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_034.TipoSezColumn), dt750_034.TipoSezColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoSez della tabella 750_034", value.ToString))
                    Exit Property
                End If
                SetField(Me.Item(Me.dt750_034.TipoSezColumn), value, Me.dt750_034.TipoSezColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class

End Class
