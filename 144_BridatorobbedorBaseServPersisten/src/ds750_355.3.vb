Imports Bridator.framework.Base.Serv_DefBase.XmlFuncty
Imports System.Xml.Serialization

Partial Public Class ds750_355
   Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

#Region " Classi e Strutture differite "

#Region " _750_355DataTable "

   Partial Public Class _750_355DataTable
      Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
      Implements System.Collections.IEnumerable

    ''' <summary>
    ''' Builds the table's schema: every column with bridator type and length limit, the auto-numbered
    ''' identity and, last, the unique key. It runs on an empty table, so the key added at the end
    ''' cannot meet existing duplicates. Columns get their ordinals in the order they are added
    ''' here. Inserting, removing or reordering an Add shifts the ordinal of every later column, and
    ''' anything that reads or writes columns by index would then hit the wrong field. Each dc field
    ''' gets the same object that goes into Columns. If a column in the collection is replaced
    ''' without reassigning bridator field, the field points at a column that no longer belongs to the
    ''' table. Every column uses MappingType.Element, so WriteXml writes each one as a child element
    ''' of bridator row and leaves out columns holding DBNull. No column is given an expression, so no
    ''' value in this table is derived from another.
    ''' </summary>
    Private Sub InitClass()
        ' One-character string. A longer value is rejected, and an unset flag reads as DBNull
        ' rather than as an empty string.
        dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcFLAG.MaxLength = 1
        MyBase.Columns.Add(dcFLAG)
        ' First of the three key columns that carry the PK extended property. MaxLength 4 makes
        ' the table reject a longer string when it is assigned: "1234" is accepted and "12345"
        ' raises ArgumentException. The PK flag is metadata only. The table enforces nothing from
        ' it, and uniqueness comes from the constraint at the end. Extended properties are written
        ' into the schema that WriteXmlSchema produces.
        dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcChiavePadre.MaxLength = 4
        dcChiavePadre.ExtendedProperties.Add("PK", True)
        MyBase.Columns.Add(dcChiavePadre)
        ' The limit here is 3, one less than the other two key columns. A four-character value
        ' that fits ChiavePadre or ChiaveMov is rejected in ChiaveCustom.
        dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcChiaveCustom.MaxLength = 3
        dcChiaveCustom.ExtendedProperties.Add("PK", True)
        MyBase.Columns.Add(dcChiaveCustom)
        ' Same four-character limit as ChiavePadre, and the same PK metadata with no enforcement
        ' of bridator own.
        dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcChiaveMov.MaxLength = 4
        dcChiaveMov.ExtendedProperties.Add("PK", True)
        MyBase.Columns.Add(dcChiaveMov)
        ' The flag columns from here to AttEno are one-character strings with no default. Each is
        ' DBNull until set, so readers should test for DBNull before comparing the character.
        dcBarArt = New DataColumn("BarArt", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcBarArt.MaxLength = 1
        MyBase.Columns.Add(dcBarArt)
        dcAttAgr = New DataColumn("AttAgr", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcAttAgr.MaxLength = 1
        MyBase.Columns.Add(dcAttAgr)
        dcSocAgricola = New DataColumn("SocAgricola", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcSocAgricola.MaxLength = 1
        MyBase.Columns.Add(dcSocAgricola)
        dcAtt1094 = New DataColumn("Att1094", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcAtt1094.MaxLength = 1
        MyBase.Columns.Add(dcAtt1094)
        dcFontiRinno = New DataColumn("FontiRinno", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcFontiRinno.MaxLength = 1
        MyBase.Columns.Add(dcFontiRinno)
        dcAttEno = New DataColumn("AttEno", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcAttEno.MaxLength = 1
        MyBase.Columns.Add(dcAttEno)
        ' Six characters at most. A longer value is refused by the column, not cut to length.
        dcF1_Codif = New DataColumn("F1_Codif", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF1_Codif.MaxLength = 6
        MyBase.Columns.Add(dcF1_Codif)
        ' Int16 holds -32768 to 32767. Assigning 40000 fails instead of wrapping, so larger values
        ' need a wider type here first.
        dcF1_CausaEsclStudi = New DataColumn("F1_CausaEsclStudi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF1_CausaEsclStudi)
        ' The amount columns are Int64 with no default and no expression. Each is DBNull until
        ' set, which keeps "not filled" apart from zero. Casting a DBNull field straight to Long
        ' throws InvalidCastException, so sums over these columns must test for DBNull first.
        ' Int64 also accepts negative values; nothing in the table restricts the sign of any
        ' amount.
        dcF2_ImpScritCont = New DataColumn("F2_ImpScritCont", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF2_ImpScritCont)
        ' The F3 flags are one-character strings with no default, like the flags near the top of
        ' the table.
        dcF3_IAS = New DataColumn("F3_IAS", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF3_IAS.MaxLength = 1
        MyBase.Columns.Add(dcF3_IAS)
        dcF3_Rim = New DataColumn("F3_Rim", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF3_Rim.MaxLength = 1
        MyBase.Columns.Add(dcF3_Rim)
        dcF3_Ope = New DataColumn("F3_Ope", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF3_Ope.MaxLength = 1
        MyBase.Columns.Add(dcF3_Ope)
        dcF4_UtileEserc = New DataColumn("F4_UtileEserc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF4_UtileEserc)
        dcF5_PerditaEserc = New DataColumn("F5_PerditaEserc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF5_PerditaEserc)
        dcF6_CompPos_AmmortUni = New DataColumn("F6_CompPos_AmmortUni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF6_CompPos_AmmortUni)
        dcF6_CompPos_RettifUni = New DataColumn("F6_CompPos_RettifUni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF6_CompPos_RettifUni)
        dcF6_CompPos_AccantUni = New DataColumn("F6_CompPos_AccantUni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF6_CompPos_AccantUni)
        ' A total held as a plain value. The table does not derive it from any other column, so it
        ' goes stale if a related amount is changed and it is not rewritten.
        dcF6_CompPos_TotUnico = New DataColumn("F6_CompPos_TotUnico", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF6_CompPos_TotUnico)
        dcF7_PlusvAut_c1 = New DataColumn("F7_PlusvAut_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF7_PlusvAut_c1)
        dcF7_PlusvAut = New DataColumn("F7_PlusvAut", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF7_PlusvAut)
        dcF8_ContrAut = New DataColumn("F8_ContrAut", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF8_ContrAut)
        ' Stored total, not recomputed by the table.
        dcF9_RedDetTOT = New DataColumn("F9_RedDetTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF9_RedDetTOT)
        dcF10_ReddImmobiliTOT = New DataColumn("F10_ReddImmobiliTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF10_ReddImmobiliTOT)
        dcF11_SpeImmobili = New DataColumn("F11_SpeImmobili", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF11_SpeImmobili)
        dcF12_AdegParStudi = New DataColumn("F12_AdegParStudi", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF12_AdegParStudi)
        dcF12_RicNoAnnotati = New DataColumn("F12_RicNoAnnotati", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF12_RicNoAnnotati)
        dcF13_Rim92_92b_93_94 = New DataColumn("F13_Rim92_92b_93_94", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF13_Rim92_92b_93_94)
        dcF14_CompAmmNoCorr = New DataColumn("F14_CompAmmNoCorr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF14_CompAmmNoCorr)
        dcF15_IntArt_96_61 = New DataColumn("F15_IntArt_96_61", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF15_IntArt_96_61)
        ' Stored total; writing F15_IntArt_96_61 alone leaves it unchanged.
        dcF15_IntTOT = New DataColumn("F15_IntTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF15_IntTOT)
        dcF16_ImpIndedTOT = New DataColumn("F16_ImpIndedTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF16_ImpIndedTOT)
        dcF17_Oneri_c1 = New DataColumn("F17_Oneri_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF17_Oneri_c1)
        ' Stored total; F17_Oneri_c1 does not feed it automatically.
        dcF17_OneriTOT = New DataColumn("F17_OneriTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF17_OneriTOT)
        dcF18_SpeseArt164 = New DataColumn("F18_SpeseArt164", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF18_SpeseArt164)
        dcF19_MinusvNeg = New DataColumn("F19_MinusvNeg", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF19_MinusvNeg)
        ' Stored total, independent of F19_MinusvNeg in the table.
        dcF19_MinusvTOT = New DataColumn("F19_MinusvTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF19_MinusvTOT)
        dcF20_MinusvEsenti = New DataColumn("F20_MinusvEsenti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF20_MinusvEsenti)
        dcF21_AmmNoDed_c1 = New DataColumn("F21_AmmNoDed_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF21_AmmNoDed_c1)
        dcF21_AmmNoDed104 = New DataColumn("F21_AmmNoDed104", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF21_AmmNoDed104)
        ' Stored total; the two F21 columns above do not update it.
        dcF21_AmmNoDedTOT = New DataColumn("F21_AmmNoDedTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF21_AmmNoDedTOT)
        dcF23_SpeseRapp_c1 = New DataColumn("F23_SpeseRapp_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF23_SpeseRapp_c1)
        dcF23_SpeseRapp_c2 = New DataColumn("F23_SpeseRapp_c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF23_SpeseRapp_c2)
        ' Stored total; the two F23 columns above do not update it.
        dcF23_SpeseTOT = New DataColumn("F23_SpeseTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF23_SpeseTOT)
        dcF24_SpManutenzione = New DataColumn("F24_SpManutenzione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF24_SpManutenzione)
        dcF25_Art105_c1 = New DataColumn("F25_Art105_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF25_Art105_c1)
        dcF25_Art106_c2 = New DataColumn("F25_Art106_c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF25_Art106_c2)
        ' Stored total; the two F25 columns above do not update it.
        dcF25_AccSvalTOT = New DataColumn("F25_AccSvalTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF25_AccSvalTOT)
        dcF27_SpEccQuotaDed = New DataColumn("F27_SpEccQuotaDed", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF27_SpEccQuotaDed)
        dcF28_DiffCambiAum = New DataColumn("F28_DiffCambiAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF28_DiffCambiAum)
        dcF30_P_Rimanenza = New DataColumn("F30_P_Rimanenza", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF30_P_Rimanenza)
        dcF30_P_Opere = New DataColumn("F30_P_Opere", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF30_P_Opere)
        dcF30_P_Sede = New DataColumn("F30_P_Sede", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF30_P_Sede)
        ' Start of the F31 code/value pairs. Each pair is a two-character string code followed by
        ' bridator Int64 amount. The number in the names changes from pair to pair and has gaps. A code
        ' longer than two characters is rejected on assignment. The two columns of a pair are
        ' independent: nothing here ties a code to bridator value or requires one when the other is
        ' set, so a pair can be half filled.
        dcF31_VarAumCod01 = New DataColumn("F31_VarAumCod01", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod01.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod01)
        dcF31_VarAumVal01 = New DataColumn("F31_VarAumVal01", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal01)
        dcF31_VarAumCod03 = New DataColumn("F31_VarAumCod03", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod03.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod03)
        dcF31_VarAumVal03 = New DataColumn("F31_VarAumVal03", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal03)
        dcF31_VarAumCod04 = New DataColumn("F31_VarAumCod04", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod04.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod04)
        dcF31_VarAumVal04 = New DataColumn("F31_VarAumVal04", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal04)
        dcF31_VarAumCod05 = New DataColumn("F31_VarAumCod05", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod05.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod05)
        dcF31_VarAumVal05 = New DataColumn("F31_VarAumVal05", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal05)
        dcF31_VarAumCod06 = New DataColumn("F31_VarAumCod06", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod06.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod06)
        dcF31_VarAumVal06 = New DataColumn("F31_VarAumVal06", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal06)
        dcF31_VarAumCod07 = New DataColumn("F31_VarAumCod07", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod07.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod07)
        dcF31_VarAumVal07 = New DataColumn("F31_VarAumVal07", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal07)
        dcF31_VarAumCod08 = New DataColumn("F31_VarAumCod08", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod08.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod08)
        dcF31_VarAumVal08 = New DataColumn("F31_VarAumVal08", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal08)
        dcF31_VarAumCod10 = New DataColumn("F31_VarAumCod10", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod10.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod10)
        dcF31_VarAumVal10 = New DataColumn("F31_VarAumVal10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal10)
        dcF31_VarAumCod11 = New DataColumn("F31_VarAumCod11", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod11.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod11)
        dcF31_VarAumVal11 = New DataColumn("F31_VarAumVal11", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal11)
        dcF31_VarAumCod13 = New DataColumn("F31_VarAumCod13", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod13.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod13)
        dcF31_VarAumVal13 = New DataColumn("F31_VarAumVal13", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal13)
        dcF31_VarAumCod14 = New DataColumn("F31_VarAumCod14", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod14.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod14)
        dcF31_VarAumVal14 = New DataColumn("F31_VarAumVal14", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal14)
        dcF31_VarAumCod15 = New DataColumn("F31_VarAumCod15", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod15.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod15)
        dcF31_VarAumVal15 = New DataColumn("F31_VarAumVal15", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal15)
        dcF31_VarAumCod16 = New DataColumn("F31_VarAumCod16", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod16.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod16)
        dcF31_VarAumVal16 = New DataColumn("F31_VarAumVal16", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal16)
        dcF31_VarAumCod17 = New DataColumn("F31_VarAumCod17", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod17.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod17)
        dcF31_VarAumVal17 = New DataColumn("F31_VarAumVal17", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal17)
        dcF31_VarAumCod18 = New DataColumn("F31_VarAumCod18", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod18.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod18)
        dcF31_VarAumVal18 = New DataColumn("F31_VarAumVal18", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal18)
        dcF31_VarAumCod24 = New DataColumn("F31_VarAumCod24", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod24.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod24)
        dcF31_VarAumVal24 = New DataColumn("F31_VarAumVal24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal24)
        dcF31_VarAumCod25 = New DataColumn("F31_VarAumCod25", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod25.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod25)
        dcF31_VarAumVal25 = New DataColumn("F31_VarAumVal25", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal25)
        dcF31_VarAumCod29 = New DataColumn("F31_VarAumCod29", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod29.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod29)
        dcF31_VarAumVal29 = New DataColumn("F31_VarAumVal29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal29)
        dcF31_VarAumCod30 = New DataColumn("F31_VarAumCod30", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod30.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod30)
        dcF31_VarAumVal30 = New DataColumn("F31_VarAumVal30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal30)
        dcF31_VarAumCod31 = New DataColumn("F31_VarAumCod31", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod31.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod31)
        dcF31_VarAumVal31 = New DataColumn("F31_VarAumVal31", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal31)
        dcF31_VarAumCod32 = New DataColumn("F31_VarAumCod32", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod32.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod32)
        dcF31_VarAumVal32 = New DataColumn("F31_VarAumVal32", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal32)
        dcF31_VarAumCod33 = New DataColumn("F31_VarAumCod33", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod33.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod33)
        dcF31_VarAumVal33 = New DataColumn("F31_VarAumVal33", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal33)
        dcF31_VarAumCod34 = New DataColumn("F31_VarAumCod34", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod34.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod34)
        dcF31_VarAumVal34 = New DataColumn("F31_VarAumVal34", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal34)
        dcF31_VarAumCod35 = New DataColumn("F31_VarAumCod35", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod35.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod35)
        dcF31_VarAumVal35 = New DataColumn("F31_VarAumVal35", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal35)
        dcF31_VarAumCod39 = New DataColumn("F31_VarAumCod39", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod39.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod39)
        dcF31_VarAumVal39 = New DataColumn("F31_VarAumVal39", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal39)
        dcF31_VarAumCod42 = New DataColumn("F31_VarAumCod42", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod42.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod42)
        dcF31_VarAumVal42 = New DataColumn("F31_VarAumVal42", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal42)
        dcF31_VarAumCod43 = New DataColumn("F31_VarAumCod43", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod43.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod43)
        dcF31_VarAumVal43 = New DataColumn("F31_VarAumVal43", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal43)
        dcF31_VarAumCod44 = New DataColumn("F31_VarAumCod44", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod44.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod44)
        dcF31_VarAumVal44 = New DataColumn("F31_VarAumVal44", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal44)
        dcF31_VarAumCod45 = New DataColumn("F31_VarAumCod45", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod45.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod45)
        dcF31_VarAumVal45 = New DataColumn("F31_VarAumVal45", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal45)
        dcF31_VarAumCod46 = New DataColumn("F31_VarAumCod46", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod46.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod46)
        dcF31_VarAumVal46 = New DataColumn("F31_VarAumVal46", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal46)
        dcF31_VarAumCod47 = New DataColumn("F31_VarAumCod47", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod47.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod47)
        dcF31_VarAumVal47 = New DataColumn("F31_VarAumVal47", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal47)
        dcF31_VarAumCod52 = New DataColumn("F31_VarAumCod52", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod52.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod52)
        dcF31_VarAumVal52 = New DataColumn("F31_VarAumVal52", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal52)
        dcF31_VarAumCod56 = New DataColumn("F31_VarAumCod56", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod56.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod56)
        dcF31_VarAumVal56 = New DataColumn("F31_VarAumVal56", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal56)
        dcF31_VarAumCod57 = New DataColumn("F31_VarAumCod57", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod57.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod57)
        dcF31_VarAumVal57 = New DataColumn("F31_VarAumVal57", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal57)
        dcF31_VarAumCod58 = New DataColumn("F31_VarAumCod58", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod58.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod58)
        dcF31_VarAumVal58 = New DataColumn("F31_VarAumVal58", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal58)
        dcF31_VarAumCod59 = New DataColumn("F31_VarAumCod59", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod59.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod59)
        dcF31_VarAumVal59 = New DataColumn("F31_VarAumVal59", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal59)
        dcF31_VarAumCod62 = New DataColumn("F31_VarAumCod62", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod62.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod62)
        dcF31_VarAumVal62 = New DataColumn("F31_VarAumVal62", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal62)
        dcF31_VarAumCod63 = New DataColumn("F31_VarAumCod63", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod63.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod63)
        dcF31_VarAumVal63 = New DataColumn("F31_VarAumVal63", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal63)
        dcF31_VarAumCod66 = New DataColumn("F31_VarAumCod66", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod66.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod66)
        dcF31_VarAumVal66 = New DataColumn("F31_VarAumVal66", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal66)
        dcF31_VarAumCod67 = New DataColumn("F31_VarAumCod67", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod67.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod67)
        dcF31_VarAumVal67 = New DataColumn("F31_VarAumVal67", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal67)
        dcF31_VarAumCod68 = New DataColumn("F31_VarAumCod68", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod68.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod68)
        dcF31_VarAumVal68 = New DataColumn("F31_VarAumVal68", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal68)
        dcF31_VarAumCod69 = New DataColumn("F31_VarAumCod69", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod69.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod69)
        dcF31_VarAumVal69 = New DataColumn("F31_VarAumVal69", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal69)
        dcF31_VarAumCod99 = New DataColumn("F31_VarAumCod99", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod99.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod99)
        dcF31_VarAumVal99 = New DataColumn("F31_VarAumVal99", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal99)
        ' Stored like any other column. With no expression, it keeps whatever was last written
        ' even when the F31 pairs change, so anyone updating those pairs must also write this
        ' value.
        dcF31_AltreVarAumTOT = New DataColumn("F31_AltreVarAumTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_AltreVarAumTOT)
        ' Also stored, not computed. Nothing in the table keeps it in step with F31_AltreVarAumTOT
        ' or with the amounts above.
        dcF32_VarAumTOT = New DataColumn("F32_VarAumTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF32_VarAumTOT)
        dcF34_PlusvDim_c1 = New DataColumn("F34_PlusvDim_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF34_PlusvDim_c1)
        dcF34_PlusvDim = New DataColumn("F34_PlusvDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF34_PlusvDim)
        dcF35_ContrDim = New DataColumn("F35_ContrDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF35_ContrDim)
        dcF36_UtiPar = New DataColumn("F36_UtiPar", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF36_UtiPar)
        dcF37_PerdMarittUnico = New DataColumn("F37_PerdMarittUnico", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF37_PerdMarittUnico)
        dcF39_ProvImmNoStrum = New DataColumn("F39_ProvImmNoStrum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF39_ProvImmNoStrum)
        ' Stored total, with no expression behind it.
        dcF40_UtiCompTOT = New DataColumn("F40_UtiCompTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF40_UtiCompTOT)
        dcF43_SpRapprDedC1 = New DataColumn("F43_SpRapprDedC1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF43_SpRapprDedC1)
        dcF43_SpRapprDedC2 = New DataColumn("F43_SpRapprDedC2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF43_SpRapprDedC2)
        dcF43_SpRapprDedC4 = New DataColumn("F43_SpRapprDedC4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF43_SpRapprDedC4)
        dcF44_ProvNoCompUnico = New DataColumn("F44_ProvNoCompUnico", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF44_ProvNoCompUnico)
        dcF45_DiffCambiDim = New DataColumn("F45_DiffCambiDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF45_DiffCambiDim)
        dcF46_PlusvPartEs_Blac = New DataColumn("F46_PlusvPartEs_Blac", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF46_PlusvPartEs_Blac)
        dcF46_PlusvPartEs_Unic = New DataColumn("F46_PlusvPartEs_Unic", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF46_PlusvPartEs_Unic)
        dcF47_DivEsclusi_Black = New DataColumn("F47_DivEsclusi_Black", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF47_DivEsclusi_Black)
        dcF47_DivEsclusi_Unico = New DataColumn("F47_DivEsclusi_Unico", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF47_DivEsclusi_Unico)
        dcF48_UtiPrivUnico = New DataColumn("F48_UtiPrivUnico", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF48_UtiPrivUnico)
        dcF50_BonusCapEsente = New DataColumn("F50_BonusCapEsente", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_BonusCapEsente)
        dcF50_PatentBox_c2 = New DataColumn("F50_PatentBox_c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_PatentBox_c2)
        dcF50_EsenteDoc = New DataColumn("F50_EsenteDoc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_EsenteDoc)
        dcF50_EsenteImpSocC3 = New DataColumn("F50_EsenteImpSocC3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_EsenteImpSocC3)
        dcF50_EsenteNaviInt = New DataColumn("F50_EsenteNaviInt", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_EsenteNaviInt)
        dcF50_EsNaviIntPlus = New DataColumn("F50_EsNaviIntPlus", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_EsNaviIntPlus)
        dcF50_EsNaviPescaC5 = New DataColumn("F50_EsNaviPescaC5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_EsNaviPescaC5)
        ' Stored total. The F50 columns before it are separate values, and changing them leaves
        ' this one as it was.
        dcF50_ReddEsenteTOT = New DataColumn("F50_ReddEsenteTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_ReddEsenteTOT)
        dcF53_RimanenzaSC_SP = New DataColumn("F53_RimanenzaSC_SP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF53_RimanenzaSC_SP)
        ' Stored total, separate from F53_RimanenzaSC_SP.
        dcF53_CompNegTOT = New DataColumn("F53_CompNegTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF53_CompNegTOT)
        dcF54_RimanOp_SP_ENC = New DataColumn("F54_RimanOp_SP_ENC", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF54_RimanOp_SP_ENC)
        ' Start of the F55 code/value pairs, built like the F31 ones: a two-character code column
        ' followed by an Int64 amount. The table keeps no link between the two, and the numbering
        ' in the names has gaps.
        dcF55_VarDimCod01 = New DataColumn("F55_VarDimCod01", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod01.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod01)
        dcF55_VarDimVal01 = New DataColumn("F55_VarDimVal01", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal01)
        dcF55_VarDimCod02 = New DataColumn("F55_VarDimCod02", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod02.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod02)
        dcF55_VarDimVal02 = New DataColumn("F55_VarDimVal02", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal02)
        dcF55_VarDimCod03 = New DataColumn("F55_VarDimCod03", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod03.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod03)
        dcF55_VarDimVal03 = New DataColumn("F55_VarDimVal03", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal03)
        dcF55_VarDimCod04 = New DataColumn("F55_VarDimCod04", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod04.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod04)
        dcF55_VarDimVal04 = New DataColumn("F55_VarDimVal04", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal04)
        dcF55_VarDimCod05 = New DataColumn("F55_VarDimCod05", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod05.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod05)
        dcF55_VarDimVal05 = New DataColumn("F55_VarDimVal05", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal05)
        dcF55_VarDimCod06 = New DataColumn("F55_VarDimCod06", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod06.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod06)
        dcF55_VarDimVal06 = New DataColumn("F55_VarDimVal06", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal06)
        dcF55_VarDimCod08 = New DataColumn("F55_VarDimCod08", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod08.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod08)
        dcF55_VarDimVal08 = New DataColumn("F55_VarDimVal08", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal08)
        dcF55_VarDimCod09 = New DataColumn("F55_VarDimCod09", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod09.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod09)
        dcF55_VarDimVal09 = New DataColumn("F55_VarDimVal09", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal09)
        dcF55_VarDimCod12 = New DataColumn("F55_VarDimCod12", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod12.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod12)
        dcF55_VarDimVal12 = New DataColumn("F55_VarDimVal12", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal12)
        dcF55_VarDimCod14 = New DataColumn("F55_VarDimCod14", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod14.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod14)
        dcF55_VarDimVal14 = New DataColumn("F55_VarDimVal14", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal14)
        dcF55_VarDimCod15 = New DataColumn("F55_VarDimCod15", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod15.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod15)
        dcF55_VarDimVal15 = New DataColumn("F55_VarDimVal15", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal15)
        dcF55_VarDimCod16 = New DataColumn("F55_VarDimCod16", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod16.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod16)
        dcF55_VarDimVal16 = New DataColumn("F55_VarDimVal16", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal16)
        dcF55_VarDimCod17 = New DataColumn("F55_VarDimCod17", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod17.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod17)
        dcF55_VarDimVal17 = New DataColumn("F55_VarDimVal17", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal17)
        dcF55_VarDimCod21 = New DataColumn("F55_VarDimCod21", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod21.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod21)
        dcF55_VarDimVal21 = New DataColumn("F55_VarDimVal21", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal21)
        dcF55_VarDimCod22 = New DataColumn("F55_VarDimCod22", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod22.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod22)
        dcF55_VarDimVal22 = New DataColumn("F55_VarDimVal22", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal22)
        dcF55_VarDimCod24 = New DataColumn("F55_VarDimCod24", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod24.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod24)
        dcF55_VarDimVal24 = New DataColumn("F55_VarDimVal24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal24)
        dcF55_VarDimCod28 = New DataColumn("F55_VarDimCod28", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod28.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod28)
        dcF55_VarDimVal28 = New DataColumn("F55_VarDimVal28", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal28)
        dcF55_VarDimCod29 = New DataColumn("F55_VarDimCod29", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod29.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod29)
        dcF55_VarDimVal29 = New DataColumn("F55_VarDimVal29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal29)
        dcF55_VarDimCod30 = New DataColumn("F55_VarDimCod30", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod30.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod30)
        dcF55_VarDimVal30 = New DataColumn("F55_VarDimVal30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal30)
        dcF55_VarDimCod31 = New DataColumn("F55_VarDimCod31", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod31.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod31)
        dcF55_VarDimVal31 = New DataColumn("F55_VarDimVal31", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal31)
        dcF55_VarDimCod32 = New DataColumn("F55_VarDimCod32", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod32.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod32)
        dcF55_VarDimVal32 = New DataColumn("F55_VarDimVal32", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal32)
        dcF55_VarDimCod33 = New DataColumn("F55_VarDimCod33", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod33.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod33)
        dcF55_VarDimVal33 = New DataColumn("F55_VarDimVal33", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal33)
        dcF55_VarDimCod34 = New DataColumn("F55_VarDimCod34", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod34.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod34)
        dcF55_VarDimVal34 = New DataColumn("F55_VarDimVal34", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal34)
        dcF55_VarDimCod38 = New DataColumn("F55_VarDimCod38", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod38.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod38)
        dcF55_VarDimVal38 = New DataColumn("F55_VarDimVal38", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal38)
        dcF55_VarDimCod40 = New DataColumn("F55_VarDimCod40", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod40.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod40)
        dcF55_VarDimVal40 = New DataColumn("F55_VarDimVal40", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal40)
        dcF55_VarDimCod41 = New DataColumn("F55_VarDimCod41", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod41.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod41)
        dcF55_VarDimVal41 = New DataColumn("F55_VarDimVal41", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal41)
        dcF55_VarDimCod42 = New DataColumn("F55_VarDimCod42", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod42.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod42)
        dcF55_VarDimVal42 = New DataColumn("F55_VarDimVal42", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal42)
        dcF55_VarDimCod43 = New DataColumn("F55_VarDimCod43", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod43.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod43)
        dcF55_VarDimVal43 = New DataColumn("F55_VarDimVal43", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal43)
        dcF55_VarDimCod44 = New DataColumn("F55_VarDimCod44", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod44.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod44)
        dcF55_VarDimVal44 = New DataColumn("F55_VarDimVal44", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal44)
        dcF55_VarDimCod47 = New DataColumn("F55_VarDimCod47", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod47.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod47)
        dcF55_VarDimVal47 = New DataColumn("F55_VarDimVal47", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal47)
        dcF55_VarDimCod50 = New DataColumn("F55_VarDimCod50", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod50.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod50)
        dcF55_VarDimVal50 = New DataColumn("F55_VarDimVal50", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal50)
        dcF55_VarDimCod52 = New DataColumn("F55_VarDimCod52", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod52.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod52)
        dcF55_VarDimVal52 = New DataColumn("F55_VarDimVal52", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal52)
        dcF55_VarDimCod53 = New DataColumn("F55_VarDimCod53", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod53.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod53)
        dcF55_VarDimVal53 = New DataColumn("F55_VarDimVal53", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal53)
        dcF55_VarDimCod55 = New DataColumn("F55_VarDimCod55", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod55.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod55)
        dcF55_VarDimVal55 = New DataColumn("F55_VarDimVal55", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal55)
        dcF55_VarDimCod56 = New DataColumn("F55_VarDimCod56", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod56.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod56)
        dcF55_VarDimVal56 = New DataColumn("F55_VarDimVal56", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal56)
        dcF55_VarDimCod57 = New DataColumn("F55_VarDimCod57", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod57.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod57)
        dcF55_VarDimVal57 = New DataColumn("F55_VarDimVal57", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal57)
        dcF55_VarDimCod58 = New DataColumn("F55_VarDimCod58", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod58.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod58)
        dcF55_VarDimVal58 = New DataColumn("F55_VarDimVal58", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal58)
        dcF55_VarDimCod59 = New DataColumn("F55_VarDimCod59", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod59.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod59)
        dcF55_VarDimVal59 = New DataColumn("F55_VarDimVal59", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal59)
        dcF55_VarDimCod60 = New DataColumn("F55_VarDimCod60", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod60.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod60)
        dcF55_VarDimVal60 = New DataColumn("F55_VarDimVal60", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal60)
        dcF55_VarDimCod61 = New DataColumn("F55_VarDimCod61", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod61.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod61)
        dcF55_VarDimVal61 = New DataColumn("F55_VarDimVal61", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal61)
        dcF55_VarDimCod62 = New DataColumn("F55_VarDimCod62", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod62.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod62)
        dcF55_VarDimVal62 = New DataColumn("F55_VarDimVal62", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal62)
        dcF55_VarDimCod63 = New DataColumn("F55_VarDimCod63", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod63.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod63)
        dcF55_VarDimVal63 = New DataColumn("F55_VarDimVal63", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal63)
        dcF55_VarDimCod64 = New DataColumn("F55_VarDimCod64", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod64.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod64)
        dcF55_VarDimVal64 = New DataColumn("F55_VarDimVal64", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal64)
        dcF55_VarDimCod67 = New DataColumn("F55_VarDimCod67", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod67.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod67)
        dcF55_VarDimVal67 = New DataColumn("F55_VarDimVal67", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal67)
        dcF55_VarDimCod70 = New DataColumn("F55_VarDimCod70", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod70.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod70)
        dcF55_VarDimVal70 = New DataColumn("F55_VarDimVal70", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal70)
        dcF55_VarDimCod71 = New DataColumn("F55_VarDimCod71", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod71.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod71)
        dcF55_VarDimVal71 = New DataColumn("F55_VarDimVal71", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal71)
        dcF55_VarDimCod75 = New DataColumn("F55_VarDimCod75", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod75.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod75)
        dcF55_VarDimVal75 = New DataColumn("F55_VarDimVal75", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal75)
        dcF55_VarDimCod76 = New DataColumn("F55_VarDimCod76", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod76.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod76)
        dcF55_VarDimVal76 = New DataColumn("F55_VarDimVal76", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal76)
        dcF55_VarDimCod77 = New DataColumn("F55_VarDimCod77", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod77.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod77)
        dcF55_VarDimVal77 = New DataColumn("F55_VarDimVal77", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal77)
        dcF55_VarDimCod79 = New DataColumn("F55_VarDimCod79", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod79.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod79)
        dcF55_VarDimVal79 = New DataColumn("F55_VarDimVal79", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal79)
        dcF55_VarDimCod80 = New DataColumn("F55_VarDimCod80", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod80.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod80)
        dcF55_VarDimVal80 = New DataColumn("F55_VarDimVal80", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal80)
        dcF55_VarDimCod81 = New DataColumn("F55_VarDimCod81", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod81.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod81)
        dcF55_VarDimVal81 = New DataColumn("F55_VarDimVal81", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal81)
        dcF55_VarDimCod82 = New DataColumn("F55_VarDimCod82", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod82.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod82)
        dcF55_VarDimVal82 = New DataColumn("F55_VarDimVal82", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal82)
        dcF55_VarDimCod85 = New DataColumn("F55_VarDimCod85", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod85.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod85)
        dcF55_VarDimVal85 = New DataColumn("F55_VarDimVal85", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal85)
        dcF55_VarDimCod86 = New DataColumn("F55_VarDimCod86", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod86.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod86)
        dcF55_VarDimVal86 = New DataColumn("F55_VarDimVal86", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal86)
        dcF55_VarDimCod89 = New DataColumn("F55_VarDimCod89", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod89.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod89)
        dcF55_VarDimVal89 = New DataColumn("F55_VarDimVal89", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal89)
        dcF55_VarDimCod99 = New DataColumn("F55_VarDimCod99", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod99.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod99)
        dcF55_VarDimVal99 = New DataColumn("F55_VarDimVal99", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal99)
        ' A stored total. Changing an F55 pair does not change it; only an explicit write does.
        dcF55_AltreVarDimTOT = New DataColumn("F55_AltreVarDimTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_AltreVarDimTOT)
        ' Independent of F55_AltreVarDimTOT at the column level. Both must be written by whoever
        ' changes the amounts.
        dcF56_VarDimTOT = New DataColumn("F56_VarDimTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF56_VarDimTOT)
        dcF57_SommaAlg = New DataColumn("F57_SommaAlg", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF57_SommaAlg)
        dcF58_ReddPart_c3 = New DataColumn("F58_ReddPart_c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF58_ReddPart_c3)
        ' Stored total; F58_ReddPart_c3 does not feed it.
        dcF58_ReddPart_TOT = New DataColumn("F58_ReddPart_TOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF58_ReddPart_TOT)
        dcF59_PerdPart_TOT = New DataColumn("F59_PerdPart_TOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF59_PerdPart_TOT)
        dcF60_PerditeNoComp = New DataColumn("F60_PerditeNoComp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF60_PerditeNoComp)
        dcF60_ReddLordo_c2 = New DataColumn("F60_ReddLordo_c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF60_ReddLordo_c2)
        dcF61_ErogLib_c2 = New DataColumn("F61_ErogLib_c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF61_ErogLib_c2)
        dcF62_ProvEse_c2 = New DataColumn("F62_ProvEse_c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF62_ProvEse_c2)
        dcF63_ReddPerd_EncSpPf = New DataColumn("F63_ReddPerd_EncSpPf", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF63_ReddPerd_EncSpPf)
        dcF64_PerdPeriodoSP = New DataColumn("F64_PerdPeriodoSP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF64_PerdPeriodoSP)
        dcF64_PerdTrasfLim = New DataColumn("F64_PerdTrasfLim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF64_PerdTrasfLim)
        dcF64_PerdTrasfPiena = New DataColumn("F64_PerdTrasfPiena", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF64_PerdTrasfPiena)
        ' Stored total. The three F64 amounts before it are separate columns, and the table does
        ' not add them up.
        dcF64_PerdTrasf_TOT = New DataColumn("F64_PerdTrasf_TOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF64_PerdTrasf_TOT)
        dcF65_ACE_SP = New DataColumn("F65_ACE_SP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF65_ACE_SP)
        dcF66_Reddito_ENC_PF = New DataColumn("F66_Reddito_ENC_PF", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF66_Reddito_ENC_PF)
        ' Int16 like F1_CausaEsclStudi, so -32768 to 32767. The rest of the F130 block is strings
        ' with their own limits and Int64 amounts.
        dcF130_Art167 = New DataColumn("F130_Art167", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_Art167)
        ' Up to 20 characters; a longer string is rejected, not cut.
        dcF130_CodIdEst = New DataColumn("F130_CodIdEst", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF130_CodIdEst.MaxLength = 20
        MyBase.Columns.Add(dcF130_CodIdEst)
        ' Three characters at most.
        dcF130_CodEst = New DataColumn("F130_CodEst", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF130_CodEst.MaxLength = 3
        MyBase.Columns.Add(dcF130_CodEst)
        ' The five period columns are added from 5 down to 1. This fixes Periodo5 before Periodo1
        ' in the column list and in any ordinal-based read or copy.
        dcF130_Periodo5 = New DataColumn("F130_Periodo5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_Periodo5)
        dcF130_Periodo4 = New DataColumn("F130_Periodo4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_Periodo4)
        dcF130_Periodo3 = New DataColumn("F130_Periodo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_Periodo3)
        dcF130_Periodo2 = New DataColumn("F130_Periodo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_Periodo2)
        dcF130_Periodo1 = New DataColumn("F130_Periodo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_Periodo1)
        dcF130_PerdNetta = New DataColumn("F130_PerdNetta", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_PerdNetta)
        dcF130_PerdNettaRic = New DataColumn("F130_PerdNettaRic", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_PerdNettaRic)
        dcF130_ReddImp = New DataColumn("F130_ReddImp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_ReddImp)
        dcF130_PerdNettaRes = New DataColumn("F130_PerdNettaRes", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_PerdNettaRes)
        dcF130_PerdNettaResTr = New DataColumn("F130_PerdNettaResTr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_PerdNettaResTr)
        ' At most 16 characters; a longer string raises ArgumentException on assignment.
        dcF130_CodFis = New DataColumn("F130_CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF130_CodFis.MaxLength = 16
        MyBase.Columns.Add(dcF130_CodFis)
        ' These F31 pairs are added after the F130 block instead of among the other F31 pairs.
        ' Their ordinals therefore come after F130_CodFis, and code that walks columns in ordinal
        ' order meets them out of numeric sequence. Keeping them at the end leaves every earlier
        ' ordinal unchanged; moving them up would shift all the F55, F56 to F66 and F130 ordinals.
        dcF31_VarAumCod41 = New DataColumn("F31_VarAumCod41", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod41.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod41)
        dcF31_VarAumVal41 = New DataColumn("F31_VarAumVal41", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal41)
        dcF31_VarAumCod51 = New DataColumn("F31_VarAumCod51", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod51.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod51)
        dcF31_VarAumVal51 = New DataColumn("F31_VarAumVal51", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal51)
        dcF31_VarAumCod70 = New DataColumn("F31_VarAumCod70", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod70.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod70)
        dcF31_VarAumVal70 = New DataColumn("F31_VarAumVal70", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal70)
        dcF31_VarAumCod71 = New DataColumn("F31_VarAumCod71", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod71.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod71)
        dcF31_VarAumVal71 = New DataColumn("F31_VarAumVal71", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal71)
        ' As with the F31 pairs above, these F55 pairs sit after the F130 block, not in numeric
        ' order among the other F55 pairs. Their ordinals follow F31_VarAumVal71, and every column
        ' before them keeps bridator ordinal.
        dcF55_VarDimCod51 = New DataColumn("F55_VarDimCod51", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod51.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod51)
        dcF55_VarDimVal51 = New DataColumn("F55_VarDimVal51", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal51)
        dcF55_VarDimCod91 = New DataColumn("F55_VarDimCod91", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod91.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod91)
        dcF55_VarDimVal91 = New DataColumn("F55_VarDimVal91", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal91)
        dcF55_VarDimCod92 = New DataColumn("F55_VarDimCod92", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod92.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod92)
        dcF55_VarDimVal92 = New DataColumn("F55_VarDimVal92", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal92)
        dcF55_VarDimCod93 = New DataColumn("F55_VarDimCod93", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod93.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod93)
        dcF55_VarDimVal93 = New DataColumn("F55_VarDimVal93", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal93)
        dcF55_VarDimCod94 = New DataColumn("F55_VarDimCod94", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod94.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod94)
        dcF55_VarDimVal94 = New DataColumn("F55_VarDimVal94", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal94)
        ' The DataTable numbers Sys_Identity in memory. With seed 1 and step 1, the first row
        ' added gets 1, the second 2 and the tenth 10. AllowDBNull False means the column can
        ' never be empty; the auto-increment fills it when the row is created, so callers need not
        ' set it. The numbers are unique only within this table instance and have no part in the
        ' row's key, which is the five-column constraint at the end.
        dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
        dcSys_Identity.AllowDBNull = False
        dcSys_Identity.AutoIncrement = True
        dcSys_Identity.AutoIncrementSeed = 1
        dcSys_Identity.AutoIncrementStep = 1
        MyBase.Columns.Add(dcSys_Identity)
        ' Sys_ProcessId and Sys_UserNumber are created nullable here, but they stop accepting
        ' DBNull once the key at the end includes them. Together with the three Chiave columns,
        ' they let rows with the same three keys exist once per process and user pair in one
        ' table.
        dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcSys_ProcessId)
        dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcSys_UserNumber)
        ' Comes last because every column in the constraint must already be in Columns; placed
        ' above any of the five Adds, it would throw. Passing True makes these five columns the
        ' table's primary key. That also turns off AllowDBNull on each of them, so a row needs
        ' ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId and Sys_UserNumber set before it can
        ' be added, or the add fails. Only three of the columns carry the PK extended property,
        ' but uniqueness is checked on all five. Two rows with the same three Chiave values are
        ' accepted when process or user differ, and a repeat of all five throws
        ' ConstraintException. The string parts of the key compare according to the table's
        ' CaseSensitive setting, which is false unless the table or bridator DataSet changes it, so
        ' "ab" and "AB" count as the same key. Sys_Identity is not in the key and plays no part in
        ' uniqueness.
        MyBase.Constraints.Add(New UniqueConstraint("Uqc750_355", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcChiaveMov, dcSys_ProcessId, dcSys_UserNumber}, True))
    End Sub

   End Class

#End Region

#End Region

End Class
