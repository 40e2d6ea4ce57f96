Partial Public Class ds750_088
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ChkLst_QuaRFRGYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaRFRGYesColumn), Me.dt750_088.ChkLst_QuaRFRGYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaRFRGYesColumn), value, Me.dt750_088.ChkLst_QuaRFRGYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaRFRGNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaRFRGNoColumn), Me.dt750_088.ChkLst_QuaRFRGNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaRFRGNoColumn), value, Me.dt750_088.ChkLst_QuaRFRGNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaRFRGUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaRFRGUnNecColumn), Me.dt750_088.ChkLst_QuaRFRGUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaRFRGUnNecColumn), value, Me.dt750_088.ChkLst_QuaRFRGUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ISAYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ISAYesColumn), Me.dt750_088.ChkLst_ISAYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ISAYesColumn), value, Me.dt750_088.ChkLst_ISAYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ISANo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ISANoColumn), Me.dt750_088.ChkLst_ISANoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ISANoColumn), value, Me.dt750_088.ChkLst_ISANoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ISAUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ISAUnNecColumn), Me.dt750_088.ChkLst_ISAUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ISAUnNecColumn), value, Me.dt750_088.ChkLst_ISAUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AnomYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_AnomYesColumn), Me.dt750_088.ChkLst_AnomYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_AnomYesColumn), value, Me.dt750_088.ChkLst_AnomYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AnomNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_AnomNoColumn), Me.dt750_088.ChkLst_AnomNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_AnomNoColumn), value, Me.dt750_088.ChkLst_AnomNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AnomUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_AnomUnNecColumn), Me.dt750_088.ChkLst_AnomUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_AnomUnNecColumn), value, Me.dt750_088.ChkLst_AnomUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_CompYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CompYesColumn), Me.dt750_088.ChkLst_CompYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_CompYesColumn), value, Me.dt750_088.ChkLst_CompYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_CompNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CompNoColumn), Me.dt750_088.ChkLst_CompNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_CompNoColumn), value, Me.dt750_088.ChkLst_CompNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_CompUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CompUnNecColumn), Me.dt750_088.ChkLst_CompUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_CompUnNecColumn), value, Me.dt750_088.ChkLst_CompUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraInF24Yes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraInF24YesColumn), Me.dt750_088.ChkLst_TraInF24YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraInF24YesColumn), value, Me.dt750_088.ChkLst_TraInF24YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraInF24No() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraInF24NoColumn), Me.dt750_088.ChkLst_TraInF24NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraInF24NoColumn), value, Me.dt750_088.ChkLst_TraInF24NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraInF24UnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraInF24UnNecColumn), Me.dt750_088.ChkLst_TraInF24UnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraInF24UnNecColumn), value, Me.dt750_088.ChkLst_TraInF24UnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaVerYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaVerYesColumn), Me.dt750_088.ChkLst_QuaVerYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaVerYesColumn), value, Me.dt750_088.ChkLst_QuaVerYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaVerNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaVerNoColumn), Me.dt750_088.ChkLst_QuaVerNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaVerNoColumn), value, Me.dt750_088.ChkLst_QuaVerNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaVerUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaVerUnNecColumn), Me.dt750_088.ChkLst_QuaVerUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaVerUnNecColumn), value, Me.dt750_088.ChkLst_QuaVerUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraRH740Yes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraRH740YesColumn), Me.dt750_088.ChkLst_TraRH740YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraRH740YesColumn), value, Me.dt750_088.ChkLst_TraRH740YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraRH740No() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraRH740NoColumn), Me.dt750_088.ChkLst_TraRH740NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraRH740NoColumn), value, Me.dt750_088.ChkLst_TraRH740NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraRH740UnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraRH740UnNecColumn), Me.dt750_088.ChkLst_TraRH740UnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraRH740UnNecColumn), value, Me.dt750_088.ChkLst_TraRH740UnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_StRipUtYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_StRipUtYesColumn), Me.dt750_088.ChkLst_StRipUtYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_StRipUtYesColumn), value, Me.dt750_088.ChkLst_StRipUtYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_StRipUtNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_StRipUtNoColumn), Me.dt750_088.ChkLst_StRipUtNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_StRipUtNoColumn), value, Me.dt750_088.ChkLst_StRipUtNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_StRipUtUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_StRipUtUnNecColumn), Me.dt750_088.ChkLst_StRipUtUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_StRipUtUnNecColumn), value, Me.dt750_088.ChkLst_StRipUtUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTelYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTelYesColumn), Me.dt750_088.ChkLst_ImpTelYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTelYesColumn), value, Me.dt750_088.ChkLst_ImpTelYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTelNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTelNoColumn), Me.dt750_088.ChkLst_ImpTelNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTelNoColumn), value, Me.dt750_088.ChkLst_ImpTelNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTelUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTelUnNecColumn), Me.dt750_088.ChkLst_ImpTelUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTelUnNecColumn), value, Me.dt750_088.ChkLst_ImpTelUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTel_IYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTel_IYesColumn), Me.dt750_088.ChkLst_ImpTel_IYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTel_IYesColumn), value, Me.dt750_088.ChkLst_ImpTel_IYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTel_INo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTel_INoColumn), Me.dt750_088.ChkLst_ImpTel_INoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTel_INoColumn), value, Me.dt750_088.ChkLst_ImpTel_INoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTel_IUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTel_IUnNecColumn), Me.dt750_088.ChkLst_ImpTel_IUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTel_IUnNecColumn), value, Me.dt750_088.ChkLst_ImpTel_IUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_LettSalYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettSalYesColumn), Me.dt750_088.ChkLst_LettSalYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_LettSalYesColumn), value, Me.dt750_088.ChkLst_LettSalYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_LettSalNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettSalNoColumn), Me.dt750_088.ChkLst_LettSalNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_LettSalNoColumn), value, Me.dt750_088.ChkLst_LettSalNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_LettSalUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettSalUnNecColumn), Me.dt750_088.ChkLst_LettSalUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_LettSalUnNecColumn), value, Me.dt750_088.ChkLst_LettSalUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_LettAccYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettAccYesColumn), Me.dt750_088.ChkLst_LettAccYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_LettAccYesColumn), value, Me.dt750_088.ChkLst_LettAccYesColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
