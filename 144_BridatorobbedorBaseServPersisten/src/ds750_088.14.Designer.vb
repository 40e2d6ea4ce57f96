Option Strict Off
Option Explicit On

Partial Public Class ds750_088
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property StatoMessaggiRE() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiREColumn), Me.dt750_088.StatoMessaggiREColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiREColumn), value, Me.dt750_088.StatoMessaggiREColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRF() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRFColumn), Me.dt750_088.StatoMessaggiRFColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRFColumn), value, Me.dt750_088.StatoMessaggiRFColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRG() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRGColumn), Me.dt750_088.StatoMessaggiRGColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRGColumn), value, Me.dt750_088.StatoMessaggiRGColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRJ() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRJColumn), Me.dt750_088.StatoMessaggiRJColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRJColumn), value, Me.dt750_088.StatoMessaggiRJColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRU() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRUColumn), Me.dt750_088.StatoMessaggiRUColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRUColumn), value, Me.dt750_088.StatoMessaggiRUColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRQ() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRQColumn), Me.dt750_088.StatoMessaggiRQColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRQColumn), value, Me.dt750_088.StatoMessaggiRQColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRA() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRAColumn), Me.dt750_088.StatoMessaggiRAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRAColumn), value, Me.dt750_088.StatoMessaggiRAColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRB() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRBColumn), Me.dt750_088.StatoMessaggiRBColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRBColumn), value, Me.dt750_088.StatoMessaggiRBColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRD() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRDColumn), Me.dt750_088.StatoMessaggiRDColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRDColumn), value, Me.dt750_088.StatoMessaggiRDColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRT() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRTColumn), Me.dt750_088.StatoMessaggiRTColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRTColumn), value, Me.dt750_088.StatoMessaggiRTColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiFC() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiFCColumn), Me.dt750_088.StatoMessaggiFCColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiFCColumn), value, Me.dt750_088.StatoMessaggiFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiDI() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiDIColumn), Me.dt750_088.StatoMessaggiDIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiDIColumn), value, Me.dt750_088.StatoMessaggiDIColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiEC() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiECColumn), Me.dt750_088.StatoMessaggiECColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiECColumn), value, Me.dt750_088.StatoMessaggiECColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRX() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRXColumn), Me.dt750_088.StatoMessaggiRXColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRXColumn), value, Me.dt750_088.StatoMessaggiRXColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiACC() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiACCColumn), Me.dt750_088.StatoMessaggiACCColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiACCColumn), value, Me.dt750_088.StatoMessaggiACCColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiDIRCAM() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiDIRCAMColumn), Me.dt750_088.StatoMessaggiDIRCAMColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiDIRCAMColumn), value, Me.dt750_088.StatoMessaggiDIRCAMColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRH() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRHColumn), Me.dt750_088.StatoMessaggiRHColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRHColumn), value, Me.dt750_088.StatoMessaggiRHColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiIP() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiIPColumn), Me.dt750_088.StatoMessaggiIPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiIPColumn), value, Me.dt750_088.StatoMessaggiIPColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRP() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRPColumn), Me.dt750_088.StatoMessaggiRPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRPColumn), value, Me.dt750_088.StatoMessaggiRPColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRV() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRVColumn), Me.dt750_088.StatoMessaggiRVColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRVColumn), value, Me.dt750_088.StatoMessaggiRVColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRV2() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRV2Column), Me.dt750_088.StatoMessaggiRV2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRV2Column), value, Me.dt750_088.StatoMessaggiRV2Column.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiTR() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiTRColumn), Me.dt750_088.StatoMessaggiTRColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiTRColumn), value, Me.dt750_088.StatoMessaggiTRColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRL() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRLColumn), Me.dt750_088.StatoMessaggiRLColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRLColumn), value, Me.dt750_088.StatoMessaggiRLColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRM() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRMColumn), Me.dt750_088.StatoMessaggiRMColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRMColumn), value, Me.dt750_088.StatoMessaggiRMColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRW() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRWColumn), Me.dt750_088.StatoMessaggiRWColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRWColumn), value, Me.dt750_088.StatoMessaggiRWColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiROII() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiROIIColumn), Me.dt750_088.StatoMessaggiROIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiROIIColumn), value, Me.dt750_088.StatoMessaggiROIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRS() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRSColumn), Me.dt750_088.StatoMessaggiRSColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRSColumn), value, Me.dt750_088.StatoMessaggiRSColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiOP() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiOPColumn), Me.dt750_088.StatoMessaggiOPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiOPColumn), value, Me.dt750_088.StatoMessaggiOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEsoneroVC_IRAP() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.FlagEsoneroVC_IRAPColumn), Me.dt750_088.FlagEsoneroVC_IRAPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.FlagEsoneroVC_IRAPColumn), value, Me.dt750_088.FlagEsoneroVC_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property EsoneroVC_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.EsoneroVC_IRAPColumn), Me.dt750_088.EsoneroVC_IRAPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.EsoneroVC_IRAPColumn), value, Me.dt750_088.EsoneroVC_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarImpCaFi() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarImpCaFiColumn), Me.dt750_088.DatVarImpCaFiColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.DatVarImpCaFiColumn), value, Me.dt750_088.DatVarImpCaFiColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarImpCaFi() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarImpCaFiColumn), Me.dt750_088.OraVarImpCaFiColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.OraVarImpCaFiColumn), value, Me.dt750_088.OraVarImpCaFiColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpCaFiYes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_ImpCaFiYesColumn), Me.dt750_088.ChkLst_ImpCaFiYesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.ChkLst_ImpCaFiYesColumn), value, Me.dt750_088.ChkLst_ImpCaFiYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpCaFiNo() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_ImpCaFiNoColumn), Me.dt750_088.ChkLst_ImpCaFiNoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.ChkLst_ImpCaFiNoColumn), value, Me.dt750_088.ChkLst_ImpCaFiNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpCaFiUnNec() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_ImpCaFiUnNecColumn), Me.dt750_088.ChkLst_ImpCaFiUnNecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.ChkLst_ImpCaFiUnNecColumn), value, Me.dt750_088.ChkLst_ImpCaFiUnNecColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
