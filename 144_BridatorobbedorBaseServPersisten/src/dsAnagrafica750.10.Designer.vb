Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property LasAC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasACColumn), Me.dt750_088.LasACColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.LasACColumn), value, Me.dt750_088.LasACColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasFC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasFCColumn), Me.dt750_088.LasFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.LasFCColumn), value, Me.dt750_088.LasFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasOP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasOPColumn), Me.dt750_088.LasOPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.LasOPColumn), value, Me.dt750_088.LasOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property VistoConf() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.VistoConfColumn), Me.dt750_088.VistoConfColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.VistoConfColumn), value, Me.dt750_088.VistoConfColumn.ColumnName)
            End Set
        End Property
        
        Public Property EsoneroVistoConf() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.EsoneroVistoConfColumn), Me.dt750_088.EsoneroVistoConfColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.EsoneroVistoConfColumn), value, Me.dt750_088.EsoneroVistoConfColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatPresenta() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatPresentaColumn), Me.dt750_088.DatPresentaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.DatPresentaColumn), value, Me.dt750_088.DatPresentaColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumProtTel1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel1Column), Me.dt750_088.NumProtTel1Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.NumProtTel1Column), value, Me.dt750_088.NumProtTel1Column.ColumnName)
            End Set
        End Property
        
        Public Property NumProtTel2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel2Column), Me.dt750_088.NumProtTel2Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.NumProtTel2Column), value, Me.dt750_088.NumProtTel2Column.ColumnName)
            End Set
        End Property
        
        Public Property TipoPres() As Short 
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.TipoPresColumn), Me.dt750_088.TipoPresColumn.ColumnName)
            End Get
            Set
               If Not "0|1|2|3|5".Contains(value.ToString) Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna TipoPres della tabella 750_088")
                Else
                    Me.SetField(Of Short)(Me(Me.dt750_088.TipoPresColumn), value, Me.dt750_088.TipoPresColumn.ColumnName)
                 End If
            End Set
        End Property
        
        Public Property CerTrib() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CerTribColumn), Me.dt750_088.CerTribColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CerTribColumn), value, Me.dt750_088.CerTribColumn.ColumnName)
            End Set
        End Property
        
        Public Property ScritContab() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ScritContabColumn), Me.dt750_088.ScritContabColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ScritContabColumn), value, Me.dt750_088.ScritContabColumn.ColumnName)
            End Set
        End Property
        
        Public Property InvioAvviso() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.InvioAvvisoColumn), Me.dt750_088.InvioAvvisoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.InvioAvvisoColumn), value, Me.dt750_088.InvioAvvisoColumn.ColumnName)
            End Set
        End Property
        
        Public Property RicezAvviso() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RicezAvvisoColumn), Me.dt750_088.RicezAvvisoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RicezAvvisoColumn), value, Me.dt750_088.RicezAvvisoColumn.ColumnName)
            End Set
        End Property
        
        Public Property Annotazioni() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.AnnotazioniColumn), Me.dt750_088.AnnotazioniColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.AnnotazioniColumn), value, Me.dt750_088.AnnotazioniColumn.ColumnName)
            End Set
        End Property
        
        Public Property VistoConf_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.VistoConf_IRAPColumn), Me.dt750_088.VistoConf_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.VistoConf_IRAPColumn), value, Me.dt750_088.VistoConf_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatPresenta_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatPresenta_IRAPColumn), Me.dt750_088.DatPresenta_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.DatPresenta_IRAPColumn), value, Me.dt750_088.DatPresenta_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumProtTel1_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel1_IRAPColumn), Me.dt750_088.NumProtTel1_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.NumProtTel1_IRAPColumn), value, Me.dt750_088.NumProtTel1_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumProtTel2_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel2_IRAPColumn), Me.dt750_088.NumProtTel2_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.NumProtTel2_IRAPColumn), value, Me.dt750_088.NumProtTel2_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property TipoPres_IRAP() As Short 
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.TipoPres_IRAPColumn), Me.dt750_088.TipoPres_IRAPColumn.ColumnName)
            End Get
            Set
               If Not "0|1|2|3|4".Contains(value.ToString) Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna TipoPres_IRAP della tabella 750_088")
                Else
                    Me.SetField(Of Short)(Me(Me.dt750_088.TipoPres_IRAPColumn), value, Me.dt750_088.TipoPres_IRAPColumn.ColumnName)
                 End If
            End Set
        End Property
        
        Public Property InvioAvviso_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.InvioAvviso_IRAPColumn), Me.dt750_088.InvioAvviso_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.InvioAvviso_IRAPColumn), value, Me.dt750_088.InvioAvviso_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property RicezAvviso_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RicezAvviso_IRAPColumn), Me.dt750_088.RicezAvviso_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RicezAvviso_IRAPColumn), value, Me.dt750_088.RicezAvviso_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property InvioAltreCom_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.InvioAltreCom_IRAPColumn), Me.dt750_088.InvioAltreCom_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.InvioAltreCom_IRAPColumn), value, Me.dt750_088.InvioAltreCom_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property RicezAltreCom_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RicezAltreCom_IRAPColumn), Me.dt750_088.RicezAltreCom_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RicezAltreCom_IRAPColumn), value, Me.dt750_088.RicezAltreCom_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property Scartata_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Scartata_IRAPColumn), Me.dt750_088.Scartata_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Scartata_IRAPColumn), value, Me.dt750_088.Scartata_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Data() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_DataColumn), Me.dt750_088.Var_DataColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_DataColumn), value, Me.dt750_088.Var_DataColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Ora() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_OraColumn), Me.dt750_088.Var_OraColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_OraColumn), value, Me.dt750_088.Var_OraColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_SiglaOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_SiglaOpColumn), Me.dt750_088.Var_SiglaOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_SiglaOpColumn), value, Me.dt750_088.Var_SiglaOpColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Data_Studi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Data_StudiColumn), Me.dt750_088.Var_Data_StudiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_Data_StudiColumn), value, Me.dt750_088.Var_Data_StudiColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Ora_Studi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Ora_StudiColumn), Me.dt750_088.Var_Ora_StudiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_Ora_StudiColumn), value, Me.dt750_088.Var_Ora_StudiColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_SiglaOp_Studi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_SiglaOp_StudiColumn), Me.dt750_088.Var_SiglaOp_StudiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_SiglaOp_StudiColumn), value, Me.dt750_088.Var_SiglaOp_StudiColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Data_Red() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Data_RedColumn), Me.dt750_088.Var_Data_RedColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_Data_RedColumn), value, Me.dt750_088.Var_Data_RedColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Ora_Red() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Ora_RedColumn), Me.dt750_088.Var_Ora_RedColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_Ora_RedColumn), value, Me.dt750_088.Var_Ora_RedColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_SiglaOp_Red() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_SiglaOp_RedColumn), Me.dt750_088.Var_SiglaOp_RedColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.Var_SiglaOp_RedColumn), value, Me.dt750_088.Var_SiglaOp_RedColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatCtrl() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatCtrlColumn), Me.dt750_088.DatCtrlColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.DatCtrlColumn), value, Me.dt750_088.DatCtrlColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraCtrl() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraCtrlColumn), Me.dt750_088.OraCtrlColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.OraCtrlColumn), value, Me.dt750_088.OraCtrlColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
