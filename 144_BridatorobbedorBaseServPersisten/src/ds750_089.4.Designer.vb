Partial Public Class ds750_089
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_089Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property D_RJ() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RJColumn), Me.dt750_089.D_RJColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RJColumn), value, Me.dt750_089.D_RJColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RJ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RJColumn), Me.dt750_089.D_RJColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RLNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RLNumModColumn), Me.dt750_089.D_RLNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RLNumModColumn), value, Me.dt750_089.D_RLNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RL() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RLColumn), Me.dt750_089.D_RLColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RLColumn), value, Me.dt750_089.D_RLColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RL(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RLColumn), Me.dt750_089.D_RLColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RMNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RMNumModColumn), Me.dt750_089.D_RMNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RMNumModColumn), value, Me.dt750_089.D_RMNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RM() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RMColumn), Me.dt750_089.D_RMColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RMColumn), value, Me.dt750_089.D_RMColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RM(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RMColumn), Me.dt750_089.D_RMColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RNNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RNNumModColumn), Me.dt750_089.D_RNNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RNNumModColumn), value, Me.dt750_089.D_RNNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RN() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RNColumn), Me.dt750_089.D_RNColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RNColumn), value, Me.dt750_089.D_RNColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RN(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RNColumn), Me.dt750_089.D_RNColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RONumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RONumModColumn), Me.dt750_089.D_RONumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RONumModColumn), value, Me.dt750_089.D_RONumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RO() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_ROColumn), Me.dt750_089.D_ROColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_ROColumn), value, Me.dt750_089.D_ROColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RO(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_ROColumn), Me.dt750_089.D_ROColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RPNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RPNumModColumn), Me.dt750_089.D_RPNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RPNumModColumn), value, Me.dt750_089.D_RPNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RPColumn), Me.dt750_089.D_RPColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RPColumn), value, Me.dt750_089.D_RPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RPColumn), Me.dt750_089.D_RPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RQNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RQNumModColumn), Me.dt750_089.D_RQNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RQNumModColumn), value, Me.dt750_089.D_RQNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RQ() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RQColumn), Me.dt750_089.D_RQColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RQColumn), value, Me.dt750_089.D_RQColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RQColumn), Me.dt750_089.D_RQColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RSNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RSNumModColumn), Me.dt750_089.D_RSNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RSNumModColumn), value, Me.dt750_089.D_RSNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RS() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RSColumn), Me.dt750_089.D_RSColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RSColumn), value, Me.dt750_089.D_RSColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RS(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RSColumn), Me.dt750_089.D_RSColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RTNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RTNumModColumn), Me.dt750_089.D_RTNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RTNumModColumn), value, Me.dt750_089.D_RTNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RT() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RTColumn), Me.dt750_089.D_RTColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RTColumn), value, Me.dt750_089.D_RTColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RT(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RTColumn), Me.dt750_089.D_RTColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RUNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RUNumModColumn), Me.dt750_089.D_RUNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RUNumModColumn), value, Me.dt750_089.D_RUNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RU() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RUColumn), Me.dt750_089.D_RUColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RUColumn), value, Me.dt750_089.D_RUColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RU(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RUColumn), Me.dt750_089.D_RUColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RVNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RVNumModColumn), Me.dt750_089.D_RVNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RVNumModColumn), value, Me.dt750_089.D_RVNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RV() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RVColumn), Me.dt750_089.D_RVColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RVColumn), value, Me.dt750_089.D_RVColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RV(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RVColumn), Me.dt750_089.D_RVColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RWNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RWNumModColumn), Me.dt750_089.D_RWNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RWNumModColumn), value, Me.dt750_089.D_RWNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RW() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RWColumn), Me.dt750_089.D_RWColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RWColumn), value, Me.dt750_089.D_RWColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RW(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RWColumn), Me.dt750_089.D_RWColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RXNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RXNumModColumn), Me.dt750_089.D_RXNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RXNumModColumn), value, Me.dt750_089.D_RXNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RX() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RXColumn), Me.dt750_089.D_RXColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RXColumn), value, Me.dt750_089.D_RXColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RX(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RXColumn), Me.dt750_089.D_RXColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_TRNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_TRNumModColumn), Me.dt750_089.D_TRNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_TRNumModColumn), value, Me.dt750_089.D_TRNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_TR() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_TRColumn), Me.dt750_089.D_TRColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_TRColumn), value, Me.dt750_089.D_TRColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_TR(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_TRColumn), Me.dt750_089.D_TRColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_VONumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_VONumModColumn), Me.dt750_089.D_VONumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_VONumModColumn), value, Me.dt750_089.D_VONumModColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
