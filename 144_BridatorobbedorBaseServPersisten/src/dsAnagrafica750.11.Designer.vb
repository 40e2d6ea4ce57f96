Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property SiglaOpCtrl() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOpCtrlColumn), Me.dt750_088.SiglaOpCtrlColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOpCtrlColumn), value, Me.dt750_088.SiglaOpCtrlColumn.ColumnName)
            End Set
        End Property
        
        Public Property Data_Sta() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Data_StaColumn), Me.dt750_088.Data_StaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Data_StaColumn), value, Me.dt750_088.Data_StaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Ora_Sta() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Ora_StaColumn), Me.dt750_088.Ora_StaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Ora_StaColumn), value, Me.dt750_088.Ora_StaColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOp_Sta() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOp_StaColumn), Me.dt750_088.SiglaOp_StaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOp_StaColumn), value, Me.dt750_088.SiglaOp_StaColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarForn() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarFornColumn), Me.dt750_088.DatVarFornColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarFornColumn), value, Me.dt750_088.DatVarFornColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarForn() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarFornColumn), Me.dt750_088.OraVarFornColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarFornColumn), value, Me.dt750_088.OraVarFornColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOp_Sca() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOp_ScaColumn), Me.dt750_088.SiglaOp_ScaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOp_ScaColumn), value, Me.dt750_088.SiglaOp_ScaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Data_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Data_IrapColumn), Me.dt750_088.Var_Data_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_Data_IrapColumn), value, Me.dt750_088.Var_Data_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Ora_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Ora_IrapColumn), Me.dt750_088.Var_Ora_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_Ora_IrapColumn), value, Me.dt750_088.Var_Ora_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_SiglaOp_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_SiglaOp_IrapColumn), Me.dt750_088.Var_SiglaOp_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_SiglaOp_IrapColumn), value, Me.dt750_088.Var_SiglaOp_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatCtrl_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatCtrl_IrapColumn), Me.dt750_088.DatCtrl_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatCtrl_IrapColumn), value, Me.dt750_088.DatCtrl_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraCtrl_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraCtrl_IrapColumn), Me.dt750_088.OraCtrl_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraCtrl_IrapColumn), value, Me.dt750_088.OraCtrl_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOpCtrl_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOpCtrl_IrapColumn), Me.dt750_088.SiglaOpCtrl_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOpCtrl_IrapColumn), value, Me.dt750_088.SiglaOpCtrl_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Data_Sta_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Data_Sta_IrapColumn), Me.dt750_088.Data_Sta_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Data_Sta_IrapColumn), value, Me.dt750_088.Data_Sta_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Ora_Sta_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Ora_Sta_IrapColumn), Me.dt750_088.Ora_Sta_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Ora_Sta_IrapColumn), value, Me.dt750_088.Ora_Sta_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOp_Sta_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOp_Sta_IrapColumn), Me.dt750_088.SiglaOp_Sta_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOp_Sta_IrapColumn), value, Me.dt750_088.SiglaOp_Sta_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarForn_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarForn_IrapColumn), Me.dt750_088.DatVarForn_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarForn_IrapColumn), value, Me.dt750_088.DatVarForn_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarForn_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarForn_IrapColumn), Me.dt750_088.OraVarForn_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarForn_IrapColumn), value, Me.dt750_088.OraVarForn_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOp_Sca_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOp_Sca_IrapColumn), Me.dt750_088.SiglaOp_Sca_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOp_Sca_IrapColumn), value, Me.dt750_088.SiglaOp_Sca_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompTer() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompTerColumn), Me.dt750_088.CompTerColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompTerColumn), value, Me.dt750_088.CompTerColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompFab() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompFabColumn), Me.dt750_088.CompFabColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompFabColumn), value, Me.dt750_088.CompFabColumn.ColumnName)
            End Set
        End Property
        
        Public Property Messaggi() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.MessaggiColumn), Me.dt750_088.MessaggiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.MessaggiColumn), value, Me.dt750_088.MessaggiColumn.ColumnName)
            End Set
        End Property
        
        Public Property EseguiMes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.EseguiMesColumn), Me.dt750_088.EseguiMesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.EseguiMesColumn), value, Me.dt750_088.EseguiMesColumn.ColumnName)
            End Set
        End Property
        
        Public Property GestF24() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.GestF24Column), Me.dt750_088.GestF24Column.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna GestF24 della tabella 750_088", value.ToString()))
                Else
                    Me.SetField(Me(Me.dt750_088.GestF24Column), value, Me.dt750_088.GestF24Column.ColumnName)
                End If
            End Set
        End Property
        
        Public Property DaCalcolare() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DaCalcolareColumn), Me.dt750_088.DaCalcolareColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DaCalcolareColumn), value, Me.dt750_088.DaCalcolareColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_F_CFC() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_F_CFCColumn), Me.dt750_088.NumS_F_CFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_F_CFCColumn), value, Me.dt750_088.NumS_F_CFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_G_CFC() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_G_CFCColumn), Me.dt750_088.NumS_G_CFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_G_CFCColumn), value, Me.dt750_088.NumS_G_CFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumIns_Ter() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_TerColumn), Me.dt750_088.NumIns_TerColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_TerColumn), value, Me.dt750_088.NumIns_TerColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_Ter(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_TerColumn), Me.dt750_088.NumIns_TerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_Fab() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_FabColumn), Me.dt750_088.NumIns_FabColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_FabColumn), value, Me.dt750_088.NumIns_FabColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_Fab(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_FabColumn), Me.dt750_088.NumIns_FabColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RO_I() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RO_IColumn), Me.dt750_088.NumIns_RO_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_RO_IColumn), value, Me.dt750_088.NumIns_RO_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RO_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RO_IColumn), Me.dt750_088.NumIns_RO_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RO_II() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RO_IIColumn), Me.dt750_088.NumIns_RO_IIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_RO_IIColumn), value, Me.dt750_088.NumIns_RO_IIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RO_II(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RO_IIColumn), Me.dt750_088.NumIns_RO_IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RPColumn), Me.dt750_088.NumIns_RPColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_RPColumn), value, Me.dt750_088.NumIns_RPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RPColumn), Me.dt750_088.NumIns_RPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
