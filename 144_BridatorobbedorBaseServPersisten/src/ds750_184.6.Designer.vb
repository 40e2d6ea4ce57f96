Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_184
    Inherits DataSetBase
    
    Partial Public Class _750_184Row
        Inherits DataRowBase
        
        Public ReadOnly Property S89CostiDest(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S89CostiDestColumn), Me.dt750_184.S89CostiDestColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S90UtLordo As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S90UtLordoColumn), Me.dt750_184.S90UtLordoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S90UtLordoColumn), value, Me.dt750_184.S90UtLordoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S90UtLordo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S90UtLordoColumn), Me.dt750_184.S90UtLordoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S91AltriRicDest As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S91AltriRicDestColumn), Me.dt750_184.S91AltriRicDestColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S91AltriRicDestColumn), value, Me.dt750_184.S91AltriRicDestColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S91AltriRicDest(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S91AltriRicDestColumn), Me.dt750_184.S91AltriRicDestColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S92CostiDistrib As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S92CostiDistribColumn), Me.dt750_184.S92CostiDistribColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S92CostiDistribColumn), value, Me.dt750_184.S92CostiDistribColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S92CostiDistrib(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S92CostiDistribColumn), Me.dt750_184.S92CostiDistribColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S93CostiAmm As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S93CostiAmmColumn), Me.dt750_184.S93CostiAmmColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S93CostiAmmColumn), value, Me.dt750_184.S93CostiAmmColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S93CostiAmm(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S93CostiAmmColumn), Me.dt750_184.S93CostiAmmColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S94AltriCostiOp As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S94AltriCostiOpColumn), Me.dt750_184.S94AltriCostiOpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S94AltriCostiOpColumn), value, Me.dt750_184.S94AltriCostiOpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S94AltriCostiOp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S94AltriCostiOpColumn), Me.dt750_184.S94AltriCostiOpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S95RisGestOp As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S95RisGestOpColumn), Me.dt750_184.S95RisGestOpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S95RisGestOpColumn), value, Me.dt750_184.S95RisGestOpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S95RisGestOp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S95RisGestOpColumn), Me.dt750_184.S95RisGestOpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S96ProvFinanz As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S96ProvFinanzColumn), Me.dt750_184.S96ProvFinanzColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S96ProvFinanzColumn), value, Me.dt750_184.S96ProvFinanzColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S96ProvFinanz(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S96ProvFinanzColumn), Me.dt750_184.S96ProvFinanzColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S97ImmImmat As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S97ImmImmatColumn), Me.dt750_184.S97ImmImmatColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S97ImmImmatColumn), value, Me.dt750_184.S97ImmImmatColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S97ImmImmat(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S97ImmImmatColumn), Me.dt750_184.S97ImmImmatColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S98_c1FdoAmmort As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S98_c1FdoAmmortColumn), Me.dt750_184.S98_c1FdoAmmortColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S98_c1FdoAmmortColumn), value, Me.dt750_184.S98_c1FdoAmmortColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S98_c1FdoAmmort(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S98_c1FdoAmmortColumn), Me.dt750_184.S98_c1FdoAmmortColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S98_c2ImmMat As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S98_c2ImmMatColumn), Me.dt750_184.S98_c2ImmMatColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S98_c2ImmMatColumn), value, Me.dt750_184.S98_c2ImmMatColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S98_c2ImmMat(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S98_c2ImmMatColumn), Me.dt750_184.S98_c2ImmMatColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S99ImmFin As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S99ImmFinColumn), Me.dt750_184.S99ImmFinColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S99ImmFinColumn), value, Me.dt750_184.S99ImmFinColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S99ImmFin(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S99ImmFinColumn), Me.dt750_184.S99ImmFinColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S100Rimanenze As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S100RimanenzeColumn), Me.dt750_184.S100RimanenzeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S100RimanenzeColumn), value, Me.dt750_184.S100RimanenzeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S100Rimanenze(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S100RimanenzeColumn), Me.dt750_184.S100RimanenzeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S101CrClienti As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S101CrClientiColumn), Me.dt750_184.S101CrClientiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S101CrClientiColumn), value, Me.dt750_184.S101CrClientiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S101CrClienti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S101CrClientiColumn), Me.dt750_184.S101CrClientiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S102AltriCred As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S102AltriCredColumn), Me.dt750_184.S102AltriCredColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S102AltriCredColumn), value, Me.dt750_184.S102AltriCredColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S102AltriCred(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S102AltriCredColumn), Me.dt750_184.S102AltriCredColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S103AttFinNoImm As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S103AttFinNoImmColumn), Me.dt750_184.S103AttFinNoImmColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S103AttFinNoImmColumn), value, Me.dt750_184.S103AttFinNoImmColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S103AttFinNoImm(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S103AttFinNoImmColumn), Me.dt750_184.S103AttFinNoImmColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S104DispLiq As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S104DispLiqColumn), Me.dt750_184.S104DispLiqColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S104DispLiqColumn), value, Me.dt750_184.S104DispLiqColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S104DispLiq(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S104DispLiqColumn), Me.dt750_184.S104DispLiqColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S105RatRiscAtt As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S105RatRiscAttColumn), Me.dt750_184.S105RatRiscAttColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S105RatRiscAttColumn), value, Me.dt750_184.S105RatRiscAttColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S105RatRiscAtt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S105RatRiscAttColumn), Me.dt750_184.S105RatRiscAttColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S106TotAttivo As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S106TotAttivoColumn), Me.dt750_184.S106TotAttivoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S106TotAttivoColumn), value, Me.dt750_184.S106TotAttivoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S106TotAttivo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S106TotAttivoColumn), Me.dt750_184.S106TotAttivoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S107PN As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S107PNColumn), Me.dt750_184.S107PNColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S107PNColumn), value, Me.dt750_184.S107PNColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S107PN(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S107PNColumn), Me.dt750_184.S107PNColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S108FdoRisc As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S108FdoRiscColumn), Me.dt750_184.S108FdoRiscColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S108FdoRiscColumn), value, Me.dt750_184.S108FdoRiscColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S108FdoRisc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S108FdoRiscColumn), Me.dt750_184.S108FdoRiscColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S109TFR As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S109TFRColumn), Me.dt750_184.S109TFRColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S109TFRColumn), value, Me.dt750_184.S109TFRColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S109TFR(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S109TFRColumn), Me.dt750_184.S109TFRColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S110DebEntro12 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S110DebEntro12Column), Me.dt750_184.S110DebEntro12Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S110DebEntro12Column), value, Me.dt750_184.S110DebEntro12Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S110DebEntro12(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S110DebEntro12Column), Me.dt750_184.S110DebEntro12Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class
