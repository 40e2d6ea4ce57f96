Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X803RGRow
        Inherits Global.System.Data.DataRow
        
        Public Property X803_EsIniOpere() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsIniOpereColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsIniOpereColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsIniOpereColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsistenzeIniAggi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsistenzeIniAggiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsistenzeIniAggiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsistenzeIniAggiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsIniMerci_Tot() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsIniMerci_TotColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsIniMerci_TotColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsIniMerci_TotColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler09() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler09Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_Filler09Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler09Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_BeniLocFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_BeniLocFinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_BeniLocFinColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_BeniLocFinColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltriBeniStrum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltriBeniStrumColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AltriBeniStrumColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltriBeniStrumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsenteIva() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsenteIvaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(false,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX803RG.X803_EsenteIvaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsenteIvaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_VolAff() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VolAffColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VolAffColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VolAffColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_F32_StudiB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_F32_StudiBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_F32_StudiBColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_F32_StudiBColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltreOp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltreOpColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AltreOpColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltreOpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Iva() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_IvaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_IvaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_IvaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_SplitPayment() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SplitPaymentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_SplitPaymentColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SplitPaymentColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_IvaDiCuiAnniPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_IvaDiCuiAnniPrecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_IvaDiCuiAnniPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_IvaDiCuiAnniPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_IvaDiCuiAnnoCorr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_IvaDiCuiAnnoCorrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_IvaDiCuiAnnoCorrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_IvaDiCuiAnnoCorrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_IvaIntrattenimento() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_IvaIntrattenimentoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_IvaIntrattenimentoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_IvaIntrattenimentoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_F35_StudiC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_F35_StudiCColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_F35_StudiCColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_F35_StudiCColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltraIva() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltraIvaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AltraIvaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltraIvaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_FlagCassa() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_FlagCassaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(false,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX803RG.X803_FlagCassaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_FlagCassaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_FlagComp() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_FlagCompColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(false,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX803RG.X803_FlagCompColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_FlagCompColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CompPosZ901() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CompPosZ901Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CompPosZ901Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CompPosZ901Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_CompPosZ902() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CompPosZ902Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CompPosZ902Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CompPosZ902Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_CompPosZ903() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CompPosZ903Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CompPosZ903Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CompPosZ903Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_CompPosZ904() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CompPosZ904Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CompPosZ904Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CompPosZ904Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_Filler10Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler10Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicArt85_Enotu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicArt85_EnotuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicArt85_EnotuColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicArt85_EnotuColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal42() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal42Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal42Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal42Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal43() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal43Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal43Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal43Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal44() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal44Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal44Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal44Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal45() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal45Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal45Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal45Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsenteDoc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsenteDocColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsenteDocColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsenteDocColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsenteNaviInt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsenteNaviIntColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsenteNaviIntColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsenteNaviIntColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsenteNaviIntPlus() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsenteNaviIntPlusColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsenteNaviIntPlusColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsenteNaviIntPlusColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicVendPrest() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicVendPrestColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicVendPrestColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicVendPrestColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltriRicProv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltriRicProvColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AltriRicProvColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltriRicProvColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class
