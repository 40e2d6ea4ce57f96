Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_072DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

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

        Public ReadOnly Property ProvenienzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvenienza
            End Get
        End Property

        Public ReadOnly Property ForzaQuadroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcForzaQuadro
            End Get
        End Property

        Public ReadOnly Property Calc_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_F
            End Get
        End Property

        Public ReadOnly Property F1CodifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF1Codif
            End Get
        End Property

        Public ReadOnly Property F1DesAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF1DesAt
            End Get
        End Property

        Public ReadOnly Property CausaEsclStudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCausaEsclStudi
            End Get
        End Property

        Public ReadOnly Property SocAgricolaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocAgricola
            End Get
        End Property

        Public ReadOnly Property IASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIAS
            End Get
        End Property

        Public ReadOnly Property RimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRim
            End Get
        End Property

        Public ReadOnly Property OpeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOpe
            End Get
        End Property

        Public ReadOnly Property UtileLordoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtileLordo
            End Get
        End Property

        Public ReadOnly Property IrapLorda_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIrapLorda_Flag
            End Get
        End Property

        Public ReadOnly Property IrapLordaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIrapLorda
            End Get
        End Property

        Public ReadOnly Property PerditaLordoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerditaLordo
            End Get
        End Property

        Public ReadOnly Property CompPos_AmmortUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompPos_AmmortUnico
            End Get
        End Property

        Public ReadOnly Property CompPos_RettifUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompPos_RettifUnico
            End Get
        End Property

        Public ReadOnly Property CompPos_AccantUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompPos_AccantUnico
            End Get
        End Property

        Public ReadOnly Property CompPos_TotUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompPos_TotUnico
            End Get
        End Property

        Public ReadOnly Property PlusvAut_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvAut_c1
            End Get
        End Property

        Public ReadOnly Property PlusvAutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvAut
            End Get
        End Property

        Public ReadOnly Property ContrAutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcContrAut
            End Get
        End Property

        Public ReadOnly Property RJ15_flagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRJ15_flag
            End Get
        End Property

        Public ReadOnly Property TonnageTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTonnageTax
            End Get
        End Property

        Public ReadOnly Property SocAgr1093Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocAgr1093
            End Get
        End Property

        Public ReadOnly Property SocAgr1094Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocAgr1094
            End Get
        End Property

        Public ReadOnly Property CorrIVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCorrIVA
            End Get
        End Property

        Public ReadOnly Property RedDetTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRedDetTOT
            End Get
        End Property

        Public ReadOnly Property ReddTerreniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddTerreni
            End Get
        End Property

        Public ReadOnly Property ReddFabbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddFabb
            End Get
        End Property

        Public ReadOnly Property TerrFabbr_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTerrFabbr_Flag
            End Get
        End Property

        Public ReadOnly Property ReddImmobiliTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddImmobiliTOT
            End Get
        End Property

        Public ReadOnly Property SpeImmobiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeImmobili
            End Get
        End Property

        Public ReadOnly Property RicAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRicAltro
            End Get
        End Property

        Public ReadOnly Property AdegParStudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAdegParStudi
            End Get
        End Property

        Public ReadOnly Property RicNoAnnotatiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRicNoAnnotati
            End Get
        End Property

        Public ReadOnly Property Rim92_92b_93_94Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRim92_92b_93_94
            End Get
        End Property

        Public ReadOnly Property CompAmmNoCorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompAmmNoCorr
            End Get
        End Property

        Public ReadOnly Property AltriIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriInt
            End Get
        End Property

        Public ReadOnly Property FlagArt96Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagArt96
            End Get
        End Property

        Public ReadOnly Property IntArt_96_61Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntArt_96_61
            End Get
        End Property

        Public ReadOnly Property IntTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntTOT
            End Get
        End Property

        Public ReadOnly Property AltreImpIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreImpInd
            End Get
        End Property

        Public ReadOnly Property OneriIndedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOneriInded
            End Get
        End Property

        Public ReadOnly Property OneriDedReddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOneriDedRedd
            End Get
        End Property

        Public ReadOnly Property OneriAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOneriAltro
            End Get
        End Property

        Public ReadOnly Property Oneri_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOneri_c1
            End Get
        End Property

        Public ReadOnly Property OneriTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOneriTOT
            End Get
        End Property

        Public ReadOnly Property DiCuiLeasingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiCuiLeasing
            End Get
        End Property

        Public ReadOnly Property SpeseArt164Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeseArt164
            End Get
        End Property

        Public ReadOnly Property AltreMinusvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreMinusv
            End Get
        End Property

        Public ReadOnly Property DiCuiAreaFinanzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiCuiAreaFinanz
            End Get
        End Property

        Public ReadOnly Property MinusvNegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMinusvNeg
            End Get
        End Property

        Public ReadOnly Property MinusvTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMinusvTOT
            End Get
        End Property

        Public ReadOnly Property MinusvEsentiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMinusvEsenti
            End Get
        End Property

        Public ReadOnly Property AmmNoDed102bisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmNoDed102bis
            End Get
        End Property

        Public ReadOnly Property AmmNoDed_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmNoDed_c1
            End Get
        End Property

        Public ReadOnly Property AmmNoDed104Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmNoDed104
            End Get
        End Property

        Public ReadOnly Property AltriAmmoIndedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriAmmoInded
            End Get
        End Property

        Public ReadOnly Property FlagAmmIndedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagAmmInded
            End Get
        End Property

        Public ReadOnly Property AmmNoDedTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmNoDedTOT
            End Get
        End Property

        Public ReadOnly Property VariazExArt_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVariazExArt_c1
            End Get
        End Property

        Public ReadOnly Property VariazExArt_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVariazExArt_c2
            End Get
        End Property

        Public ReadOnly Property VariazExArt_c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVariazExArt_c3
            End Get
        End Property

        Public ReadOnly Property FlagExArt118e123Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagExArt118e123
            End Get
        End Property

        Public ReadOnly Property VariazExArt_TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVariazExArt_TOT
            End Get
        End Property

        Public ReadOnly Property RapprLimDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRapprLimDed
            End Get
        End Property

        Public ReadOnly Property SpesePiuEsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpesePiuEs
            End Get
        End Property

        Public ReadOnly Property AltreSpSostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreSpSost
            End Get
        End Property

        Public ReadOnly Property AltreSpeseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreSpese
            End Get
        End Property

        Public ReadOnly Property SpeseRapp_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeseRapp_c1
            End Get
        End Property

        Public ReadOnly Property SpeseRapp_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeseRapp_c2
            End Get
        End Property

        Public ReadOnly Property SpeseTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeseTOT
            End Get
        End Property

        Public ReadOnly Property SpManutenzioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpManutenzione
            End Get
        End Property

        Public ReadOnly Property Art105_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcArt105_c1
            End Get
        End Property

        Public ReadOnly Property Art106_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcArt106_c2
            End Get
        End Property

        Public ReadOnly Property AltriAccSvalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriAccSval
            End Get
        End Property

        Public ReadOnly Property AccSvalTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccSvalTOT
            End Get
        End Property

        Public ReadOnly Property SinistriAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSinistriAltro
            End Get
        End Property

        Public ReadOnly Property SinistriC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSinistriC3
            End Get
        End Property

        Public ReadOnly Property Sinistri_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSinistri_c2
            End Get
        End Property

        Public ReadOnly Property SinistriTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSinistriTOT
            End Get
        End Property

        Public ReadOnly Property SpEccQuotaDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpEccQuotaDed
            End Get
        End Property

        Public ReadOnly Property DiffCambiAumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiffCambiAum
            End Get
        End Property

        Public ReadOnly Property P_SedeManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcP_SedeMan
            End Get
        End Property

        Public ReadOnly Property P_RimanenzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcP_Rimanenza
            End Get
        End Property

        Public ReadOnly Property P_OpereColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcP_Opere
            End Get
        End Property

        Public ReadOnly Property P_SedeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcP_Sede
            End Get
        End Property

        Public ReadOnly Property VarDivAumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDivAum
            End Get
        End Property

        Public ReadOnly Property NoROLFiscAumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoROLFiscAum
            End Get
        End Property

        Public ReadOnly Property QuoLeaseBk_03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuoLeaseBk_03
            End Get
        End Property

        Public ReadOnly Property QuoPlusvCessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuoPlusvCess
            End Get
        End Property

        Public ReadOnly Property AltriEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriEsPrec
            End Get
        End Property

        Public ReadOnly Property SpeTrasfContabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeTrasfContab
            End Get
        End Property

        Public ReadOnly Property SpeTrasfArt95c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeTrasfArt95c4
            End Get
        End Property

        Public ReadOnly Property Aum_RidCoopFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAum_RidCoopFlag
            End Get
        End Property

        Public ReadOnly Property Aum_RidSommaAlgCoopColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAum_RidSommaAlgCoop
            End Get
        End Property

        Public ReadOnly Property SterilCoopAumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSterilCoopAum
            End Get
        End Property

        Public ReadOnly Property DaAltAProspettoLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDaAltAProspettoL
            End Get
        End Property

        Public ReadOnly Property VarAumCod01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod01
            End Get
        End Property

        Public ReadOnly Property VarAumVal01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal01
            End Get
        End Property

        Public ReadOnly Property VarAumCod03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod03
            End Get
        End Property

        Public ReadOnly Property VarAumVal03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal03
            End Get
        End Property

        Public ReadOnly Property VarAumCod04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod04
            End Get
        End Property

        Public ReadOnly Property VarAumVal04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal04
            End Get
        End Property

        Public ReadOnly Property VarAumCod05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod05
            End Get
        End Property

        Public ReadOnly Property VarAumVal05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal05
            End Get
        End Property

        Public ReadOnly Property VarAumCod06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod06
            End Get
        End Property

        Public ReadOnly Property VarAumVal06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal06
            End Get
        End Property

        Public ReadOnly Property VarAumCod07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod07
            End Get
        End Property

        Public ReadOnly Property VarAumVal07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal07
            End Get
        End Property

        Public ReadOnly Property VarAumCod08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod08
            End Get
        End Property

        Public ReadOnly Property VarAumVal08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal08
            End Get
        End Property

        Public ReadOnly Property VarAumCod10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod10
            End Get
        End Property

        Public ReadOnly Property VarAumVal10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal10
            End Get
        End Property

        Public ReadOnly Property VarAumCod11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod11
            End Get
        End Property

        Public ReadOnly Property VarAumVal11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal11
            End Get
        End Property

        Public ReadOnly Property VarAumCod12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod12
            End Get
        End Property

        Public ReadOnly Property VarAumVal12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal12
            End Get
        End Property

        Public ReadOnly Property VarAumCod13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod13
            End Get
        End Property

        Public ReadOnly Property VarAumVal13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal13
            End Get
        End Property

        Public ReadOnly Property VarAumCod14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod14
            End Get
        End Property

        Public ReadOnly Property VarAumVal14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal14
            End Get
        End Property

        Public ReadOnly Property VarAumCod15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod15
            End Get
        End Property

        Public ReadOnly Property VarAumVal15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal15
            End Get
        End Property

        Public ReadOnly Property VarAumCod16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod16
            End Get
        End Property

        Public ReadOnly Property VarAumVal16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal16
            End Get
        End Property

        Public ReadOnly Property VarAumCod17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod17
            End Get
        End Property

        Public ReadOnly Property VarAumVal17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal17
            End Get
        End Property

        Public ReadOnly Property VarAumCod24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod24
            End Get
        End Property

        Public ReadOnly Property VarAumVal24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal24
            End Get
        End Property

        Public ReadOnly Property VarAumCod25Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod25
            End Get
        End Property

        Public ReadOnly Property VarAumVal25Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal25
            End Get
        End Property

        Public ReadOnly Property VarAumCod29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod29
            End Get
        End Property

        Public ReadOnly Property VarAumVal29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal29
            End Get
        End Property

        Public ReadOnly Property VarAumCod30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod30
            End Get
        End Property

        Public ReadOnly Property VarAumVal30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal30
            End Get
        End Property

        Public ReadOnly Property VarAumCod31Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod31
            End Get
        End Property

        Public ReadOnly Property VarAumVal31Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal31
            End Get
        End Property

        Public ReadOnly Property VarAumCod32Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod32
            End Get
        End Property

        Public ReadOnly Property VarAumVal32Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal32
            End Get
        End Property

        Public ReadOnly Property VarAumCod33Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod33
            End Get
        End Property

        Public ReadOnly Property VarAumVal33Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal33
            End Get
        End Property

        Public ReadOnly Property VarAumCod34Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod34
            End Get
        End Property

        Public ReadOnly Property VarAumVal34Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal34
            End Get
        End Property

        Public ReadOnly Property VarAumCod35Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod35
            End Get
        End Property

        Public ReadOnly Property VarAumVal35Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal35
            End Get
        End Property

        Public ReadOnly Property VarAumCod39Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod39
            End Get
        End Property

        Public ReadOnly Property VarAumVal39Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal39
            End Get
        End Property

        Public ReadOnly Property VarAumCod40Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod40
            End Get
        End Property

        Public ReadOnly Property VarAumVal40Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal40
            End Get
        End Property

        Public ReadOnly Property VarAumCod41Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod41
            End Get
        End Property

        Public ReadOnly Property Art106_c2_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcArt106_c2_Flag
            End Get
        End Property

        Public ReadOnly Property VarAumVal41Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal41
            End Get
        End Property

        Public ReadOnly Property VarAumCod42Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod42
            End Get
        End Property

        Public ReadOnly Property VarAumVal42Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal42
            End Get
        End Property

        Public ReadOnly Property VarAumCod43Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod43
            End Get
        End Property

        Public ReadOnly Property VarAumVal43Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal43
            End Get
        End Property

        Public ReadOnly Property VarAumCod44Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod44
            End Get
        End Property

        Public ReadOnly Property VarAumVal44Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal44
            End Get
        End Property

        Public ReadOnly Property VarAumCod45Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod45
            End Get
        End Property

        Public ReadOnly Property FlagVarAumVal45Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagVarAumVal45
            End Get
        End Property

        Public ReadOnly Property VarAumVal45Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal45
            End Get
        End Property

        Public ReadOnly Property VarAumCod46Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod46
            End Get
        End Property

        Public ReadOnly Property VarAumVal46Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal46
            End Get
        End Property

        Public ReadOnly Property VarAumCod47Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod47
            End Get
        End Property

        Public ReadOnly Property VarAumVal47Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal47
            End Get
        End Property

        Public ReadOnly Property VarAumCod48Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod48
            End Get
        End Property

        Public ReadOnly Property VarAumVal48Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal48
            End Get
        End Property

        Public ReadOnly Property VarAumCod49Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod49
            End Get
        End Property

        Public ReadOnly Property VarAumVal49Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal49
            End Get
        End Property

        Public ReadOnly Property VarAumCod50Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod50
            End Get
        End Property

        Public ReadOnly Property VarAumVal50Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal50
            End Get
        End Property

        Public ReadOnly Property VarAumCod52Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod52
            End Get
        End Property

        Public ReadOnly Property VarAumDaRT_flagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumDaRT_flag
            End Get
        End Property

        Public ReadOnly Property VarAumVal52Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal52
            End Get
        End Property

        Public ReadOnly Property VarAumCod56Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod56
            End Get
        End Property

        Public ReadOnly Property VarAumVal56Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal56
            End Get
        End Property

        Public ReadOnly Property VarAumCod57Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod57
            End Get
        End Property

        Public ReadOnly Property VarAumVal57Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal57
            End Get
        End Property

        Public ReadOnly Property VarAumCod58Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod58
            End Get
        End Property

        Public ReadOnly Property VarAumVal58Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal58
            End Get
        End Property

        Public ReadOnly Property VarAumCod59Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod59
            End Get
        End Property

        Public ReadOnly Property VarAumVal59Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal59
            End Get
        End Property

        Public ReadOnly Property VarAumCod60Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod60
            End Get
        End Property

        Public ReadOnly Property VarAumVal60Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal60
            End Get
        End Property

        Public ReadOnly Property VarAumCod62Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod62
            End Get
        End Property

        Public ReadOnly Property VarAumVal62Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal62
            End Get
        End Property

        Public ReadOnly Property VarAumCod63Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod63
            End Get
        End Property

        Public ReadOnly Property VarAumVal63Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal63
            End Get
        End Property

        Public ReadOnly Property VarAumCod99Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod99
            End Get
        End Property

        Public ReadOnly Property VarAumVal99Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal99
            End Get
        End Property

        Public ReadOnly Property AltreVarAumTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreVarAumTOT
            End Get
        End Property

        Public ReadOnly Property VarAumTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumTOT
            End Get
        End Property

        Public ReadOnly Property PlusvDim_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvDim_c1
            End Get
        End Property

        Public ReadOnly Property PlusvDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvDim
            End Get
        End Property

        Public ReadOnly Property ContrDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcContrDim
            End Get
        End Property

        Public ReadOnly Property UtiParColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPar
            End Get
        End Property

        Public ReadOnly Property PMarittime_flagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPMarittime_flag
            End Get
        End Property

        Public ReadOnly Property PerdMarittUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdMarittUnico
            End Get
        End Property

        Public ReadOnly Property UtiTraspUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiTraspUnico
            End Get
        End Property

        Public ReadOnly Property ProvImmNoStrumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvImmNoStrum
            End Get
        End Property

        Public ReadOnly Property Util95c6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtil95c6
            End Get
        End Property

        Public ReadOnly Property Comp95c5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp95c5
            End Get
        End Property

        Public ReadOnly Property Comp95c5_NoSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp95c5_NoSoc
            End Get
        End Property

        Public ReadOnly Property Comp95c5_ProfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp95c5_Prof
            End Get
        End Property

        Public ReadOnly Property Comp95c5_CoCoCoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp95c5_CoCoCo
            End Get
        End Property

        Public ReadOnly Property UtiCompTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiCompTOT
            End Get
        End Property

        Public ReadOnly Property Sval_106TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSval_106TOT
            End Get
        End Property

        Public ReadOnly Property RisSinistriAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisSinistriAltro
            End Get
        End Property

        Public ReadOnly Property RisSinistriC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisSinistriC3
            End Get
        End Property

        Public ReadOnly Property RisSinistriPerPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisSinistriPerPrec
            End Get
        End Property

        Public ReadOnly Property RisTecniche_c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisTecniche_c3
            End Get
        End Property

        Public ReadOnly Property RisSinistriTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisSinistriTOT
            End Get
        End Property

        Public ReadOnly Property SpeNewCostDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeNewCostDed
            End Get
        End Property

        Public ReadOnly Property SpesePiuEsDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpesePiuEsDim
            End Get
        End Property

        Public ReadOnly Property AltreSpeseDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreSpeseDim
            End Get
        End Property

        Public ReadOnly Property SpRapprDedC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpRapprDedC1
            End Get
        End Property

        Public ReadOnly Property SpRapprDedC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpRapprDedC2
            End Get
        End Property

        Public ReadOnly Property SpRapprDedC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpRapprDedC4
            End Get
        End Property

        Public ReadOnly Property ProvNoCompAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvNoCompAltro
            End Get
        End Property

        Public ReadOnly Property ProvNoCompDaRQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvNoCompDaRQ
            End Get
        End Property

        Public ReadOnly Property ProvNoCompUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvNoCompUnico
            End Get
        End Property

        Public ReadOnly Property DiffCambiDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiffCambiDim
            End Get
        End Property

        Public ReadOnly Property PlusvPartEs_DivSuccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvPartEs_DivSucc
            End Get
        End Property

        Public ReadOnly Property PlusvPartEs_BlackLisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvPartEs_BlackLis
            End Get
        End Property

        Public ReadOnly Property PlusvPartEs_UnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvPartEs_Unico
            End Get
        End Property

        Public ReadOnly Property DivIncassatiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDivIncassati
            End Get
        End Property

        Public ReadOnly Property DivEsclusi_DivSuccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDivEsclusi_DivSucc
            End Get
        End Property

        Public ReadOnly Property DivInc_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDivInc_BlackList
            End Get
        End Property

        Public ReadOnly Property DivEscl_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDivEscl_BlackList
            End Get
        End Property

        Public ReadOnly Property UtiliInt_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiliInt_BlackList
            End Get
        End Property

        Public ReadOnly Property EsclInt_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsclInt_BlackList
            End Get
        End Property

        Public ReadOnly Property DivEsclusi_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDivEsclusi_BlackList
            End Get
        End Property

        Public ReadOnly Property IntEsclusi_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntEsclusi_BlackList
            End Get
        End Property

        Public ReadOnly Property DivEsclusi_UnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDivEsclusi_Unico
            End Get
        End Property

        Public ReadOnly Property UtiPrivUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPrivUnico
            End Get
        End Property

        Public ReadOnly Property ReddAgevDaCTRLTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddAgevDaCTRLT
            End Get
        End Property

        Public ReadOnly Property ReddEsenteAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddEsenteAltro
            End Get
        End Property

        Public ReadOnly Property BonusCapEsenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBonusCapEsente
            End Get
        End Property

        Public ReadOnly Property PatentBox_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPatentBox_c2
            End Get
        End Property

        Public ReadOnly Property EsenteImpSocC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsenteImpSocC3
            End Get
        End Property

        Public ReadOnly Property EsenteImpSocC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsenteImpSocC4
            End Get
        End Property

        Public ReadOnly Property EsNaviPescaC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsNaviPescaC5
            End Get
        End Property

        Public ReadOnly Property FinEticaDetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFinEticaDet
            End Get
        End Property

        Public ReadOnly Property ReddEsenteTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddEsenteTOT
            End Get
        End Property

        Public ReadOnly Property CompNegSC_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompNegSC_SP
            End Get
        End Property

        Public ReadOnly Property RimanenzaSC_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRimanenzaSC_SP
            End Get
        End Property

        Public ReadOnly Property IFRS9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIFRS9
            End Get
        End Property

        Public ReadOnly Property CompNegTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompNegTOT
            End Get
        End Property

        Public ReadOnly Property RimanOp_SP_ENCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRimanOp_SP_ENC
            End Get
        End Property

        Public ReadOnly Property NumGGItaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumGGIta
            End Get
        End Property

        Public ReadOnly Property NumGGEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumGGEst
            End Get
        End Property

        Public ReadOnly Property C06SpeseManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC06SpeseMan
            End Get
        End Property

        Public ReadOnly Property C07AbPrincColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC07AbPrinc
            End Get
        End Property

        Public ReadOnly Property C08C1093Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcC08C1093
            End Get
        End Property

        Public ReadOnly Property C08C1094Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcC08C1094
            End Get
        End Property

        Public ReadOnly Property BILANCI_Ric85Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBILANCI_Ric85
            End Get
        End Property

        Public ReadOnly Property DedCarbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDedCarb
            End Get
        End Property

        Public ReadOnly Property VarDivSucc99Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDivSucc99
            End Get
        End Property

        Public ReadOnly Property NoROLFiscDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoROLFiscDim
            End Get
        End Property

        Public ReadOnly Property ImpIndirEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpIndirEsPrec
            End Get
        End Property
    End Class

End Class
