Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X802RFRow
        Inherits Global.System.Data.DataRow
        
        Public Property X802_ImpIndirEsCorr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ImpIndirEsCorrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_ImpIndirEsCorrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ImpIndirEsCorrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibDaContab() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibDaContabColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_ErogLibDaContabColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibDaContabColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CostiEsCorr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CostiEsCorrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CostiEsCorrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CostiEsCorrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriCompNeg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriCompNegColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltriCompNegColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriCompNegColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Ind_RicAltro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Ind_RicAltroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Ind_RicAltroColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Ind_RicAltroColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Ind_RicRemTit() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Ind_RicRemTitColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Ind_RicRemTitColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Ind_RicRemTitColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltroGestFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltroGestFinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltroGestFinColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltroGestFinColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler17() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler17Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler17Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler17Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler18() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler18Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler18Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler18Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriIntOneriFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriIntOneriFinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltriIntOneriFinColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriIntOneriFinColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler19() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler19Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler19Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler19Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_BeniLocFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_BeniLocFinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_BeniLocFinColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_BeniLocFinColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriBeniStrum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriBeniStrumColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltriBeniStrumColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriBeniStrumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_EsenteIva() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_EsenteIvaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(false,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX802RF.X802_EsenteIvaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_EsenteIvaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_VolAff() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VolAffColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VolAffColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VolAffColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_F32_StudiB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_F32_StudiBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_F32_StudiBColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_F32_StudiBColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltreOp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltreOpColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltreOpColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltreOpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Iva() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_IvaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_IvaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_IvaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_SplitPayment() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_SplitPaymentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_SplitPaymentColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_SplitPaymentColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_IvaDiCuiAnniPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_IvaDiCuiAnniPrecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_IvaDiCuiAnniPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_IvaDiCuiAnniPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_IvaDiCuiAnnoCorr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_IvaDiCuiAnnoCorrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_IvaDiCuiAnnoCorrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_IvaDiCuiAnnoCorrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_IvaIntrattenimento() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_IvaIntrattenimentoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_IvaIntrattenimentoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_IvaIntrattenimentoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_F35_StudiC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_F35_StudiCColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_F35_StudiCColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_F35_StudiCColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltraIva() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltraIvaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltraIvaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltraIvaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler20() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler20Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler20Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler20Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler21() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler21Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler21Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler21Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_EsenteDoc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_EsenteDocColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_EsenteDocColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_EsenteDocColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_EsenteNaviInt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_EsenteNaviIntColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_EsenteNaviIntColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_EsenteNaviIntColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_EsenteNaviIntPlus() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_EsenteNaviIntPlusColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_EsenteNaviIntPlusColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_EsenteNaviIntPlusColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_RicEnoturismo_SP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RicEnoturismo_SPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RicEnoturismo_SPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RicEnoturismo_SPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal79() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal79Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal79Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal79Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal80() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal80Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal80Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal80Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_RicVendPrest() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RicVendPrestColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RicVendPrestColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RicVendPrestColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriRicProv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriRicProvColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltriRicProvColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriRicProvColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class
