Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X802RFDataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property X802_DB7502024TCOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DB7502024TCO
            End Get
        End Property
        
        Public ReadOnly Property X802_FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_FLAG
            End Get
        End Property
        
        Public ReadOnly Property X802_ChiaveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Chiave
            End Get
        End Property
        
        Public ReadOnly Property X802_CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CodFis
            End Get
        End Property
        
        Public ReadOnly Property X802_SubInsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SubIns
            End Get
        End Property
        
        Public ReadOnly Property X802_IniPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_IniPer
            End Get
        End Property
        
        Public ReadOnly Property X802_FinPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_FinPer
            End Get
        End Property
        
        Public ReadOnly Property X802_SimulazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Simulazione
            End Get
        End Property
        
        Public ReadOnly Property X802_TipoDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_TipoDich
            End Get
        End Property
        
        Public ReadOnly Property X802_RipCodifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RipCodif
            End Get
        End Property
        
        Public ReadOnly Property X802_F1DesAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_F1DesAt
            End Get
        End Property
        
        Public ReadOnly Property X802_F1CodifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_F1Codif
            End Get
        End Property
        
        Public ReadOnly Property X802_TraStudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_TraStudi
            End Get
        End Property
        
        Public ReadOnly Property X802_CausaEsclStudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CausaEsclStudi
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAttFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAttF
            End Get
        End Property
        
        Public ReadOnly Property X802_CodComColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CodCom
            End Get
        End Property
        
        Public ReadOnly Property X802_ComAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ComAt
            End Get
        End Property
        
        Public ReadOnly Property X802_ProAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ProAt
            End Get
        End Property
        
        Public ReadOnly Property X802_IndAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_IndAt
            End Get
        End Property
        
        Public ReadOnly Property X802_CapAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CapAt
            End Get
        End Property
        
        Public ReadOnly Property X802_BarArtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_BarArt
            End Get
        End Property
        
        Public ReadOnly Property X802_RitPrecC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RitPrecC1
            End Get
        End Property
        
        Public ReadOnly Property X802_RitProvC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RitProvC1
            End Get
        End Property
        
        Public ReadOnly Property X802_RitAttC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RitAttC1
            End Get
        End Property
        
        Public ReadOnly Property X802_RitBonificiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RitBonifici
            End Get
        End Property
        
        Public ReadOnly Property X802_AV_CreFondC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AV_CreFondC1
            End Get
        End Property
        
        Public ReadOnly Property X802_AV_CreAltriC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AV_CreAltriC1
            End Get
        End Property
        
        Public ReadOnly Property X802_F4F5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_F4F5
            End Get
        End Property
        
        Public ReadOnly Property X802_RedDetAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RedDetAltro
            End Get
        End Property
        
        Public ReadOnly Property X802_CorrIVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CorrIVA
            End Get
        End Property
        
        Public ReadOnly Property X802_SpeImmobiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpeImmobili
            End Get
        End Property
        
        Public ReadOnly Property X802_RicAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RicAltro
            End Get
        End Property
        
        Public ReadOnly Property X802_Rim92_92b_93_94Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Rim92_92b_93_94
            End Get
        End Property
        
        Public ReadOnly Property X802_AltriIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltriInt
            End Get
        End Property
        
        Public ReadOnly Property X802_TotOnPasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_TotOnPas
            End Get
        End Property
        
        Public ReadOnly Property X802_TotRicCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_TotRicComp
            End Get
        End Property
        
        Public ReadOnly Property X802_TotRicNoTasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_TotRicNoTas
            End Get
        End Property
        
        Public ReadOnly Property X802_ImpIndedTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ImpIndedTOT
            End Get
        End Property
        
        Public ReadOnly Property X802_OneriAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_OneriAltro
            End Get
        End Property
        
        Public ReadOnly Property X802_OneriIndedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_OneriInded
            End Get
        End Property
        
        Public ReadOnly Property X802_SpeseArt164Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpeseArt164
            End Get
        End Property
        
        Public ReadOnly Property X802_AltreMinusvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltreMinusv
            End Get
        End Property
        
        Public ReadOnly Property X802_MinusvNegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_MinusvNeg
            End Get
        End Property
        
        Public ReadOnly Property X802_MinusvEsentiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_MinusvEsenti
            End Get
        End Property
        
        Public ReadOnly Property X802_AmmNoDedBeniMatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AmmNoDedBeniMat
            End Get
        End Property
        
        Public ReadOnly Property X802_BeniInf516EuroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_BeniInf516Euro
            End Get
        End Property
        
        Public ReadOnly Property X802_AmmNoDedBeniNoMatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AmmNoDedBeniNoMat
            End Get
        End Property
        
        Public ReadOnly Property X802_AmmNoDed104Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AmmNoDed104
            End Get
        End Property
        
        Public ReadOnly Property X802_AltriAmmoIndedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltriAmmoInded
            End Get
        End Property
        
        Public ReadOnly Property X802_CostiIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CostiInd
            End Get
        End Property
        
        Public ReadOnly Property X802_AltreSpeseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltreSpese
            End Get
        End Property
        
        Public ReadOnly Property X802_AltreSpSostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltreSpSost
            End Get
        End Property
        
        Public ReadOnly Property X802_SpeRappIndedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpeRappInded
            End Get
        End Property
        
        Public ReadOnly Property X802_SpeRappDed100Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpeRappDed100
            End Get
        End Property
        
        Public ReadOnly Property X802_SpeDedParzialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpeDedParziale
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler01
            End Get
        End Property
        
        Public ReadOnly Property X802_SpeAlbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpeAlb
            End Get
        End Property
        
        Public ReadOnly Property X802_Art105_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Art105_c1
            End Get
        End Property
        
        Public ReadOnly Property X802_AltriAccSvalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltriAccSval
            End Get
        End Property
        
        Public ReadOnly Property X802_SpEccQuotaDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpEccQuotaDed
            End Get
        End Property
        
        Public ReadOnly Property X802_DiffCambiAumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DiffCambiAum
            End Get
        End Property
        
        Public ReadOnly Property X802_P_RimanenzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_P_Rimanenza
            End Get
        End Property
        
        Public ReadOnly Property X802_P_OpereColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_P_Opere
            End Get
        End Property
        
        Public ReadOnly Property X802_P_SedeManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_P_SedeMan
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDivAumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDivAum
            End Get
        End Property
        
        Public ReadOnly Property X802_QuoLeaseBk_03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_QuoLeaseBk_03
            End Get
        End Property
        
        Public ReadOnly Property X802_QuoPlusvCessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_QuoPlusvCess
            End Get
        End Property
        
        Public ReadOnly Property X802_AltriEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltriEsPrec
            End Get
        End Property
        
        Public ReadOnly Property X802_SpeTrasfContabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpeTrasfContab
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal01
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal03
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal04
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal05
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal06
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal07
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal08
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal10
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal11
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal13
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal14
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal15
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal16
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal17
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal18
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal24
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal25Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal25
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal29
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal30
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal31Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal31
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal32Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal32
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal33Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal33
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal34Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal34
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal35Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal35
            End Get
        End Property
        
        Public ReadOnly Property X802_TraVal39Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_TraVal39
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal39Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal39
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal42Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal42
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal43Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal43
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal44Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal44
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler02
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal56Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal56
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal57Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal57
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal58Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal58
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal59Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal59
            End Get
        End Property
        
        Public ReadOnly Property X802_UtiParColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_UtiPar
            End Get
        End Property
        
        Public ReadOnly Property X802_ProvImmNoStrumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ProvImmNoStrum
            End Get
        End Property
        
        Public ReadOnly Property X802_Util95c6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Util95c6
            End Get
        End Property
        
        Public ReadOnly Property X802_AltreSpeseDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltreSpeseDim
            End Get
        End Property
        
        Public ReadOnly Property X802_ProvNoCompAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ProvNoCompAltro
            End Get
        End Property
        
        Public ReadOnly Property X802_DiffCambiDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DiffCambiDim
            End Get
        End Property
        
        Public ReadOnly Property X802_PlusvPartEs_DivSuccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PlusvPartEs_DivSucc
            End Get
        End Property
        
        Public ReadOnly Property X802_PlusvPartEs_BlackLisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PlusvPartEs_BlackLis
            End Get
        End Property
        
        Public ReadOnly Property X802_DivIncassatiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DivIncassati
            End Get
        End Property
        
        Public ReadOnly Property X802_DivEsclusi_DivSuccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DivEsclusi_DivSucc
            End Get
        End Property
        
        Public ReadOnly Property X802_DivInc_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DivInc_BlackList
            End Get
        End Property
        
        Public ReadOnly Property X802_DivEscl_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DivEscl_BlackList
            End Get
        End Property
        
        Public ReadOnly Property X802_BonusCapEsenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_BonusCapEsente
            End Get
        End Property
        
        Public ReadOnly Property X802_PatentBox_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PatentBox_c2
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler03
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler04
            End Get
        End Property
        
        Public ReadOnly Property X802_EsNaviPescaC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_EsNaviPescaC5
            End Get
        End Property
        
        Public ReadOnly Property X802_RimanenzaSC_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RimanenzaSC_SP
            End Get
        End Property
        
        Public ReadOnly Property X802_CompNegSC_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CompNegSC_SP
            End Get
        End Property
        
        Public ReadOnly Property X802_RimanOp_SP_ENCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RimanOp_SP_ENC
            End Get
        End Property
        
        Public ReadOnly Property X802_C08C1093Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_C08C1093
            End Get
        End Property
        
        Public ReadOnly Property X802_C08C1094Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_C08C1094
            End Get
        End Property
        
        Public ReadOnly Property X802_RicAgriturismo_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RicAgriturismo_SP
            End Get
        End Property
        
        Public ReadOnly Property X802_BILANCI_Ric85Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_BILANCI_Ric85
            End Get
        End Property
        
        Public ReadOnly Property X802_ImuVersataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ImuVersata
            End Get
        End Property
        
        Public ReadOnly Property X802_DedForfAutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DedForfAut
            End Get
        End Property
        
        Public ReadOnly Property X802_DedAutoRegioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DedAutoRegione
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDivSucc99Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDivSucc99
            End Get
        End Property
        
        Public ReadOnly Property X802_ImpIndirEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ImpIndirEsPrec
            End Get
        End Property
        
        Public ReadOnly Property X802_CostiEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CostiEsPrec
            End Get
        End Property
        
        Public ReadOnly Property X802_QuoLeaseBk_04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_QuoLeaseBk_04
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal01
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal02
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal03
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal04
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal05
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal12
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal14
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal15
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal16
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal17
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler05
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal24
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal30
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal31Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal31
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal32Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal32
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal33Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal33
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal34Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal34
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal40Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal40
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal42Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal42
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal50Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal50
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler06
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal52Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal52
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal55Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal55
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal56Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal56
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal57Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal57
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal58Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal58
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal59Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal59
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal60Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal60
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal61Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal61
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal62Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal62
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal63Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal63
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal64Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal64
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler24
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler26Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler26
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler07
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler08
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler09Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler09
            End Get
        End Property
        
        Public ReadOnly Property X802_ReddPart_TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ReddPart_TOT
            End Get
        End Property
        
        Public ReadOnly Property X802_PerdPart_TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PerdPart_TOT
            End Get
        End Property
        
        Public ReadOnly Property X802_ProvEse_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ProvEse_c1
            End Get
        End Property
        
        Public ReadOnly Property X802_S24_c1NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S24_c1Num
            End Get
        End Property
        
        Public ReadOnly Property X802_S24_c2ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S24_c2Imp
            End Get
        End Property
        
        Public ReadOnly Property X802_S24_c3NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S24_c3Num
            End Get
        End Property
        
        Public ReadOnly Property X802_S24_c4ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S24_c4Imp
            End Get
        End Property
        
        Public ReadOnly Property X802_S25_c1NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S25_c1Num
            End Get
        End Property
        
        Public ReadOnly Property X802_S25_c2ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S25_c2Imp
            End Get
        End Property
        
        Public ReadOnly Property X802_S25_c3NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S25_c3Num
            End Get
        End Property
        
        Public ReadOnly Property X802_S25_c4ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S25_c4Imp
            End Get
        End Property
        
        Public ReadOnly Property X802_SpNewCostEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpNewCostEsPrec
            End Get
        End Property
        
        Public ReadOnly Property X802_SpNewCostEsCorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpNewCostEsCorr
            End Get
        End Property
        
        Public ReadOnly Property X802_S42_c4PossDocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S42_c4PossDoc
            End Get
        End Property
        
        Public ReadOnly Property X802_S42_c5CompPosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S42_c5CompPos
            End Get
        End Property
        
        Public ReadOnly Property X802_S42_c6CompNegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S42_c6CompNeg
            End Get
        End Property
        
        Public ReadOnly Property X802_RipSvalEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RipSvalEsPrec
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_AmmCompC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_AmmCompC1
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_SvalC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_SvalC1
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_RivCreC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_RivCreC1
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_RisFinC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_RisFinC1
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_ValoreC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_ValoreC1
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_AmmCompC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_AmmCompC2
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_SvalC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_SvalC2
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_RisFinC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_RisFinC2
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_ValoreC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_ValoreC2
            End Get
        End Property
        
        Public ReadOnly Property X802_PerditaCrediti_BilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PerditaCrediti_Bil
            End Get
        End Property
        
        Public ReadOnly Property X802_UtilFondo_BilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_UtilFondo_Bil
            End Get
        End Property
        
        Public ReadOnly Property X802_PerdNoRil_BilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PerdNoRil_Bil
            End Get
        End Property
        
        Public ReadOnly Property X802_PerditaCrediti_FisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PerditaCrediti_Fis
            End Get
        End Property
        
        Public ReadOnly Property X802_PerdNoRil_FisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PerdNoRil_Fis
            End Get
        End Property
        
        Public ReadOnly Property X802_S54_c1ImmobiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S54_c1Immobili
            End Get
        End Property
        
        Public ReadOnly Property X802_S54_c2ImmobiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S54_c2Immobili
            End Get
        End Property
        
        Public ReadOnly Property X802_S55_c1AttiImmatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S55_c1AttiImmat
            End Get
        End Property
        
        Public ReadOnly Property X802_S55_c2AttiImmatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S55_c2AttiImmat
            End Get
        End Property
        
        Public ReadOnly Property X802_S56_c1AltreAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S56_c1AltreAtt
            End Get
        End Property
        
        Public ReadOnly Property X802_S56_c2AltreAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S56_c2AltreAtt
            End Get
        End Property
        
        Public ReadOnly Property X802_S57_c1PartecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S57_c1Partec
            End Get
        End Property
        
        Public ReadOnly Property X802_S57_c2PartecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S57_c2Partec
            End Get
        End Property
        
        Public ReadOnly Property X802_S58_c1AltreAttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S58_c1AltreAttFin
            End Get
        End Property
        
        Public ReadOnly Property X802_S58_c2AltreAttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S58_c2AltreAttFin
            End Get
        End Property
        
        Public ReadOnly Property X802_S59_c1ImpDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S59_c1ImpDiff
            End Get
        End Property
        
        Public ReadOnly Property X802_S59_c2ImpDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S59_c2ImpDiff
            End Get
        End Property
        
        Public ReadOnly Property X802_S60_c1InvImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S60_c1InvImm
            End Get
        End Property
        
        Public ReadOnly Property X802_S60_c2InvImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S60_c2InvImm
            End Get
        End Property
        
        Public ReadOnly Property X802_S61_c1RimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S61_c1Rim
            End Get
        End Property
        
        Public ReadOnly Property X802_S61_c2RimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S61_c2Rim
            End Get
        End Property
        
        Public ReadOnly Property X802_S62_c1CreditiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S62_c1Crediti
            End Get
        End Property
        
        Public ReadOnly Property X802_S62_c2CreditiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S62_c2Crediti
            End Get
        End Property
        
        Public ReadOnly Property X802_S63_c1AttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S63_c1AttFin
            End Get
        End Property
        
        Public ReadOnly Property X802_S63_c2AttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S63_c2AttFin
            End Get
        End Property
        
        Public ReadOnly Property X802_S64_c1FondiLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S64_c1FondiLiq
            End Get
        End Property
        
        Public ReadOnly Property X802_S64_c2FondiLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S64_c2FondiLiq
            End Get
        End Property
        
        Public ReadOnly Property X802_S65_c1LavCorsoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S65_c1LavCorso
            End Get
        End Property
        
        Public ReadOnly Property X802_S65_c2LavCorsoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S65_c2LavCorso
            End Get
        End Property
        
        Public ReadOnly Property X802_S66_c1CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S66_c1CapSociale
            End Get
        End Property
        
        Public ReadOnly Property X802_S66_c2CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S66_c2CapSociale
            End Get
        End Property
        
        Public ReadOnly Property X802_S66_c3CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S66_c3CapSociale
            End Get
        End Property
        
        Public ReadOnly Property X802_S66_c4CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S66_c4CapSociale
            End Get
        End Property
        
        Public ReadOnly Property X802_S67_c1RiserveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S67_c1Riserve
            End Get
        End Property
        
        Public ReadOnly Property X802_S67_c2RiserveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S67_c2Riserve
            End Get
        End Property
        
        Public ReadOnly Property X802_S68_c1UtiliEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S68_c1UtiliEsPrec
            End Get
        End Property
        
        Public ReadOnly Property X802_S68_c2UtiliEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S68_c2UtiliEsPrec
            End Get
        End Property
        
        Public ReadOnly Property X802_S69_c1UtiliEsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S69_c1UtiliEs
            End Get
        End Property
        
        Public ReadOnly Property X802_S69_c2UtiliEsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S69_c2UtiliEs
            End Get
        End Property
        
        Public ReadOnly Property X802_S70_c1FinObbligColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S70_c1FinObblig
            End Get
        End Property
        
        Public ReadOnly Property X802_S70_c2FinObbligColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S70_c2FinObblig
            End Get
        End Property
        
    End Class
    
End Class
