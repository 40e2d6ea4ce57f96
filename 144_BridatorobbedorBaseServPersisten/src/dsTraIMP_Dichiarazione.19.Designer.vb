Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtIMP_088 As _IMP_088DataTable
        
        Public Property ChkLst_SimIrapUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_SimIrapUnNecColumn), Me.dtIMP_088.ChkLst_SimIrapUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_SimIrapUnNecColumn), Value, Me.dtIMP_088.ChkLst_SimIrapUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_DebCreVYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_DebCreVYesColumn), Me.dtIMP_088.ChkLst_DebCreVYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_DebCreVYesColumn), Value, Me.dtIMP_088.ChkLst_DebCreVYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_DebCreVNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_DebCreVNoColumn), Me.dtIMP_088.ChkLst_DebCreVNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_DebCreVNoColumn), Value, Me.dtIMP_088.ChkLst_DebCreVNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_DebCreVUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_DebCreVUnNecColumn), Me.dtIMP_088.ChkLst_DebCreVUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_DebCreVUnNecColumn), Value, Me.dtIMP_088.ChkLst_DebCreVUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_VerQuaVYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_VerQuaVYesColumn), Me.dtIMP_088.ChkLst_VerQuaVYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_VerQuaVYesColumn), Value, Me.dtIMP_088.ChkLst_VerQuaVYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_VerQuaVNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_VerQuaVNoColumn), Me.dtIMP_088.ChkLst_VerQuaVNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_VerQuaVNoColumn), Value, Me.dtIMP_088.ChkLst_VerQuaVNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_VerQuaVUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_VerQuaVUnNecColumn), Me.dtIMP_088.ChkLst_VerQuaVUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_VerQuaVUnNecColumn), Value, Me.dtIMP_088.ChkLst_VerQuaVUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ConvYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_ConvYesColumn), Me.dtIMP_088.ChkLst_ConvYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_ConvYesColumn), Value, Me.dtIMP_088.ChkLst_ConvYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ConvNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_ConvNoColumn), Me.dtIMP_088.ChkLst_ConvNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_ConvNoColumn), Value, Me.dtIMP_088.ChkLst_ConvNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ConvUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_ConvUnNecColumn), Me.dtIMP_088.ChkLst_ConvUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_ConvUnNecColumn), Value, Me.dtIMP_088.ChkLst_ConvUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarConv() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.DatVarConvColumn), Me.dtIMP_088.DatVarConvColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.DatVarConvColumn), Value, Me.dtIMP_088.DatVarConvColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarConv() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.OraVarConvColumn), Me.dtIMP_088.OraVarConvColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.OraVarConvColumn), Value, Me.dtIMP_088.OraVarConvColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AnagYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_AnagYesColumn), Me.dtIMP_088.ChkLst_AnagYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_AnagYesColumn), Value, Me.dtIMP_088.ChkLst_AnagYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AnagNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_AnagNoColumn), Me.dtIMP_088.ChkLst_AnagNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_AnagNoColumn), Value, Me.dtIMP_088.ChkLst_AnagNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AnagUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_AnagUnNecColumn), Me.dtIMP_088.ChkLst_AnagUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_AnagUnNecColumn), Value, Me.dtIMP_088.ChkLst_AnagUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarOmn() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.DatVarOmnColumn), Me.dtIMP_088.DatVarOmnColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.DatVarOmnColumn), Value, Me.dtIMP_088.DatVarOmnColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarOmn() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.OraVarOmnColumn), Me.dtIMP_088.OraVarOmnColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.OraVarOmnColumn), Value, Me.dtIMP_088.OraVarOmnColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraVerYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraVerYesColumn), Me.dtIMP_088.ChkLst_TraVerYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraVerYesColumn), Value, Me.dtIMP_088.ChkLst_TraVerYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraVerNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraVerNoColumn), Me.dtIMP_088.ChkLst_TraVerNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraVerNoColumn), Value, Me.dtIMP_088.ChkLst_TraVerNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraVerUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraVerUnNecColumn), Me.dtIMP_088.ChkLst_TraVerUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraVerUnNecColumn), Value, Me.dtIMP_088.ChkLst_TraVerUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataF24() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.Var_DataF24Column), Me.dtIMP_088.Var_DataF24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.Var_DataF24Column), Value, Me.dtIMP_088.Var_DataF24Column.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraF24() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.Var_OraF24Column), Me.dtIMP_088.Var_OraF24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.Var_OraF24Column), Value, Me.dtIMP_088.Var_OraF24Column.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraContYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraContYesColumn), Me.dtIMP_088.ChkLst_TraContYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraContYesColumn), Value, Me.dtIMP_088.ChkLst_TraContYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraContNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraContNoColumn), Me.dtIMP_088.ChkLst_TraContNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraContNoColumn), Value, Me.dtIMP_088.ChkLst_TraContNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraContUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraContUnNecColumn), Me.dtIMP_088.ChkLst_TraContUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraContUnNecColumn), Value, Me.dtIMP_088.ChkLst_TraContUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataContab() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.Var_DataContabColumn), Me.dtIMP_088.Var_DataContabColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.Var_DataContabColumn), Value, Me.dtIMP_088.Var_DataContabColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraContab() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.Var_OraContabColumn), Me.dtIMP_088.Var_OraContabColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.Var_OraContabColumn), Value, Me.dtIMP_088.Var_OraContabColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraPagheYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraPagheYesColumn), Me.dtIMP_088.ChkLst_TraPagheYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraPagheYesColumn), Value, Me.dtIMP_088.ChkLst_TraPagheYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraPagheNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraPagheNoColumn), Me.dtIMP_088.ChkLst_TraPagheNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraPagheNoColumn), Value, Me.dtIMP_088.ChkLst_TraPagheNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraPagheUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraPagheUnNecColumn), Me.dtIMP_088.ChkLst_TraPagheUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraPagheUnNecColumn), Value, Me.dtIMP_088.ChkLst_TraPagheUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataPaghe() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.Var_DataPagheColumn), Me.dtIMP_088.Var_DataPagheColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.Var_DataPagheColumn), Value, Me.dtIMP_088.Var_DataPagheColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraPaghe() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.Var_OraPagheColumn), Me.dtIMP_088.Var_OraPagheColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.Var_OraPagheColumn), Value, Me.dtIMP_088.Var_OraPagheColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraUniYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraUniYesColumn), Me.dtIMP_088.ChkLst_TraUniYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraUniYesColumn), Value, Me.dtIMP_088.ChkLst_TraUniYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraUniNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraUniNoColumn), Me.dtIMP_088.ChkLst_TraUniNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraUniNoColumn), Value, Me.dtIMP_088.ChkLst_TraUniNoColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
