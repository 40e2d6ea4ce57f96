Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_072DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property QuotaPlusv_c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuotaPlusv_c3
            End Get
        End Property
        
        Public ReadOnly Property ContrRat_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcContrRat_c1
            End Get
        End Property
        
        Public ReadOnly Property QuotaContr_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuotaContr_c2
            End Get
        End Property
        
        Public ReadOnly Property AmmNoDedBeniMatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmNoDedBeniMat
            End Get
        End Property
        
        Public ReadOnly Property AmmNoDedBeniNoMatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmNoDedBeniNoMat
            End Get
        End Property
        
        Public ReadOnly Property BeniInf516EuroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBeniInf516Euro
            End Get
        End Property
        
        Public ReadOnly Property SpeRappIndedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeRappInded
            End Get
        End Property
        
        Public ReadOnly Property SpeRappDed100Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeRappDed100
            End Get
        End Property
        
        Public ReadOnly Property SpeDedParzialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeDedParziale
            End Get
        End Property
        
        Public ReadOnly Property SpeDedParziale75Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeDedParziale75
            End Get
        End Property
        
        Public ReadOnly Property RicGestCarattColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRicGestCaratt
            End Get
        End Property
        
        Public ReadOnly Property QuoDedSpRapprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuoDedSpRappr
            End Get
        End Property
        
        Public ReadOnly Property SpeAlbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeAlb
            End Get
        End Property
        
        Public ReadOnly Property SpeAlbDed75Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeAlbDed75
            End Get
        End Property
        
        Public ReadOnly Property SpeseNewCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeseNewCost
            End Get
        End Property
        
        Public ReadOnly Property CostiIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCostiInd
            End Get
        End Property
        
        Public ReadOnly Property RegForfSuccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRegForfSucc
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod65Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod65
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal65Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal65
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod66Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod66
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal66Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal66
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod79Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod79
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal79Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal79
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod80Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod80
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal80Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal80
            End Get
        End Property
        
        Public ReadOnly Property EsenteDocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsenteDoc
            End Get
        End Property
        
        Public ReadOnly Property EsenteNaviIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsenteNaviInt
            End Get
        End Property
        
        Public ReadOnly Property EsenteNaviIntPlusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsenteNaviIntPlus
            End Get
        End Property
        
        Public ReadOnly Property F119_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF119_c1
            End Get
        End Property
        
        Public ReadOnly Property F119_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF119_c2
            End Get
        End Property
        
        Public ReadOnly Property F119_c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF119_c3
            End Get
        End Property
        
        Public ReadOnly Property F119_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF119_c4
            End Get
        End Property
        
        Public ReadOnly Property F120_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF120_c4
            End Get
        End Property
        
        Public ReadOnly Property F120_c5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF120_c5
            End Get
        End Property
        
        Public ReadOnly Property F120_c6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF120_c6
            End Get
        End Property
        
        Public ReadOnly Property F120_c7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF120_c7
            End Get
        End Property
        
        Public ReadOnly Property F121_NoTrasAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF121_NoTrasAtt
            End Get
        End Property
        
        Public ReadOnly Property F121_TrasAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF121_TrasAtt
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod18
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal18
            End Get
        End Property
        
        Public ReadOnly Property CompPosDivALTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompPosDivALTA
            End Get
        End Property
        
        Public ReadOnly Property C10CompNeg_PFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC10CompNeg_PF
            End Get
        End Property
        
        Public ReadOnly Property SpeNewCostDedFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeNewCostDedFlag
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal13_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal13_Flag
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod81Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod81
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal81Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal81
            End Get
        End Property
        
        Public ReadOnly Property CalcoloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcolo
            End Get
        End Property
        
        Public ReadOnly Property CalcoloImpAntIRESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcoloImpAntIRES
            End Get
        End Property
        
        Public ReadOnly Property IntPassFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassFin
            End Get
        End Property
        
        Public ReadOnly Property IntPassFinContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassFinCont
            End Get
        End Property
        
        Public ReadOnly Property IntPassFinCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassFinColl
            End Get
        End Property
        
        Public ReadOnly Property IntPassFinControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassFinControl
            End Get
        End Property
        
        Public ReadOnly Property IntPassFinSottColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassFinSott
            End Get
        End Property
        
        Public ReadOnly Property IntPassCanLeasingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassCanLeasing
            End Get
        End Property
        
        Public ReadOnly Property IntPassImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassImm
            End Get
        End Property
        
        Public ReadOnly Property IntMoraPassSocBenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntMoraPassSocBen
            End Get
        End Property
        
        Public ReadOnly Property IntMoraPassSocSciColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntMoraPassSocSci
            End Get
        End Property
        
        Public ReadOnly Property TotaleDetFinPassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotaleDetFinPass
            End Get
        End Property
        
        Public ReadOnly Property TotOneriPassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotOneriPass
            End Get
        End Property
        
        Public ReadOnly Property CreIscrImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIscrImm
            End Get
        End Property
        
        Public ReadOnly Property CreIscrImpContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIscrImpCont
            End Get
        End Property
        
        Public ReadOnly Property CreIscrImpCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIscrImpColl
            End Get
        End Property
        
        Public ReadOnly Property CreIscrImpControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIscrImpControl
            End Get
        End Property
        
        Public ReadOnly Property CreIscrImpSottColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIscrImpSott
            End Get
        End Property
        
        Public ReadOnly Property CreIscrAltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIscrAltri
            End Get
        End Property
        
        Public ReadOnly Property TitIscrImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTitIscrImp
            End Get
        End Property
        
        Public ReadOnly Property TitIscrAttCircColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTitIscrAttCirc
            End Get
        End Property
        
        Public ReadOnly Property ProvDivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvDiv
            End Get
        End Property
        
        Public ReadOnly Property ProvDivImpContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvDivImpCont
            End Get
        End Property
        
        Public ReadOnly Property ProvDivImpCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvDivImpColl
            End Get
        End Property
        
        Public ReadOnly Property ProvDivImpControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvDivImpControl
            End Get
        End Property
        
        Public ReadOnly Property ProvDivImpSottColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvDivImpSott
            End Get
        End Property
        
        Public ReadOnly Property ProvDivImpAltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvDivImpAltri
            End Get
        End Property
        
        Public ReadOnly Property TotaleDetIntAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotaleDetIntAtt
            End Get
        End Property
        
        Public ReadOnly Property OneriAttiviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOneriAttivi
            End Get
        End Property
        
        Public ReadOnly Property ProvAttiviPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvAttiviPrec
            End Get
        End Property
        
        Public ReadOnly Property IntDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntDed
            End Get
        End Property
        
        Public ReadOnly Property EccIndedPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccIndedPrec
            End Get
        End Property
        
        Public ReadOnly Property IntOnePassSocBenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntOnePassSocBen
            End Get
        End Property
        
        Public ReadOnly Property IntOnePassSocSciColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntOnePassSocSci
            End Get
        End Property
        
        Public ReadOnly Property AltriIntPassiviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriIntPassivi
            End Get
        End Property
        
        Public ReadOnly Property OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOneri
            End Get
        End Property
        
        Public ReadOnly Property EccRolEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRolEsPrec
            End Get
        End Property
        
        Public ReadOnly Property DiffValCostProdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiffValCostProd
            End Get
        End Property
        
        Public ReadOnly Property AmmImmobImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmImmobImm
            End Get
        End Property
        
        Public ReadOnly Property AmmImmobMatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmImmobMat
            End Get
        End Property
        
        Public ReadOnly Property CanoniLeasingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCanoniLeasing
            End Get
        End Property
        
        Public ReadOnly Property FlagRettFiscRFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagRettFiscRF
            End Get
        End Property
        
        Public ReadOnly Property RettFiscRFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRettFiscRF
            End Get
        End Property
        
        Public ReadOnly Property PlusvSoprAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvSoprAtt
            End Get
        End Property
        
        Public ReadOnly Property ProvSpeImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvSpeImm
            End Get
        End Property
        
        Public ReadOnly Property CompAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompAmm
            End Get
        End Property
        
        Public ReadOnly Property OnFiscContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOnFiscContr
            End Get
        End Property
        
        Public ReadOnly Property OnUtSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOnUtSoc
            End Get
        End Property
        
        Public ReadOnly Property SpeseUltPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeseUltPer
            End Get
        End Property
        
        Public ReadOnly Property VarRimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarRim
            End Get
        End Property
        
        Public ReadOnly Property SpeManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeMan
            End Get
        End Property
        
        Public ReadOnly Property SvalAccMinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSvalAccMin
            End Get
        End Property
        
        Public ReadOnly Property RegForfSocAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRegForfSocAgr
            End Get
        End Property
        
        Public ReadOnly Property SpeseMezziTraspColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeseMezziTrasp
            End Get
        End Property
        
        Public ReadOnly Property SpeCompNegQuoDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeCompNegQuoDed
            End Get
        End Property
        
        Public ReadOnly Property SpeCompNegLimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeCompNegLim
            End Get
        End Property
        
        Public ReadOnly Property RegForfAutotraspColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRegForfAutotrasp
            End Get
        End Property
        
        Public ReadOnly Property NolOccNaviTraspColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNolOccNaviTrasp
            End Get
        End Property
        
        Public ReadOnly Property RegForfAttProdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRegForfAttProd
            End Get
        End Property
        
        Public ReadOnly Property ImpMarTonnageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpMarTonnage
            End Get
        End Property
        
        Public ReadOnly Property PlusvCessAzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvCessAz
            End Get
        End Property
        
        Public ReadOnly Property AltriProvNoCompReddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriProvNoCompRedd
            End Get
        End Property
        
        Public ReadOnly Property DedForfImpCarbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDedForfImpCarb
            End Get
        End Property
        
        Public ReadOnly Property ContrViadottoGenovaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcContrViadottoGenova
            End Get
        End Property
        
        Public ReadOnly Property ContrAltriCompNegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcContrAltriCompNeg
            End Get
        End Property
        
        Public ReadOnly Property AltreRettFiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreRettFisc
            End Get
        End Property
        
        Public ReadOnly Property DivSocEstContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDivSocEstCont
            End Get
        End Property
        
        Public ReadOnly Property TrasfAzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTrasfAz
            End Get
        End Property
        
        Public ReadOnly Property TotaleProspRolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotaleProspRol
            End Get
        End Property
        
        Public ReadOnly Property RolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRol
            End Get
        End Property
        
        Public ReadOnly Property RolDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRolDed
            End Get
        End Property
        
        Public ReadOnly Property EccROLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccROL
            End Get
        End Property
        
        Public ReadOnly Property RolEccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRolEcc
            End Get
        End Property
        
        Public ReadOnly Property IntPassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPass
            End Get
        End Property
        
        Public ReadOnly Property EccIndedChiusuraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccIndedChiusura
            End Get
        End Property
        
        Public ReadOnly Property EccIndedCorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccIndedCorr
            End Get
        End Property
        
        Public ReadOnly Property IntAttSuccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntAttSucc
            End Get
        End Property
        
        Public ReadOnly Property AccIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccIres
            End Get
        End Property
        
        Public ReadOnly Property FlagCreIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagCreIres
            End Get
        End Property
        
        Public ReadOnly Property CreIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIres
            End Get
        End Property
        
        Public ReadOnly Property CreIresPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIresPrec
            End Get
        End Property
        
        Public ReadOnly Property RivIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRivIres
            End Get
        End Property
        
        Public ReadOnly Property EccRivIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRivIres
            End Get
        End Property
        
        Public ReadOnly Property EccCreIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccCreIres
            End Get
        End Property
        
        Public ReadOnly Property CredCessAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCredCessAtt
            End Get
        End Property
        
        Public ReadOnly Property EccROLNoTrasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccROLNoTras
            End Get
        End Property
        
        Public ReadOnly Property ChkDiffArrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChkDiffArr
            End Get
        End Property
        
        Public ReadOnly Property ImpDiffArrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpDiffArr
            End Get
        End Property
        
        Public ReadOnly Property IntPassFinAltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassFinAltri
            End Get
        End Property
        
        Public ReadOnly Property RisOp5PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisOp5Per
            End Get
        End Property
        
        Public ReadOnly Property RisOp4PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisOp4Per
            End Get
        End Property
        
        Public ReadOnly Property RisOp3PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisOp3Per
            End Get
        End Property
        
        Public ReadOnly Property RisOp2PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisOp2Per
            End Get
        End Property
        
        Public ReadOnly Property EccRol4PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRol4Per
            End Get
        End Property
        
        Public ReadOnly Property EccRol3PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRol3Per
            End Get
        End Property
        
        Public ReadOnly Property EccRol2PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRol2Per
            End Get
        End Property
        
        Public ReadOnly Property EccRolPrecPErColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRolPrecPEr
            End Get
        End Property
        
        Public ReadOnly Property IntAttNoTrasConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntAttNoTrasCons
            End Get
        End Property
        
        Public ReadOnly Property IntAttTrasConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntAttTrasCons
            End Get
        End Property
        
        Public ReadOnly Property Int17062016_FlagCorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInt17062016_FlagCorr
            End Get
        End Property
        
        Public ReadOnly Property Int17062016_CorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInt17062016_Corr
            End Get
        End Property
        
        Public ReadOnly Property F122_ROLResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF122_ROLRes
            End Get
        End Property
        
        Public ReadOnly Property F122_IntPassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF122_IntPass
            End Get
        End Property
        
        Public ReadOnly Property F122_IntPassDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF122_IntPassDed
            End Get
        End Property
        
        Public ReadOnly Property F122_EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF122_Ecc
            End Get
        End Property
        
        Public ReadOnly Property F122_IntPassDed_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF122_IntPassDed_Flag
            End Get
        End Property
        
        Public ReadOnly Property FlagVarDimVal81Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagVarDimVal81
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod67Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod67
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal67Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal67
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod68Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod68
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal68Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal68
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod85Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod85
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal85Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal85
            End Get
        End Property
        
        Public ReadOnly Property AV_ImpSostC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAV_ImpSostC1
            End Get
        End Property
        
        Public ReadOnly Property AV_ImpSostTrustColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAV_ImpSostTrust
            End Get
        End Property
        
        Public ReadOnly Property SvalCredPrec_BilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSvalCredPrec_Bil
            End Get
        End Property
        
        Public ReadOnly Property SvalCredPrec_FiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSvalCredPrec_Fisc
            End Get
        End Property
        
        Public ReadOnly Property SvalCredPrec_DiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSvalCredPrec_Diff
            End Get
        End Property
        
        Public ReadOnly Property AccInd_VarCreditiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccInd_VarCrediti
            End Get
        End Property
        
        Public ReadOnly Property PlusvDedCessAzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvDedCessAz
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod69Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod69
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal69Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal69
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod86Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod86
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal86Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal86
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod88Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod88
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal88Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal88
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod89Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod89
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal89Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal89
            End Get
        End Property
        
        Public ReadOnly Property S113_RecACEInnTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS113_RecACEInnTot
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod91Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod91
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal91Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal91
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod92Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod92
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal92Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal92
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod93Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod93
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal93Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal93
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod94Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod94
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal94Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal94
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod51Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod51
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal51Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal51
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod70Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod70
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal70Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal70
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod71Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod71
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal71Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal71
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod51Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod51
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal51Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal51
            End Get
        End Property
        
        Public ReadOnly Property ImpInd_EsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpInd_EsPrec
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod72Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod72
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal72Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal72
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod74Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod74
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal74Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal74
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod95Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod95
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal95Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal95
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod96Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod96
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal96Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal96
            End Get
        End Property
        
        Public ReadOnly Property IntRipDalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntRipDal
            End Get
        End Property
        
        Public ReadOnly Property F122_ROLCONTanteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF122_ROLCONTante
            End Get
        End Property
        
        Public ReadOnly Property F122_ROLCONTdalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF122_ROLCONTdal
            End Get
        End Property
        
        Public ReadOnly Property F121_Tras_AnteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF121_Tras_Ante
            End Get
        End Property
        
        Public ReadOnly Property F121_Tras_DalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF121_Tras_Dal
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumArcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        
        Public ReadOnly Property Sys_IdentityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property
        
        Public ReadOnly Property ReddAttTrasfTerrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddAttTrasfTerr
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod97Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod97
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal97Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal97
            End Get
        End Property
        
        Public ReadOnly Property IMU_IMI_IMIS_DedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIMU_IMI_IMIS_Ded
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _IMP_072Row
            Get
                Return CType(Me.Rows(index),_IMP_072Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _IMP_072DataTable = CType(MyBase.Clone,_IMP_072DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_IMP_072Row() As _IMP_072Row
            Return CType(Me.NewRow,_IMP_072Row)
        End Function
        
        Public Sub Remove_IMP_072Row(ByVal row As _IMP_072Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_IMP_072Row(ByVal row As _IMP_072Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _IMP_072Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_IMP_072Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _IMP_072Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}),_IMP_072Row)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _IMP_072Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtIMP_072 As _IMP_072DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dtIMP_072 = CType(Me.Table,_IMP_072DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.FLAGColumn
                Dim val As Object = Me.Item(col)
                Dim ret As String = Me.GetFieldString(val, Me.dtIMP_072.FLAGColumn.ColumnName)
                Me.Item(col) = val
                Return ret
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.FLAGColumn
                Dim val As Object = Me.Item(col)
                Me.SetField(val, value, Me.dtIMP_072.FLAGColumn.ColumnName)
                Me.Item(col) = val
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.DatVarColumn
                Dim val As Object = Me.Item(col)
                Dim ret As String = Me.GetFieldString(val, Me.dtIMP_072.DatVarColumn.ColumnName)
                Me.Item(col) = val
                Return ret
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.DatVarColumn
                Dim val As Object = Me.Item(col)
                Me.SetField(val, value, Me.dtIMP_072.DatVarColumn.ColumnName)
                Me.Item(col) = val
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.OraVarColumn
                Dim val As Object = Me.Item(col)
                Dim ret As String = Me.GetFieldString(val, Me.dtIMP_072.OraVarColumn.ColumnName)
                Me.Item(col) = val
                Return ret
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.OraVarColumn
                Dim val As Object = Me.Item(col)
                Me.SetField(val, value, Me.dtIMP_072.OraVarColumn.ColumnName)
                Me.Item(col) = val
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.FlagEditColumn
                Dim val As Object = Me.Item(col)
                Dim ret As String = Me.GetFieldString(val, Me.dtIMP_072.FlagEditColumn.ColumnName)
                Me.Item(col) = val
                Return ret
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.FlagEditColumn
                Dim val As Object = Me.Item(col)
                Me.SetField(val, value, Me.dtIMP_072.FlagEditColumn.ColumnName)
                Me.Item(col) = val
            End Set
        End Property
        
    End Class
    
End Class
