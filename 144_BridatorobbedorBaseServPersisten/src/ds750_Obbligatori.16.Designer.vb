Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property S45EccAttr_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S45EccAttr_IresColumn), Me.dt750_027.S45EccAttr_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.S45EccAttr_IresColumn), value, Me.dt750_027.S45EccAttr_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S45EccAttr_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S45EccAttr_IresColumn), Me.dt750_027.S45EccAttr_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RJ_DedACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RJ_DedACE_IresColumn), Me.dt750_027.RJ_DedACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RJ_DedACE_IresColumn), value, Me.dt750_027.RJ_DedACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RJ_DedACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RJ_DedACE_IresColumn), Me.dt750_027.RJ_DedACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RF_DedACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_DedACE_IresColumn), Me.dt750_027.RF_DedACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RF_DedACE_IresColumn), value, Me.dt750_027.RF_DedACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RF_DedACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_DedACE_IresColumn), Me.dt750_027.RF_DedACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RG_DedACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_DedACE_IresColumn), Me.dt750_027.RG_DedACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RG_DedACE_IresColumn), value, Me.dt750_027.RG_DedACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RG_DedACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_DedACE_IresColumn), Me.dt750_027.RG_DedACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RH_DedACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH_DedACE_IresColumn), Me.dt750_027.RH_DedACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RH_DedACE_IresColumn), value, Me.dt750_027.RH_DedACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RH_DedACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH_DedACE_IresColumn), Me.dt750_027.RH_DedACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RD_DedACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RD_DedACE_IresColumn), Me.dt750_027.RD_DedACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RD_DedACE_IresColumn), value, Me.dt750_027.RD_DedACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RD_DedACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RD_DedACE_IresColumn), Me.dt750_027.RD_DedACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RJ_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RJ_ACE_IresColumn), Me.dt750_027.RJ_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RJ_ACE_IresColumn), value, Me.dt750_027.RJ_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RJ_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RJ_ACE_IresColumn), Me.dt750_027.RJ_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RF_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_ACE_IresColumn), Me.dt750_027.RF_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RF_ACE_IresColumn), value, Me.dt750_027.RF_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RF_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_ACE_IresColumn), Me.dt750_027.RF_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RG_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_ACE_IresColumn), Me.dt750_027.RG_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RG_ACE_IresColumn), value, Me.dt750_027.RG_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RG_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_ACE_IresColumn), Me.dt750_027.RG_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RH_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH_ACE_IresColumn), Me.dt750_027.RH_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RH_ACE_IresColumn), value, Me.dt750_027.RH_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RH_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH_ACE_IresColumn), Me.dt750_027.RH_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RD_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RD_ACE_IresColumn), Me.dt750_027.RD_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RD_ACE_IresColumn), value, Me.dt750_027.RD_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RD_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RD_ACE_IresColumn), Me.dt750_027.RD_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotUtil_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotUtil_IresColumn), Me.dt750_027.TotUtil_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotUtil_IresColumn), value, Me.dt750_027.TotUtil_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotUtil_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotUtil_IresColumn), Me.dt750_027.TotUtil_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Residuo_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Residuo_ACE_IresColumn), Me.dt750_027.Residuo_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Residuo_ACE_IresColumn), value, Me.dt750_027.Residuo_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Residuo_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Residuo_ACE_IresColumn), Me.dt750_027.Residuo_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S11_Provenienza() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.S11_ProvenienzaColumn), Me.dt750_027.S11_ProvenienzaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.S11_ProvenienzaColumn), value, Me.dt750_027.S11_ProvenienzaColumn.ColumnName)
            End Set
        End Property
        
        Public Property N1NoAde_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N1NoAde_IresColumn), Me.dt750_027.N1NoAde_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.N1NoAde_IresColumn), value, Me.dt750_027.N1NoAde_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1NoAde_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N1NoAde_IresColumn), Me.dt750_027.N1NoAde_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2NoAde_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N2NoAde_IresColumn), Me.dt750_027.N2NoAde_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.N2NoAde_IresColumn), value, Me.dt750_027.N2NoAde_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2NoAde_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N2NoAde_IresColumn), Me.dt750_027.N2NoAde_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8DaRH() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N8DaRHColumn), Me.dt750_027.N8DaRHColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.N8DaRHColumn), value, Me.dt750_027.N8DaRHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8DaRH(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N8DaRHColumn), Me.dt750_027.N8DaRHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S41TotRitRG() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S41TotRitRGColumn), Me.dt750_027.S41TotRitRGColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.S41TotRitRGColumn), value, Me.dt750_027.S41TotRitRGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S41TotRitRG(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S41TotRitRGColumn), Me.dt750_027.S41TotRitRGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S41TotRitRD() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S41TotRitRDColumn), Me.dt750_027.S41TotRitRDColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.S41TotRitRDColumn), value, Me.dt750_027.S41TotRitRDColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S41TotRitRD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S41TotRitRDColumn), Me.dt750_027.S41TotRitRDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1DaRF() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N1DaRFColumn), Me.dt750_027.N1DaRFColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.N1DaRFColumn), value, Me.dt750_027.N1DaRFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1DaRF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N1DaRFColumn), Me.dt750_027.N1DaRFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2DaRG() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N2DaRGColumn), Me.dt750_027.N2DaRGColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.N2DaRGColumn), value, Me.dt750_027.N2DaRGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2DaRG(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N2DaRGColumn), Me.dt750_027.N2DaRGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N5DaRD() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N5DaRDColumn), Me.dt750_027.N5DaRDColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.N5DaRDColumn), value, Me.dt750_027.N5DaRDColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N5DaRD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N5DaRDColumn), Me.dt750_027.N5DaRDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
