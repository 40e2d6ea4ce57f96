Option Strict Off
Option Explicit On

Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_027 As _750_027DataTable
        
        Public ReadOnly Property LavAut(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.LavAutColumn), Me.dt750_027.LavAutColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Allev() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.AllevColumn), Me.dt750_027.AllevColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.AllevColumn), value, Me.dt750_027.AllevColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Allev(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.AllevColumn), Me.dt750_027.AllevColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PartImpresa() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PartImpresaColumn), Me.dt750_027.PartImpresaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.PartImpresaColumn), value, Me.dt750_027.PartImpresaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PartImpresa(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PartImpresaColumn), Me.dt750_027.PartImpresaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PartAssPro() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PartAssProColumn), Me.dt750_027.PartAssProColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.PartAssProColumn), value, Me.dt750_027.PartAssProColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PartAssPro(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PartAssProColumn), Me.dt750_027.PartAssProColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PartSocSempl() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PartSocSemplColumn), Me.dt750_027.PartSocSemplColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.PartSocSemplColumn), value, Me.dt750_027.PartSocSemplColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PartSocSempl(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PartSocSemplColumn), Me.dt750_027.PartSocSemplColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotaleRid() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotaleRidColumn), Me.dt750_027.TotaleRidColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotaleRidColumn), value, Me.dt750_027.TotaleRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotaleRid(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotaleRidColumn), Me.dt750_027.TotaleRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Calc_Perd() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.Calc_PerdColumn), Me.dt750_027.Calc_PerdColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Perd della tabella 750_027", value.ToString()), MsgBoxStyle.OkOnly)
                Else
                    MyBase.SetField(MyBase.Item(Me.dt750_027.Calc_PerdColumn), value, Me.dt750_027.Calc_PerdColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Perd_RedditiD() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiDColumn), Me.dt750_027.Perd_RedditiDColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_RedditiDColumn), value, Me.dt750_027.Perd_RedditiDColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RedditiD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiDColumn), Me.dt750_027.Perd_RedditiDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RedditiH() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiHColumn), Me.dt750_027.Perd_RedditiHColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_RedditiHColumn), value, Me.dt750_027.Perd_RedditiHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RedditiH(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiHColumn), Me.dt750_027.Perd_RedditiHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RedditiJ() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiJColumn), Me.dt750_027.Perd_RedditiJColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_RedditiJColumn), value, Me.dt750_027.Perd_RedditiJColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RedditiJ(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiJColumn), Me.dt750_027.Perd_RedditiJColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RedditiF() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiFColumn), Me.dt750_027.Perd_RedditiFColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_RedditiFColumn), value, Me.dt750_027.Perd_RedditiFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RedditiF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiFColumn), Me.dt750_027.Perd_RedditiFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RedditiG() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiGColumn), Me.dt750_027.Perd_RedditiGColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_RedditiGColumn), value, Me.dt750_027.Perd_RedditiGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RedditiG(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiGColumn), Me.dt750_027.Perd_RedditiGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_ZFU_F() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_ZFU_FColumn), Me.dt750_027.Perd_ZFU_FColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_ZFU_FColumn), value, Me.dt750_027.Perd_ZFU_FColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_ZFU_F(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_ZFU_FColumn), Me.dt750_027.Perd_ZFU_FColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_ZFU_G() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_ZFU_GColumn), Me.dt750_027.Perd_ZFU_GColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_ZFU_GColumn), value, Me.dt750_027.Perd_ZFU_GColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_ZFU_G(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_ZFU_GColumn), Me.dt750_027.Perd_ZFU_GColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_ZFU_H() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_ZFU_HColumn), Me.dt750_027.Perd_ZFU_HColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_ZFU_HColumn), value, Me.dt750_027.Perd_ZFU_HColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_ZFU_H(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_ZFU_HColumn), Me.dt750_027.Perd_ZFU_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_NoLimitF() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_NoLimitFColumn), Me.dt750_027.Perd_NoLimitFColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_NoLimitFColumn), value, Me.dt750_027.Perd_NoLimitFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_NoLimitF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_NoLimitFColumn), Me.dt750_027.Perd_NoLimitFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_NoLimitG() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_NoLimitGColumn), Me.dt750_027.Perd_NoLimitGColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_NoLimitGColumn), value, Me.dt750_027.Perd_NoLimitGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_NoLimitG(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_NoLimitGColumn), Me.dt750_027.Perd_NoLimitGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_NoLimitH() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_NoLimitHColumn), Me.dt750_027.Perd_NoLimitHColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_NoLimitHColumn), value, Me.dt750_027.Perd_NoLimitHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_NoLimitH(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_NoLimitHColumn), Me.dt750_027.Perd_NoLimitHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdPrecLim() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdPrecLimColumn), Me.dt750_027.PerdPrecLimColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.PerdPrecLimColumn), value, Me.dt750_027.PerdPrecLimColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdPrecLim(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdPrecLimColumn), Me.dt750_027.PerdPrecLimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdPrecPiena() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdPrecPienaColumn), Me.dt750_027.PerdPrecPienaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.PerdPrecPienaColumn), value, Me.dt750_027.PerdPrecPienaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdPrecPiena(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdPrecPienaColumn), Me.dt750_027.PerdPrecPienaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdQuaRVLim() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdQuaRVLimColumn), Me.dt750_027.PerdQuaRVLimColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.PerdQuaRVLimColumn), value, Me.dt750_027.PerdQuaRVLimColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdQuaRVLim(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdQuaRVLimColumn), Me.dt750_027.PerdQuaRVLimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdQuaRVPiena() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdQuaRVPienaColumn), Me.dt750_027.PerdQuaRVPienaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.PerdQuaRVPienaColumn), value, Me.dt750_027.PerdQuaRVPienaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdQuaRVPiena(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdQuaRVPienaColumn), Me.dt750_027.PerdQuaRVPienaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RH_Prov() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RH_ProvColumn), Me.dt750_027.Perd_RH_ProvColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_RH_ProvColumn), value, Me.dt750_027.Perd_RH_ProvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RH_ProvColumn), Me.dt750_027.Perd_RH_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
