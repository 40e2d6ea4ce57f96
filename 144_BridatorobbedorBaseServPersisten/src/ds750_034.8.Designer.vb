Partial Public Class ds750_034
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_034Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Overloads Property X20Ecc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X20EccColumn), Me.dt750_034.X20EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_034.X20EccColumn), value, Me.dt750_034.X20EccColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X20Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X20EccColumn), Me.dt750_034.X20EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X20Rimb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X20RimbColumn), Me.dt750_034.X20RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_034.X20RimbColumn), value, Me.dt750_034.X20RimbColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X20Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X20RimbColumn), Me.dt750_034.X20RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X20Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X20CompColumn), Me.dt750_034.X20CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_034.X20CompColumn), value, Me.dt750_034.X20CompColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X20Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X20CompColumn), Me.dt750_034.X20CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpCripto() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpCriptoColumn), Me.dt750_034.ImpCriptoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpCriptoColumn), value, Me.dt750_034.ImpCriptoColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpCripto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpCriptoColumn), Me.dt750_034.ImpCriptoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Acc1Cripto() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc1CriptoColumn), Me.dt750_034.Acc1CriptoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.Acc1CriptoColumn), value, Me.dt750_034.Acc1CriptoColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Acc1Cripto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc1CriptoColumn), Me.dt750_034.Acc1CriptoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q14_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_2Column), Me.dt750_034.ImpSost23_Q14_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q14_2Column), value, Me.dt750_034.ImpSost23_Q14_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q14_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_2Column), Me.dt750_034.ImpSost23_Q14_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q19_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_2Column), Me.dt750_034.ImpSost23_Q19_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q19_2Column), value, Me.dt750_034.ImpSost23_Q19_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q19_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_2Column), Me.dt750_034.ImpSost23_Q19_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q19_2Rid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_2RidColumn), Me.dt750_034.ImpSost23_Q19_2RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q19_2RidColumn), value, Me.dt750_034.ImpSost23_Q19_2RidColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q19_2Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_2RidColumn), Me.dt750_034.ImpSost23_Q19_2RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q24_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q24_2Column), Me.dt750_034.ImpSost23_Q24_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q24_2Column), value, Me.dt750_034.ImpSost23_Q24_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q24_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q24_2Column), Me.dt750_034.ImpSost23_Q24_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property DaVers23_RM_Nov_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DaVers23_RM_Nov_2Column), Me.dt750_034.DaVers23_RM_Nov_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.DaVers23_RM_Nov_2Column), value, Me.dt750_034.DaVers23_RM_Nov_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property DaVers23_RM_Nov_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DaVers23_RM_Nov_2Column), Me.dt750_034.DaVers23_RM_Nov_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property DaVers23_RT105_Nov_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DaVers23_RT105_Nov_2Column), Me.dt750_034.DaVers23_RT105_Nov_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.DaVers23_RT105_Nov_2Column), value, Me.dt750_034.DaVers23_RT105_Nov_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property DaVers23_RT105_Nov_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DaVers23_RT105_Nov_2Column), Me.dt750_034.DaVers23_RT105_Nov_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property DaVers23_RT107_Set_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DaVers23_RT107_Set_2Column), Me.dt750_034.DaVers23_RT107_Set_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.DaVers23_RT107_Set_2Column), value, Me.dt750_034.DaVers23_RT107_Set_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property DaVers23_RT107_Set_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DaVers23_RT107_Set_2Column), Me.dt750_034.DaVers23_RT107_Set_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q92_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92_2Column), Me.dt750_034.ImpSost23_Q92_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q92_2Column), value, Me.dt750_034.ImpSost23_Q92_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q92_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92_2Column), Me.dt750_034.ImpSost23_Q92_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q92_3() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92_3Column), Me.dt750_034.ImpSost23_Q92_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q92_3Column), value, Me.dt750_034.ImpSost23_Q92_3Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q92_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92_3Column), Me.dt750_034.ImpSost23_Q92_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q93_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93_2Column), Me.dt750_034.ImpSost23_Q93_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q93_2Column), value, Me.dt750_034.ImpSost23_Q93_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q93_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93_2Column), Me.dt750_034.ImpSost23_Q93_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q93_3() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93_3Column), Me.dt750_034.ImpSost23_Q93_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q93_3Column), value, Me.dt750_034.ImpSost23_Q93_3Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q93_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93_3Column), Me.dt750_034.ImpSost23_Q93_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q92_4() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92_4Column), Me.dt750_034.ImpSost23_Q92_4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q92_4Column), value, Me.dt750_034.ImpSost23_Q92_4Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q92_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92_4Column), Me.dt750_034.ImpSost23_Q92_4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q93_4() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93_4Column), Me.dt750_034.ImpSost23_Q93_4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q93_4Column), value, Me.dt750_034.ImpSost23_Q93_4Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q93_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93_4Column), Me.dt750_034.ImpSost23_Q93_4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X19Debito() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X19DebitoColumn), Me.dt750_034.X19DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_034.X19DebitoColumn), value, Me.dt750_034.X19DebitoColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X19Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X19DebitoColumn), Me.dt750_034.X19DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X19Ecc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X19EccColumn), Me.dt750_034.X19EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_034.X19EccColumn), value, Me.dt750_034.X19EccColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X19Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X19EccColumn), Me.dt750_034.X19EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X19Rimb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X19RimbColumn), Me.dt750_034.X19RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_034.X19RimbColumn), value, Me.dt750_034.X19RimbColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X19Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X19RimbColumn), Me.dt750_034.X19RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_034.Sys_NumArcColumn), Me.dt750_034.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_034.Sys_NumArcColumn), value, Me.dt750_034.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
