Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property NumIns_RV_I() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RV_IColumn), Me.dt750_088.NumIns_RV_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_RV_IColumn), value, Me.dt750_088.NumIns_RV_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RV_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RV_IColumn), Me.dt750_088.NumIns_RV_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RW() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RWColumn), Me.dt750_088.NumIns_RWColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_RWColumn), value, Me.dt750_088.NumIns_RWColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RW(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RWColumn), Me.dt750_088.NumIns_RWColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DicErrRedditi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DicErrRedditiColumn), Me.dt750_088.DicErrRedditiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DicErrRedditiColumn), value, Me.dt750_088.DicErrRedditiColumn.ColumnName)
            End Set
        End Property
        
        Public Property DicErrStudi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DicErrStudiColumn), Me.dt750_088.DicErrStudiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DicErrStudiColumn), value, Me.dt750_088.DicErrStudiColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarRERFRG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarRERFRGColumn), Me.dt750_088.DatVarRERFRGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarRERFRGColumn), value, Me.dt750_088.DatVarRERFRGColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarRERFRG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarRERFRGColumn), Me.dt750_088.OraVarRERFRGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarRERFRGColumn), value, Me.dt750_088.OraVarRERFRGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarGer() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarGerColumn), Me.dt750_088.DatVarGerColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarGerColumn), value, Me.dt750_088.DatVarGerColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarGer() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarGerColumn), Me.dt750_088.OraVarGerColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarGerColumn), value, Me.dt750_088.OraVarGerColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasStaUni() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasStaUniColumn), Me.dt750_088.LasStaUniColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasStaUniColumn), value, Me.dt750_088.LasStaUniColumn.ColumnName)
            End Set
        End Property
        
        Public Property Ricalcola750() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Ricalcola750Column), Me.dt750_088.Ricalcola750Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Ricalcola750Column), value, Me.dt750_088.Ricalcola750Column.ColumnName)
            End Set
        End Property
        
        Public Property Forzatura_Irap() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Forzatura_IrapColumn), Me.dt750_088.Forzatura_IrapColumn.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Forzatura_Irap della tabella 750_088", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_088.Forzatura_IrapColumn), value, Me.dt750_088.Forzatura_IrapColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property SituazPart_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SituazPart_IRAPColumn), Me.dt750_088.SituazPart_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SituazPart_IRAPColumn), value, Me.dt750_088.SituazPart_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompIP_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIP_FColumn), Me.dt750_088.CompIP_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompIP_FColumn), value, Me.dt750_088.CompIP_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompIR_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIR_FColumn), Me.dt750_088.CompIR_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompIR_FColumn), value, Me.dt750_088.CompIR_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompIS_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIS_FColumn), Me.dt750_088.CompIS_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompIS_FColumn), value, Me.dt750_088.CompIS_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasIrapBase() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasIrapBaseColumn), Me.dt750_088.LasIrapBaseColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasIrapBaseColumn), value, Me.dt750_088.LasIrapBaseColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasIrapIP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasIrapIPColumn), Me.dt750_088.LasIrapIPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasIrapIPColumn), value, Me.dt750_088.LasIrapIPColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasIrapIR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasIrapIRColumn), Me.dt750_088.LasIrapIRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasIrapIRColumn), value, Me.dt750_088.LasIrapIRColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasIrapIS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasIrapISColumn), Me.dt750_088.LasIrapISColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasIrapISColumn), value, Me.dt750_088.LasIrapISColumn.ColumnName)
            End Set
        End Property
        
        Public Property Num_Irap() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Num_IrapColumn), Me.dt750_088.Num_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Num_IrapColumn), value, Me.dt750_088.Num_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Num_Irap_SezV() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Num_Irap_SezVColumn), Me.dt750_088.Num_Irap_SezVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Num_Irap_SezVColumn), value, Me.dt750_088.Num_Irap_SezVColumn.ColumnName)
            End Set
        End Property
        
        Public Property Num_IrapIR() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Num_IrapIRColumn), Me.dt750_088.Num_IrapIRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Num_IrapIRColumn), value, Me.dt750_088.Num_IrapIRColumn.ColumnName)
            End Set
        End Property
        
        Public Property Num_IrapIS() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Num_IrapISColumn), Me.dt750_088.Num_IrapISColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Num_IrapISColumn), value, Me.dt750_088.Num_IrapISColumn.ColumnName)
            End Set
        End Property
        
        Public Property BlackOut() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.BlackOutColumn), Me.dt750_088.BlackOutColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.BlackOutColumn), value, Me.dt750_088.BlackOutColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarF24() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarF24Column), Me.dt750_088.DatVarF24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarF24Column), value, Me.dt750_088.DatVarF24Column.ColumnName)
            End Set
        End Property
        
        Public Property OraVarF24() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarF24Column), Me.dt750_088.OraVarF24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarF24Column), value, Me.dt750_088.OraVarF24Column.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_LettYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettYesColumn), Me.dt750_088.ChkLst_LettYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_LettYesColumn), value, Me.dt750_088.ChkLst_LettYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_LettNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettNoColumn), Me.dt750_088.ChkLst_LettNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_LettNoColumn), value, Me.dt750_088.ChkLst_LettNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_LettUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettUnNecColumn), Me.dt750_088.ChkLst_LettUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_LettUnNecColumn), value, Me.dt750_088.ChkLst_LettUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_DocYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_DocYesColumn), Me.dt750_088.ChkLst_DocYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_DocYesColumn), value, Me.dt750_088.ChkLst_DocYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_DocNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_DocNoColumn), Me.dt750_088.ChkLst_DocNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_DocNoColumn), value, Me.dt750_088.ChkLst_DocNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_DocUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_DocUnNecColumn), Me.dt750_088.ChkLst_DocUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_DocUnNecColumn), value, Me.dt750_088.ChkLst_DocUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ConvYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConvYesColumn), Me.dt750_088.ChkLst_ConvYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ConvYesColumn), value, Me.dt750_088.ChkLst_ConvYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ConvNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConvNoColumn), Me.dt750_088.ChkLst_ConvNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ConvNoColumn), value, Me.dt750_088.ChkLst_ConvNoColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
