Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_034
    Inherits DataSetBase
    Partial Public Class _750_034DataTable
        Inherits DataTableBase
#Region "Column"
        ''' <summary>
        ''' Each getter hands back the field itself, not a copy, so callers get the live column
        ''' object of this table. Setting DefaultValue, AllowDBNull, Caption or similar on it
        ''' changes the table for every reader. ReadOnly only stops the property from being
        ''' pointed at another column. The result is whatever the field holds at call time, so
        ''' it is Nothing until the field has been assigned. ADO.NET refuses a DataType change
        ''' once the column holds data.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property
        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        Public ReadOnly Property Calc_XColumn() As DataColumn
            Get
                Return Me.dcCalc_X
            End Get
        End Property
        Public ReadOnly Property ForzaQuadroColumn() As DataColumn
            Get
                Return Me.dcForzaQuadro
            End Get
        End Property
        Public ReadOnly Property IniUtiCreColumn() As DataColumn
            Get
                Return Me.dcIniUtiCre
            End Get
        End Property
        ''' <summary>
        ''' Groups X1, X14, X24 and X25 have two extra members before Debito: _DI, plus a _Da
        ''' member whose ending differs per group (_DaRT here, _DaRQ at X14, _DaRW at X24 and
        ''' X25). A name formed by swapping only the number will not always match a property.
        ''' </summary>
        Public ReadOnly Property X1_DIColumn() As DataColumn
            Get
                Return Me.dcX1_DI
            End Get
        End Property
        Public ReadOnly Property X1_DaRTColumn() As DataColumn
            Get
                Return Me.dcX1_DaRT
            End Get
        End Property
        Public ReadOnly Property X1DebitoColumn() As DataColumn
            Get
                Return Me.dcX1Debito
            End Get
        End Property
        ''' <summary>
        ''' Cred appears only in groups X1, X2, X14, X24 and X25. The other numbered groups go
        ''' straight from Debito to Ecc.
        ''' </summary>
        Public ReadOnly Property X1CredColumn() As DataColumn
            Get
                Return Me.dcX1Cred
            End Get
        End Property
        Public ReadOnly Property X1EccColumn() As DataColumn
            Get
                Return Me.dcX1Ecc
            End Get
        End Property
        Public ReadOnly Property X1RimbColumn() As DataColumn
            Get
                Return Me.dcX1Rimb
            End Get
        End Property
        Public ReadOnly Property X1CompColumn() As DataColumn
            Get
                Return Me.dcX1Comp
            End Get
        End Property
        Public ReadOnly Property X2DebitoColumn() As DataColumn
            Get
                Return Me.dcX2Debito
            End Get
        End Property
        Public ReadOnly Property X2CredColumn() As DataColumn
            Get
                Return Me.dcX2Cred
            End Get
        End Property
        Public ReadOnly Property X2EccColumn() As DataColumn
            Get
                Return Me.dcX2Ecc
            End Get
        End Property
        Public ReadOnly Property X2RimbColumn() As DataColumn
            Get
                Return Me.dcX2Rimb
            End Get
        End Property
        Public ReadOnly Property X2CompColumn() As DataColumn
            Get
                Return Me.dcX2Comp
            End Get
        End Property
        ''' <summary>
        ''' Not every group has a Comp member. X3 does, while X4, X4A, X5, X7, X15 and X21 stop
        ''' at Rimb. Check a name exists here before building it from a number and a suffix.
        ''' </summary>
        Public ReadOnly Property X3DebitoColumn() As DataColumn
            Get
                Return Me.dcX3Debito
            End Get
        End Property
        Public ReadOnly Property X3EccColumn() As DataColumn
            Get
                Return Me.dcX3Ecc
            End Get
        End Property
        Public ReadOnly Property X3RimbColumn() As DataColumn
            Get
                Return Me.dcX3Rimb
            End Get
        End Property
        Public ReadOnly Property X3CompColumn() As DataColumn
            Get
                Return Me.dcX3Comp
            End Get
        End Property
        Public ReadOnly Property X4DebitoColumn() As DataColumn
            Get
                Return Me.dcX4Debito
            End Get
        End Property
        Public ReadOnly Property X4EccColumn() As DataColumn
            Get
                Return Me.dcX4Ecc
            End Get
        End Property
        Public ReadOnly Property X4RimbColumn() As DataColumn
            Get
                Return Me.dcX4Rimb
            End Get
        End Property
        ''' <summary>
        ''' X4A is bridator own group with bridator own three fields, next to X4 and apart from it.
        ''' Reading X4 members never touches the X4A columns.
        ''' </summary>
        Public ReadOnly Property X4ADebitoColumn() As DataColumn
            Get
                Return Me.dcX4ADebito
            End Get
        End Property
        Public ReadOnly Property X4AEccColumn() As DataColumn
            Get
                Return Me.dcX4AEcc
            End Get
        End Property
        Public ReadOnly Property X4ARimbColumn() As DataColumn
            Get
                Return Me.dcX4ARimb
            End Get
        End Property
        Public ReadOnly Property X5DebitoColumn() As DataColumn
            Get
                Return Me.dcX5Debito
            End Get
        End Property
        Public ReadOnly Property X5EccColumn() As DataColumn
            Get
                Return Me.dcX5Ecc
            End Get
        End Property
        Public ReadOnly Property X5RimbColumn() As DataColumn
            Get
                Return Me.dcX5Rimb
            End Get
        End Property
        Public ReadOnly Property X6DebitoColumn() As DataColumn
            Get
                Return Me.dcX6Debito
            End Get
        End Property
        Public ReadOnly Property X6EccColumn() As DataColumn
            Get
                Return Me.dcX6Ecc
            End Get
        End Property
        Public ReadOnly Property X6RimbColumn() As DataColumn
            Get
                Return Me.dcX6Rimb
            End Get
        End Property
        Public ReadOnly Property X6CompColumn() As DataColumn
            Get
                Return Me.dcX6Comp
            End Get
        End Property
        Public ReadOnly Property X7DebitoColumn() As DataColumn
            Get
                Return Me.dcX7Debito
            End Get
        End Property
        Public ReadOnly Property X7EccColumn() As DataColumn
            Get
                Return Me.dcX7Ecc
            End Get
        End Property
        Public ReadOnly Property X7RimbColumn() As DataColumn
            Get
                Return Me.dcX7Rimb
            End Get
        End Property
        Public ReadOnly Property X8DebitoColumn() As DataColumn
            Get
                Return Me.dcX8Debito
            End Get
        End Property
        Public ReadOnly Property X8EccColumn() As DataColumn
            Get
                Return Me.dcX8Ecc
            End Get
        End Property
        Public ReadOnly Property X8RimbColumn() As DataColumn
            Get
                Return Me.dcX8Rimb
            End Get
        End Property
        Public ReadOnly Property X8CompColumn() As DataColumn
            Get
                Return Me.dcX8Comp
            End Get
        End Property
        Public ReadOnly Property X9DebitoColumn() As DataColumn
            Get
                Return Me.dcX9Debito
            End Get
        End Property
        Public ReadOnly Property X9EccColumn() As DataColumn
            Get
                Return Me.dcX9Ecc
            End Get
        End Property
        Public ReadOnly Property X9RimbColumn() As DataColumn
            Get
                Return Me.dcX9Rimb
            End Get
        End Property
        Public ReadOnly Property X9CompColumn() As DataColumn
            Get
                Return Me.dcX9Comp
            End Get
        End Property
        Public ReadOnly Property X10DebitoColumn() As DataColumn
            Get
                Return Me.dcX10Debito
            End Get
        End Property
        Public ReadOnly Property X10EccColumn() As DataColumn
            Get
                Return Me.dcX10Ecc
            End Get
        End Property
        Public ReadOnly Property X10RimbColumn() As DataColumn
            Get
                Return Me.dcX10Rimb
            End Get
        End Property
        Public ReadOnly Property X10CompColumn() As DataColumn
            Get
                Return Me.dcX10Comp
            End Get
        End Property
        Public ReadOnly Property X11DebitoColumn() As DataColumn
            Get
                Return Me.dcX11Debito
            End Get
        End Property
        Public ReadOnly Property X11EccColumn() As DataColumn
            Get
                Return Me.dcX11Ecc
            End Get
        End Property
        Public ReadOnly Property X11RimbColumn() As DataColumn
            Get
                Return Me.dcX11Rimb
            End Get
        End Property
        Public ReadOnly Property X11CompColumn() As DataColumn
            Get
                Return Me.dcX11Comp
            End Get
        End Property
        Public ReadOnly Property X12DebitoColumn() As DataColumn
            Get
                Return Me.dcX12Debito
            End Get
        End Property
        Public ReadOnly Property X12EccColumn() As DataColumn
            Get
                Return Me.dcX12Ecc
            End Get
        End Property
        Public ReadOnly Property X12RimbColumn() As DataColumn
            Get
                Return Me.dcX12Rimb
            End Get
        End Property
        Public ReadOnly Property X12CompColumn() As DataColumn
            Get
                Return Me.dcX12Comp
            End Get
        End Property
        Public ReadOnly Property X13DebitoColumn() As DataColumn
            Get
                Return Me.dcX13Debito
            End Get
        End Property
        Public ReadOnly Property X13EccColumn() As DataColumn
            Get
                Return Me.dcX13Ecc
            End Get
        End Property
        Public ReadOnly Property X13RimbColumn() As DataColumn
            Get
                Return Me.dcX13Rimb
            End Get
        End Property
        Public ReadOnly Property X13CompColumn() As DataColumn
            Get
                Return Me.dcX13Comp
            End Get
        End Property
        Public ReadOnly Property X14_DIColumn() As DataColumn
            Get
                Return Me.dcX14_DI
            End Get
        End Property
        Public ReadOnly Property X14_DaRQColumn() As DataColumn
            Get
                Return Me.dcX14_DaRQ
            End Get
        End Property
        Public ReadOnly Property X14DebitoColumn() As DataColumn
            Get
                Return Me.dcX14Debito
            End Get
        End Property
        Public ReadOnly Property X14CredColumn() As DataColumn
            Get
                Return Me.dcX14Cred
            End Get
        End Property
        Public ReadOnly Property X14EccColumn() As DataColumn
            Get
                Return Me.dcX14Ecc
            End Get
        End Property
        Public ReadOnly Property X14RimbColumn() As DataColumn
            Get
                Return Me.dcX14Rimb
            End Get
        End Property
        Public ReadOnly Property X14CompColumn() As DataColumn
            Get
                Return Me.dcX14Comp
            End Get
        End Property
        Public ReadOnly Property X15DebitoColumn() As DataColumn
            Get
                Return Me.dcX15Debito
            End Get
        End Property
        Public ReadOnly Property X15EccColumn() As DataColumn
            Get
                Return Me.dcX15Ecc
            End Get
        End Property
        Public ReadOnly Property X15RimbColumn() As DataColumn
            Get
                Return Me.dcX15Rimb
            End Get
        End Property
        Public ReadOnly Property X16DebitoColumn() As DataColumn
            Get
                Return Me.dcX16Debito
            End Get
        End Property
        Public ReadOnly Property X16EccColumn() As DataColumn
            Get
                Return Me.dcX16Ecc
            End Get
        End Property
        Public ReadOnly Property X16RimbColumn() As DataColumn
            Get
                Return Me.dcX16Rimb
            End Get
        End Property
        Public ReadOnly Property X16CompColumn() As DataColumn
            Get
                Return Me.dcX16Comp
            End Get
        End Property
        Public ReadOnly Property X17DebitoColumn() As DataColumn
            Get
                Return Me.dcX17Debito
            End Get
        End Property
        Public ReadOnly Property X17EccColumn() As DataColumn
            Get
                Return Me.dcX17Ecc
            End Get
        End Property
        Public ReadOnly Property X17RimbColumn() As DataColumn
            Get
                Return Me.dcX17Rimb
            End Get
        End Property
        Public ReadOnly Property X17CompColumn() As DataColumn
            Get
                Return Me.dcX17Comp
            End Get
        End Property
        Public ReadOnly Property X18DebitoColumn() As DataColumn
            Get
                Return Me.dcX18Debito
            End Get
        End Property
        Public ReadOnly Property X18EccColumn() As DataColumn
            Get
                Return Me.dcX18Ecc
            End Get
        End Property
        Public ReadOnly Property X18RimbColumn() As DataColumn
            Get
                Return Me.dcX18Rimb
            End Get
        End Property
        Public ReadOnly Property X18CompColumn() As DataColumn
            Get
                Return Me.dcX18Comp
            End Get
        End Property
        ''' <summary>
        ''' Numbering jumps from X18 to X21 and then to X24. There are no X19, X20, X22 or X23
        ''' properties, so counting through the numbers in order would hit names that do not
        ''' exist here.
        ''' </summary>
        Public ReadOnly Property X21DebitoColumn() As DataColumn
            Get
                Return Me.dcX21Debito
            End Get
        End Property
        Public ReadOnly Property X21EccColumn() As DataColumn
            Get
                Return Me.dcX21Ecc
            End Get
        End Property
        Public ReadOnly Property X21RimbColumn() As DataColumn
            Get
                Return Me.dcX21Rimb
            End Get
        End Property
        Public ReadOnly Property X24_DIColumn() As DataColumn
            Get
                Return Me.dcX24_DI
            End Get
        End Property
        Public ReadOnly Property X24_DaRWColumn() As DataColumn
            Get
                Return Me.dcX24_DaRW
            End Get
        End Property
        Public ReadOnly Property X24DebitoColumn() As DataColumn
            Get
                Return Me.dcX24Debito
            End Get
        End Property
        Public ReadOnly Property X24CredColumn() As DataColumn
            Get
                Return Me.dcX24Cred
            End Get
        End Property
        Public ReadOnly Property X24EccColumn() As DataColumn
            Get
                Return Me.dcX24Ecc
            End Get
        End Property
        Public ReadOnly Property X24RimbColumn() As DataColumn
            Get
                Return Me.dcX24Rimb
            End Get
        End Property
        Public ReadOnly Property X24CompColumn() As DataColumn
            Get
                Return Me.dcX24Comp
            End Get
        End Property
        Public ReadOnly Property X25_DIColumn() As DataColumn
            Get
                Return Me.dcX25_DI
            End Get
        End Property
        Public ReadOnly Property X25_DaRWColumn() As DataColumn
            Get
                Return Me.dcX25_DaRW
            End Get
        End Property
        Public ReadOnly Property X25DebitoColumn() As DataColumn
            Get
                Return Me.dcX25Debito
            End Get
        End Property
        Public ReadOnly Property X25CredColumn() As DataColumn
            Get
                Return Me.dcX25Cred
            End Get
        End Property
        Public ReadOnly Property X25EccColumn() As DataColumn
            Get
                Return Me.dcX25Ecc
            End Get
        End Property
        Public ReadOnly Property X25RimbColumn() As DataColumn
            Get
                Return Me.dcX25Rimb
            End Get
        End Property
        Public ReadOnly Property X25CompColumn() As DataColumn
            Get
                Return Me.dcX25Comp
            End Get
        End Property
        Public ReadOnly Property SezIITotCompColumn() As DataColumn
            Get
                Return Me.dcSezIITotComp
            End Get
        End Property
        Public ReadOnly Property NumRighi_SezIIColumn() As DataColumn
            Get
                Return Me.dcNumRighi_SezII
            End Get
        End Property
        Public ReadOnly Property UtiCreQuaRQColumn() As DataColumn
            Get
                Return Me.dcUtiCreQuaRQ
            End Get
        End Property
        Public ReadOnly Property UtiCreAltri_IColumn() As DataColumn
            Get
                Return Me.dcUtiCreAltri_I
            End Get
        End Property
        Public ReadOnly Property UtiCreAltri_IIIColumn() As DataColumn
            Get
                Return Me.dcUtiCreAltri_III
            End Get
        End Property
        Public ReadOnly Property ModCompIntColumn() As DataColumn
            Get
                Return Me.dcModCompInt
            End Get
        End Property
        Public ReadOnly Property SezII_EccCreColumn() As DataColumn
            Get
                Return Me.dcSezII_EccCre
            End Get
        End Property
        Public ReadOnly Property SezII_RimbColumn() As DataColumn
            Get
                Return Me.dcSezII_Rimb
            End Get
        End Property
        Public ReadOnly Property X35EsoneroGarColumn() As DataColumn
            Get
                Return Me.dcX35EsoneroGar
            End Get
        End Property
        Public ReadOnly Property X35FirmaColumn() As DataColumn
            Get
                Return Me.dcX35Firma
            End Get
        End Property
        Public ReadOnly Property X35InterpelloColumn() As DataColumn
            Get
                Return Me.dcX35Interpello
            End Get
        End Property
        Public ReadOnly Property X35_AColumn() As DataColumn
            Get
                Return Me.dcX35_A
            End Get
        End Property
        Public ReadOnly Property X35_BColumn() As DataColumn
            Get
                Return Me.dcX35_B
            End Get
        End Property
        Public ReadOnly Property X35_CColumn() As DataColumn
            Get
                Return Me.dcX35_C
            End Get
        End Property
        ''' <summary>
        ''' X35Firma_2 returns bridator own field, separate from X35Firma. The two are distinct
        ''' columns and can hold different values.
        ''' </summary>
        Public ReadOnly Property X35Firma_2Column() As DataColumn
            Get
                Return Me.dcX35Firma_2
            End Get
        End Property
        Public ReadOnly Property NumModSezIVColumn() As DataColumn
            Get
                Return Me.dcNumModSezIV
            End Get
        End Property
        Public ReadOnly Property TotSez_IVColumn() As DataColumn
            Get
                Return Me.dcTotSez_IV
            End Get
        End Property
        Public ReadOnly Property X51EccColumn() As DataColumn
            Get
                Return Me.dcX51Ecc
            End Get
        End Property
        Public ReadOnly Property X51DiCuiColumn() As DataColumn
            Get
                Return Me.dcX51DiCui
            End Get
        End Property
        Public ReadOnly Property X51RitColumn() As DataColumn
            Get
                Return Me.dcX51Rit
            End Get
        End Property
        Public ReadOnly Property X51CreRimbColumn() As DataColumn
            Get
                Return Me.dcX51CreRimb
            End Get
        End Property
        Public ReadOnly Property X51CreUtColumn() As DataColumn
            Get
                Return Me.dcX51CreUt
            End Get
        End Property
        Public ReadOnly Property Irap_CredColumn() As DataColumn
            Get
                Return Me.dcIrap_Cred
            End Get
        End Property
        Public ReadOnly Property Irap_EccColumn() As DataColumn
            Get
                Return Me.dcIrap_Ecc
            End Get
        End Property
        Public ReadOnly Property Irap_RimbColumn() As DataColumn
            Get
                Return Me.dcIrap_Rimb
            End Get
        End Property
        Public ReadOnly Property Irap_CompColumn() As DataColumn
            Get
                Return Me.dcIrap_Comp
            End Get
        End Property
        Public ReadOnly Property RipTributiColumn() As DataColumn
            Get
                Return Me.dcRipTributi
            End Get
        End Property
        Public ReadOnly Property TotCreF24_RXColumn() As DataColumn
            Get
                Return Me.dcTotCreF24_RX
            End Get
        End Property
        Public ReadOnly Property TotCreF24_IQColumn() As DataColumn
            Get
                Return Me.dcTotCreF24_IQ
            End Get
        End Property
        Public ReadOnly Property IS90Column() As DataColumn
            Get
                Return Me.dcIS90
            End Get
        End Property
        Public ReadOnly Property TotCreF24Column() As DataColumn
            Get
                Return Me.dcTotCreF24
            End Get
        End Property
        Public ReadOnly Property ImpSosRidEsPrecColumn() As DataColumn
            Get
                Return Me.dcImpSosRidEsPrec
            End Get
        End Property
        Public ReadOnly Property ImpSosRidEsCorrColumn() As DataColumn
            Get
                Return Me.dcImpSosRidEsCorr
            End Get
        End Property
        Public ReadOnly Property ImpSosRidRateColumn() As DataColumn
            Get
                Return Me.dcImpSosRidRate
            End Get
        End Property
        Public ReadOnly Property FlagUtiCreColumn() As DataColumn
            Get
                Return Me.dcFlagUtiCre
            End Get
        End Property
        Public ReadOnly Property SalIrapColumn() As DataColumn
            Get
                Return Me.dcSalIrap
            End Get
        End Property
        Public ReadOnly Property Acc1IrapColumn() As DataColumn
            Get
                Return Me.dcAcc1Irap
            End Get
        End Property
        Public ReadOnly Property ImpSostQ49Column() As DataColumn
            Get
                Return Me.dcImpSostQ49
            End Get
        End Property
        Public ReadOnly Property Acc1EticaColumn() As DataColumn
            Get
                Return Me.dcAcc1Etica
            End Get
        End Property
        Public ReadOnly Property SalIVAFEColumn() As DataColumn
            Get
                Return Me.dcSalIVAFE
            End Get
        End Property
        Public ReadOnly Property Acc1IVAFEColumn() As DataColumn
            Get
                Return Me.dcAcc1IVAFE
            End Get
        End Property
        Public ReadOnly Property SalIVIEColumn() As DataColumn
            Get
                Return Me.dcSalIVIE
            End Get
        End Property
        Public ReadOnly Property Acc1IVIEColumn() As DataColumn
            Get
                Return Me.dcAcc1IVIE
            End Get
        End Property
        Public ReadOnly Property DirCamPrincColumn() As DataColumn
            Get
                Return Me.dcDirCamPrinc
            End Get
        End Property
        Public ReadOnly Property DirCamUniLocColumn() As DataColumn
            Get
                Return Me.dcDirCamUniLoc
            End Get
        End Property
        Public ReadOnly Property DirCamTotColumn() As DataColumn
            Get
                Return Me.dcDirCamTot
            End Get
        End Property
        Public ReadOnly Property IvaStuEColumn() As DataColumn
            Get
                Return Me.dcIvaStuE
            End Get
        End Property
        Public ReadOnly Property IvaStuFColumn() As DataColumn
            Get
                Return Me.dcIvaStuF
            End Get
        End Property
        Public ReadOnly Property IvaStuGColumn() As DataColumn
            Get
                Return Me.dcIvaStuG
            End Get
        End Property
        Public ReadOnly Property IvaStuColumn() As DataColumn
            Get
                Return Me.dcIvaStu
            End Get
        End Property
        Public ReadOnly Property SalSostQ8Column() As DataColumn
            Get
                Return Me.dcSalSostQ8
            End Get
        End Property
        Public ReadOnly Property ImpSostQ14Column() As DataColumn
            Get
                Return Me.dcImpSostQ14
            End Get
        End Property
        ''' <summary>
        ''' ImpSostQ19Man and ImpSostQ19 are separate fields. Writing one leaves the other
        ''' unchanged.
        ''' </summary>
        Public ReadOnly Property ImpSostQ19ManColumn() As DataColumn
            Get
                Return Me.dcImpSostQ19Man
            End Get
        End Property
        Public ReadOnly Property ImpSostQ19Column() As DataColumn
            Get
                Return Me.dcImpSostQ19
            End Get
        End Property
        Public ReadOnly Property ImpSostQ24Column() As DataColumn
            Get
                Return Me.dcImpSostQ24
            End Get
        End Property
        Public ReadOnly Property ImpSostQ25c4Column() As DataColumn
            Get
                Return Me.dcImpSostQ25c4
            End Get
        End Property
        Public ReadOnly Property ImpSostQ25c6Column() As DataColumn
            Get
                Return Me.dcImpSostQ25c6
            End Get
        End Property
        Public ReadOnly Property ImpSostQ28Column() As DataColumn
            Get
                Return Me.dcImpSostQ28
            End Get
        End Property
        Public ReadOnly Property ImpSostQ69_1Column() As DataColumn
            Get
                Return Me.dcImpSostQ69_1
            End Get
        End Property
        Public ReadOnly Property ImpSosNoleggioColumn() As DataColumn
            Get
                Return Me.dcImpSosNoleggio
            End Get
        End Property
        Public ReadOnly Property ImpSostQ97Column() As DataColumn
            Get
                Return Me.dcImpSostQ97
            End Get
        End Property
        Public ReadOnly Property ImpSostQ98Column() As DataColumn
            Get
                Return Me.dcImpSostQ98
            End Get
        End Property
        Public ReadOnly Property DataScadColumn() As DataColumn
            Get
                Return Me.dcDataScad
            End Get
        End Property
        Public ReadOnly Property ImpAdegEsIni_GiuColumn() As DataColumn
            Get
                Return Me.dcImpAdegEsIni_Giu
            End Get
        End Property
        Public ReadOnly Property SalSostT10Column() As DataColumn
            Get
                Return Me.dcSalSostT10
            End Get
        End Property
        Public ReadOnly Property SalSostT29Column() As DataColumn
            Get
                Return Me.dcSalSostT29
            End Get
        End Property
        Public ReadOnly Property SalSostT39Column() As DataColumn
            Get
                Return Me.dcSalSostT39
            End Get
        End Property
        Public ReadOnly Property SalSostT105T106_IIColumn() As DataColumn
            Get
                Return Me.dcSalSostT105T106_II
            End Get
        End Property
        Public ReadOnly Property SalSostT107T108Column() As DataColumn
            Get
                Return Me.dcSalSostT107T108
            End Get
        End Property
        Public ReadOnly Property ImpUtiliAssogRMColumn() As DataColumn
            Get
                Return Me.dcImpUtiliAssogRM
            End Get
        End Property
        Public ReadOnly Property SalSostM17Column() As DataColumn
            Get
                Return Me.dcSalSostM17
            End Get
        End Property
        Public ReadOnly Property SalSostM18Column() As DataColumn
            Get
                Return Me.dcSalSostM18
            End Get
        End Property
        Public ReadOnly Property SostM_SezVIIColumn() As DataColumn
            Get
                Return Me.dcSostM_SezVII
            End Get
        End Property
        Public ReadOnly Property SostM_SezVII_IColumn() As DataColumn
            Get
                Return Me.dcSostM_SezVII_I
            End Get
        End Property
        ''' <summary>
        ''' The ImpSost plus two-digit prefix family is split in two. This block covers some 20,
        ''' 21 and 22 entries, and the rest, including all 23 entries, sit further down. Search
        ''' both places when looking for one.
        ''' </summary>
        Public ReadOnly Property ImpSost20_Q14_5Column() As DataColumn
            Get
                Return Me.dcImpSost20_Q14_5
            End Get
        End Property
        Public ReadOnly Property ImpSost20_Q92_5Column() As DataColumn
            Get
                Return Me.dcImpSost20_Q92_5
            End Get
        End Property
        Public ReadOnly Property ImpSost20_Q93_5Column() As DataColumn
            Get
                Return Me.dcImpSost20_Q93_5
            End Get
        End Property
        Public ReadOnly Property ImpSost21_Q14_4Column() As DataColumn
            Get
                Return Me.dcImpSost21_Q14_4
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q14_3Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q14_3
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q19_3Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q19_3
            End Get
        End Property
        ''' <summary>
        ''' The Rid variant is a separate column from ImpSost22_Q19_3 and is reached only
        ''' through this property. The same split repeats for the 23 pair.
        ''' </summary>
        Public ReadOnly Property ImpSost22_Q19_3RidColumn() As DataColumn
            Get
                Return Me.dcImpSost22_Q19_3Rid
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q24_3Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q24_3
            End Get
        End Property
        ''' <summary>
        ''' This name ends in the Roman _III, while bridator neighbours use Arabic digits such as _3.
        ''' A search for "_Q92_3" will not find it.
        ''' </summary>
        Public ReadOnly Property ImpSost22_Q92_IIIColumn() As DataColumn
            Get
                Return Me.dcImpSost22_Q92_III
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q93_3Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q93_3
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q100_3Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q100_3
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q110_3Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q110_3
            End Get
        End Property
        Public ReadOnly Property TotSaldoColumn() As DataColumn
            Get
                Return Me.dcTotSaldo
            End Get
        End Property
        Public ReadOnly Property TotCreDimIColumn() As DataColumn
            Get
                Return Me.dcTotCreDimI
            End Get
        End Property
        Public ReadOnly Property TotVersIColumn() As DataColumn
            Get
                Return Me.dcTotVersI
            End Get
        End Property
        Public ReadOnly Property Acc2IrapColumn() As DataColumn
            Get
                Return Me.dcAcc2Irap
            End Get
        End Property
        Public ReadOnly Property Acc2EticaColumn() As DataColumn
            Get
                Return Me.dcAcc2Etica
            End Get
        End Property
        Public ReadOnly Property Acc2IVAFEColumn() As DataColumn
            Get
                Return Me.dcAcc2IVAFE
            End Get
        End Property
        Public ReadOnly Property Acc2IVIEColumn() As DataColumn
            Get
                Return Me.dcAcc2IVIE
            End Get
        End Property
        Public ReadOnly Property Acc2CriptoColumn() As DataColumn
            Get
                Return Me.dcAcc2Cripto
            End Get
        End Property
        Public ReadOnly Property Tot2AccColumn() As DataColumn
            Get
                Return Me.dcTot2Acc
            End Get
        End Property
        Public ReadOnly Property TotCreDimIIColumn() As DataColumn
            Get
                Return Me.dcTotCreDimII
            End Get
        End Property
        Public ReadOnly Property TotVersIIColumn() As DataColumn
            Get
                Return Me.dcTotVersII
            End Get
        End Property
        Public ReadOnly Property TotVersColumn() As DataColumn
            Get
                Return Me.dcTotVers
            End Get
        End Property
        ''' <summary>
        ''' Second block of the ImpSost family. ImpSost22_Q14_3 is in the first block, but
        ''' ImpSost22_Q14_4 and _5 are here. The _5 and _6 members exist only for some Q
        ''' numbers.
        ''' </summary>
        Public ReadOnly Property ImpSost21_Q14_5Column() As DataColumn
            Get
                Return Me.dcImpSost21_Q14_5
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q14_4Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q14_4
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q14_5Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q14_5
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q92_5Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q92_5
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q92_6Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q92_6
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q93_5Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q93_5
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q93_6Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q93_6
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q110_5Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q110_5
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q110_6Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q110_6
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q14_3Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q14_3
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q14_4Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q14_4
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q14_5Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q14_5
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q19_3Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q19_3
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q19_3RidColumn() As DataColumn
            Get
                Return Me.dcImpSost23_Q19_3Rid
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q24_3Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q24_3
            End Get
        End Property
        ''' <summary>
        ''' The RM and RT entries break the Q pattern used by the rest of the family. Two of
        ''' them end in NovNew and one in GiuNew, so the ending is part of the name and cannot
        ''' be assumed.
        ''' </summary>
        Public ReadOnly Property ImpSost23_RM_3NovNewColumn() As DataColumn
            Get
                Return Me.dcImpSost23_RM_3NovNew
            End Get
        End Property
        Public ReadOnly Property ImpSost23_RT_3NovNewColumn() As DataColumn
            Get
                Return Me.dcImpSost23_RT_3NovNew
            End Get
        End Property
        Public ReadOnly Property ImpSost23_RT_3GiuNewColumn() As DataColumn
            Get
                Return Me.dcImpSost23_RT_3GiuNew
            End Get
        End Property
        Public ReadOnly Property ImpSosResiduaColumn() As DataColumn
            Get
                Return Me.dcImpSosResidua
            End Get
        End Property
        Public ReadOnly Property AnnotazioniColumn() As DataColumn
            Get
                Return Me.dcAnnotazioni
            End Get
        End Property
        Public ReadOnly Property Calc_CamColumn() As DataColumn
            Get
                Return Me.dcCalc_Cam
            End Get
        End Property
        Public ReadOnly Property TipoSezColumn() As DataColumn
            Get
                Return Me.dcTipoSez
            End Get
        End Property
        Public ReadOnly Property CodEnteLocColumn() As DataColumn
            Get
                Return Me.dcCodEnteLoc
            End Get
        End Property
        Public ReadOnly Property PercMaggColumn() As DataColumn
            Get
                Return Me.dcPercMagg
            End Get
        End Property
        Public ReadOnly Property ImpMaggColumn() As DataColumn
            Get
                Return Me.dcImpMagg
            End Get
        End Property
        Public ReadOnly Property TipoSoggColumn() As DataColumn
            Get
                Return Me.dcTipoSogg
            End Get
        End Property
        Public ReadOnly Property TipoCategColumn() As DataColumn
            Get
                Return Me.dcTipoCateg
            End Get
        End Property
        Public ReadOnly Property ConfFattColumn() As DataColumn
            Get
                Return Me.dcConfFatt
            End Get
        End Property
        Public ReadOnly Property Calc_FattColumn() As DataColumn
            Get
                Return Me.dcCalc_Fatt
            End Get
        End Property
        Public ReadOnly Property E_FatturatoColumn() As DataColumn
            Get
                Return Me.dcE_Fatturato
            End Get
        End Property
        Public ReadOnly Property IscrittoColumn() As DataColumn
            Get
                Return Me.dcIscritto
            End Get
        End Property
        Public ReadOnly Property IscrittoREAColumn() As DataColumn
            Get
                Return Me.dcIscrittoREA
            End Get
        End Property
        ''' <summary>
        ''' DirCamDovuto, DirCamVers, DirCamDovLoc and DirCamVersSede each return their own
        ''' field. They are distinct from DirCamPrinc, DirCamUniLoc and DirCamTot higher up,
        ''' even though the prefixes match.
        ''' </summary>
        Public ReadOnly Property DirCamDovutoColumn() As DataColumn
            Get
                Return Me.dcDirCamDovuto
            End Get
        End Property
        Public ReadOnly Property DirCamVersColumn() As DataColumn
            Get
                Return Me.dcDirCamVers
            End Get
        End Property
        Public ReadOnly Property NumUniLocColumn() As DataColumn
            Get
                Return Me.dcNumUniLoc
            End Get
        End Property
        Public ReadOnly Property DirCamDovLocColumn() As DataColumn
            Get
                Return Me.dcDirCamDovLoc
            End Get
        End Property
        Public ReadOnly Property DirCamVersSedeColumn() As DataColumn
            Get
                Return Me.dcDirCamVersSede
            End Get
        End Property
        Public ReadOnly Property DirCamAnnoRifColumn() As DataColumn
            Get
                Return Me.dcDirCamAnnoRif
            End Get
        End Property
        Public ReadOnly Property DirAnnuoColumn() As DataColumn
            Get
                Return Me.dcDirAnnuo
            End Get
        End Property
        Public ReadOnly Property DirAnnuoTotColumn() As DataColumn
            Get
                Return Me.dcDirAnnuoTot
            End Get
        End Property
        Public ReadOnly Property PagatoColumn() As DataColumn
            Get
                Return Me.dcPagato
            End Get
        End Property
        ''' <summary>
        ''' Block of P-suffixed properties. Each returns bridator own field, so these are separate
        ''' columns from the unsuffixed ones of the same stem. There is a P form only for the
        ''' stems listed here: no IVAFE, IVIE, Cripto or Acc1Etica variant exists with P.
        ''' </summary>
        Public ReadOnly Property SalIrapPColumn() As DataColumn
            Get
                Return Me.dcSalIrapP
            End Get
        End Property
        Public ReadOnly Property Acc1IrapPColumn() As DataColumn
            Get
                Return Me.dcAcc1IrapP
            End Get
        End Property
        Public ReadOnly Property SalAltreImpPColumn() As DataColumn
            Get
                Return Me.dcSalAltreImpP
            End Get
        End Property
        Public ReadOnly Property TotSalPColumn() As DataColumn
            Get
                Return Me.dcTotSalP
            End Get
        End Property
        Public ReadOnly Property TotCreDimIPColumn() As DataColumn
            Get
                Return Me.dcTotCreDimIP
            End Get
        End Property
        Public ReadOnly Property TotVersIPColumn() As DataColumn
            Get
                Return Me.dcTotVersIP
            End Get
        End Property
        Public ReadOnly Property Acc2IrapPColumn() As DataColumn
            Get
                Return Me.dcAcc2IrapP
            End Get
        End Property
        Public ReadOnly Property Acc2EticaPColumn() As DataColumn
            Get
                Return Me.dcAcc2EticaP
            End Get
        End Property
        Public ReadOnly Property Tot2AccPColumn() As DataColumn
            Get
                Return Me.dcTot2AccP
            End Get
        End Property
        Public ReadOnly Property TotCreDimIIPColumn() As DataColumn
            Get
                Return Me.dcTotCreDimIIP
            End Get
        End Property
        Public ReadOnly Property TotVersIIPColumn() As DataColumn
            Get
                Return Me.dcTotVersIIP
            End Get
        End Property
        Public ReadOnly Property TotVersPColumn() As DataColumn
            Get
                Return Me.dcTotVersP
            End Get
        End Property
        ''' <summary>
        ''' Block of D-suffixed properties. It matches the P block member for member and adds
        ''' IvaParD, IvaStuD and TotMagStudiD, which have no P counterpart. A change made to one
        ''' suffixed block is not carried over to the other.
        ''' </summary>
        Public ReadOnly Property SalIrapDColumn() As DataColumn
            Get
                Return Me.dcSalIrapD
            End Get
        End Property
        Public ReadOnly Property Acc1IrapDColumn() As DataColumn
            Get
                Return Me.dcAcc1IrapD
            End Get
        End Property
        Public ReadOnly Property IvaParDColumn() As DataColumn
            Get
                Return Me.dcIvaParD
            End Get
        End Property
        ''' <summary>
        ''' IvaStuD is separate from IvaStu and from the IvaStuE, IvaStuF and IvaStuG columns
        ''' higher up. Each of the five returns bridator own field.
        ''' </summary>
        Public ReadOnly Property IvaStuDColumn() As DataColumn
            Get
                Return Me.dcIvaStuD
            End Get
        End Property
        Public ReadOnly Property TotMagStudiDColumn() As DataColumn
            Get
                Return Me.dcTotMagStudiD
            End Get
        End Property
        Public ReadOnly Property SalAltreImpDColumn() As DataColumn
            Get
                Return Me.dcSalAltreImpD
            End Get
        End Property
        Public ReadOnly Property TotSalDColumn() As DataColumn
            Get
                Return Me.dcTotSalD
            End Get
        End Property
        Public ReadOnly Property TotCreDimIDColumn() As DataColumn
            Get
                Return Me.dcTotCreDimID
            End Get
        End Property
        Public ReadOnly Property TotVersIDColumn() As DataColumn
            Get
                Return Me.dcTotVersID
            End Get
        End Property
        Public ReadOnly Property Acc2IrapDColumn() As DataColumn
            Get
                Return Me.dcAcc2IrapD
            End Get
        End Property
        Public ReadOnly Property Acc2EticaDColumn() As DataColumn
            Get
                Return Me.dcAcc2EticaD
            End Get
        End Property
        Public ReadOnly Property Tot2AccDColumn() As DataColumn
            Get
                Return Me.dcTot2AccD
            End Get
        End Property
        Public ReadOnly Property TotCreDimIIDColumn() As DataColumn
            Get
                Return Me.dcTotCreDimIID
            End Get
        End Property
        Public ReadOnly Property TotVersIIDColumn() As DataColumn
            Get
                Return Me.dcTotVersIID
            End Get
        End Property
        Public ReadOnly Property TotVersDColumn() As DataColumn
            Get
                Return Me.dcTotVersD
            End Get
        End Property
        Public ReadOnly Property SaldoDebCredColumn() As DataColumn
            Get
                Return Me.dcSaldoDebCred
            End Get
        End Property
        Public ReadOnly Property Iva_No241Column() As DataColumn
            Get
                Return Me.dcIva_No241
            End Get
        End Property
        Public ReadOnly Property Iva_NoVistoConfColumn() As DataColumn
            Get
                Return Me.dcIva_NoVistoConf
            End Get
        End Property
        Public ReadOnly Property CreImpColumn() As DataColumn
            Get
                Return Me.dcCreImp
            End Get
        End Property
        Public ReadOnly Property IR30Column() As DataColumn
            Get
                Return Me.dcIR30
            End Get
        End Property
#End Region
    End Class
End Class
