Option Strict Off
Option Explicit On

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ChkLst_ImpCaFiNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpCaFiNoColumn), Me.dt750_088.ChkLst_ImpCaFiNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpCaFiNoColumn), value, Me.dt750_088.ChkLst_ImpCaFiNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpCaFiUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpCaFiUnNecColumn), Me.dt750_088.ChkLst_ImpCaFiUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpCaFiUnNecColumn), value, Me.dt750_088.ChkLst_ImpCaFiUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ImpCasFiscEseguito() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ImpCasFiscEseguitoColumn), Me.dt750_088.ImpCasFiscEseguitoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ImpCasFiscEseguitoColumn), value, Me.dt750_088.ImpCasFiscEseguitoColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompIntCorr() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIntCorrColumn), Me.dt750_088.CompIntCorrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompIntCorrColumn), value, Me.dt750_088.CompIntCorrColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichIntCorr() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichIntCorrColumn), Me.dt750_088.RichIntCorrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichIntCorrColumn), value, Me.dt750_088.RichIntCorrColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiINTCORR() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiINTCORRColumn), Me.dt750_088.StatoMessaggiINTCORRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.StatoMessaggiINTCORRColumn), value, Me.dt750_088.StatoMessaggiINTCORRColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarAccRidPrev() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarAccRidPrevColumn), Me.dt750_088.DatVarAccRidPrevColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarAccRidPrevColumn), value, Me.dt750_088.DatVarAccRidPrevColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarAccRidPrev() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarAccRidPrevColumn), Me.dt750_088.OraVarAccRidPrevColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarAccRidPrevColumn), value, Me.dt750_088.OraVarAccRidPrevColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_RighiS490() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_RighiS490Column), Me.dt750_088.NumS_RighiS490Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_RighiS490Column), value, Me.dt750_088.NumS_RighiS490Column.ColumnName)
            End Set
        End Property
        
        Public Property NumS_PatentBox() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_PatentBoxColumn), Me.dt750_088.NumS_PatentBoxColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_PatentBoxColumn), value, Me.dt750_088.NumS_PatentBoxColumn.ColumnName)
            End Set
        End Property
        
        Public Property PresVistoSuperBonus() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.PresVistoSuperBonusColumn), Me.dt750_088.PresVistoSuperBonusColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.PresVistoSuperBonusColumn), value, Me.dt750_088.PresVistoSuperBonusColumn.ColumnName)
            End Set
        End Property
        
        Public Property DataAcc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DataAccColumn), Me.dt750_088.DataAccColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DataAccColumn), value, Me.dt750_088.DataAccColumn.ColumnName)
            End Set
        End Property
        
        Public Property DataAcc_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DataAcc_IRAPColumn), Me.dt750_088.DataAcc_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DataAcc_IRAPColumn), value, Me.dt750_088.DataAcc_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarImpPDS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarImpPDSColumn), Me.dt750_088.DatVarImpPDSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarImpPDSColumn), value, Me.dt750_088.DatVarImpPDSColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarImpPDS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarImpPDSColumn), Me.dt750_088.OraVarImpPDSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarImpPDSColumn), value, Me.dt750_088.OraVarImpPDSColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpPDSYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpPDSYesColumn), Me.dt750_088.ChkLst_ImpPDSYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpPDSYesColumn), value, Me.dt750_088.ChkLst_ImpPDSYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpPDSNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpPDSNoColumn), Me.dt750_088.ChkLst_ImpPDSNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpPDSNoColumn), value, Me.dt750_088.ChkLst_ImpPDSNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpPDSUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpPDSUnNecColumn), Me.dt750_088.ChkLst_ImpPDSUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpPDSUnNecColumn), value, Me.dt750_088.ChkLst_ImpPDSUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ImpPDSEseguito() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ImpPDSEseguitoColumn), Me.dt750_088.ImpPDSEseguitoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ImpPDSEseguitoColumn), value, Me.dt750_088.ImpPDSEseguitoColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_RighiS45c15() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_RighiS45c15Column), Me.dt750_088.NumS_RighiS45c15Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_RighiS45c15Column), value, Me.dt750_088.NumS_RighiS45c15Column.ColumnName)
            End Set
        End Property
        
        Public Property StatoArchModRedd() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoArchModReddColumn), Me.dt750_088.StatoArchModReddColumn.ColumnName)
            End Get
            Set
                If ("0|1".Contains(value.ToString) = false) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StatoArchModRedd della tabella 750_088", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_088.StatoArchModReddColumn), value, Me.dt750_088.StatoArchModReddColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property StatoArchImpRedd() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoArchImpReddColumn), Me.dt750_088.StatoArchImpReddColumn.ColumnName)
            End Get
            Set
                If ("0|1".Contains(value.ToString) = false) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StatoArchImpRedd della tabella 750_088", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_088.StatoArchImpReddColumn), value, Me.dt750_088.StatoArchImpReddColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property StatoArchProsp() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoArchProspColumn), Me.dt750_088.StatoArchProspColumn.ColumnName)
            End Get
            Set
                If ("0|1".Contains(value.ToString) = false) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StatoArchProsp della tabella 750_088", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_088.StatoArchProspColumn), value, Me.dt750_088.StatoArchProspColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property DatVarArch() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarArchColumn), Me.dt750_088.DatVarArchColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarArchColumn), value, Me.dt750_088.DatVarArchColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarArch() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarArchColumn), Me.dt750_088.OraVarArchColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarArchColumn), value, Me.dt750_088.OraVarArchColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOpArch() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOpArchColumn), Me.dt750_088.SiglaOpArchColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOpArchColumn), value, Me.dt750_088.SiglaOpArchColumn.ColumnName)
            End Set
        End Property
        
        Public Property Pubblica() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.PubblicaColumn), Me.dt750_088.PubblicaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.PubblicaColumn), value, Me.dt750_088.PubblicaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Notifica() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NotificaColumn), Me.dt750_088.NotificaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NotificaColumn), value, Me.dt750_088.NotificaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Sys_NumArcColumn), Me.dt750_088.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Sys_NumArcColumn), value, Me.dt750_088.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_088.Sys_IdentityColumn), Me.dt750_088.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Sys_IdentityColumn), value, Me.dt750_088.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_088.Sys_NumDicColumn), Me.dt750_088.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Sys_NumDicColumn), value, Me.dt750_088.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property _750_001RowParent() As _750_001Row
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("750_001750_088")),_750_001Row)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("750_001750_088"))
            End Set
        End Property
        
    End Class
    
End Class
