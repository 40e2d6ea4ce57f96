Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property CompB_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompB_FColumn), Me.dt750_088.CompB_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompB_FColumn), value, Me.dt750_088.CompB_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompD_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompD_FColumn), Me.dt750_088.CompD_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompD_FColumn), value, Me.dt750_088.CompD_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompE_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompE_FColumn), Me.dt750_088.CompE_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompE_FColumn), value, Me.dt750_088.CompE_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompF_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompF_FColumn), Me.dt750_088.CompF_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompF_FColumn), value, Me.dt750_088.CompF_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompFC_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompFC_FColumn), Me.dt750_088.CompFC_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompFC_FColumn), value, Me.dt750_088.CompFC_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompOP_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompOP_FColumn), Me.dt750_088.CompOP_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompOP_FColumn), value, Me.dt750_088.CompOP_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompG_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompG_FColumn), Me.dt750_088.CompG_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompG_FColumn), value, Me.dt750_088.CompG_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompTR_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompTR_FColumn), Me.dt750_088.CompTR_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompTR_FColumn), value, Me.dt750_088.CompTR_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompH_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompH_FColumn), Me.dt750_088.CompH_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompH_FColumn), value, Me.dt750_088.CompH_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompJ_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompJ_FColumn), Me.dt750_088.CompJ_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompJ_FColumn), value, Me.dt750_088.CompJ_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompL_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompL_FColumn), Me.dt750_088.CompL_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompL_FColumn), value, Me.dt750_088.CompL_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompM_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompM_FColumn), Me.dt750_088.CompM_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompM_FColumn), value, Me.dt750_088.CompM_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompN_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompN_FColumn), Me.dt750_088.CompN_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompN_FColumn), value, Me.dt750_088.CompN_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompO_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_FColumn), Me.dt750_088.CompO_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompO_FColumn), value, Me.dt750_088.CompO_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompP_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompP_FColumn), Me.dt750_088.CompP_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompP_FColumn), value, Me.dt750_088.CompP_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompQ_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompQ_FColumn), Me.dt750_088.CompQ_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompQ_FColumn), value, Me.dt750_088.CompQ_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompS_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompS_FColumn), Me.dt750_088.CompS_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompS_FColumn), value, Me.dt750_088.CompS_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompT_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompT_FColumn), Me.dt750_088.CompT_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompT_FColumn), value, Me.dt750_088.CompT_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompU_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompU_FColumn), Me.dt750_088.CompU_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompU_FColumn), value, Me.dt750_088.CompU_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompV_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompV_FColumn), Me.dt750_088.CompV_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompV_FColumn), value, Me.dt750_088.CompV_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompX_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompX_FColumn), Me.dt750_088.CompX_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompX_FColumn), value, Me.dt750_088.CompX_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompDI_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompDI_FColumn), Me.dt750_088.CompDI_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompDI_FColumn), value, Me.dt750_088.CompDI_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property SituazPart() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SituazPartColumn), Me.dt750_088.SituazPartColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.SituazPartColumn), value, Me.dt750_088.SituazPartColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumIntSTS() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumIntSTSColumn), Me.dt750_088.NumIntSTSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumIntSTSColumn), value, Me.dt750_088.NumIntSTSColumn.ColumnName)
            End Set
        End Property
        
        Public Property TipoStampa() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.TipoStampaColumn), Me.dt750_088.TipoStampaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.TipoStampaColumn), value, Me.dt750_088.TipoStampaColumn.ColumnName)
            End Set
        End Property
        
        Public Property DisplaySt() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DisplayStColumn), Me.dt750_088.DisplayStColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.DisplayStColumn), value, Me.dt750_088.DisplayStColumn.ColumnName)
            End Set
        End Property
        
        Public Property M750Impegno() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.M750ImpegnoColumn), Me.dt750_088.M750ImpegnoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.M750ImpegnoColumn), value, Me.dt750_088.M750ImpegnoColumn.ColumnName)
            End Set
        End Property
        
        Public Property M750Impegno_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.M750Impegno_IRAPColumn), Me.dt750_088.M750Impegno_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.M750Impegno_IRAPColumn), value, Me.dt750_088.M750Impegno_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumBase() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumBaseColumn), Me.dt750_088.NumBaseColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumBaseColumn), value, Me.dt750_088.NumBaseColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumA() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumAColumn), Me.dt750_088.NumAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumAColumn), value, Me.dt750_088.NumAColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumB() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumBColumn), Me.dt750_088.NumBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumBColumn), value, Me.dt750_088.NumBColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumD() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumDColumn), Me.dt750_088.NumDColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumDColumn), value, Me.dt750_088.NumDColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumE() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumEColumn), Me.dt750_088.NumEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumEColumn), value, Me.dt750_088.NumEColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumF() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumFColumn), Me.dt750_088.NumFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumFColumn), value, Me.dt750_088.NumFColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumG() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumGColumn), Me.dt750_088.NumGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumGColumn), value, Me.dt750_088.NumGColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumTR() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumTRColumn), Me.dt750_088.NumTRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumTRColumn), value, Me.dt750_088.NumTRColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumH() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumHColumn), Me.dt750_088.NumHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.NumHColumn), value, Me.dt750_088.NumHColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
