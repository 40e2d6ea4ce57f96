Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase
    Partial Public Class _IMP_280DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds the whole schema of this table: it adds every column in a fixed order, then
        ''' adds the key constraint. Columns.Add gives each column bridator ordinal in call order.
        ''' Moving, inserting or removing a column shifts the index of every column after it,
        ''' which breaks any code that reads this table by position. The constraint at the end
        ''' must come last, because a constraint can only be built from columns already in this
        ''' table's Columns collection.
        ''' </summary>
        Private Sub InitClass()

            ' The third constructor argument is the column expression. Passing Nothing, as
            ' every column here does, makes each column a plain stored value.
            ' MappingType.Element writes each column as a child element when the table is
            ' serialized to XML.
            dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, MappingType.Element)
            ' For string columns, MaxLength is enforced on assignment. Setting a value longer
            ' than the limit throws ArgumentException, and the value is not truncated.
            ' Changing a limit here changes which values the table accepts.
            dcFLAG.MaxLength = 1
            Me.Columns.Add(dcFLAG)
            ' DatVar holds at most 6 characters and OraVar at most 4. The table enforces only
            ' the length, not the content.
            dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, MappingType.Element)
            dcDatVar.MaxLength = 6
            Me.Columns.Add(dcDatVar)
            dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, MappingType.Element)
            dcOraVar.MaxLength = 4
            Me.Columns.Add(dcOraVar)
            dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Me.Columns.Add(dcFlagEdit)
            ' This is the first of the three key columns. Bridator limit is 6 characters, while the
            ' other two key columns are limited to 3.
            dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(String), Nothing, MappingType.Element)
            dcChiavePadreDic.MaxLength = 6
            ' The "PK" extended property is only a marker that ADO.NET itself ignores. Only
            ' code that reads ExtendedProperties sees it. The uniqueness rule that ADO.NET
            ' enforces is the UniqueConstraint added at the end of this method, which also
            ' includes Sys_NumArc and Sys_Identity, and those two carry no marker here.
            dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiavePadreDic)
            dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(String), Nothing, MappingType.Element)
            dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiavePadreCustom)
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiaveCustom)
            dcForzaDati = New DataColumn("ForzaDati", GetType(String), Nothing, MappingType.Element)
            dcForzaDati.MaxLength = 1
            Me.Columns.Add(dcForzaDati)
            ' The Long columns store 64-bit whole numbers with no fractional part. They accept
            ' DBNull, so a row can leave any of them empty. Code reading them must check for
            ' DBNull before converting.
            dcPlusv_Rateizz = New DataColumn("Plusv_Rateizz", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcPlusv_Rateizz)
            dcPlusv_NoRateizz = New DataColumn("Plusv_NoRateizz", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcPlusv_NoRateizz)
            dcComp95c5_Es = New DataColumn("Comp95c5_Es", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp95c5_Es)
            dcComp95c5NoSoc_Es = New DataColumn("Comp95c5NoSoc_Es", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp95c5NoSoc_Es)
            dcSpeseMan = New DataColumn("SpeseMan", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcSpeseMan)
            dcSpeseMan_Es = New DataColumn("SpeseMan_Es", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcSpeseMan_Es)
            dcComp95c5Prof_Es = New DataColumn("Comp95c5Prof_Es", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp95c5Prof_Es)
            dcComp95c5NoSocCo_Es = New DataColumn("Comp95c5NoSocCo_Es", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp95c5NoSocCo_Es)
            dcSpeTrasf = New DataColumn("SpeTrasf", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcSpeTrasf)
            dcImpIndirEsCorr = New DataColumn("ImpIndirEsCorr", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpIndirEsCorr)
            dcIMU_IRAP_Ded = New DataColumn("IMU_IRAP_Ded", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcIMU_IRAP_Ded)
            dcDedAuto = New DataColumn("DedAuto", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcDedAuto)
            dcCostiEsCorr = New DataColumn("CostiEsCorr", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcCostiEsCorr)
            dcDivInded = New DataColumn("DivInded", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcDivInded)
            dcDivBlackList_Ind = New DataColumn("DivBlackList_Ind", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcDivBlackList_Ind)
            dcInd_RicAltro = New DataColumn("Ind_RicAltro", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcInd_RicAltro)
            dcInd_RicRemTit = New DataColumn("Ind_RicRemTit", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcInd_RicRemTit)
            dcIntPass_Ind = New DataColumn("IntPass_Ind", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcIntPass_Ind)
            dcSpRappr = New DataColumn("SpRappr", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcSpRappr)
            dcRicaviLettF = New DataColumn("RicaviLettF", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcRicaviLettF)
            dcAltriProvRic = New DataColumn("AltriProvRic", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltriProvRic)
            dcIncrLavInt = New DataColumn("IncrLavInt", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcIncrLavInt)
            dcEsistArt93c5 = New DataColumn("EsistArt93c5", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcEsistArt93c5)
            dcAltreEsInizUltra = New DataColumn("AltreEsInizUltra", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltreEsInizUltra)
            dcRimFinArt93c5 = New DataColumn("RimFinArt93c5", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcRimFinArt93c5)
            dcAltreRimFinUltra = New DataColumn("AltreRimFinUltra", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltreRimFinUltra)
            dcRicAggioFisso = New DataColumn("RicAggioFisso", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcRicAggioFisso)
            dcEsIniAggFisso = New DataColumn("EsIniAggFisso", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcEsIniAggFisso)
            dcRimFinAggFisso = New DataColumn("RimFinAggFisso", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcRimFinAggFisso)
            dcCostiAggFisso = New DataColumn("CostiAggFisso", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcCostiAggFisso)
            dcCostiMatPrime = New DataColumn("CostiMatPrime", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcCostiMatPrime)
            dcAltriCompPosImp = New DataColumn("AltriCompPosImp", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltriCompPosImp)
            dcCostiProdServ = New DataColumn("CostiProdServ", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcCostiProdServ)
            dcAltroSpAcqServ = New DataColumn("AltroSpAcqServ", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltroSpAcqServ)
            dcAltriCostiServ = New DataColumn("AltriCostiServ", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltriCostiServ)
            dcLeasingBeniMob = New DataColumn("LeasingBeniMob", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcLeasingBeniMob)
            dcGodBMobNoFin = New DataColumn("GodBMobNoFin", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcGodBMobNoFin)
            dcLeaOltreDurata = New DataColumn("LeaOltreDurata", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcLeaOltreDurata)
            dcAltriCostiGodBeni = New DataColumn("AltriCostiGodBeni", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltriCostiGodBeni)
            dcAltreSpProfEst = New DataColumn("AltreSpProfEst", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltreSpProfEst)
            dcAltreSpCoCoCo = New DataColumn("AltreSpCoCoCo", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltreSpCoCoCo)
            dcAltreSpP_Terzi = New DataColumn("AltreSpP_Terzi", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltreSpP_Terzi)
            dcAltreSpLavDip = New DataColumn("AltreSpLavDip", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltreSpLavDip)
            dcSpBeni516Euro = New DataColumn("SpBeni516Euro", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcSpBeni516Euro)
            dcAmmBeniStrum = New DataColumn("AmmBeniStrum", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAmmBeniStrum)
            dcAltreQuoteAmm = New DataColumn("AltreQuoteAmm", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltreQuoteAmm)
            dcAccantonamenti = New DataColumn("Accantonamenti", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAccantonamenti)
            dcAbRivisteGiornali = New DataColumn("AbRivisteGiornali", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAbRivisteGiornali)
            dcAltriOneriGest = New DataColumn("AltriOneriGest", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltriOneriGest)
            dcAssSoloLavoro = New DataColumn("AssSoloLavoro", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAssSoloLavoro)
            dcAltriCompNeg = New DataColumn("AltriCompNeg", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltriCompNeg)
            dcAltroGestFin = New DataColumn("AltroGestFin", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltroGestFin)
            dcAltriIntOneriFin = New DataColumn("AltriIntOneriFin", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltriIntOneriFin)
            dcBeniLocNoFin = New DataColumn("BeniLocNoFin", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcBeniLocNoFin)
            dcBeniLocFin = New DataColumn("BeniLocFin", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcBeniLocFin)
            dcAltriBeniStrum = New DataColumn("AltriBeniStrum", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltriBeniStrum)
            dcContrAmmSoci = New DataColumn("ContrAmmSoci", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcContrAmmSoci)
            dcCanoniB_Strum = New DataColumn("CanoniB_Strum", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcCanoniB_Strum)
            dcRicavi = New DataColumn("Ricavi", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcRicavi)
            dcAltriProv = New DataColumn("AltriProv", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltriProv)
            dcAltriProvPosTot = New DataColumn("AltriProvPosTot", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltriProvPosTot)
            dcEsIniOpere = New DataColumn("EsIniOpere", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcEsIniOpere)
            dcRimFinOpere = New DataColumn("RimFinOpere", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcRimFinOpere)
            dcEsIniMerci_Tot = New DataColumn("EsIniMerci_Tot", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcEsIniMerci_Tot)
            dcRimFinMerci_Tot = New DataColumn("RimFinMerci_Tot", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcRimFinMerci_Tot)
            ' Despite the "Calc" suffix, and like the "_Tot" and total columns such as
            ' Quadratura and Reddito, this column has no expression. The table never computes
            ' bridator value: whatever is assigned is what is stored. Changing a source column does
            ' not update it.
            dcSpeAcqServiziCalc = New DataColumn("SpeAcqServiziCalc", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcSpeAcqServiziCalc)
            dcEsIniMerci_Min = New DataColumn("EsIniMerci_Min", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcEsIniMerci_Min)
            dcRimFinMerci_Min = New DataColumn("RimFinMerci_Min", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcRimFinMerci_Min)
            dcAltriCostiServCalc = New DataColumn("AltriCostiServCalc", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltriCostiServCalc)
            dcCostoGodi = New DataColumn("CostoGodi", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcCostoGodi)
            dcSpeseLavDip = New DataColumn("SpeseLavDip", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcSpeseLavDip)
            dcQuoAmmSpe = New DataColumn("QuoAmmSpe", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcQuoAmmSpe)
            dcAccantonamenti_Tot = New DataColumn("Accantonamenti_Tot", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAccantonamenti_Tot)
            dcAccantonamenti_Ind = New DataColumn("Accantonamenti_Ind", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAccantonamenti_Ind)
            dcOneriDiversi = New DataColumn("OneriDiversi", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcOneriDiversi)
            dcGestioneFinCalc = New DataColumn("GestioneFinCalc", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcGestioneFinCalc)
            dcInteressiFinCalc = New DataColumn("InteressiFinCalc", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcInteressiFinCalc)
            dcValBeniStr = New DataColumn("ValBeniStr", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcValBeniStr)
            dcQuadratura = New DataColumn("Quadratura", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcQuadratura)
            dcReddito = New DataColumn("Reddito", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcReddito)
            dcTerFabbImpo = New DataColumn("TerFabbImpo", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcTerFabbImpo)
            ' Flag columns paired with an amount, such as TerFabbImpo_Flag, PerdCredDed_Flag
            ' and IntPass_Ind_Flag, are Int16 and accept DBNull. Assigning a value outside the
            ' Int16 range fails.
            dcTerFabbImpo_Flag = New DataColumn("TerFabbImpo_Flag", GetType(Short), Nothing, MappingType.Element)
            Me.Columns.Add(dcTerFabbImpo_Flag)
            dcPerdCreditiDed = New DataColumn("PerdCreditiDed", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcPerdCreditiDed)
            dcPerdCredDed_Flag = New DataColumn("PerdCredDed_Flag", GetType(Short), Nothing, MappingType.Element)
            Me.Columns.Add(dcPerdCredDed_Flag)
            dcAltriCompPosDaRed = New DataColumn("AltriCompPosDaRed", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltriCompPosDaRed)
            dcAltriCompNegDaRed = New DataColumn("AltriCompNegDaRed", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltriCompNegDaRed)
            dcErogLibDaContab = New DataColumn("ErogLibDaContab", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcErogLibDaContab)
            dcErogLibInded = New DataColumn("ErogLibInded", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcErogLibInded)
            dcErogLibDed = New DataColumn("ErogLibDed", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcErogLibDed)
            dcIntPass_Ind_Flag = New DataColumn("IntPass_Ind_Flag", GetType(Short), Nothing, MappingType.Element)
            Me.Columns.Add(dcIntPass_Ind_Flag)
            dcEsIniBeniDistrutti = New DataColumn("EsIniBeniDistrutti", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcEsIniBeniDistrutti)
            dcBeniDistrAggio = New DataColumn("BeniDistrAggio", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcBeniDistrAggio)
            dcMaggiorazioni = New DataColumn("Maggiorazioni", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcMaggiorazioni)
            dcTrasferimenti = New DataColumn("Trasferimenti", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcTrasferimenti)
            dcMinusvalenzeF23 = New DataColumn("MinusvalenzeF23", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcMinusvalenzeF23)
            dcAccTFRFondi = New DataColumn("AccTFRFondi", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAccTFRFondi)
            ' EsenteIva is a one-character string, unlike the numeric Int16 flag columns
            ' above. Values assigned here must be strings of at most one character.
            dcEsenteIva = New DataColumn("EsenteIva", GetType(String), Nothing, MappingType.Element)
            dcEsenteIva.MaxLength = 1
            Me.Columns.Add(dcEsenteIva)
            dcVolAff = New DataColumn("VolAff", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcVolAff)
            dcAltreOp = New DataColumn("AltreOp", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltreOp)
            dcIva = New DataColumn("Iva", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcIva)
            dcIvaDiCuiAnniPrec = New DataColumn("IvaDiCuiAnniPrec", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcIvaDiCuiAnniPrec)
            dcIvaDiCuiAnnoCorr = New DataColumn("IvaDiCuiAnnoCorr", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcIvaDiCuiAnnoCorr)
            dcIvaIntrattenimento = New DataColumn("IvaIntrattenimento", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcIvaIntrattenimento)
            dcAltraIva = New DataColumn("AltraIva", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcAltraIva)
            dcF32_StudiB = New DataColumn("F32_StudiB", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcF32_StudiB)
            dcF35_StudiC = New DataColumn("F35_StudiC", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcF35_StudiC)
            dcSplitPayment = New DataColumn("SplitPayment", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcSplitPayment)
            dcIntCanoniImm_Tot = New DataColumn("IntCanoniImm_Tot", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcIntCanoniImm_Tot)
            dcIntCanoniMat_Tot = New DataColumn("IntCanoniMat_Tot", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcIntCanoniMat_Tot)
            dcIntCanoniImm_Ded = New DataColumn("IntCanoniImm_Ded", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcIntCanoniImm_Ded)
            dcIntCanoniMat_Ded = New DataColumn("IntCanoniMat_Ded", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcIntCanoniMat_Ded)
            dcTotCompPosNeg = New DataColumn("TotCompPosNeg", GetType(Long), Nothing, MappingType.Element)
            Me.Columns.Add(dcTotCompPosNeg)
            ' Sys_NumArc is part of the unique key, so it cannot be null once the constraint
            ' is in place. Bridator limit is 5 characters.
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, MappingType.Element)
            dcSys_NumArc.MaxLength = 5
            Me.Columns.Add(dcSys_NumArc)
            ' Sys_Identity is numbered inside this table instance by ADO.NET, starting at 1
            ' and rising by 1. The first three rows added without a value get 1, 2, 3. Because
            ' it is part of the unique key, the three business keys plus Sys_NumArc may repeat
            ' across rows, as long as this number differs.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Int32), Nothing, MappingType.Element)
            ' AutoIncrement needs a non-null integer column, and the key constraint requires
            ' it to be non-null as well. Keep AllowDBNull False if the numbering settings
            ' change.
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(dcSys_Identity)
            ' Sys_NumDic has no default and does not allow nulls. A new row must have it set
            ' before Rows.Add, or NoNullAllowedException is thrown.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Int32), Nothing, MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            Me.Columns.Add(dcSys_NumDic)

            ' Because the last argument is True, this constraint also becomes the table's
            ' PrimaryKey. ADO.NET then sets AllowDBNull to False on all five columns, so a row
            ' with DBNull in any of them is rejected when it is added. The three ChiaveXxx
            ' columns can be null only until this line runs. Uniqueness covers the combination
            ' of the five values, not each column alone. Example: two rows with ChiavePadreDic
            ' "000001", ChiavePadreCustom "001", ChiaveCustom "001" and Sys_NumArc "00001" are
            ' both accepted if their Sys_Identity values are 1 and 2. A row that repeats all
            ' five values throws ConstraintException. Rows.Find on this table takes the five
            ' values in this column order. String comparison follows the table's CaseSensitive
            ' setting, which is False by default, so keys that differ only in letter case
            ' count as equal.
            Me.Constraints.Add(New UniqueConstraint("UqcIMP_280", New DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcSys_NumArc, Me.dcSys_Identity}, True))


        End Sub

        ''' <summary>
        ''' Each Column property returns the DataColumn instance created in InitClass. It is
        ''' Nothing until InitClass has run. Using these properties instead of the name strings
        ''' keeps callers on the same column objects that the constraint refers to.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        ''' <summary>
        ''' This is one of the five columns in the table's primary key. Renaming or removing it
        ''' also requires changing the constraint at the end of InitClass.
        ''' </summary>
        Public ReadOnly Property ChiavePadreDicColumn() As DataColumn
            Get
                Return dcChiavePadreDic
            End Get
        End Property

        ''' <summary>
        ''' This is part of the primary key. It is limited to 3 characters and cannot be null
        ''' once the constraint is in place.
        ''' </summary>
        Public ReadOnly Property ChiavePadreCustomColumn() As DataColumn
            Get
                Return dcChiavePadreCustom
            End Get
        End Property

        ''' <summary>
        ''' This is part of the primary key. It is limited to 3 characters and cannot be null
        ''' once the constraint is in place.
        ''' </summary>
        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property ForzaDatiColumn() As DataColumn
            Get
                Return dcForzaDati
            End Get
        End Property

        Public ReadOnly Property Plusv_RateizzColumn() As DataColumn
            Get
                Return dcPlusv_Rateizz
            End Get
        End Property

        Public ReadOnly Property Plusv_NoRateizzColumn() As DataColumn
            Get
                Return dcPlusv_NoRateizz
            End Get
        End Property

        Public ReadOnly Property Comp95c5_EsColumn() As DataColumn
            Get
                Return dcComp95c5_Es
            End Get
        End Property

        Public ReadOnly Property Comp95c5NoSoc_EsColumn() As DataColumn
            Get
                Return dcComp95c5NoSoc_Es
            End Get
        End Property

        Public ReadOnly Property SpeseManColumn() As DataColumn
            Get
                Return dcSpeseMan
            End Get
        End Property

        Public ReadOnly Property SpeseMan_EsColumn() As DataColumn
            Get
                Return dcSpeseMan_Es
            End Get
        End Property

        Public ReadOnly Property Comp95c5Prof_EsColumn() As DataColumn
            Get
                Return dcComp95c5Prof_Es
            End Get
        End Property

        Public ReadOnly Property Comp95c5NoSocCo_EsColumn() As DataColumn
            Get
                Return dcComp95c5NoSocCo_Es
            End Get
        End Property

        Public ReadOnly Property SpeTrasfColumn() As DataColumn
            Get
                Return dcSpeTrasf
            End Get
        End Property

        Public ReadOnly Property ImpIndirEsCorrColumn() As DataColumn
            Get
                Return dcImpIndirEsCorr
            End Get
        End Property

        Public ReadOnly Property IMU_IRAP_DedColumn() As DataColumn
            Get
                Return dcIMU_IRAP_Ded
            End Get
        End Property

        Public ReadOnly Property DedAutoColumn() As DataColumn
            Get
                Return dcDedAuto
            End Get
        End Property

        Public ReadOnly Property CostiEsCorrColumn() As DataColumn
            Get
                Return dcCostiEsCorr
            End Get
        End Property

        Public ReadOnly Property DivIndedColumn() As DataColumn
            Get
                Return dcDivInded
            End Get
        End Property

        Public ReadOnly Property DivBlackList_IndColumn() As DataColumn
            Get
                Return dcDivBlackList_Ind
            End Get
        End Property

        Public ReadOnly Property Ind_RicAltroColumn() As DataColumn
            Get
                Return dcInd_RicAltro
            End Get
        End Property

        Public ReadOnly Property Ind_RicRemTitColumn() As DataColumn
            Get
                Return dcInd_RicRemTit
            End Get
        End Property

        Public ReadOnly Property IntPass_IndColumn() As DataColumn
            Get
                Return dcIntPass_Ind
            End Get
        End Property

        Public ReadOnly Property SpRapprColumn() As DataColumn
            Get
                Return dcSpRappr
            End Get
        End Property

        Public ReadOnly Property RicaviLettFColumn() As DataColumn
            Get
                Return dcRicaviLettF
            End Get
        End Property

        Public ReadOnly Property AltriProvRicColumn() As DataColumn
            Get
                Return dcAltriProvRic
            End Get
        End Property

        Public ReadOnly Property IncrLavIntColumn() As DataColumn
            Get
                Return dcIncrLavInt
            End Get
        End Property

        Public ReadOnly Property EsistArt93c5Column() As DataColumn
            Get
                Return dcEsistArt93c5
            End Get
        End Property

        Public ReadOnly Property AltreEsInizUltraColumn() As DataColumn
            Get
                Return dcAltreEsInizUltra
            End Get
        End Property

        Public ReadOnly Property RimFinArt93c5Column() As DataColumn
            Get
                Return dcRimFinArt93c5
            End Get
        End Property

        Public ReadOnly Property AltreRimFinUltraColumn() As DataColumn
            Get
                Return dcAltreRimFinUltra
            End Get
        End Property

        Public ReadOnly Property RicAggioFissoColumn() As DataColumn
            Get
                Return dcRicAggioFisso
            End Get
        End Property

        Public ReadOnly Property EsIniAggFissoColumn() As DataColumn
            Get
                Return dcEsIniAggFisso
            End Get
        End Property

        Public ReadOnly Property RimFinAggFissoColumn() As DataColumn
            Get
                Return dcRimFinAggFisso
            End Get
        End Property

        Public ReadOnly Property CostiAggFissoColumn() As DataColumn
            Get
                Return dcCostiAggFisso
            End Get
        End Property

        Public ReadOnly Property CostiMatPrimeColumn() As DataColumn
            Get
                Return dcCostiMatPrime
            End Get
        End Property

        Public ReadOnly Property AltriCompPosImpColumn() As DataColumn
            Get
                Return dcAltriCompPosImp
            End Get
        End Property

        Public ReadOnly Property CostiProdServColumn() As DataColumn
            Get
                Return dcCostiProdServ
            End Get
        End Property

        Public ReadOnly Property AltroSpAcqServColumn() As DataColumn
            Get
                Return dcAltroSpAcqServ
            End Get
        End Property

        Public ReadOnly Property AltriCostiServColumn() As DataColumn
            Get
                Return dcAltriCostiServ
            End Get
        End Property

        Public ReadOnly Property LeasingBeniMobColumn() As DataColumn
            Get
                Return dcLeasingBeniMob
            End Get
        End Property

        Public ReadOnly Property GodBMobNoFinColumn() As DataColumn
            Get
                Return dcGodBMobNoFin
            End Get
        End Property

        Public ReadOnly Property LeaOltreDurataColumn() As DataColumn
            Get
                Return dcLeaOltreDurata
            End Get
        End Property

        Public ReadOnly Property AltriCostiGodBeniColumn() As DataColumn
            Get
                Return dcAltriCostiGodBeni
            End Get
        End Property

        Public ReadOnly Property AltreSpProfEstColumn() As DataColumn
            Get
                Return dcAltreSpProfEst
            End Get
        End Property

        Public ReadOnly Property AltreSpCoCoCoColumn() As DataColumn
            Get
                Return dcAltreSpCoCoCo
            End Get
        End Property

    End Class

End Class
