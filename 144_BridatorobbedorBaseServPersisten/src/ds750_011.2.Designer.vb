Partial Public Class ds750_011
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_011DataTable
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
        
        Public ReadOnly Property Calc_KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_K
            End Get
        End Property
        
        Public ReadOnly Property CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFis
            End Get
        End Property
        
        Public ReadOnly Property CognNomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognNom
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAna
            End Get
        End Property
        
        Public ReadOnly Property DatVarCarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarCar
            End Get
        End Property
        
        Public ReadOnly Property OraVarCarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarCar
            End Get
        End Property
        
        Public ReadOnly Property DatVarAnaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarAna
            End Get
        End Property
        
        Public ReadOnly Property OraVarAnaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarAna
            End Get
        End Property
        
        Public ReadOnly Property SessoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSesso
            End Get
        End Property
        
        Public ReadOnly Property CodComNasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComNas
            End Get
        End Property
        
        Public ReadOnly Property ComNasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComNas
            End Get
        End Property
        
        Public ReadOnly Property ProNasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProNas
            End Get
        End Property
        
        Public ReadOnly Property DatNasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNas
            End Get
        End Property
        
        Public ReadOnly Property OccPrevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOccPrev
            End Get
        End Property
        
        Public ReadOnly Property PartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPart
            End Get
        End Property
        
        Public ReadOnly Property CalcMesiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcMesi
            End Get
        End Property
        
        Public ReadOnly Property MesiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMesi
            End Get
        End Property
        
        Public ReadOnly Property QualificaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQualifica
            End Get
        End Property
        
        Public ReadOnly Property BarCreImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBarCreImp
            End Get
        End Property
        
        Public ReadOnly Property CodComResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComRes
            End Get
        End Property
        
        Public ReadOnly Property ComResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComRes
            End Get
        End Property
        
        Public ReadOnly Property ProResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProRes
            End Get
        End Property
        
        Public ReadOnly Property IndResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndRes
            End Get
        End Property
        
        Public ReadOnly Property CapResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapRes
            End Get
        End Property
        
        Public ReadOnly Property TelefonoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefono
            End Get
        End Property
        
        Public ReadOnly Property CodComAbPrincColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAbPrinc
            End Get
        End Property
        
        Public ReadOnly Property ComAbPrincColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAbPrinc
            End Get
        End Property
        
        Public ReadOnly Property CapSocAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapSocAcc
            End Get
        End Property
        
        Public ReadOnly Property AttQuoRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAttQuoRA
            End Get
        End Property
        
        Public ReadOnly Property RitRiattColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRitRiatt
            End Get
        End Property
        
        Public ReadOnly Property BarPartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBarPart
            End Get
        End Property
        
        Public ReadOnly Property RedDomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRedDom
            End Get
        End Property
        
        Public ReadOnly Property RedFabbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRedFabb
            End Get
        End Property
        
        Public ReadOnly Property CalcMaggReddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcMaggRedd
            End Get
        End Property
        
        Public ReadOnly Property MaggRedFabbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMaggRedFabb
            End Get
        End Property
        
        Public ReadOnly Property RedAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRedAgr
            End Get
        End Property
        
        Public ReadOnly Property RedImmEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRedImmEst
            End Get
        End Property
        
        Public ReadOnly Property SocNoIAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocNoIAP
            End Get
        End Property
        
        Public ReadOnly Property SoggContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSoggContr
            End Get
        End Property
        
        Public ReadOnly Property PassQuadroRPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPassQuadroRP
            End Get
        End Property
        
        Public ReadOnly Property PassCreditiRUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPassCreditiRU
            End Get
        End Property
        
        Public ReadOnly Property PassQuadroRMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPassQuadroRM
            End Get
        End Property
        
        Public ReadOnly Property CreaFro740Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreaFro740
            End Get
        End Property
        
        Public ReadOnly Property RedditoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddito
            End Get
        End Property
        
        Public ReadOnly Property ReddIrpefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddIrpef
            End Get
        End Property
        
        Public ReadOnly Property RiserveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRiserve
            End Get
        End Property
        
        Public ReadOnly Property RedMinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRedMin
            End Get
        End Property
        
        Public ReadOnly Property N14DiPeriodoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DiPeriodo
            End Get
        End Property
        
        Public ReadOnly Property N14PienaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14Piena
            End Get
        End Property
        
        Public ReadOnly Property N14LavAutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14LavAut
            End Get
        End Property
        
        Public ReadOnly Property RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRitAcc
            End Get
        End Property
        
        Public ReadOnly Property AltriCredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriCred
            End Get
        End Property
        
        Public ReadOnly Property CreImp_TotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImp_Tot
            End Get
        End Property
        
        Public ReadOnly Property TassSepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTassSep
            End Get
        End Property
        
        Public ReadOnly Property TassSepAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTassSepAcc
            End Get
        End Property
        
        Public ReadOnly Property RedEsteroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRedEstero
            End Get
        End Property
        
        Public ReadOnly Property ImpoEsteroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpoEstero
            End Get
        End Property
        
        Public ReadOnly Property ImpEstFiguColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpEstFigu
            End Get
        End Property
        
        Public ReadOnly Property TotImpFigColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotImpFig
            End Get
        End Property
        
        Public ReadOnly Property ReddEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddEst
            End Get
        End Property
        
        Public ReadOnly Property ImpEstCorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpEstCorr
            End Get
        End Property
        
        Public ReadOnly Property ImpEstPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpEstPrec
            End Get
        End Property
        
        Public ReadOnly Property ImpSosDedExColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSosDedEx
            End Get
        End Property
        
        Public ReadOnly Property N12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN12
            End Get
        End Property
        
        Public ReadOnly Property UtiDistrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiDistr
            End Get
        End Property
        
        Public ReadOnly Property ImpUtiDistrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpUtiDistr
            End Get
        End Property
        
        Public ReadOnly Property CreImpAreeSvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImpAreeSva
            End Get
        End Property
        
        Public ReadOnly Property RappAgenziaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRappAgenzia
            End Get
        End Property
        
        Public ReadOnly Property RitAgenziaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRitAgenzia
            End Get
        End Property
        
        Public ReadOnly Property ReddRicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddRic
            End Get
        End Property
        
        Public ReadOnly Property N18c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c2
            End Get
        End Property
        
        Public ReadOnly Property N18c5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c5
            End Get
        End Property
        
        Public ReadOnly Property N18c6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c6
            End Get
        End Property
        
        Public ReadOnly Property N18c7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c7
            End Get
        End Property
        
        Public ReadOnly Property N1ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N1ReddPerd_IllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1ReddPerd_Ill
            End Get
        End Property
        
        Public ReadOnly Property N2ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN2ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N2ReddPerd_IllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN2ReddPerd_Ill
            End Get
        End Property
        
        Public ReadOnly Property N3ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN3ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property TotReddEsZFUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotReddEsZFU
            End Get
        End Property
        
        Public ReadOnly Property ProvNolImbarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvNolImbar
            End Get
        End Property
        
        Public ReadOnly Property PerdRF_ZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdRF_Z
            End Get
        End Property
        
        Public ReadOnly Property PerdRG_ZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdRG_Z
            End Get
        End Property
        
        Public ReadOnly Property PerdRH_ZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdRH_Z
            End Get
        End Property
        
        Public ReadOnly Property PerdREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdRE
            End Get
        End Property
        
        Public ReadOnly Property PerdRHDiCuiIll_ZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdRHDiCuiIll_Z
            End Get
        End Property
        
        Public ReadOnly Property N19c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN19c2
            End Get
        End Property
        
        Public ReadOnly Property N20c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN20c2
            End Get
        End Property
        
        Public ReadOnly Property N21Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN21
            End Get
        End Property
        
        Public ReadOnly Property N21c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN21c2
            End Get
        End Property
        
        Public ReadOnly Property TotUtilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotUtil
            End Get
        End Property
        
        Public ReadOnly Property TerDomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTerDom
            End Get
        End Property
        
        Public ReadOnly Property TerDomBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTerDomBis
            End Get
        End Property
        
        Public ReadOnly Property TerAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTerAgr
            End Get
        End Property
        
        Public ReadOnly Property TerAgrBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTerAgrBis
            End Get
        End Property
        
        Public ReadOnly Property N6ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN6ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N6ReddPerdBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN6ReddPerdBis
            End Get
        End Property
        
        Public ReadOnly Property MaggReddDomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMaggReddDom
            End Get
        End Property
        
        Public ReadOnly Property MaggReddAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMaggReddAgr
            End Get
        End Property
        
        Public ReadOnly Property N16SommeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Somme
            End Get
        End Property
        
        Public ReadOnly Property N16ContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Contr
            End Get
        End Property
        
        Public ReadOnly Property N16IndenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Inden
            End Get
        End Property
        
        Public ReadOnly Property N16EnasarcoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Enasarco
            End Get
        End Property
        
        Public ReadOnly Property N16c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16c1
            End Get
        End Property
        
        Public ReadOnly Property N17c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c2
            End Get
        End Property
        
        Public ReadOnly Property N17c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c3
            End Get
        End Property
        
        Public ReadOnly Property N17c37Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c37
            End Get
        End Property
        
        Public ReadOnly Property N17c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c4
            End Get
        End Property
        
        Public ReadOnly Property N17c5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c5
            End Get
        End Property
        
        Public ReadOnly Property N17c6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c6
            End Get
        End Property
        
        Public ReadOnly Property N17c7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c7
            End Get
        End Property
        
        Public ReadOnly Property N17c8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c8
            End Get
        End Property
        
        Public ReadOnly Property N17c38Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c38
            End Get
        End Property
        
        Public ReadOnly Property N17c10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c10
            End Get
        End Property
        
        Public ReadOnly Property N17c11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c11
            End Get
        End Property
        
        Public ReadOnly Property N17c12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c12
            End Get
        End Property
        
        Public ReadOnly Property N17c13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c13
            End Get
        End Property
        
        Public ReadOnly Property N17c14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c14
            End Get
        End Property
        
        Public ReadOnly Property N17c15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c15
            End Get
        End Property
        
        Public ReadOnly Property N17c16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c16
            End Get
        End Property
        
        Public ReadOnly Property N17c17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c17
            End Get
        End Property
        
        Public ReadOnly Property N17c18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c18
            End Get
        End Property
        
        Public ReadOnly Property N17c19Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c19
            End Get
        End Property
        
        Public ReadOnly Property N17c20Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c20
            End Get
        End Property
        
        Public ReadOnly Property N17c21Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c21
            End Get
        End Property
        
        Public ReadOnly Property N17c29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c29
            End Get
        End Property
        
        Public ReadOnly Property N17c30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c30
            End Get
        End Property
        
        Public ReadOnly Property N17c31Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c31
            End Get
        End Property
        
        Public ReadOnly Property N17c32Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c32
            End Get
        End Property
        
        Public ReadOnly Property N17c33Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c33
            End Get
        End Property
        
        Public ReadOnly Property N17c34Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c34
            End Get
        End Property
        
        Public ReadOnly Property N17c35Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c35
            End Get
        End Property
        
        Public ReadOnly Property N17c36Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c36
            End Get
        End Property
        
        Public ReadOnly Property N17c22Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c22
            End Get
        End Property
        
        Public ReadOnly Property N17c23Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c23
            End Get
        End Property
        
        Public ReadOnly Property N17c24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c24
            End Get
        End Property
        
        Public ReadOnly Property N17c25Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c25
            End Get
        End Property
        
        Public ReadOnly Property N17c26Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c26
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17MutuiAgr
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiAgrNewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17MutuiAgrNew
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17MutuiImm
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17MutuiMan
            End Get
        End Property
        
        Public ReadOnly Property N17SpeseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17Spese
            End Get
        End Property
        
        Public ReadOnly Property N17ErogStudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogStudio
            End Get
        End Property
        
        Public ReadOnly Property N17ErogSpettColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogSpett
            End Get
        End Property
        
        Public ReadOnly Property N17ErogMusicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogMusic
            End Get
        End Property
        
        Public ReadOnly Property N17ErogSoccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogSocc
            End Get
        End Property
        
        Public ReadOnly Property N17ErogVeneziaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogVenezia
            End Get
        End Property
        
        Public ReadOnly Property N17ErogCalamStraordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogCalamStraord
            End Get
        End Property
        
        Public ReadOnly Property N17AltriOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17AltriOneri
            End Get
        End Property
        
        Public ReadOnly Property N17VerdeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17Verde
            End Get
        End Property
        
        Public ReadOnly Property N17VerdeCondColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17VerdeCond
            End Get
        End Property
        
        Public ReadOnly Property N17ErogONLUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogONLUS
            End Get
        End Property
        
        Public ReadOnly Property N17ErogOVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogOV
            End Get
        End Property
        
        Public ReadOnly Property QuoRitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuoRit
            End Get
        End Property
        
        Public ReadOnly Property Reddito_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddito_Ires
            End Get
        End Property
        
        Public ReadOnly Property ReddIrpef_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddIrpef_Ires
            End Get
        End Property
        
        Public ReadOnly Property ReddPerdOrdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddPerdOrd
            End Get
        End Property
        
        Public ReadOnly Property ReddPerdOrd_IllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddPerdOrd_Ill
            End Get
        End Property
        
        Public ReadOnly Property ReddPerdSemplColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddPerdSempl
            End Get
        End Property
        
        Public ReadOnly Property ReddPerdSemp_IllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddPerdSemp_Ill
            End Get
        End Property
        
        Public ReadOnly Property ReddMinRidTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddMinRidTOT
            End Get
        End Property
        
        Public ReadOnly Property N21_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN21_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotUtil_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotUtil_Ires
            End Get
        End Property
        
        Public ReadOnly Property ReddIrpefNoImprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddIrpefNoImpr
            End Get
        End Property
        
        Public ReadOnly Property ReddIrpefNoImpr_IreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddIrpefNoImpr_Ire
            End Get
        End Property
        
        Public ReadOnly Property N22c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN22c1
            End Get
        End Property
        
        Public ReadOnly Property N22c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN22c2
            End Get
        End Property
        
        Public ReadOnly Property N14DiPeriodo_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DiPeriodo_Ires
            End Get
        End Property
        
        Public ReadOnly Property N14Piena_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14Piena_Ires
            End Get
        End Property
        
        Public ReadOnly Property N14LavAut_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14LavAut_Ires
            End Get
        End Property
        
        Public ReadOnly Property N23Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN23
            End Get
        End Property
        
        Public ReadOnly Property N24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN24
            End Get
        End Property
        
        Public ReadOnly Property N25Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN25
            End Get
        End Property
        
        Public ReadOnly Property N26DiCui30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN26DiCui30
            End Get
        End Property
        
        Public ReadOnly Property N26DiCui60Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN26DiCui60
            End Get
        End Property
        
        Public ReadOnly Property CalcRappAgenziaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcRappAgenzia
            End Get
        End Property
        
        Public ReadOnly Property CalcRitAgenziaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcRitAgenzia
            End Get
        End Property
        
        Public ReadOnly Property CalcN16EnasarcoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcN16Enasarco
            End Get
        End Property
        
        Public ReadOnly Property SocNoAnagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocNoAnag
            End Get
        End Property
        
        Public ReadOnly Property TotOneriDeducColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotOneriDeduc
            End Get
        End Property
        
        Public ReadOnly Property TotOneriDetrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotOneriDetr
            End Get
        End Property
        
        Public ReadOnly Property StatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStato
            End Get
        End Property
        
        Public ReadOnly Property IniPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIniPer
            End Get
        End Property
        
        Public ReadOnly Property FinPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFinPer
            End Get
        End Property
        
        Public ReadOnly Property CalcRedFabbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcRedFabb
            End Get
        End Property
        
        Public ReadOnly Property CalcRedDomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcRedDom
            End Get
        End Property
        
        Public ReadOnly Property CalcRedAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcRedAgr
            End Get
        End Property
        
        Public ReadOnly Property EMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMail
            End Get
        End Property
        
        Public ReadOnly Property NonInviareMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNonInviareMail
            End Get
        End Property
        
        Public ReadOnly Property MailInviataProspColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataProsp
            End Get
        End Property
        
        Public ReadOnly Property LasProspRipUtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasProspRipUt
            End Get
        End Property
        
        Public ReadOnly Property LavAutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLavAut
            End Get
        End Property
        
        Public ReadOnly Property N17ErogCalamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogCalam
            End Get
        End Property
        
        Public ReadOnly Property N17c28Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c28
            End Get
        End Property
        
        Public ReadOnly Property CalcTerDomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcTerDom
            End Get
        End Property
        
        Public ReadOnly Property CalcTerDomBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcTerDomBis
            End Get
        End Property
        
        Public ReadOnly Property CalcTerAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcTerAgr
            End Get
        End Property
        
        Public ReadOnly Property CalcTerAgrBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcTerAgrBis
            End Get
        End Property
        
        Public ReadOnly Property CalcN6ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcN6ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property CalcN6ReddPerdBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcN6ReddPerdBis
            End Get
        End Property
        
        Public ReadOnly Property StampaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStampa
            End Get
        End Property
        
        Public ReadOnly Property DedAceTraspConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDedAceTraspCons
            End Get
        End Property
        
        Public ReadOnly Property S411Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS411
            End Get
        End Property
        
        Public ReadOnly Property TotReddZESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotReddZES
            End Get
        End Property
        
        Public ReadOnly Property CalcTassSepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcTassSep
            End Get
        End Property
        
        Public ReadOnly Property CalcTassSepAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcTassSepAcc
            End Get
        End Property
        
        Public ReadOnly Property DatVarCesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarCes
            End Get
        End Property
        
        Public ReadOnly Property AttrManQuoSocioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAttrManQuoSocio
            End Get
        End Property
        
        Public ReadOnly Property N17c40Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c40
            End Get
        End Property
        
        Public ReadOnly Property N17c41Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c41
            End Get
        End Property
        
        Public ReadOnly Property N17c42Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c42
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
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_011Row
            Get
                Return CType(Me.Rows(index),_750_011Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _750_011DataTable = CType(MyBase.Clone,_750_011DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_750_011Row() As _750_011Row
            Return CType(Me.NewRow,_750_011Row)
        End Function
        
        Public Sub Remove_750_011Row(ByVal row As _750_011Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_750_011Row(ByVal row As _750_011Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _750_011Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_750_011Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_011Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc, Sys_Identity}),_750_011Row)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_011Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_011 As _750_011DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_011 = CType(Me.Table,_750_011DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(Me(dt750_011.FLAGColumn), dt750_011.FLAGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(dt750_011.FLAGColumn), value, dt750_011.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(Me(dt750_011.DatVarColumn), dt750_011.DatVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(dt750_011.DatVarColumn), value, dt750_011.DatVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(dt750_011.OraVarColumn), dt750_011.OraVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(dt750_011.OraVarColumn), value, dt750_011.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(dt750_011.FlagEditColumn), dt750_011.FlagEditColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(dt750_011.FlagEditColumn), value, dt750_011.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadre() As String
            Get
                Return Me.GetFieldString(Me(dt750_011.ChiavePadreColumn), dt750_011.ChiavePadreColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(dt750_011.ChiavePadreColumn), value, dt750_011.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(dt750_011.ChiaveCustomColumn), dt750_011.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(dt750_011.ChiaveCustomColumn), value, dt750_011.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
