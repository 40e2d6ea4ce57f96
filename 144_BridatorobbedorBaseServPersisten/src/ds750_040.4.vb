Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each column property returns the stored dc field itself, with no lookup in Columns by
        ''' name. The accessors are cheap to call, but their results are only as current as those
        ''' fields. A field that was never assigned makes the property return Nothing rather than
        ''' raise an error, and the failure then shows up later, wherever the column is used.
        ''' </summary>
        Public ReadOnly Property IS10Column() As DataColumn
            Get
                Return Me.dcIS10
            End Get
        End Property

        Public ReadOnly Property ISIICasParColumn() As DataColumn
            Get
                Return Me.dcISIICasPar
            End Get
        End Property

        Public ReadOnly Property IS11c1Column() As DataColumn
            Get
                Return Me.dcIS11c1
            End Get
        End Property

        Public ReadOnly Property IS11c2Column() As DataColumn
            Get
                Return Me.dcIS11c2
            End Get
        End Property

        Public ReadOnly Property IS16Column() As DataColumn
            Get
                Return Me.dcIS16
            End Get
        End Property

        Public ReadOnly Property IS17DaContabColumn() As DataColumn
            Get
                Return Me.dcIS17DaContab
            End Get
        End Property

        Public ReadOnly Property IS17Column() As DataColumn
            Get
                Return Me.dcIS17
            End Get
        End Property

        Public ReadOnly Property IS18DaContabColumn() As DataColumn
            Get
                Return Me.dcIS18DaContab
            End Get
        End Property

        Public ReadOnly Property IS18Column() As DataColumn
            Get
                Return Me.dcIS18
            End Get
        End Property

        Public ReadOnly Property IS19calcColumn() As DataColumn
            Get
                Return Me.dcIS19calc
            End Get
        End Property

        Public ReadOnly Property IS19Column() As DataColumn
            Get
                Return Me.dcIS19
            End Get
        End Property

        Public ReadOnly Property FlagEsoneroColumn() As DataColumn
            Get
                Return Me.dcFlagEsonero
            End Get
        End Property

        Public ReadOnly Property EsoneroColumn() As DataColumn
            Get
                Return Me.dcEsonero
            End Get
        End Property

        Public ReadOnly Property IS20Column() As DataColumn
            Get
                Return Me.dcIS20
            End Get
        End Property

        Public ReadOnly Property IS29Column() As DataColumn
            Get
                Return Me.dcIS29
            End Get
        End Property

        Public ReadOnly Property IS30Column() As DataColumn
            Get
                Return Me.dcIS30
            End Get
        End Property

        Public ReadOnly Property IS31Column() As DataColumn
            Get
                Return Me.dcIS31
            End Get
        End Property

        Public ReadOnly Property AltRegImpostaColumn() As DataColumn
            Get
                Return Me.dcAltRegImposta
            End Get
        End Property

        Public ReadOnly Property AltRegTotImpoColumn() As DataColumn
            Get
                Return Me.dcAltRegTotImpo
            End Get
        End Property

        Public ReadOnly Property AltRegAccoRidColumn() As DataColumn
            Get
                Return Me.dcAltRegAccoRid
            End Get
        End Property

        Public ReadOnly Property IS33OpzioneColumn() As DataColumn
            Get
                Return Me.dcIS33Opzione
            End Get
        End Property

        Public ReadOnly Property IS33RevocaColumn() As DataColumn
            Get
                Return Me.dcIS33Revoca
            End Get
        End Property

        Public ReadOnly Property OpzIrapBilColumn() As DataColumn
            Get
                Return Me.dcOpzIrapBil
            End Get
        End Property

        Public ReadOnly Property FlagOpzArt5bisColumn() As DataColumn
            Get
                Return Me.dcFlagOpzArt5bis
            End Get
        End Property

        Public ReadOnly Property FlagIS35Column() As DataColumn
            Get
                Return Me.dcFlagIS35
            End Get
        End Property

        Public ReadOnly Property IS35Sez1Column() As DataColumn
            Get
                Return Me.dcIS35Sez1
            End Get
        End Property

        Public ReadOnly Property IS35Cod1Column() As DataColumn
            Get
                Return Me.dcIS35Cod1
            End Get
        End Property

        Public ReadOnly Property IS35Sez2Column() As DataColumn
            Get
                Return Me.dcIS35Sez2
            End Get
        End Property

        Public ReadOnly Property IS35Cod2Column() As DataColumn
            Get
                Return Me.dcIS35Cod2
            End Get
        End Property

        Public ReadOnly Property IS35Sez3Column() As DataColumn
            Get
                Return Me.dcIS35Sez3
            End Get
        End Property

        Public ReadOnly Property IS35Cod3Column() As DataColumn
            Get
                Return Me.dcIS35Cod3
            End Get
        End Property

        Public ReadOnly Property IS35Sez4Column() As DataColumn
            Get
                Return Me.dcIS35Sez4
            End Get
        End Property

        Public ReadOnly Property IS35Cod4Column() As DataColumn
            Get
                Return Me.dcIS35Cod4
            End Get
        End Property

        Public ReadOnly Property IS35Sez5Column() As DataColumn
            Get
                Return Me.dcIS35Sez5
            End Get
        End Property

        Public ReadOnly Property IS35Cod5Column() As DataColumn
            Get
                Return Me.dcIS35Cod5
            End Get
        End Property

        Public ReadOnly Property IS38TotColumn() As DataColumn
            Get
                Return Me.dcIS38Tot
            End Get
        End Property

        Public ReadOnly Property QuotaGeieISColumn() As DataColumn
            Get
                Return Me.dcQuotaGeieIS
            End Get
        End Property

        Public ReadOnly Property UltDedGEIEISColumn() As DataColumn
            Get
                Return Me.dcUltDedGEIEIS
            End Get
        End Property

        Public ReadOnly Property TotAgAccZFUColumn() As DataColumn
            Get
                Return Me.dcTotAgAccZFU
            End Get
        End Property

        Public ReadOnly Property TotAgevZFUColumn() As DataColumn
            Get
                Return Me.dcTotAgevZFU
            End Get
        End Property

        Public ReadOnly Property RipFromRS37Column() As DataColumn
            Get
                Return Me.dcRipFromRS37
            End Get
        End Property

        Public ReadOnly Property CreAceIVColumn() As DataColumn
            Get
                Return Me.dcCreAceIV
            End Get
        End Property

        Public ReadOnly Property CreAceIIIColumn() As DataColumn
            Get
                Return Me.dcCreAceIII
            End Get
        End Property

        Public ReadOnly Property CreAceIIColumn() As DataColumn
            Get
                Return Me.dcCreAceII
            End Get
        End Property

        Public ReadOnly Property CreAceIColumn() As DataColumn
            Get
                Return Me.dcCreAceI
            End Get
        End Property

        Public ReadOnly Property CreAceCorrColumn() As DataColumn
            Get
                Return Me.dcCreAceCorr
            End Get
        End Property

        Public ReadOnly Property CreResIVPeriodoColumn() As DataColumn
            Get
                Return Me.dcCreResIVPeriodo
            End Get
        End Property

        Public ReadOnly Property CreResIIIPeriodoColumn() As DataColumn
            Get
                Return Me.dcCreResIIIPeriodo
            End Get
        End Property

        Public ReadOnly Property CreResIIPeriodoColumn() As DataColumn
            Get
                Return Me.dcCreResIIPeriodo
            End Get
        End Property

        Public ReadOnly Property CreResIPeriodoColumn() As DataColumn
            Get
                Return Me.dcCreResIPeriodo
            End Get
        End Property

        Public ReadOnly Property CreResIVColumn() As DataColumn
            Get
                Return Me.dcCreResIV
            End Get
        End Property

        Public ReadOnly Property CreResIIIColumn() As DataColumn
            Get
                Return Me.dcCreResIII
            End Get
        End Property

        Public ReadOnly Property CreResIIColumn() As DataColumn
            Get
                Return Me.dcCreResII
            End Get
        End Property

        Public ReadOnly Property ResPrecDichISColumn() As DataColumn
            Get
                Return Me.dcResPrecDichIS
            End Get
        End Property

        Public ReadOnly Property ResPresDichISColumn() As DataColumn
            Get
                Return Me.dcResPresDichIS
            End Get
        End Property

        Public ReadOnly Property CreResUtiColumn() As DataColumn
            Get
                Return Me.dcCreResUti
            End Get
        End Property

        Public ReadOnly Property CreResDaRipColumn() As DataColumn
            Get
                Return Me.dcCreResDaRip
            End Get
        End Property

        Public ReadOnly Property SezPerDeduzColumn() As DataColumn
            Get
                Return Me.dcSezPerDeduz
            End Get
        End Property

        Public ReadOnly Property RecDedExtNegColumn() As DataColumn
            Get
                Return Me.dcRecDedExtNeg
            End Get
        End Property

        Public ReadOnly Property ValProdEsclPatColumn() As DataColumn
            Get
                Return Me.dcValProdEsclPat
            End Get
        End Property

        Public ReadOnly Property ValProdEsclDocColumn() As DataColumn
            Get
                Return Me.dcValProdEsclDoc
            End Get
        End Property

        Public ReadOnly Property PlusvEsclPatColumn() As DataColumn
            Get
                Return Me.dcPlusvEsclPat
            End Get
        End Property

        Public ReadOnly Property PlusvEsclDocColumn() As DataColumn
            Get
                Return Me.dcPlusvEsclDoc
            End Get
        End Property

        Public ReadOnly Property PatentAgevPrecColumn() As DataColumn
            Get
                Return Me.dcPatentAgevPrec
            End Get
        End Property

        Public ReadOnly Property PatentRecTassColumn() As DataColumn
            Get
                Return Me.dcPatentRecTass
            End Get
        End Property

        Public ReadOnly Property EccPrDichCre190Column() As DataColumn
            Get
                Return Me.dcEccPrDichCre190
            End Get
        End Property

        Public ReadOnly Property CompF24Cre190Column() As DataColumn
            Get
                Return Me.dcCompF24Cre190
            End Get
        End Property

        Public ReadOnly Property CredUtilCompCre190Column() As DataColumn
            Get
                Return Me.dcCredUtilCompCre190
            End Get
        End Property

        Public ReadOnly Property CreConsCre190Column() As DataColumn
            Get
                Return Me.dcCreConsCre190
            End Get
        End Property

        Public ReadOnly Property ErroriContInteColumn() As DataColumn
            Get
                Return Me.dcErroriContInte
            End Get
        End Property

        Public ReadOnly Property MaggiorCreditoColumn() As DataColumn
            Get
                Return Me.dcMaggiorCredito
            End Get
        End Property

        Public ReadOnly Property TipoAiutoColumn() As DataColumn
            Get
                Return Me.dcTipoAiuto
            End Get
        End Property

        Public ReadOnly Property QuadroColumn() As DataColumn
            Get
                Return Me.dcQuadro
            End Get
        End Property

        Public ReadOnly Property TipoNormaColumn() As DataColumn
            Get
                Return Me.dcTipoNorma
            End Get
        End Property

        Public ReadOnly Property AnnoColumn() As DataColumn
            Get
                Return Me.dcAnno
            End Get
        End Property

        Public ReadOnly Property CodRegBaseColumn() As DataColumn
            Get
                Return Me.dcCodRegBase
            End Get
        End Property

        Public ReadOnly Property NumeroColumn() As DataColumn
            Get
                Return Me.dcNumero
            End Get
        End Property

        Public ReadOnly Property ArticoloColumn() As DataColumn
            Get
                Return Me.dcArticolo
            End Get
        End Property

        Public ReadOnly Property EstensioneColumn() As DataColumn
            Get
                Return Me.dcEstensione
            End Get
        End Property

        Public ReadOnly Property Comma_NumColumn() As DataColumn
            Get
                Return Me.dcComma_Num
            End Get
        End Property

        Public ReadOnly Property Comma_EstColumn() As DataColumn
            Get
                Return Me.dcComma_Est
            End Get
        End Property

        Public ReadOnly Property Comma_LetColumn() As DataColumn
            Get
                Return Me.dcComma_Let
            End Get
        End Property

        Public ReadOnly Property CodCarColumn() As DataColumn
            Get
                Return Me.dcCodCar
            End Get
        End Property

        Public ReadOnly Property CodForGiuColumn() As DataColumn
            Get
                Return Me.dcCodForGiu
            End Get
        End Property

        Public ReadOnly Property DimImpresaColumn() As DataColumn
            Get
                Return Me.dcDimImpresa
            End Get
        End Property

        Public ReadOnly Property CodAttColumn() As DataColumn
            Get
                Return Me.dcCodAtt
            End Get
        End Property

        Public ReadOnly Property SettoreColumn() As DataColumn
            Get
                Return Me.dcSettore
            End Get
        End Property

        Public ReadOnly Property TipoSIEGColumn() As DataColumn
            Get
                Return Me.dcTipoSIEG
            End Get
        End Property

        Public ReadOnly Property ImportoColumn() As DataColumn
            Get
                Return Me.dcImporto
            End Get
        End Property

        Public ReadOnly Property NumModIS201Column() As DataColumn
            Get
                Return Me.dcNumModIS201
            End Get
        End Property

        Public ReadOnly Property DataIniColumn() As DataColumn
            Get
                Return Me.dcDataIni
            End Get
        End Property

        Public ReadOnly Property DataFinColumn() As DataColumn
            Get
                Return Me.dcDataFin
            End Get
        End Property

        Public ReadOnly Property CodRegProgColumn() As DataColumn
            Get
                Return Me.dcCodRegProg
            End Get
        End Property

        Public ReadOnly Property CodComColumn() As DataColumn
            Get
                Return Me.dcCodCom
            End Get
        End Property

        Public ReadOnly Property TipologiaCostiColumn() As DataColumn
            Get
                Return Me.dcTipologiaCosti
            End Get
        End Property

        Public ReadOnly Property CostiAgevColumn() As DataColumn
            Get
                Return Me.dcCostiAgev
            End Get
        End Property

        Public ReadOnly Property IntAiutoColumn() As DataColumn
            Get
                Return Me.dcIntAiuto
            End Get
        End Property

        Public ReadOnly Property ImpAiutoSpetColumn() As DataColumn
            Get
                Return Me.dcImpAiutoSpet
            End Get
        End Property

        Public ReadOnly Property TotImpSpetUltColumn() As DataColumn
            Get
                Return Me.dcTotImpSpetUlt
            End Get
        End Property

        Public ReadOnly Property AssImpUnicaColumn() As DataColumn
            Get
                Return Me.dcAssImpUnica
            End Get
        End Property

        Public ReadOnly Property ParIva1Column() As DataColumn
            Get
                Return Me.dcParIva1
            End Get
        End Property

        Public ReadOnly Property ParIva2Column() As DataColumn
            Get
                Return Me.dcParIva2
            End Get
        End Property

        Public ReadOnly Property ParIva3Column() As DataColumn
            Get
                Return Me.dcParIva3
            End Get
        End Property

        Public ReadOnly Property ParIva4Column() As DataColumn
            Get
                Return Me.dcParIva4
            End Get
        End Property

        Public ReadOnly Property ParIva5Column() As DataColumn
            Get
                Return Me.dcParIva5
            End Get
        End Property

        Public ReadOnly Property ParIva6Column() As DataColumn
            Get
                Return Me.dcParIva6
            End Get
        End Property

        Public ReadOnly Property NumModIS202Column() As DataColumn
            Get
                Return Me.dcNumModIS202
            End Get
        End Property

        Public ReadOnly Property AliCampioneColumn() As DataColumn
            Get
                Return Me.dcAliCampione
            End Get
        End Property

        Public ReadOnly Property ImpCampioneColumn() As DataColumn
            Get
                Return Me.dcImpCampione
            End Get
        End Property

        Public ReadOnly Property ImpCampioneUltColumn() As DataColumn
            Get
                Return Me.dcImpCampioneUlt
            End Get
        End Property

        Public ReadOnly Property TotAbbattimentoColumn() As DataColumn
            Get
                Return Me.dcTotAbbattimento
            End Get
        End Property

        Public ReadOnly Property TotImpCampioneColumn() As DataColumn
            Get
                Return Me.dcTotImpCampione
            End Get
        End Property

        Public ReadOnly Property NumModIS210Column() As DataColumn
            Get
                Return Me.dcNumModIS210
            End Get
        End Property

        Public ReadOnly Property NumRighi1UltIS210Column() As DataColumn
            Get
                Return Me.dcNumRighi1UltIS210
            End Get
        End Property

        Public ReadOnly Property NumModIS211Column() As DataColumn
            Get
                Return Me.dcNumModIS211
            End Get
        End Property

        Public ReadOnly Property CodAliCampioneColumn() As DataColumn
            Get
                Return Me.dcCodAliCampione
            End Get
        End Property

        Public ReadOnly Property ProdEuroCampioneColumn() As DataColumn
            Get
                Return Me.dcProdEuroCampione
            End Get
        End Property

        Public ReadOnly Property ProdFranchiCampioneColumn() As DataColumn
            Get
                Return Me.dcProdFranchiCampione
            End Get
        End Property

        Public ReadOnly Property CredResAnnoPrecColumn() As DataColumn
            Get
                Return Me.dcCredResAnnoPrec
            End Get
        End Property

        Public ReadOnly Property CredImpAllogSocColumn() As DataColumn
            Get
                Return Me.dcCredImpAllogSoc
            End Get
        End Property

        Public ReadOnly Property CredRipAllogSocColumn() As DataColumn
            Get
                Return Me.dcCredRipAllogSoc
            End Get
        End Property

        Public ReadOnly Property NumModIS231Column() As DataColumn
            Get
                Return Me.dcNumModIS231
            End Get
        End Property

        Public ReadOnly Property AmmCompVerCOVIDColumn() As DataColumn
            Get
                Return Me.dcAmmCompVerCOVID
            End Get
        End Property

        Public ReadOnly Property NumRifTransfColumn() As DataColumn
            Get
                Return Me.dcNumRifTransf
            End Get
        End Property

        Public ReadOnly Property NumRighi1UltIS211Column() As DataColumn
            Get
                Return Me.dcNumRighi1UltIS211
            End Get
        End Property

        Public ReadOnly Property RipEuroCampioneColumn() As DataColumn
            Get
                Return Me.dcRipEuroCampione
            End Get
        End Property

        Public ReadOnly Property RipFranchiCampioneColumn() As DataColumn
            Get
                Return Me.dcRipFranchiCampione
            End Get
        End Property

        Public ReadOnly Property IR20Column() As DataColumn
            Get
                Return Me.dcIR20
            End Get
        End Property

        Public ReadOnly Property IR21Column() As DataColumn
            Get
                Return Me.dcIR21
            End Get
        End Property

        Public ReadOnly Property CreAceIRColumn() As DataColumn
            Get
                Return Me.dcCreAceIR
            End Get
        End Property

        Public ReadOnly Property CreAceIRResColumn() As DataColumn
            Get
                Return Me.dcCreAceIRRes
            End Get
        End Property

        Public ReadOnly Property IR22c2Column() As DataColumn
            Get
                Return Me.dcIR22c2
            End Get
        End Property

        Public ReadOnly Property IR22c3Column() As DataColumn
            Get
                Return Me.dcIR22c3
            End Get
        End Property

        Public ReadOnly Property IR23Column() As DataColumn
            Get
                Return Me.dcIR23
            End Get
        End Property

        Public ReadOnly Property IR23ModColumn() As DataColumn
            Get
                Return Me.dcIR23Mod
            End Get
        End Property

        Public ReadOnly Property IR24Column() As DataColumn
            Get
                Return Me.dcIR24
            End Get
        End Property

        Public ReadOnly Property DiffZFUColumn() As DataColumn
            Get
                Return Me.dcDiffZFU
            End Get
        End Property

        Public ReadOnly Property IAccDovIRColumn() As DataColumn
            Get
                Return Me.dcIAccDovIR
            End Get
        End Property

        Public ReadOnly Property IAccVerIRColumn() As DataColumn
            Get
                Return Me.dcIAccVerIR
            End Get
        End Property

        Public ReadOnly Property IIAccDovIRColumn() As DataColumn
            Get
                Return Me.dcIIAccDovIR
            End Get
        End Property

        Public ReadOnly Property IIAccVerIRColumn() As DataColumn
            Get
                Return Me.dcIIAccVerIR
            End Get
        End Property

        Public ReadOnly Property CreRivAttiRecColumn() As DataColumn
            Get
                Return Me.dcCreRivAttiRec
            End Get
        End Property

        Public ReadOnly Property IR25VersF24Column() As DataColumn
            Get
                Return Me.dcIR25VersF24
            End Get
        End Property

        Public ReadOnly Property CodRegColumn() As DataColumn
            Get
                Return Me.dcCodReg
            End Get
        End Property

        Public ReadOnly Property DesReg_IrapColumn() As DataColumn
            Get
                Return Me.dcDesReg_Irap
            End Get
        End Property

        Public ReadOnly Property IrapDaVersColumn() As DataColumn
            Get
                Return Me.dcIrapDaVers
            End Get
        End Property

        Public ReadOnly Property IR26Column() As DataColumn
            Get
                Return Me.dcIR26
            End Get
        End Property

        Public ReadOnly Property IR27Column() As DataColumn
            Get
                Return Me.dcIR27
            End Get
        End Property

        Public ReadOnly Property IR28ManColumn() As DataColumn
            Get
                Return Me.dcIR28Man
            End Get
        End Property

        Public ReadOnly Property EccZFUColumn() As DataColumn
            Get
                Return Me.dcEccZFU
            End Get
        End Property

        Public ReadOnly Property IR28c3Column() As DataColumn
            Get
                Return Me.dcIR28c3
            End Get
        End Property

        Public ReadOnly Property IR29Column() As DataColumn
            Get
                Return Me.dcIR29
            End Get
        End Property

        Public ReadOnly Property IR30Column() As DataColumn
            Get
                Return Me.dcIR30
            End Get
        End Property

        Public ReadOnly Property UtiCreIrapColumn() As DataColumn
            Get
                Return Me.dcUtiCreIrap
            End Get
        End Property

        Public ReadOnly Property ModCompIntColumn() As DataColumn
            Get
                Return Me.dcModCompInt
            End Get
        End Property

        Public ReadOnly Property TotValProd_RidColumn() As DataColumn
            Get
                Return Me.dcTotValProd_Rid
            End Get
        End Property

        Public ReadOnly Property Dedart11c1letta_RidColumn() As DataColumn
            Get
                Return Me.dcDedart11c1letta_Rid
            End Get
        End Property

        Public ReadOnly Property Dedart11c1aIC67_RidColumn() As DataColumn
            Get
                Return Me.dcDedart11c1aIC67_Rid
            End Get
        End Property

        Public ReadOnly Property DedCosPersDip_RidColumn() As DataColumn
            Get
                Return Me.dcDedCosPersDip_Rid
            End Get
        End Property

        Public ReadOnly Property DedRicercatori_RidColumn() As DataColumn
            Get
                Return Me.dcDedRicercatori_Rid
            End Get
        End Property

        Public ReadOnly Property DedContrCons_RidColumn() As DataColumn
            Get
                Return Me.dcDedContrCons_Rid
            End Get
        End Property

        Public ReadOnly Property UlterioreDed_RidColumn() As DataColumn
            Get
                Return Me.dcUlterioreDed_Rid
            End Get
        End Property

        Public ReadOnly Property UltDedGEIE_RidColumn() As DataColumn
            Get
                Return Me.dcUltDedGEIE_Rid
            End Get
        End Property

        Public ReadOnly Property ValProdNet_RidColumn() As DataColumn
            Get
                Return Me.dcValProdNet_Rid
            End Get
        End Property

        Public ReadOnly Property Esonero_RidColumn() As DataColumn
            Get
                Return Me.dcEsonero_Rid
            End Get
        End Property

        Public ReadOnly Property ReddMin_RidColumn() As DataColumn
            Get
                Return Me.dcReddMin_Rid
            End Get
        End Property

        Public ReadOnly Property RetrSomme_Cont_RidColumn() As DataColumn
            Get
                Return Me.dcRetrSomme_Cont_Rid
            End Get
        End Property

        Public ReadOnly Property RetrSomme_RidColumn() As DataColumn
            Get
                Return Me.dcRetrSomme_Rid
            End Get
        End Property

        Public ReadOnly Property IntPass_Cont_RidColumn() As DataColumn
            Get
                Return Me.dcIntPass_Cont_Rid
            End Get
        End Property

        Public ReadOnly Property IntPass_RidColumn() As DataColumn
            Get
                Return Me.dcIntPass_Rid
            End Get
        End Property

        Public ReadOnly Property Deduzioni_RidColumn() As DataColumn
            Get
                Return Me.dcDeduzioni_Rid
            End Get
        End Property

        Public ReadOnly Property ValProd_RidColumn() As DataColumn
            Get
                Return Me.dcValProd_Rid
            End Get
        End Property

        Public ReadOnly Property TotImpRid_RidColumn() As DataColumn
            Get
                Return Me.dcTotImpRid_Rid
            End Get
        End Property

        Public ReadOnly Property TotValProdNetc_3_PColumn() As DataColumn
            Get
                Return Me.dcTotValProdNetc_3_P
            End Get
        End Property

        Public ReadOnly Property DedArt11C1LettA_PColumn() As DataColumn
            Get
                Return Me.dcDedArt11C1LettA_P
            End Get
        End Property

        Public ReadOnly Property DedArt11c_4Bis_PColumn() As DataColumn
            Get
                Return Me.dcDedArt11c_4Bis_P
            End Get
        End Property

        Public ReadOnly Property DedIncOcc_PColumn() As DataColumn
            Get
                Return Me.dcDedIncOcc_P
            End Get
        End Property

        Public ReadOnly Property DedCosResPersDip_PColumn() As DataColumn
            Get
                Return Me.dcDedCosResPersDip_P
            End Get
        End Property

        Public ReadOnly Property DeduzRicercatori_PColumn() As DataColumn
            Get
                Return Me.dcDeduzRicercatori_P
            End Get
        End Property

        Public ReadOnly Property DedContrCons_PColumn() As DataColumn
            Get
                Return Me.dcDedContrCons_P
            End Get
        End Property

        Public ReadOnly Property UltDedEsclGEIE_PColumn() As DataColumn
            Get
                Return Me.dcUltDedEsclGEIE_P
            End Get
        End Property

        Public ReadOnly Property ValoreProdNetta_PColumn() As DataColumn
            Get
                Return Me.dcValoreProdNetta_P
            End Get
        End Property

        Public ReadOnly Property IR21_PColumn() As DataColumn
            Get
                Return Me.dcIR21_P
            End Get
        End Property

        Public ReadOnly Property IR22c3_PColumn() As DataColumn
            Get
                Return Me.dcIR22c3_P
            End Get
        End Property

        Public ReadOnly Property IR23Mod_PColumn() As DataColumn
            Get
                Return Me.dcIR23Mod_P
            End Get
        End Property

        Public ReadOnly Property IR24_PColumn() As DataColumn
            Get
                Return Me.dcIR24_P
            End Get
        End Property

        Public ReadOnly Property IR25VersF24_PColumn() As DataColumn
            Get
                Return Me.dcIR25VersF24_P
            End Get
        End Property

        Public ReadOnly Property IR26_PColumn() As DataColumn
            Get
                Return Me.dcIR26_P
            End Get
        End Property

        Public ReadOnly Property IR27_PColumn() As DataColumn
            Get
                Return Me.dcIR27_P
            End Get
        End Property

        Public ReadOnly Property CostiServizi2ContColumn() As DataColumn
            Get
                Return Me.dcCostiServizi2Cont
            End Get
        End Property

        Public ReadOnly Property CostiServiziAumColumn() As DataColumn
            Get
                Return Me.dcCostiServiziAum
            End Get
        End Property

        Public ReadOnly Property CostiServizi2AumColumn() As DataColumn
            Get
                Return Me.dcCostiServizi2Aum
            End Get
        End Property

        Public ReadOnly Property CostiServiziDimColumn() As DataColumn
            Get
                Return Me.dcCostiServiziDim
            End Get
        End Property

        Public ReadOnly Property CostiServizi3DimColumn() As DataColumn
            Get
                Return Me.dcCostiServizi3Dim
            End Get
        End Property

        Public ReadOnly Property CostservRfRgColumn() As DataColumn
            Get
                Return Me.dcCostservRfRg
            End Get
        End Property

        Public ReadOnly Property AmmoImmConColumn() As DataColumn
            Get
                Return Me.dcAmmoImmCon
            End Get
        End Property

        Public ReadOnly Property AmmoImmAltreAumColumn() As DataColumn
            Get
                Return Me.dcAmmoImmAltreAum
            End Get
        End Property

        Public ReadOnly Property AmmoImmAltreDimColumn() As DataColumn
            Get
                Return Me.dcAmmoImmAltreDim
            End Get
        End Property

        Public ReadOnly Property AmmoImmRFDimColumn() As DataColumn
            Get
                Return Me.dcAmmoImmRFDim
            End Get
        End Property

        Public ReadOnly Property ContrErLegge2ContColumn() As DataColumn
            Get
                Return Me.dcContrErLegge2Cont
            End Get
        End Property

        Public ReadOnly Property ContrErLeggeAumColumn() As DataColumn
            Get
                Return Me.dcContrErLeggeAum
            End Get
        End Property

        Public ReadOnly Property ContrErLegge2AumColumn() As DataColumn
            Get
                Return Me.dcContrErLegge2Aum
            End Get
        End Property

        Public ReadOnly Property ContrErLegge2DimColumn() As DataColumn
            Get
                Return Me.dcContrErLegge2Dim
            End Get
        End Property

        Public ReadOnly Property AmmoMatConColumn() As DataColumn
            Get
                Return Me.dcAmmoMatCon
            End Get
        End Property

        Public ReadOnly Property AmmoMatAltreAumColumn() As DataColumn
            Get
                Return Me.dcAmmoMatAltreAum
            End Get
        End Property

        Public ReadOnly Property AmmoMatAltreDimColumn() As DataColumn
            Get
                Return Me.dcAmmoMatAltreDim
            End Get
        End Property

        Public ReadOnly Property AmmoMatRFDimColumn() As DataColumn
            Get
                Return Me.dcAmmoMatRFDim
            End Get
        End Property

        Public ReadOnly Property NumRighiProgColumn() As DataColumn
            Get
                Return Me.dcNumRighiProg
            End Get
        End Property

        Public ReadOnly Property NumRighiUltColumn() As DataColumn
            Get
                Return Me.dcNumRighiUlt
            End Get
        End Property

        Public ReadOnly Property NumRighi1UltUnicaColumn() As DataColumn
            Get
                Return Me.dcNumRighi1UltUnica
            End Get
        End Property

        Public ReadOnly Property NumRighi1UltCItaliaColumn() As DataColumn
            Get
                Return Me.dcNumRighi1UltCItalia
            End Get
        End Property

        Public ReadOnly Property CodAiutoColumn() As DataColumn
            Get
                Return Me.dcCodAiuto
            End Get
        End Property

        Public ReadOnly Property AmmCompCOVID_RIP231Column() As DataColumn
            Get
                Return Me.dcAmmCompCOVID_RIP231
            End Get
        End Property

        Public ReadOnly Property Deduzioni_Rid_FlagColumn() As DataColumn
            Get
                Return Me.dcDeduzioni_Rid_Flag
            End Get
        End Property

        Public ReadOnly Property NumModIS240Column() As DataColumn
            Get
                Return Me.dcNumModIS240
            End Get
        End Property

        Public ReadOnly Property NumRighiMeccFrontColumn() As DataColumn
            Get
                Return Me.dcNumRighiMeccFront
            End Get
        End Property

        Public ReadOnly Property Cod11AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod11AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp11AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp11AltVarDim
            End Get
        End Property

        Public ReadOnly Property DedReddAttEsteroColumn() As DataColumn
            Get
                Return Me.dcDedReddAttEstero
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArc is also the third part of the key that FindByKey passes to Rows.Find.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                ' The count includes rows marked Deleted that have not yet been accepted. It
                ' excludes detached rows created with New_750_040Row and not yet added. For a
                ' table with 3 rows, 1 of them deleted, this returns 3.
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' This is the default property, so table(i) gives the typed row without a cast.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_040Row
            Get
                ' The index is zero-based and follows Rows order. An index below 0, or equal to or
                ' above Count, makes Rows throw IndexOutOfRangeException. The returned row may be
                ' in the Deleted state.
                Return CType(Me.Rows(index), _750_040Row)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            ' DataTable.Clone copies the schema, meaning columns, constraints and key, but no
            ' rows. It builds the copy through CreateInstance, which by default creates an object
            ' of this same runtime type, so the cast holds. A derived table without a usable
            ' parameterless constructor would break it.
            Dim cln As _750_040DataTable = CType(MyBase.Clone(), _750_040DataTable)
            ' InitVars runs on the clone before the clone is returned. Callers therefore receive a
            ' table whose own setup has already been done, and they must not depend on anything
            ' set up only on the source table.
            cln.InitVars()
            Return cln
        End Function

        Public Function New_750_040Row() As _750_040Row
            ' The new row is detached. It does not appear in Rows, Count or FindByKey until
            ' Add_750_040Row is called. Bridator columns start at their defaults, so the key columns
            ' must be filled in before the add, or the primary key check rejects the row.
            Return CType(Me.NewRow, _750_040Row)
        End Function

        Public Sub Remove_750_040Row(ByVal row As _750_040Row)
            ' Rows.Remove takes the row out of the collection at once. It behaves like Delete
            ' followed by AcceptChanges, so no Deleted row is left behind. A data adapter update
            ' will therefore never send a delete for it. Where the removal has to reach the
            ' database, mark the row with Delete instead and leave it in the table until the
            ' update has run.
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_040Row(ByVal row As _750_040Row)
            ' The row must be one created by this table's New_750_040Row and not yet added. A row
            ' that belongs to another table makes Rows.Add throw ArgumentException. A primary key
            ' that is already present, or a missing value in a column that forbids nulls, makes it
            ' throw ConstraintException or NoNullAllowedException. When Add fails, the row stays
            ' detached. After a successful Add the row's state is Added, so an update inserts it.
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' This iterates Rows directly, including rows in the Deleted state that have not yet
            ' been accepted. The items come out as Object and need a cast to _750_040Row. Reading
            ' a field of a Deleted row throws DeletedRowInaccessibleException, so check RowState
            ' first if deletes may be pending.
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' ADO.NET calls this for every row it creates, whether through NewRow, a load or a
            ' merge. That makes every row in this table a _750_040Row, which is what lets the
            ' CType casts in Item, New_750_040Row and FindByKey succeed. Returning a plain DataRow
            ' here would make those casts throw InvalidCastException.
            Return New _750_040Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' This must name the same type that NewRowFromBuilder creates. ADO.NET uses it when it
            ' builds typed row arrays for this table, such as the results of Select.
            Return GetType(_750_040Row)
        End Function

        ''' <summary>
        ''' Looks a row up by bridator primary key. The three values go to Rows.Find in this order, so
        ''' the table's primary key must be exactly ChiavePadre, ChiaveCustom, Sys_NumArc, in that
        ''' sequence. If the key columns are reordered, the same call matches the wrong columns or
        ''' fails. If the table has no primary key, Rows.Find throws MissingPrimaryKeyException. If
        ''' the key has a different number of columns, it throws ArgumentException. When no row
        ''' matches, Find returns Nothing and CType passes Nothing through, so callers must test the
        ''' result before using it. The key values are compared under the table's CaseSensitive
        ''' setting. A primary key cannot hold duplicates, so at most one row can match.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_040Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_040Row)
        End Function
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
        Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' The constructor is Friend, so code outside the assembly cannot create rows directly.
        ''' Rows come from New_750_040Row, or from ADO.NET through NewRowFromBuilder. The builder
        ''' has already tied the row to bridator table, so Me.Table is set when the cast runs.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The cast assumes the builder belongs to a _750_040DataTable, and NewRowFromBuilder
            ' always satisfies that. A row built for any other table would fail here.
            dt750_040 = CType(Me.Table, _750_040DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                ' Reads through the base helper, passing the column's name along with the value.
                ' Me(column) reads the current version, so calling this on a row in the Deleted
                ' state throws before the helper runs.
                Return MyBase.GetFieldString(Me(dt750_040.FLAGColumn), dt750_040.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Writes go through the base SetField helper rather than assigning Me(column)
                ' directly, so the helper receives the column name together with the value.
                MyBase.SetField(Me(dt750_040.FLAGColumn), Value, dt750_040.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                ' Same read path as FLAG: the current version is read and handed to the base
                ' helper along with the column name.
                Return MyBase.GetFieldString(Me(dt750_040.DatVarColumn), dt750_040.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Same write path as FLAG. On an attached row that is not being edited, the change
                ' takes effect at once and moves the row to Modified if it was Unchanged.
                MyBase.SetField(Me(dt750_040.DatVarColumn), Value, dt750_040.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                ' Same read path as FLAG, and the same failure on a row in the Deleted state.
                Return MyBase.GetFieldString(Me(dt750_040.OraVarColumn), dt750_040.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Same write path as FLAG.
                MyBase.SetField(Me(dt750_040.OraVarColumn), Value, dt750_040.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                ' Same read path as FLAG.
                Return MyBase.GetFieldString(Me(dt750_040.FlagEditColumn), dt750_040.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Same write path as FLAG.
                MyBase.SetField(Me(dt750_040.FlagEditColumn), Value, dt750_040.FlagEditColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
