Option Explicit On
Option Strict Off
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_355
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_355DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFLAG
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
        
        Public ReadOnly Property ChiaveMovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiaveMov
            End Get
        End Property
        
        Public ReadOnly Property BarArtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBarArt
            End Get
        End Property
        
        Public ReadOnly Property AttAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAttAgr
            End Get
        End Property
        
        Public ReadOnly Property SocAgricolaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocAgricola
            End Get
        End Property
        
        Public ReadOnly Property Att1094Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAtt1094
            End Get
        End Property
        
        Public ReadOnly Property FontiRinnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFontiRinno
            End Get
        End Property
        
        Public ReadOnly Property AttEnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAttEno
            End Get
        End Property
        
        Public ReadOnly Property F1_CodifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF1_Codif
            End Get
        End Property
        
        Public ReadOnly Property F1_CausaEsclStudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF1_CausaEsclStudi
            End Get
        End Property
        
        Public ReadOnly Property F2_ImpScritContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF2_ImpScritCont
            End Get
        End Property
        
        Public ReadOnly Property F3_IASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF3_IAS
            End Get
        End Property
        
        Public ReadOnly Property F3_RimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF3_Rim
            End Get
        End Property
        
        Public ReadOnly Property F3_OpeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF3_Ope
            End Get
        End Property
        
        Public ReadOnly Property F4_UtileEsercColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF4_UtileEserc
            End Get
        End Property
        
        Public ReadOnly Property F5_PerditaEsercColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF5_PerditaEserc
            End Get
        End Property
        
        Public ReadOnly Property F6_CompPos_AmmortUniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF6_CompPos_AmmortUni
            End Get
        End Property
        
        Public ReadOnly Property F6_CompPos_RettifUniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF6_CompPos_RettifUni
            End Get
        End Property
        
        Public ReadOnly Property F6_CompPos_AccantUniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF6_CompPos_AccantUni
            End Get
        End Property
        
        Public ReadOnly Property F6_CompPos_TotUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF6_CompPos_TotUnico
            End Get
        End Property
        
        Public ReadOnly Property F7_PlusvAut_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF7_PlusvAut_c1
            End Get
        End Property
        
        Public ReadOnly Property F7_PlusvAutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF7_PlusvAut
            End Get
        End Property
        
        Public ReadOnly Property F8_ContrAutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF8_ContrAut
            End Get
        End Property
        
        Public ReadOnly Property F9_RedDetTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF9_RedDetTOT
            End Get
        End Property
        
        Public ReadOnly Property F10_ReddImmobiliTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF10_ReddImmobiliTOT
            End Get
        End Property
        
        Public ReadOnly Property F11_SpeImmobiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF11_SpeImmobili
            End Get
        End Property
        
        Public ReadOnly Property F12_AdegParStudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF12_AdegParStudi
            End Get
        End Property
        
        Public ReadOnly Property F12_RicNoAnnotatiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF12_RicNoAnnotati
            End Get
        End Property
        
        Public ReadOnly Property F13_Rim92_92b_93_94Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF13_Rim92_92b_93_94
            End Get
        End Property
        
        Public ReadOnly Property F14_CompAmmNoCorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF14_CompAmmNoCorr
            End Get
        End Property
        
        Public ReadOnly Property F15_IntArt_96_61Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF15_IntArt_96_61
            End Get
        End Property
        
        Public ReadOnly Property F15_IntTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF15_IntTOT
            End Get
        End Property
        
        Public ReadOnly Property F16_ImpIndedTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF16_ImpIndedTOT
            End Get
        End Property
        
        Public ReadOnly Property F17_Oneri_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF17_Oneri_c1
            End Get
        End Property
        
        Public ReadOnly Property F17_OneriTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF17_OneriTOT
            End Get
        End Property
        
        Public ReadOnly Property F18_SpeseArt164Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF18_SpeseArt164
            End Get
        End Property
        
        Public ReadOnly Property F19_MinusvNegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF19_MinusvNeg
            End Get
        End Property
        
        Public ReadOnly Property F19_MinusvTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF19_MinusvTOT
            End Get
        End Property
        
        Public ReadOnly Property F20_MinusvEsentiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF20_MinusvEsenti
            End Get
        End Property
        
        Public ReadOnly Property F21_AmmNoDed_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF21_AmmNoDed_c1
            End Get
        End Property
        
        Public ReadOnly Property F21_AmmNoDed104Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF21_AmmNoDed104
            End Get
        End Property
        
        Public ReadOnly Property F21_AmmNoDedTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF21_AmmNoDedTOT
            End Get
        End Property
        
        Public ReadOnly Property F23_SpeseRapp_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF23_SpeseRapp_c1
            End Get
        End Property
        
        Public ReadOnly Property F23_SpeseRapp_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF23_SpeseRapp_c2
            End Get
        End Property
        
        Public ReadOnly Property F23_SpeseTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF23_SpeseTOT
            End Get
        End Property
        
        Public ReadOnly Property F24_SpManutenzioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF24_SpManutenzione
            End Get
        End Property
        
        Public ReadOnly Property F25_Art105_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF25_Art105_c1
            End Get
        End Property
        
        Public ReadOnly Property F25_Art106_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF25_Art106_c2
            End Get
        End Property
        
        Public ReadOnly Property F25_AccSvalTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF25_AccSvalTOT
            End Get
        End Property
        
        Public ReadOnly Property F27_SpEccQuotaDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF27_SpEccQuotaDed
            End Get
        End Property
        
        Public ReadOnly Property F28_DiffCambiAumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF28_DiffCambiAum
            End Get
        End Property
        
        Public ReadOnly Property F30_P_RimanenzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF30_P_Rimanenza
            End Get
        End Property
        
        Public ReadOnly Property F30_P_OpereColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF30_P_Opere
            End Get
        End Property
        
        Public ReadOnly Property F30_P_SedeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF30_P_Sede
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod01
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal01
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod03
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal03
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod04
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal04
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod05
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal05
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod06
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal06
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod07
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal07
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod08
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal08
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod10
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal10
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod11
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal11
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod13
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal13
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod14
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal14
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod15
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal15
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod16
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal16
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod17
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal17
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod18
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal18
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod24
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal24
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod25Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod25
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal25Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal25
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod29
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal29
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod30
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal30
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod31Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod31
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal31Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal31
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod32Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod32
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal32Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal32
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod33Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod33
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal33Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal33
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod34Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod34
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal34Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal34
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod35Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod35
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal35Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal35
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod39Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod39
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal39Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal39
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod42Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod42
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal42Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal42
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod43Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod43
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal43Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal43
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod44Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod44
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal44Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal44
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod45Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod45
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal45Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal45
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod46Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod46
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal46Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal46
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod47Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod47
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal47Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal47
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod52Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod52
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal52Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal52
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod56Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod56
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal56Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal56
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod57Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod57
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal57Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal57
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod58Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod58
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal58Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal58
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod59Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod59
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal59Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal59
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod62Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod62
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal62Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal62
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod63Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod63
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal63Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal63
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod66Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod66
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal66Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal66
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod67Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod67
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal67Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal67
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod68Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod68
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal68Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal68
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod69Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod69
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal69Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal69
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumCod99Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumCod99
            End Get
        End Property
        
        Public ReadOnly Property F31_VarAumVal99Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_VarAumVal99
            End Get
        End Property
        
        Public ReadOnly Property F31_AltreVarAumTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF31_AltreVarAumTOT
            End Get
        End Property
        
        Public ReadOnly Property F32_VarAumTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF32_VarAumTOT
            End Get
        End Property
        
        Public ReadOnly Property F34_PlusvDim_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF34_PlusvDim_c1
            End Get
        End Property
        
        Public ReadOnly Property F34_PlusvDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF34_PlusvDim
            End Get
        End Property
        
        Public ReadOnly Property F35_ContrDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF35_ContrDim
            End Get
        End Property
        
        Public ReadOnly Property F36_UtiParColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF36_UtiPar
            End Get
        End Property
        
        Public ReadOnly Property F37_PerdMarittUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF37_PerdMarittUnico
            End Get
        End Property
        
        Public ReadOnly Property F39_ProvImmNoStrumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF39_ProvImmNoStrum
            End Get
        End Property
        
        Public ReadOnly Property F40_UtiCompTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF40_UtiCompTOT
            End Get
        End Property
        
        Public ReadOnly Property F43_SpRapprDedC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF43_SpRapprDedC1
            End Get
        End Property
        
        Public ReadOnly Property F43_SpRapprDedC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF43_SpRapprDedC2
            End Get
        End Property
        
        Public ReadOnly Property F43_SpRapprDedC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF43_SpRapprDedC4
            End Get
        End Property
        
        Public ReadOnly Property F44_ProvNoCompUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF44_ProvNoCompUnico
            End Get
        End Property
        
        Public ReadOnly Property F45_DiffCambiDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF45_DiffCambiDim
            End Get
        End Property
        
        Public ReadOnly Property F46_PlusvPartEs_BlacColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF46_PlusvPartEs_Blac
            End Get
        End Property
        
        Public ReadOnly Property F46_PlusvPartEs_UnicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF46_PlusvPartEs_Unic
            End Get
        End Property
        
        Public ReadOnly Property F47_DivEsclusi_BlackColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF47_DivEsclusi_Black
            End Get
        End Property
        
        Public ReadOnly Property F47_DivEsclusi_UnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF47_DivEsclusi_Unico
            End Get
        End Property
        
        Public ReadOnly Property F48_UtiPrivUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF48_UtiPrivUnico
            End Get
        End Property
        
        Public ReadOnly Property F50_BonusCapEsenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF50_BonusCapEsente
            End Get
        End Property
        
        Public ReadOnly Property F50_PatentBox_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF50_PatentBox_c2
            End Get
        End Property
        
        Public ReadOnly Property F50_EsenteDocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF50_EsenteDoc
            End Get
        End Property
        
        Public ReadOnly Property F50_EsenteImpSocC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF50_EsenteImpSocC3
            End Get
        End Property
        
        Public ReadOnly Property F50_EsenteNaviIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF50_EsenteNaviInt
            End Get
        End Property
        
        Public ReadOnly Property F50_EsNaviIntPlusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF50_EsNaviIntPlus
            End Get
        End Property
        
        Public ReadOnly Property F50_EsNaviPescaC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF50_EsNaviPescaC5
            End Get
        End Property
        
        Public ReadOnly Property F50_ReddEsenteTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF50_ReddEsenteTOT
            End Get
        End Property
        
        Public ReadOnly Property F53_RimanenzaSC_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF53_RimanenzaSC_SP
            End Get
        End Property
        
        Public ReadOnly Property F53_CompNegTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF53_CompNegTOT
            End Get
        End Property
        
        Public ReadOnly Property F54_RimanOp_SP_ENCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF54_RimanOp_SP_ENC
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod01
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal01
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod02
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal02
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod03
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal03
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod04
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal04
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod05
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal05
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod06
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal06
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod08
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal08
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod09Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod09
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal09Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal09
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod12
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal12
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod14
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal14
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod15
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal15
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod16
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal16
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod17
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal17
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod21Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod21
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal21Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal21
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod22Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod22
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal22Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal22
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod24
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal24
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod28Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod28
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal28Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal28
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod29
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal29
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod30
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal30
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod31Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod31
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal31Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal31
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod32Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod32
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal32Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal32
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod33Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod33
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal33Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal33
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod34Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod34
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal34Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal34
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod38Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod38
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal38Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal38
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod40Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod40
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal40Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal40
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod41Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod41
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal41Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal41
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod42Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod42
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal42Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal42
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod43Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod43
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal43Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal43
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod44Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod44
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal44Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal44
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod47Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod47
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal47Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal47
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod50Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod50
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal50Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal50
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod52Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod52
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal52Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal52
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod53Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod53
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal53Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal53
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod55Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod55
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal55Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal55
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod56Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod56
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal56Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal56
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimCod57Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimCod57
            End Get
        End Property
        
        Public ReadOnly Property F55_VarDimVal57Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF55_VarDimVal57
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_355
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_355Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_355 As _750_355DataTable


        Public Property F31_VarAumVal25() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal25Column), dt750_355.F31_VarAumVal25Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal25Column), Value, dt750_355.F31_VarAumVal25Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal25(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal25Column), dt750_355.F31_VarAumVal25Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod29() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod29Column), dt750_355.F31_VarAumCod29Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod29Column), Value, dt750_355.F31_VarAumCod29Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal29() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal29Column), dt750_355.F31_VarAumVal29Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal29Column), Value, dt750_355.F31_VarAumVal29Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal29(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal29Column), dt750_355.F31_VarAumVal29Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod30() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod30Column), dt750_355.F31_VarAumCod30Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod30Column), Value, dt750_355.F31_VarAumCod30Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal30() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal30Column), dt750_355.F31_VarAumVal30Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal30Column), Value, dt750_355.F31_VarAumVal30Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal30(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal30Column), dt750_355.F31_VarAumVal30Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod31() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod31Column), dt750_355.F31_VarAumCod31Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod31Column), Value, dt750_355.F31_VarAumCod31Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal31() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal31Column), dt750_355.F31_VarAumVal31Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal31Column), Value, dt750_355.F31_VarAumVal31Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal31(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal31Column), dt750_355.F31_VarAumVal31Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod32() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod32Column), dt750_355.F31_VarAumCod32Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod32Column), Value, dt750_355.F31_VarAumCod32Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal32() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal32Column), dt750_355.F31_VarAumVal32Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal32Column), Value, dt750_355.F31_VarAumVal32Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal32(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal32Column), dt750_355.F31_VarAumVal32Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod33() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod33Column), dt750_355.F31_VarAumCod33Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod33Column), Value, dt750_355.F31_VarAumCod33Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal33() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal33Column), dt750_355.F31_VarAumVal33Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal33Column), Value, dt750_355.F31_VarAumVal33Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal33(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal33Column), dt750_355.F31_VarAumVal33Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod34() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod34Column), dt750_355.F31_VarAumCod34Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod34Column), Value, dt750_355.F31_VarAumCod34Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal34() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal34Column), dt750_355.F31_VarAumVal34Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal34Column), Value, dt750_355.F31_VarAumVal34Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal34(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal34Column), dt750_355.F31_VarAumVal34Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod35() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod35Column), dt750_355.F31_VarAumCod35Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod35Column), Value, dt750_355.F31_VarAumCod35Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal35() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal35Column), dt750_355.F31_VarAumVal35Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal35Column), Value, dt750_355.F31_VarAumVal35Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal35(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal35Column), dt750_355.F31_VarAumVal35Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod39() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod39Column), dt750_355.F31_VarAumCod39Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod39Column), Value, dt750_355.F31_VarAumCod39Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal39() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal39Column), dt750_355.F31_VarAumVal39Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal39Column), Value, dt750_355.F31_VarAumVal39Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal39(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal39Column), dt750_355.F31_VarAumVal39Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod42() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod42Column), dt750_355.F31_VarAumCod42Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod42Column), Value, dt750_355.F31_VarAumCod42Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal42() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal42Column), dt750_355.F31_VarAumVal42Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal42Column), Value, dt750_355.F31_VarAumVal42Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal42(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal42Column), dt750_355.F31_VarAumVal42Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod43() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod43Column), dt750_355.F31_VarAumCod43Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod43Column), Value, dt750_355.F31_VarAumCod43Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal43() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal43Column), dt750_355.F31_VarAumVal43Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal43Column), Value, dt750_355.F31_VarAumVal43Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal43(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal43Column), dt750_355.F31_VarAumVal43Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod44() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod44Column), dt750_355.F31_VarAumCod44Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod44Column), Value, dt750_355.F31_VarAumCod44Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal44() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal44Column), dt750_355.F31_VarAumVal44Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal44Column), Value, dt750_355.F31_VarAumVal44Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal44(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal44Column), dt750_355.F31_VarAumVal44Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod45() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod45Column), dt750_355.F31_VarAumCod45Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod45Column), Value, dt750_355.F31_VarAumCod45Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal45() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal45Column), dt750_355.F31_VarAumVal45Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal45Column), Value, dt750_355.F31_VarAumVal45Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal45(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal45Column), dt750_355.F31_VarAumVal45Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod46() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod46Column), dt750_355.F31_VarAumCod46Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod46Column), Value, dt750_355.F31_VarAumCod46Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal46() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal46Column), dt750_355.F31_VarAumVal46Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal46Column), Value, dt750_355.F31_VarAumVal46Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal46(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal46Column), dt750_355.F31_VarAumVal46Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_355
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named Row class of _750_355 table.
    '''</summary>
    Partial Public Class _750_355Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property F31_VarAumVal41() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal41Column), Me.dt750_355.F31_VarAumVal41Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F31_VarAumVal41Column), value, Me.dt750_355.F31_VarAumVal41Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F31_VarAumVal41(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal41Column), Me.dt750_355.F31_VarAumVal41Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F31_VarAumCod51() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F31_VarAumCod51Column), Me.dt750_355.F31_VarAumCod51Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F31_VarAumCod51Column), value, Me.dt750_355.F31_VarAumCod51Column.ColumnName)
            End Set
        End Property
        
        Public Property F31_VarAumVal51() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal51Column), Me.dt750_355.F31_VarAumVal51Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F31_VarAumVal51Column), value, Me.dt750_355.F31_VarAumVal51Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F31_VarAumVal51(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal51Column), Me.dt750_355.F31_VarAumVal51Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F31_VarAumCod70() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F31_VarAumCod70Column), Me.dt750_355.F31_VarAumCod70Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F31_VarAumCod70Column), value, Me.dt750_355.F31_VarAumCod70Column.ColumnName)
            End Set
        End Property
        
        Public Property F31_VarAumVal70() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal70Column), Me.dt750_355.F31_VarAumVal70Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F31_VarAumVal70Column), value, Me.dt750_355.F31_VarAumVal70Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F31_VarAumVal70(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal70Column), Me.dt750_355.F31_VarAumVal70Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F31_VarAumCod71() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F31_VarAumCod71Column), Me.dt750_355.F31_VarAumCod71Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F31_VarAumCod71Column), value, Me.dt750_355.F31_VarAumCod71Column.ColumnName)
            End Set
        End Property
        
        Public Property F31_VarAumVal71() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal71Column), Me.dt750_355.F31_VarAumVal71Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F31_VarAumVal71Column), value, Me.dt750_355.F31_VarAumVal71Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F31_VarAumVal71(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F31_VarAumVal71Column), Me.dt750_355.F31_VarAumVal71Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F55_VarDimCod51() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod51Column), Me.dt750_355.F55_VarDimCod51Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod51Column), value, Me.dt750_355.F55_VarDimCod51Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal51() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal51Column), Me.dt750_355.F55_VarDimVal51Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal51Column), value, Me.dt750_355.F55_VarDimVal51Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F55_VarDimVal51(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal51Column), Me.dt750_355.F55_VarDimVal51Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F55_VarDimCod91() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod91Column), Me.dt750_355.F55_VarDimCod91Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod91Column), value, Me.dt750_355.F55_VarDimCod91Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal91() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal91Column), Me.dt750_355.F55_VarDimVal91Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal91Column), value, Me.dt750_355.F55_VarDimVal91Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F55_VarDimVal91(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal91Column), Me.dt750_355.F55_VarDimVal91Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F55_VarDimCod92() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod92Column), Me.dt750_355.F55_VarDimCod92Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod92Column), value, Me.dt750_355.F55_VarDimCod92Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal92() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal92Column), Me.dt750_355.F55_VarDimVal92Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal92Column), value, Me.dt750_355.F55_VarDimVal92Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F55_VarDimVal92(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal92Column), Me.dt750_355.F55_VarDimVal92Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F55_VarDimCod93() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod93Column), Me.dt750_355.F55_VarDimCod93Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod93Column), value, Me.dt750_355.F55_VarDimCod93Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal93() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal93Column), Me.dt750_355.F55_VarDimVal93Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal93Column), value, Me.dt750_355.F55_VarDimVal93Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F55_VarDimVal93(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal93Column), Me.dt750_355.F55_VarDimVal93Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F55_VarDimCod94() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod94Column), Me.dt750_355.F55_VarDimCod94Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod94Column), value, Me.dt750_355.F55_VarDimCod94Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal94() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal94Column), Me.dt750_355.F55_VarDimVal94Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal94Column), value, Me.dt750_355.F55_VarDimVal94Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property F55_VarDimVal94(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal94Column), Me.dt750_355.F55_VarDimVal94Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(Me.dt750_355.Sys_IdentityColumn), Me.dt750_355.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.Sys_IdentityColumn), value, Me.dt750_355.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_ProcessId() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(Me.dt750_355.Sys_ProcessIdColumn), Me.dt750_355.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.Sys_ProcessIdColumn), value, Me.dt750_355.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_UserNumber() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(Me.dt750_355.Sys_UserNumberColumn), Me.dt750_355.Sys_UserNumberColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_355.Sys_UserNumberColumn), value, Me.dt750_355.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
