Option Strict Off
Option Explicit On

Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X804RERow
        Inherits System.Data.DataRow
        
        '''<summary>
        '''889_002__703_Splitpayment
        '''</summary>
        Public Property X804_S25_c2Imp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_S25_c2ImpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_S25_c2ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_S25_c2ImpColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''889_003__704_Splitpayment
        '''</summary>
        Public Property X804_S25_c3Num() As String
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_S25_c3NumColumn),String)
                Catch e As System.InvalidCastException
                    Return CType("",String)
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX804RE.X804_S25_c3NumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_S25_c3NumColumn) = Left(value, 3)
                End If
            End Set
        End Property
        
        '''<summary>
        '''889_004__704_Splitpayment
        '''</summary>
        Public Property X804_S25_c4Imp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_S25_c4ImpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_S25_c4ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_S25_c4ImpColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''889_007_320_Splisplitpayment
        '''</summary>
        Public Property X804_Filler07() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_Filler07Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_Filler07Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler07Column) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''889_008_320_Splitpayment
        '''</summary>
        Public Property X804_Filler08() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_Filler08Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_Filler08Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler08Column) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''889_009__Esente_IVA
        '''</summary>
        Public Property X804_EsenteIva() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_EsenteIvaColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return CType(0,Boolean)
                End Try
            End Get
            Set
                If CType(value,Boolean) = False Then
                    Me(Me.dtX804RE.X804_EsenteIvaColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_EsenteIvaColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''893_ALTRI_DATI_2_VOL_AFF
        '''</summary>
        Public Property X804_VolAff() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_VolAffColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_VolAffColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_VolAffColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''894_ALTRI_DATI_3_ALTRE_OPERAZ
        '''</summary>
        Public Property X804_AltreOp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_AltreOpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_AltreOpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_AltreOpColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''1511 STUDI B(889 1511);1(2)
        '''</summary>
        Public Property X804_G17_StudiB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_G17_StudiBColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_G17_StudiBColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_G17_StudiBColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''1512_IVA_DI_CUI_ANNI_PREC  (0 / 2)
        '''</summary>
        Public Property X804_Iva() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_IvaColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_IvaColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_IvaColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''1513_IVA_DEL_FORNITORE_RISCOSSA_DA_TERZI
        '''</summary>
        Public Property X804_SplitPayment() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_SplitPaymentColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_SplitPaymentColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_SplitPaymentColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''1514_IVA_DI_CUI_ANNI_PREC (1,628_2)
        '''</summary>
        Public Property X804_IvaDiCuiAnniPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_IvaDiCuiAnniPrecColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_IvaDiCuiAnniPrecColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_IvaDiCuiAnniPrecColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''1515_IVA_DI_CUI_ANNO_CORRENTE (2,628_2)
        '''</summary>
        Public Property X804_IvaDiCuiAnnoCorr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_IvaDiCuiAnnoCorrColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_IvaDiCuiAnnoCorrColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_IvaDiCuiAnnoCorrColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''1516_STUDI_C
        '''</summary>
        Public Property X804_G19_StudiC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_G19_StudiCColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_G19_StudiCColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_G19_StudiCColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''1517_ALTRA_IVA
        '''</summary>
        Public Property X804_AltraIva() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_AltraIvaColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_AltraIvaColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_AltraIvaColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''2099_006
        '''</summary>
        Public Property X804_Filler06() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_Filler06Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_Filler06Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler06Column) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''High_ValBeniStr
        '''</summary>
        Public Property X804_H_ValBeniStr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_H_ValBeniStrColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_H_ValBeniStrColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_H_ValBeniStrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_Filler09() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_Filler09Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_Filler09Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler09Column) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''Utilizzi residui del credito Ind. 4.0_Impresa_AggregRetePart
        '''</summary>
        Public Property X804_E18A() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E18AColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_E18AColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E18AColumn) = value
                End If
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class X805IPDataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Private dcX805_DB7502024TCO As System.Data.DataColumn
        
        Private dcX805_FLAG As System.Data.DataColumn
        
        Private dcX805_Chiave As System.Data.DataColumn
        
        Private dcX805_CodFis As System.Data.DataColumn
        
        Private dcX805_SubIns As System.Data.DataColumn
        
        Private dcX805_IniPer As System.Data.DataColumn
        
        Private dcX805_FinPer As System.Data.DataColumn
        
        Private dcX805_Simulazione As System.Data.DataColumn
        
        Private dcX805_TipoDich As System.Data.DataColumn
        
        Private dcX805_FlagNoRe As System.Data.DataColumn
        
        Private dcX805_Semplif As System.Data.DataColumn
        
        Private dcX805_Ricart85Man As System.Data.DataColumn
        
        Private dcX805_VarRimFinIRAP As System.Data.DataColumn
        
        Private dcX805_CostMatPrimeIRAP As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrIRAP1 As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrIRAP2 As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrIRAP3 As System.Data.DataColumn
        
        Private dcX805_CanLocBeniStruIRAP As System.Data.DataColumn
        
        Private dcX805_ContrErLegge2Cont As System.Data.DataColumn
        
        Private dcX805_ContrErLegge2Aum As System.Data.DataColumn
        
        Private dcX805_ContrErLegge2Dim As System.Data.DataColumn
        
        Private dcX805_CostiServizi2Cont As System.Data.DataColumn
        
        Private dcX805_CostiServizi2Aum As System.Data.DataColumn
        
        Private dcX805_CostiServizi3Dim As System.Data.DataColumn
        
        Private dcX805_AmmoMatCon As System.Data.DataColumn
        
        Private dcX805_AmmoMatAltreAum As System.Data.DataColumn
        
        Private dcX805_AmmoMatAltreDim As System.Data.DataColumn
        
        Private dcX805_AmmoImmCon As System.Data.DataColumn
        
        Private dcX805_AmmoImmAltreAum As System.Data.DataColumn
        
        Private dcX805_AmmoImmAltreDim As System.Data.DataColumn
        
        Private dcX805_RicvprestIRAP As System.Data.DataColumn
        
        Private dcX805_VarRimLavIRAP As System.Data.DataColumn
        
        Private dcX805_VarCorsoLavIRAP As System.Data.DataColumn
        
        Private dcX805_IncrImmLavintIRAP As System.Data.DataColumn
        
        Private dcX805_AltriRicProvIRAP As System.Data.DataColumn
        
        Private dcX805_IntAProvAssIRAP As System.Data.DataColumn
        
        Private dcX805_CostMatPrimeIndIRAP As System.Data.DataColumn
        
        Private dcX805_CostiServiziIndIRAP As System.Data.DataColumn
        
        Private dcX805_CosBeniTerziIndIRAP As System.Data.DataColumn
        
        Private dcX805_AmmImmImmIndIRAP As System.Data.DataColumn
        
        Private dcX805_AmmImmMatIndIRAP As System.Data.DataColumn
        
        Private dcX805_VarMatPriIndIRAP As System.Data.DataColumn
        
        Private dcX805_OneriDivGestIRAP As System.Data.DataColumn
        
        Private dcX805_IntPOnIRAP As System.Data.DataColumn
        
        Private dcX805_Costiart11c1lB As System.Data.DataColumn
        
        Private dcX805_QuotaIntLeas As System.Data.DataColumn
        
        Private dcX805_SvalPerdCrediti As System.Data.DataColumn
        
        Private dcX805_ICI As System.Data.DataColumn
        
        Private dcX805_AmmIndMarAvv As System.Data.DataColumn
        
        Private dcX805_InteressiPassInd As System.Data.DataColumn
        
        Private dcX805_VarAumIASIFRSc1 As System.Data.DataColumn
        
        Private dcX805_VarAumIASIFRS As System.Data.DataColumn
        
        Private dcX805_Ded99AumDiv As System.Data.DataColumn
        
        Private dcX805_Imp1AltVarAum As System.Data.DataColumn
        
        Private dcX805_Imp4AltVarAum As System.Data.DataColumn
        
        Private dcX805_Imp5AltVarAum As System.Data.DataColumn
        
        Private dcX805_Imp6AltVarAum As System.Data.DataColumn
        
        Private dcX805_Imp11AltVarAum As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrVarAum1 As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrVarAum2 As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrVarAum3 As System.Data.DataColumn
        
        Private dcX805_AmmMarchiAvv As System.Data.DataColumn
        
        Private dcX805_UtilFndRiscOnDed As System.Data.DataColumn
        
        Private dcX805_VarDimIASIFRSc1 As System.Data.DataColumn
        
        Private dcX805_VarDimIASIFRS As System.Data.DataColumn
        
        Private dcX805_Filler05 As System.Data.DataColumn
        
        Private dcX805_Imp2AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp3AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp4AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp6AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp7AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp8AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp9AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp10AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp11AltVarDim As System.Data.DataColumn
        
        Private dcX805_VarDivSucc As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrVarDim1 As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrVarDim2 As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrVarDim3 As System.Data.DataColumn
        
        Private dcX805_ReddimpDetforf As System.Data.DataColumn
        
        Private dcX805_RetCompAltSomme As System.Data.DataColumn
        
        Private dcX805_IntPassivi As System.Data.DataColumn
        
        Private dcX805_CorrAgrM1 As System.Data.DataColumn
        
        Private dcX805_AcqxProdM1 As System.Data.DataColumn
        
        Private dcX805_CostiAttEsRettc1 As System.Data.DataColumn
        
        Private dcX805_ValProdS1C2 As System.Data.DataColumn
        
        Private dcX805_ValProdS2C2 As System.Data.DataColumn
        
        Private dcX805_ValProdS3C2 As System.Data.DataColumn
        
        Private dcX805_ValProdS4C2 As System.Data.DataColumn
        
        Private dcX805_ValProdS4MIIC2 As System.Data.DataColumn
        
        Private dcX805_ValProdS5C2 As System.Data.DataColumn
        
        Private dcX805_RipAnnoPrec1 As System.Data.DataColumn
        
        Private dcX805_CostiPrecBis As System.Data.DataColumn
        
        Private dcX805_CostiLavAssPrec As System.Data.DataColumn
        
        Private dcX805_RipAnnoPrec2 As System.Data.DataColumn
        
        Private dcX805_OneriFinPrecBis As System.Data.DataColumn
        
        Private dcX805_OneriFinPrec As System.Data.DataColumn
        
        Private dcX805_IS1c2 As System.Data.DataColumn
        
        Private dcX805_IS11c1 As System.Data.DataColumn
        
        Private dcX805_RipIS11c2 As System.Data.DataColumn
        
        Private dcX805_IS11c2 As System.Data.DataColumn
        
        Private dcX805_IS17DaContab As System.Data.DataColumn
        
        Private dcX805_IS18DaContab As System.Data.DataColumn
        
        Private dcX805_IS33Opzione As System.Data.DataColumn
        
        Private dcX805_IrapPerIres As System.Data.DataColumn
        
        Private dcX805_ValProdEsclPat As System.Data.DataColumn
        
        Private dcX805_PlusvEsclPat As System.Data.DataColumn
        
        Private dcX805_PatentAgevPrec As System.Data.DataColumn
        
        Private dcX805_AltVarAumAdStudi As System.Data.DataColumn
        
        Private dcX805_Filler01 As System.Data.DataColumn
        
        Private dcX805_Filler02 As System.Data.DataColumn
        
        Private dcX805_Filler03 As System.Data.DataColumn
        
        Private dcX805_ValProdEsclDoc As System.Data.DataColumn
        
        Private dcX805_PlusvEsclDoc As System.Data.DataColumn
        
        Private dcX805_Imp15AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp16AltVarDim As System.Data.DataColumn
        
        Private dcX805_Filler04 As System.Data.DataColumn
        
        Private dcX805_DetasCOVID As System.Data.DataColumn
        
        Private dcX805_Imp14AltVarAum As System.Data.DataColumn
        
        Private dcX805_Imp19AltVarDim As System.Data.DataColumn
        
        Private dcX805_Filler06 As System.Data.DataColumn
        
        Private dcX805_RettCompensi As System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("X805IP")
            Me.InitClass
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
    End Class
    
End Class
