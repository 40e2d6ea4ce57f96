Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_034DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        
        Public ReadOnly Property DatVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        
        Public ReadOnly Property OraVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        
        Public ReadOnly Property FlagEditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        
        Public ReadOnly Property ChiavePadreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property
        
        Public ReadOnly Property ChiaveCustomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        
        Public ReadOnly Property Calc_XColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_X
            End Get
        End Property
        
        Public ReadOnly Property ForzaQuadroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcForzaQuadro
            End Get
        End Property
        
        Public ReadOnly Property IniUtiCreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIniUtiCre
            End Get
        End Property
        
        Public ReadOnly Property X1_DIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX1_DI
            End Get
        End Property
        
        Public ReadOnly Property X1_DaRTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX1_DaRT
            End Get
        End Property
        
        Public ReadOnly Property X1DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX1Debito
            End Get
        End Property
        
        Public ReadOnly Property X1CredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX1Cred
            End Get
        End Property
        
        Public ReadOnly Property X1EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX1Ecc
            End Get
        End Property
        
        Public ReadOnly Property X1RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX1Rimb
            End Get
        End Property
        
        Public ReadOnly Property X1CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX1Comp
            End Get
        End Property
        
        Public ReadOnly Property X2DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX2Debito
            End Get
        End Property
        
        Public ReadOnly Property X2CredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX2Cred
            End Get
        End Property
        
        Public ReadOnly Property X2EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX2Ecc
            End Get
        End Property
        
        Public ReadOnly Property X2RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX2Rimb
            End Get
        End Property
        
        Public ReadOnly Property X2CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX2Comp
            End Get
        End Property
        
        Public ReadOnly Property X3DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX3Debito
            End Get
        End Property
        
        Public ReadOnly Property X3EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX3Ecc
            End Get
        End Property
        
        Public ReadOnly Property X3RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX3Rimb
            End Get
        End Property
        
        Public ReadOnly Property X3CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX3Comp
            End Get
        End Property
        
        Public ReadOnly Property X4DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX4Debito
            End Get
        End Property
        
        Public ReadOnly Property X4EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX4Ecc
            End Get
        End Property
        
        Public ReadOnly Property X4RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX4Rimb
            End Get
        End Property
        
        Public ReadOnly Property X4ADebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX4ADebito
            End Get
        End Property
        
        Public ReadOnly Property X4AEccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX4AEcc
            End Get
        End Property
        
        Public ReadOnly Property X4ARimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX4ARimb
            End Get
        End Property
        
        Public ReadOnly Property X5DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX5Debito
            End Get
        End Property
        
        Public ReadOnly Property X5EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX5Ecc
            End Get
        End Property
        
        Public ReadOnly Property X5RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX5Rimb
            End Get
        End Property
        
        Public ReadOnly Property X6DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX6Debito
            End Get
        End Property
        
        Public ReadOnly Property X6EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX6Ecc
            End Get
        End Property
        
        Public ReadOnly Property X6RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX6Rimb
            End Get
        End Property
        
        Public ReadOnly Property X6CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX6Comp
            End Get
        End Property
        
        Public ReadOnly Property X7DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX7Debito
            End Get
        End Property
        
        Public ReadOnly Property X7EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX7Ecc
            End Get
        End Property
        
        Public ReadOnly Property X7RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX7Rimb
            End Get
        End Property
        
        Public ReadOnly Property X8DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX8Debito
            End Get
        End Property
        
        Public ReadOnly Property X8EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX8Ecc
            End Get
        End Property
        
        Public ReadOnly Property X8RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX8Rimb
            End Get
        End Property
        
        Public ReadOnly Property X8CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX8Comp
            End Get
        End Property
        
        Public ReadOnly Property X9DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX9Debito
            End Get
        End Property
        
        Public ReadOnly Property X9EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX9Ecc
            End Get
        End Property
        
        Public ReadOnly Property X9RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX9Rimb
            End Get
        End Property
        
        Public ReadOnly Property X9CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX9Comp
            End Get
        End Property
        
        Public ReadOnly Property X10DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX10Debito
            End Get
        End Property
        
        Public ReadOnly Property X10EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX10Ecc
            End Get
        End Property
        
        Public ReadOnly Property X10RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX10Rimb
            End Get
        End Property
        
        Public ReadOnly Property X10CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX10Comp
            End Get
        End Property
        
        Public ReadOnly Property X11DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX11Debito
            End Get
        End Property
        
        Public ReadOnly Property X11EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX11Ecc
            End Get
        End Property
        
        Public ReadOnly Property X11RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX11Rimb
            End Get
        End Property
        
        Public ReadOnly Property X11CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX11Comp
            End Get
        End Property
        
        Public ReadOnly Property X12DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX12Debito
            End Get
        End Property
        
        Public ReadOnly Property X12EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX12Ecc
            End Get
        End Property
        
        Public ReadOnly Property X12RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX12Rimb
            End Get
        End Property
        
        Public ReadOnly Property X12CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX12Comp
            End Get
        End Property
        
        Public ReadOnly Property X13DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX13Debito
            End Get
        End Property
        
        Public ReadOnly Property X13EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX13Ecc
            End Get
        End Property
        
        Public ReadOnly Property X13RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX13Rimb
            End Get
        End Property
        
        Public ReadOnly Property X13CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX13Comp
            End Get
        End Property
        
        Public ReadOnly Property X14_DIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX14_DI
            End Get
        End Property
        
        Public ReadOnly Property X14_DaRQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX14_DaRQ
            End Get
        End Property
        
        Public ReadOnly Property X14DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX14Debito
            End Get
        End Property
        
        Public ReadOnly Property X14CredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX14Cred
            End Get
        End Property
        
        Public ReadOnly Property X14EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX14Ecc
            End Get
        End Property
        
        Public ReadOnly Property X14RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX14Rimb
            End Get
        End Property
        
        Public ReadOnly Property X14CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX14Comp
            End Get
        End Property
        
        Public ReadOnly Property X15DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX15Debito
            End Get
        End Property
        
        Public ReadOnly Property X15EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX15Ecc
            End Get
        End Property
        
        Public ReadOnly Property X15RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX15Rimb
            End Get
        End Property
        
        Public ReadOnly Property X16DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX16Debito
            End Get
        End Property
        
        Public ReadOnly Property X16EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX16Ecc
            End Get
        End Property
        
        Public ReadOnly Property X16RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX16Rimb
            End Get
        End Property
        
        Public ReadOnly Property X16CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX16Comp
            End Get
        End Property
        
        Public ReadOnly Property X17DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX17Debito
            End Get
        End Property
        
        Public ReadOnly Property X17EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX17Ecc
            End Get
        End Property
        
        Public ReadOnly Property X17RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX17Rimb
            End Get
        End Property
        
        Public ReadOnly Property X17CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX17Comp
            End Get
        End Property
        
        Public ReadOnly Property X18DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX18Debito
            End Get
        End Property
        
        Public ReadOnly Property X18EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX18Ecc
            End Get
        End Property
        
        Public ReadOnly Property X18RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX18Rimb
            End Get
        End Property
        
        Public ReadOnly Property X18CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX18Comp
            End Get
        End Property
        
        Public ReadOnly Property X21DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX21Debito
            End Get
        End Property
        
        Public ReadOnly Property X21EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX21Ecc
            End Get
        End Property
        
        Public ReadOnly Property X21RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX21Rimb
            End Get
        End Property
        
        Public ReadOnly Property X24_DIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX24_DI
            End Get
        End Property
        
        Public ReadOnly Property X24_DaRWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX24_DaRW
            End Get
        End Property
        
        Public ReadOnly Property X24DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX24Debito
            End Get
        End Property
        
        Public ReadOnly Property X24CredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX24Cred
            End Get
        End Property
        
        Public ReadOnly Property X24EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX24Ecc
            End Get
        End Property
        
        Public ReadOnly Property X24RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX24Rimb
            End Get
        End Property
        
        Public ReadOnly Property X24CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX24Comp
            End Get
        End Property
        
        Public ReadOnly Property X25_DIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX25_DI
            End Get
        End Property
        
        Public ReadOnly Property X25_DaRWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX25_DaRW
            End Get
        End Property
        
        Public ReadOnly Property X25DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX25Debito
            End Get
        End Property
        
        Public ReadOnly Property X25CredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX25Cred
            End Get
        End Property
        
        Public ReadOnly Property X25EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX25Ecc
            End Get
        End Property
        
        Public ReadOnly Property X25RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX25Rimb
            End Get
        End Property
        
        Public ReadOnly Property X25CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX25Comp
            End Get
        End Property
        
        Public ReadOnly Property SezIITotCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSezIITotComp
            End Get
        End Property
        
        Public ReadOnly Property NumRighi_SezIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumRighi_SezII
            End Get
        End Property
        
        Public ReadOnly Property UtiCreQuaRQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiCreQuaRQ
            End Get
        End Property
        
        Public ReadOnly Property UtiCreAltri_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiCreAltri_I
            End Get
        End Property
        
        Public ReadOnly Property UtiCreAltri_IIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiCreAltri_III
            End Get
        End Property
        
        Public ReadOnly Property ModCompIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcModCompInt
            End Get
        End Property
        
        Public ReadOnly Property SezII_EccCreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSezII_EccCre
            End Get
        End Property
        
        Public ReadOnly Property SezII_RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSezII_Rimb
            End Get
        End Property
        
        Public ReadOnly Property X35EsoneroGarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX35EsoneroGar
            End Get
        End Property
        
        Public ReadOnly Property X35FirmaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX35Firma
            End Get
        End Property
        
        Public ReadOnly Property X35InterpelloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX35Interpello
            End Get
        End Property
        
        Public ReadOnly Property X35_AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX35_A
            End Get
        End Property
        
        Public ReadOnly Property X35_BColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX35_B
            End Get
        End Property
        
        Public ReadOnly Property X35_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX35_C
            End Get
        End Property
        
        Public ReadOnly Property X35Firma_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX35Firma_2
            End Get
        End Property
        
        Public ReadOnly Property NumModSezIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumModSezIV
            End Get
        End Property
        
        Public ReadOnly Property TotSez_IVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotSez_IV
            End Get
        End Property
        
        Public ReadOnly Property X51EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX51Ecc
            End Get
        End Property
        
        Public ReadOnly Property X51DiCuiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX51DiCui
            End Get
        End Property
        
        Public ReadOnly Property X51RitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX51Rit
            End Get
        End Property
        
        Public ReadOnly Property X51CreRimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX51CreRimb
            End Get
        End Property
        
        Public ReadOnly Property X51CreUtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX51CreUt
            End Get
        End Property
        
        Public ReadOnly Property Irap_CredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIrap_Cred
            End Get
        End Property
        
        Public ReadOnly Property Irap_EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIrap_Ecc
            End Get
        End Property
        
        Public ReadOnly Property Irap_RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIrap_Rimb
            End Get
        End Property
        
        Public ReadOnly Property Irap_CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIrap_Comp
            End Get
        End Property
        
        Public ReadOnly Property RipTributiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRipTributi
            End Get
        End Property
        
        Public ReadOnly Property TotCreF24_RXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreF24_RX
            End Get
        End Property
        
        Public ReadOnly Property TotCreF24_IQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreF24_IQ
            End Get
        End Property
        
        Public ReadOnly Property IS90Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIS90
            End Get
        End Property
        
        Public ReadOnly Property TotCreF24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreF24
            End Get
        End Property
        
        Public ReadOnly Property ImpSosRidEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSosRidEsPrec
            End Get
        End Property
        
        Public ReadOnly Property ImpSosRidEsCorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSosRidEsCorr
            End Get
        End Property
        
        Public ReadOnly Property ImpSosRidRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSosRidRate
            End Get
        End Property
        
        Public ReadOnly Property FlagUtiCreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagUtiCre
            End Get
        End Property
        
        Public ReadOnly Property SalIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalIrap
            End Get
        End Property
        
        Public ReadOnly Property Acc1IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc1Irap
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ49Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ49
            End Get
        End Property
        
        Public ReadOnly Property Acc1EticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc1Etica
            End Get
        End Property
        
        Public ReadOnly Property SalIVAFEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalIVAFE
            End Get
        End Property
        
        Public ReadOnly Property Acc1IVAFEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc1IVAFE
            End Get
        End Property
        
        Public ReadOnly Property SalIVIEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalIVIE
            End Get
        End Property
        
        Public ReadOnly Property Acc1IVIEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc1IVIE
            End Get
        End Property
        
        Public ReadOnly Property DirCamPrincColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamPrinc
            End Get
        End Property
        
        Public ReadOnly Property DirCamUniLocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamUniLoc
            End Get
        End Property
        
        Public ReadOnly Property DirCamTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamTot
            End Get
        End Property
        
        Public ReadOnly Property IvaStuEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIvaStuE
            End Get
        End Property
        
        Public ReadOnly Property IvaStuFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIvaStuF
            End Get
        End Property
        
        Public ReadOnly Property IvaStuGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIvaStuG
            End Get
        End Property
        
        Public ReadOnly Property IvaStuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIvaStu
            End Get
        End Property
        
        Public ReadOnly Property SalSostQ8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostQ8
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ14
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ19ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ19Man
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ19Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ19
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ24
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ25c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ25c4
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ25c6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ25c6
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ28Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ28
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ69_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ69_1
            End Get
        End Property
        
        Public ReadOnly Property ImpSosNoleggioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSosNoleggio
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ97Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ97
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ98Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ98
            End Get
        End Property
        
        Public ReadOnly Property DataScadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDataScad
            End Get
        End Property
        
        Public ReadOnly Property ImpAdegEsIni_GiuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpAdegEsIni_Giu
            End Get
        End Property
        
        Public ReadOnly Property SalSostT10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostT10
            End Get
        End Property
        
        Public ReadOnly Property SalSostT29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostT29
            End Get
        End Property
        
        Public ReadOnly Property SalSostT39Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostT39
            End Get
        End Property
        
        Public ReadOnly Property SalSostT105T106_IIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostT105T106_II
            End Get
        End Property
        
        Public ReadOnly Property SalSostT107T108Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostT107T108
            End Get
        End Property
        
        Public ReadOnly Property ImpUtiliAssogRMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpUtiliAssogRM
            End Get
        End Property
        
        Public ReadOnly Property SalSostM17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostM17
            End Get
        End Property
        
        Public ReadOnly Property SalSostM18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostM18
            End Get
        End Property
        
        Public ReadOnly Property SostM_SezVIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSostM_SezVII
            End Get
        End Property
        
        Public ReadOnly Property SostM_SezVII_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSostM_SezVII_I
            End Get
        End Property
        
        Public ReadOnly Property ImpSost20_Q14_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost20_Q14_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost20_Q92_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost20_Q92_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost20_Q93_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost20_Q93_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost21_Q14_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost21_Q14_4
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q14_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q14_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q19_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q19_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q19_3RidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q19_3Rid
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q24_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q24_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q92_IIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q92_III
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q93_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q93_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q100_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q100_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q110_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q110_3
            End Get
        End Property
        
        Public ReadOnly Property TotSaldoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotSaldo
            End Get
        End Property
        
        Public ReadOnly Property TotCreDimIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreDimI
            End Get
        End Property
        
        Public ReadOnly Property TotVersIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersI
            End Get
        End Property
        
        Public ReadOnly Property Acc2IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2Irap
            End Get
        End Property
        
        Public ReadOnly Property Acc2EticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2Etica
            End Get
        End Property
        
        Public ReadOnly Property Acc2IVAFEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2IVAFE
            End Get
        End Property
        
        Public ReadOnly Property Acc2IVIEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2IVIE
            End Get
        End Property
        
        Public ReadOnly Property Acc2CriptoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2Cripto
            End Get
        End Property
        
        Public ReadOnly Property Tot2AccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTot2Acc
            End Get
        End Property
        
        Public ReadOnly Property TotCreDimIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreDimII
            End Get
        End Property
        
        Public ReadOnly Property TotVersIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersII
            End Get
        End Property
        
        Public ReadOnly Property TotVersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVers
            End Get
        End Property
        
        Public ReadOnly Property ImpSost21_Q14_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost21_Q14_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q14_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q14_4
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q14_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q14_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q92_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q92_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q92_6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q92_6
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q93_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q93_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q93_6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q93_6
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q110_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q110_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q110_6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q110_6
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q14_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q14_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q14_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q14_4
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q14_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q14_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q19_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q19_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q19_3RidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q19_3Rid
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q24_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q24_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_RM_3NovNewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_RM_3NovNew
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_RT_3NovNewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_RT_3NovNew
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_RT_3GiuNewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_RT_3GiuNew
            End Get
        End Property
        
        Public ReadOnly Property ImpSosResiduaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSosResidua
            End Get
        End Property
        
        Public ReadOnly Property AnnotazioniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAnnotazioni
            End Get
        End Property
        
        Public ReadOnly Property Calc_CamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_Cam
            End Get
        End Property
        
        Public ReadOnly Property TipoSezColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoSez
            End Get
        End Property
        
        Public ReadOnly Property CodEnteLocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodEnteLoc
            End Get
        End Property
        
        Public ReadOnly Property PercMaggColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPercMagg
            End Get
        End Property
        
        Public ReadOnly Property ImpMaggColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpMagg
            End Get
        End Property
        
        Public ReadOnly Property TipoSoggColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoSogg
            End Get
        End Property
        
        Public ReadOnly Property TipoCategColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoCateg
            End Get
        End Property
        
        Public ReadOnly Property ConfFattColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConfFatt
            End Get
        End Property
        
        Public ReadOnly Property Calc_FattColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_Fatt
            End Get
        End Property
        
        Public ReadOnly Property E_FatturatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE_Fatturato
            End Get
        End Property
        
        Public ReadOnly Property IscrittoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIscritto
            End Get
        End Property
        
        Public ReadOnly Property IscrittoREAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIscrittoREA
            End Get
        End Property
        
        Public ReadOnly Property DirCamDovutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamDovuto
            End Get
        End Property
        
        Public ReadOnly Property DirCamVersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamVers
            End Get
        End Property
        
        Public ReadOnly Property NumUniLocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumUniLoc
            End Get
        End Property
        
        Public ReadOnly Property DirCamDovLocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamDovLoc
            End Get
        End Property
        
        Public ReadOnly Property DirCamVersSedeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamVersSede
            End Get
        End Property
        
        Public ReadOnly Property DirCamAnnoRifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamAnnoRif
            End Get
        End Property
        
        Public ReadOnly Property DirAnnuoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirAnnuo
            End Get
        End Property
        
        Public ReadOnly Property DirAnnuoTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirAnnuoTot
            End Get
        End Property
        
        Public ReadOnly Property PagatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPagato
            End Get
        End Property
        
        Public ReadOnly Property SalIrapPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalIrapP
            End Get
        End Property
        
        Public ReadOnly Property Acc1IrapPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc1IrapP
            End Get
        End Property
        
        Public ReadOnly Property SalAltreImpPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalAltreImpP
            End Get
        End Property
        
        Public ReadOnly Property TotSalPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotSalP
            End Get
        End Property
        
        Public ReadOnly Property TotCreDimIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreDimIP
            End Get
        End Property
        
        Public ReadOnly Property TotVersIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersIP
            End Get
        End Property
        
        Public ReadOnly Property Acc2IrapPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2IrapP
            End Get
        End Property
        
        Public ReadOnly Property Acc2EticaPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2EticaP
            End Get
        End Property
        
        Public ReadOnly Property Tot2AccPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTot2AccP
            End Get
        End Property
        
        Public ReadOnly Property TotCreDimIIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreDimIIP
            End Get
        End Property
        
        Public ReadOnly Property TotVersIIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersIIP
            End Get
        End Property
        
        Public ReadOnly Property TotVersPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersP
            End Get
        End Property
        
        Public ReadOnly Property SalIrapDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalIrapD
            End Get
        End Property
        
        Public ReadOnly Property Acc1IrapDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc1IrapD
            End Get
        End Property
        
        Public ReadOnly Property IvaParDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIvaParD
            End Get
        End Property
        
        Public ReadOnly Property IvaStuDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIvaStuD
            End Get
        End Property
        
        Public ReadOnly Property TotMagStudiDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotMagStudiD
            End Get
        End Property
        
        Public ReadOnly Property SalAltreImpDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalAltreImpD
            End Get
        End Property
        
        Public ReadOnly Property TotSalDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotSalD
            End Get
        End Property
        
        Public ReadOnly Property TotCreDimIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreDimID
            End Get
        End Property
        
        Public ReadOnly Property TotVersIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersID
            End Get
        End Property
        
        Public ReadOnly Property Acc2IrapDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2IrapD
            End Get
        End Property
        
        Public ReadOnly Property Acc2EticaDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2EticaD
            End Get
        End Property
        
        Public ReadOnly Property Tot2AccDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTot2AccD
            End Get
        End Property
        
        Public ReadOnly Property TotCreDimIIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreDimIID
            End Get
        End Property
        
        Public ReadOnly Property TotVersIIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersIID
            End Get
        End Property
        
        Public ReadOnly Property TotVersDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersD
            End Get
        End Property
        
        Public ReadOnly Property SaldoDebCredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoDebCred
            End Get
        End Property
        
        Public ReadOnly Property Iva_No241Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIva_No241
            End Get
        End Property
        
        Public ReadOnly Property Iva_NoVistoConfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIva_NoVistoConf
            End Get
        End Property
        
        Public ReadOnly Property CreImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImp
            End Get
        End Property
        
        Public ReadOnly Property IR30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIR30
            End Get
        End Property
        
    End Class
    
End Class
