Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_001DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds the whole schema in one pass. Each Columns.Add fixes that column's ordinal, so
        ''' the order of the Add calls is the column order that index-based access and positional
        ''' loads (such as LoadDataRow or ItemArray) rely on. Inserting or moving a column shifts
        ''' every ordinal after it.
        ''' </summary>
        Private Sub InitClass()
            ' The expression argument is Nothing, so no column here is computed. Element mapping
            ' makes each column a child element when the table is written to XML. Apart from
            ' Sys_Identity, every column keeps the default AllowDBNull = True, so readers must
            ' expect DBNull in any of them.
            dcFLAG = New System.Data.DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            ' MaxLength is checked when a value is assigned. A string longer than the limit is
            ' rejected, not cut down, so here anything beyond one character fails on assignment.
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            dcDatVar = New System.Data.DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
            dcOraVar = New System.Data.DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
            dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
            dcKeyDic = New System.Data.DataColumn("KeyDic", GetType(String), Nothing, System.Data.MappingType.Element)
            dcKeyDic.MaxLength = 6
            ' The "PK" entry is only a tag in the column's ExtendedProperties. DataTable enforces
            ' nothing from it: no uniqueness and no non-null rule follow from this line. The only
            ' key the table enforces is the constraint added at the end of InitClass.
            dcKeyDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyDic)
            dcKeyRagSoc = New System.Data.DataColumn("KeyRagSoc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcKeyRagSoc.MaxLength = 40
            dcKeyRagSoc.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyRagSoc)
            dcKeyCodFis = New System.Data.DataColumn("KeyCodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcKeyCodFis.MaxLength = 17
            dcKeyCodFis.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyCodFis)
            dcSubIns = New System.Data.DataColumn("SubIns", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSubIns.MaxLength = 1
            MyBase.Columns.Add(dcSubIns)
            dcCodAnag = New System.Data.DataColumn("CodAnag", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodAnag.MaxLength = 12
            dcCodAnag.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCodAnag)
            ' Short columns have no MaxLength and accept -32768 to 32767. A wider numeric value
            ' fails on conversion when it is assigned. With Option Strict Off the compiler lets
            ' such assignments through, so the failure shows up only at run time.
            dcTipoDich = New System.Data.DataColumn("TipoDich", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcTipoDich.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcTipoDich)
            dcPrgTipoDichRed = New System.Data.DataColumn("PrgTipoDichRed", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcPrgTipoDichRed.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcPrgTipoDichRed)
            dcReddIrap = New System.Data.DataColumn("ReddIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcReddIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcReddIrap)
            dcPrgTipoDichIrap = New System.Data.DataColumn("PrgTipoDichIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcPrgTipoDichIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcPrgTipoDichIrap)
            dcTipoDichSemp770 = New System.Data.DataColumn("TipoDichSemp770", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcTipoDichSemp770.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcTipoDichSemp770)
            dcCorrIntParz770 = New System.Data.DataColumn("CorrIntParz770", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCorrIntParz770.MaxLength = 1
            dcCorrIntParz770.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCorrIntParz770)
            dcTipoDichIrap = New System.Data.DataColumn("TipoDichIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcTipoDichIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcTipoDichIrap)
            dcTipoDichCNM = New System.Data.DataColumn("TipoDichCNM", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcTipoDichCNM.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcTipoDichCNM)
            ' The period bounds are kept as 8-character strings, not dates. Comparisons and sorts
            ' on them are textual, and the column performs no check on what the characters are.
            dcIniPer = New System.Data.DataColumn("IniPer", GetType(String), Nothing, System.Data.MappingType.Element)
            dcIniPer.MaxLength = 8
            dcIniPer.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcIniPer)
            dcFinPer = New System.Data.DataColumn("FinPer", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFinPer.MaxLength = 8
            dcFinPer.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcFinPer)
            dcSimulazione = New System.Data.DataColumn("Simulazione", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSimulazione.MaxLength = 1
            dcSimulazione.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcSimulazione)
            dcPrgTipoDichCNM = New System.Data.DataColumn("PrgTipoDichCNM", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcPrgTipoDichCNM.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcPrgTipoDichCNM)
            dcFisDiv = New System.Data.DataColumn("FisDiv", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFisDiv)
            ' CodFis allows 16 characters, while KeyCodFis above allows 17. A 17-character value
            ' cannot be copied from one to the other without being rejected.
            dcCodFis = New System.Data.DataColumn("CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodFis.MaxLength = 16
            MyBase.Columns.Add(dcCodFis)
            dcParIva = New System.Data.DataColumn("ParIva", GetType(String), Nothing, System.Data.MappingType.Element)
            dcParIva.MaxLength = 11
            MyBase.Columns.Add(dcParIva)
            dcTelefono = New System.Data.DataColumn("Telefono", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTelefono.MaxLength = 14
            MyBase.Columns.Add(dcTelefono)
            dcFax = New System.Data.DataColumn("Fax", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFax.MaxLength = 14
            MyBase.Columns.Add(dcFax)
            dcNumRegImp = New System.Data.DataColumn("NumRegImp", GetType(String), Nothing, System.Data.MappingType.Element)
            dcNumRegImp.MaxLength = 16
            MyBase.Columns.Add(dcNumRegImp)
            dcAliIres = New System.Data.DataColumn("AliIres", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAliIres)
            dcAliIrap = New System.Data.DataColumn("AliIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAliIrap)
            dcCognome = New System.Data.DataColumn("Cognome", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCognome.MaxLength = 20
            MyBase.Columns.Add(dcCognome)
            dcNome = New System.Data.DataColumn("Nome", GetType(String), Nothing, System.Data.MappingType.Element)
            dcNome.MaxLength = 20
            MyBase.Columns.Add(dcNome)
            dcCittad = New System.Data.DataColumn("Cittad", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCittad.MaxLength = 3
            MyBase.Columns.Add(dcCittad)
            dcDatNas = New System.Data.DataColumn("DatNas", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDatNas.MaxLength = 8
            MyBase.Columns.Add(dcDatNas)
            dcSesso = New System.Data.DataColumn("Sesso", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSesso.MaxLength = 1
            MyBase.Columns.Add(dcSesso)
            dcCodComNas = New System.Data.DataColumn("CodComNas", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodComNas.MaxLength = 4
            MyBase.Columns.Add(dcCodComNas)
            dcComNas = New System.Data.DataColumn("ComNas", GetType(String), Nothing, System.Data.MappingType.Element)
            dcComNas.MaxLength = 28
            MyBase.Columns.Add(dcComNas)
            dcProNas = New System.Data.DataColumn("ProNas", GetType(String), Nothing, System.Data.MappingType.Element)
            dcProNas.MaxLength = 2
            MyBase.Columns.Add(dcProNas)
            dcSigla = New System.Data.DataColumn("Sigla", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSigla.MaxLength = 24
            MyBase.Columns.Add(dcSigla)
            dcStaEst = New System.Data.DataColumn("StaEst", GetType(String), Nothing, System.Data.MappingType.Element)
            dcStaEst.MaxLength = 25
            MyBase.Columns.Add(dcStaEst)
            dcCodEst = New System.Data.DataColumn("CodEst", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodEst.MaxLength = 3
            MyBase.Columns.Add(dcCodEst)
            dcFisEst = New System.Data.DataColumn("FisEst", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFisEst.MaxLength = 20
            MyBase.Columns.Add(dcFisEst)
            dcRagSoc = New System.Data.DataColumn("RagSoc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcRagSoc.MaxLength = 60
            MyBase.Columns.Add(dcRagSoc)
            dcCodComFis = New System.Data.DataColumn("CodComFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodComFis.MaxLength = 4
            MyBase.Columns.Add(dcCodComFis)
            dcComFis = New System.Data.DataColumn("ComFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcComFis.MaxLength = 28
            MyBase.Columns.Add(dcComFis)
            dcProFis = New System.Data.DataColumn("ProFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcProFis.MaxLength = 2
            MyBase.Columns.Add(dcProFis)
            dcIndFis = New System.Data.DataColumn("IndFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcIndFis.MaxLength = 35
            MyBase.Columns.Add(dcIndFis)
            dcCapFis = New System.Data.DataColumn("CapFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCapFis.MaxLength = 5
            MyBase.Columns.Add(dcCapFis)
            dcCodComFor = New System.Data.DataColumn("CodComFor", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodComFor.MaxLength = 4
            MyBase.Columns.Add(dcCodComFor)
            dcComFor = New System.Data.DataColumn("ComFor", GetType(String), Nothing, System.Data.MappingType.Element)
            dcComFor.MaxLength = 28
            MyBase.Columns.Add(dcComFor)
            dcProFor = New System.Data.DataColumn("ProFor", GetType(String), Nothing, System.Data.MappingType.Element)
            dcProFor.MaxLength = 2
            MyBase.Columns.Add(dcProFor)
            dcIndFor = New System.Data.DataColumn("IndFor", GetType(String), Nothing, System.Data.MappingType.Element)
            dcIndFor.MaxLength = 35
            MyBase.Columns.Add(dcIndFor)
            dcCapFor = New System.Data.DataColumn("CapFor", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCapFor.MaxLength = 5
            MyBase.Columns.Add(dcCapFor)
            dcRifConv = New System.Data.DataColumn("RifConv", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRifConv)
            dcCalcAliIres = New System.Data.DataColumn("CalcAliIres", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcAliIres)
            ' The IRES_2_n columns are added before IRES_1_n, and the same order is used for
            ' Ali_2_n and Ali_1_n below. Any positional reading of these blocks depends on that
            ' order. No precision or scale is set, so the table stores Decimal values exactly as
            ' assigned and never rounds them.
            dcIRES_2_1 = New System.Data.DataColumn("IRES_2_1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIRES_2_1)
            dcIRES_2_2 = New System.Data.DataColumn("IRES_2_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIRES_2_2)
            dcIRES_2_3 = New System.Data.DataColumn("IRES_2_3", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIRES_2_3)
            dcIRES_2_4 = New System.Data.DataColumn("IRES_2_4", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIRES_2_4)
            dcIRES_2_5 = New System.Data.DataColumn("IRES_2_5", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIRES_2_5)
            dcIRES_2_6 = New System.Data.DataColumn("IRES_2_6", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIRES_2_6)
            dcIRES_1_1 = New System.Data.DataColumn("IRES_1_1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIRES_1_1)
            dcIRES_1_2 = New System.Data.DataColumn("IRES_1_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIRES_1_2)
            dcIRES_1_3 = New System.Data.DataColumn("IRES_1_3", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIRES_1_3)
            dcIRES_1_4 = New System.Data.DataColumn("IRES_1_4", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIRES_1_4)
            dcIRES_1_5 = New System.Data.DataColumn("IRES_1_5", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIRES_1_5)
            dcIRES_1_6 = New System.Data.DataColumn("IRES_1_6", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIRES_1_6)
            dcCalcAliIrap = New System.Data.DataColumn("CalcAliIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcAliIrap)
            ' The Ali block mirrors the IRES block: six Decimal columns in the 2_n set, then six
            ' in the 1_n set. Adding a column to one block without the other breaks that symmetry
            ' for any code that walks them in parallel.
            dcAli_2_1 = New System.Data.DataColumn("Ali_2_1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAli_2_1)
            dcAli_2_2 = New System.Data.DataColumn("Ali_2_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAli_2_2)
            dcAli_2_3 = New System.Data.DataColumn("Ali_2_3", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAli_2_3)
            dcAli_2_4 = New System.Data.DataColumn("Ali_2_4", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAli_2_4)
            dcAli_2_5 = New System.Data.DataColumn("Ali_2_5", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAli_2_5)
            dcAli_2_6 = New System.Data.DataColumn("Ali_2_6", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAli_2_6)
            dcAli_1_1 = New System.Data.DataColumn("Ali_1_1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAli_1_1)
            dcAli_1_2 = New System.Data.DataColumn("Ali_1_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAli_1_2)
            dcAli_1_3 = New System.Data.DataColumn("Ali_1_3", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAli_1_3)
            dcAli_1_4 = New System.Data.DataColumn("Ali_1_4", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAli_1_4)
            dcAli_1_5 = New System.Data.DataColumn("Ali_1_5", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAli_1_5)
            dcAli_1_6 = New System.Data.DataColumn("Ali_1_6", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAli_1_6)
            dcLiqFall = New System.Data.DataColumn("LiqFall", GetType(String), Nothing, System.Data.MappingType.Element)
            dcLiqFall.MaxLength = 1
            MyBase.Columns.Add(dcLiqFall)
            dcCodif = New System.Data.DataColumn("Codif", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodif.MaxLength = 6
            MyBase.Columns.Add(dcCodif)
            dcDesAt = New System.Data.DataColumn("DesAt", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDesAt.MaxLength = 60
            MyBase.Columns.Add(dcDesAt)
            dcTassazione = New System.Data.DataColumn("Tassazione", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTassazione)
            dcTrasparenza = New System.Data.DataColumn("Trasparenza", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTrasparenza.MaxLength = 1
            MyBase.Columns.Add(dcTrasparenza)
            dcGeneraScCont = New System.Data.DataColumn("GeneraScCont", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcGeneraScCont)
            dcTassCons = New System.Data.DataColumn("TassCons", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTassCons.MaxLength = 1
            MyBase.Columns.Add(dcTassCons)
            dcTrust = New System.Data.DataColumn("Trust", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTrust.MaxLength = 1
            MyBase.Columns.Add(dcTrust)
            dcRegimeSIIQ = New System.Data.DataColumn("RegimeSIIQ", GetType(String), Nothing, System.Data.MappingType.Element)
            dcRegimeSIIQ.MaxLength = 1
            MyBase.Columns.Add(dcRegimeSIIQ)
            dcFlagIAnnoFisc = New System.Data.DataColumn("FlagIAnnoFisc", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFlagIAnnoFisc)
            dcFlagIAnnoDed = New System.Data.DataColumn("FlagIAnnoDed", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFlagIAnnoDed)
            dcRicStorico = New System.Data.DataColumn("RicStorico", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRicStorico)
            dcCalcIres = New System.Data.DataColumn("CalcIres", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcIres)
            dcCalcIrap = New System.Data.DataColumn("CalcIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcIrap)
            dcEMail = New System.Data.DataColumn("EMail", GetType(String), Nothing, System.Data.MappingType.Element)
            dcEMail.MaxLength = 50
            MyBase.Columns.Add(dcEMail)
            dcNonInviareMail = New System.Data.DataColumn("NonInviareMail", GetType(String), Nothing, System.Data.MappingType.Element)
            dcNonInviareMail.MaxLength = 1
            MyBase.Columns.Add(dcNonInviareMail)
            dcMailInviata = New System.Data.DataColumn("MailInviata", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMailInviata.MaxLength = 1
            MyBase.Columns.Add(dcMailInviata)
            dcAttCess = New System.Data.DataColumn("AttCess", GetType(String), Nothing, System.Data.MappingType.Element)
            dcAttCess.MaxLength = 1
            MyBase.Columns.Add(dcAttCess)
            dcCodReg = New System.Data.DataColumn("CodReg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodReg.MaxLength = 2
            MyBase.Columns.Add(dcCodReg)
            dcCodAtt = New System.Data.DataColumn("CodAtt", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodAtt.MaxLength = 5
            MyBase.Columns.Add(dcCodAtt)
            dcDesAtt = New System.Data.DataColumn("DesAtt", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDesAtt.MaxLength = 60
            MyBase.Columns.Add(dcDesAtt)
            dcTipoCont = New System.Data.DataColumn("TipoCont", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoCont)
            dcImpCon = New System.Data.DataColumn("ImpCon", GetType(String), Nothing, System.Data.MappingType.Element)
            dcImpCon.MaxLength = 1
            MyBase.Columns.Add(dcImpCon)
            dcStatoDiv = New System.Data.DataColumn("StatoDiv", GetType(Short), Nothing, System.Data.MappingType.Element)
            ' StatoDiv carries the same metadata-only "PK" tag as the key-like columns near the
            ' top, even though it sits among ordinary data columns. Code that collects tagged
            ' columns will include it.
            dcStatoDiv.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcStatoDiv)
            dcStatoPF = New System.Data.DataColumn("StatoPF", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoPF)
            dcRegione = New System.Data.DataColumn("Regione", GetType(String), Nothing, System.Data.MappingType.Element)
            dcRegione.MaxLength = 40
            MyBase.Columns.Add(dcRegione)
            dcCalcDispIrap = New System.Data.DataColumn("CalcDispIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcDispIrap)
            dcCodSog = New System.Data.DataColumn("CodSog", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCodSog)
            dcDispIrap = New System.Data.DataColumn("DispIrap", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDispIrap.MaxLength = 6
            MyBase.Columns.Add(dcDispIrap)
            dcSituaz = New System.Data.DataColumn("Situaz", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSituaz.MaxLength = 1
            MyBase.Columns.Add(dcSituaz)
            dcNatura = New System.Data.DataColumn("Natura", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNatura)
            ' Each ...Old column has the same type and length as bridator current counterpart (CodReg
            ' 2, Regione 40, ImpCon 1, CodAtt 5, DesAtt 60, CalcDispIrap Short, CodSog Short,
            ' DispIrap 6). Changing one length without the other lets a value that fits one column
            ' be rejected by bridator pair.
            dcCodRegOld = New System.Data.DataColumn("CodRegOld", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodRegOld.MaxLength = 2
            MyBase.Columns.Add(dcCodRegOld)
            dcRegioneOld = New System.Data.DataColumn("RegioneOld", GetType(String), Nothing, System.Data.MappingType.Element)
            dcRegioneOld.MaxLength = 40
            MyBase.Columns.Add(dcRegioneOld)
            dcImpConOld = New System.Data.DataColumn("ImpConOld", GetType(String), Nothing, System.Data.MappingType.Element)
            dcImpConOld.MaxLength = 1
            MyBase.Columns.Add(dcImpConOld)
            dcCodAttOld = New System.Data.DataColumn("CodAttOld", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodAttOld.MaxLength = 5
            MyBase.Columns.Add(dcCodAttOld)
            dcDesAttOld = New System.Data.DataColumn("DesAttOld", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDesAttOld.MaxLength = 60
            MyBase.Columns.Add(dcDesAttOld)
            dcCalcDispIrapOld = New System.Data.DataColumn("CalcDispIrapOld", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcDispIrapOld)
            dcCodSogOld = New System.Data.DataColumn("CodSogOld", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCodSogOld)
            dcDispIrapOld = New System.Data.DataColumn("DispIrapOld", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDispIrapOld.MaxLength = 6
            MyBase.Columns.Add(dcDispIrapOld)
            dcEditCampiCol = New System.Data.DataColumn("EditCampiCol", GetType(String), Nothing, System.Data.MappingType.Element)
            dcEditCampiCol.MaxLength = 1
            MyBase.Columns.Add(dcEditCampiCol)
            dcVariazioneCodFis = New System.Data.DataColumn("VariazioneCodFis", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVariazioneCodFis)
            dcStatoDivPost = New System.Data.DataColumn("StatoDivPost", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoDivPost)
            dcSocInCorso = New System.Data.DataColumn("SocInCorso", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSocInCorso.MaxLength = 1
            MyBase.Columns.Add(dcSocInCorso)
            dcMaggiorazioneIres = New System.Data.DataColumn("MaggiorazioneIres", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMaggiorazioneIres.MaxLength = 1
            MyBase.Columns.Add(dcMaggiorazioneIres)
            dcMaggiIresAnnoPrec = New System.Data.DataColumn("MaggiIresAnnoPrec", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMaggiIresAnnoPrec.MaxLength = 1
            MyBase.Columns.Add(dcMaggiIresAnnoPrec)
            dcCollImmobiliDis = New System.Data.DataColumn("CollImmobiliDis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCollImmobiliDis.MaxLength = 1
            MyBase.Columns.Add(dcCollImmobiliDis)
            dcMailInviataRiep = New System.Data.DataColumn("MailInviataRiep", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMailInviataRiep.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataRiep)
            dcNonResidente = New System.Data.DataColumn("NonResidente", GetType(String), Nothing, System.Data.MappingType.Element)
            dcNonResidente.MaxLength = 1
            MyBase.Columns.Add(dcNonResidente)
            dcStabOrg = New System.Data.DataColumn("StabOrg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcStabOrg.MaxLength = 1
            MyBase.Columns.Add(dcStabOrg)
            dcImpresaSociale = New System.Data.DataColumn("ImpresaSociale", GetType(String), Nothing, System.Data.MappingType.Element)
            dcImpresaSociale.MaxLength = 1
            MyBase.Columns.Add(dcImpresaSociale)
            dcCodCafCassFisc = New System.Data.DataColumn("CodCafCassFisc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodCafCassFisc.MaxLength = 3
            MyBase.Columns.Add(dcCodCafCassFisc)
            dcAddIRES = New System.Data.DataColumn("AddIRES", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAddIRES)
            dcContMagg = New System.Data.DataColumn("ContMagg", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcContMagg)
            dcAddIRESNew = New System.Data.DataColumn("AddIRESNew", GetType(String), Nothing, System.Data.MappingType.Element)
            dcAddIRESNew.MaxLength = 1
            MyBase.Columns.Add(dcAddIRESNew)
            dcNoContPrimaNota = New System.Data.DataColumn("NoContPrimaNota", GetType(String), Nothing, System.Data.MappingType.Element)
            dcNoContPrimaNota.MaxLength = 1
            MyBase.Columns.Add(dcNoContPrimaNota)
            ' Sys_NumArc is the second half of the enforced key, but it carries no "PK" tag. Code
            ' that builds keys only from the tagged columns will not include it.
            dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 5
            MyBase.Columns.Add(dcSys_NumArc)
            ' This is the only column that disallows DBNull and the only one with generated
            ' values.
            dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            ' The counter lives in this DataTable instance. It starts at the seed for each new
            ' table and advances by the step for each added row, so the first three rows added to
            ' an empty table get 1, 2 and 3. These values are not guaranteed to match any database
            ' identity.
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            ' This must come after both columns have been added, because a UniqueConstraint can
            ' only cover columns that already belong to the table. The last argument True makes it
            ' the table's primary key. As a result, KeyDic and Sys_NumArc no longer accept DBNull.
            ' Adding a second row with the same KeyDic and Sys_NumArc pair fails with a
            ' ConstraintException. Rows.Find takes the two values in this order: first KeyDic,
            ' then Sys_NumArc. A table can hold only one primary key, so adding another
            ' primary-key constraint will fail.
            MyBase.Constraints.Add(New System.Data.UniqueConstraint("UqcIMP_001", New System.Data.DataColumn() {dcKeyDic, dcSys_NumArc}, True))
        End Sub

        ''' <summary>
        ''' Each accessor returns the same DataColumn instance held in Columns, not a copy. Changing
        ''' a property such as MaxLength through it changes the table itself. The backing fields are
        ''' set only in InitClass, so before InitClass runs these accessors return Nothing.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property

        ''' <summary>
        ''' KeyDic is the one tagged column that is also part of the enforced primary key. The other
        ''' tagged columns get no uniqueness check at all.
        ''' </summary>
        Public ReadOnly Property KeyDicColumn() As System.Data.DataColumn
            Get
                Return Me.dcKeyDic
            End Get
        End Property

        Public ReadOnly Property KeyRagSocColumn() As System.Data.DataColumn
            Get
                Return Me.dcKeyRagSoc
            End Get
        End Property

        Public ReadOnly Property KeyCodFisColumn() As System.Data.DataColumn
            Get
                Return Me.dcKeyCodFis
            End Get
        End Property

        Public ReadOnly Property SubInsColumn() As System.Data.DataColumn
            Get
                Return Me.dcSubIns
            End Get
        End Property

        Public ReadOnly Property CodAnagColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodAnag
            End Get
        End Property

        ''' <summary>
        ''' The Short-typed accessors from here on return columns whose values must be read with
        ''' DBNull in mind. Only the two primary-key columns and Sys_Identity are guaranteed to be
        ''' non-null.
        ''' </summary>
        Public ReadOnly Property TipoDichColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoDich
            End Get
        End Property

        Public ReadOnly Property PrgTipoDichRedColumn() As System.Data.DataColumn
            Get
                Return Me.dcPrgTipoDichRed
            End Get
        End Property

        Public ReadOnly Property ReddIrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcReddIrap
            End Get
        End Property

        Public ReadOnly Property PrgTipoDichIrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcPrgTipoDichIrap
            End Get
        End Property

        Public ReadOnly Property TipoDichSemp770Column() As System.Data.DataColumn
            Get
                Return Me.dcTipoDichSemp770
            End Get
        End Property

        Public ReadOnly Property CorrIntParz770Column() As System.Data.DataColumn
            Get
                Return Me.dcCorrIntParz770
            End Get
        End Property

        Public ReadOnly Property TipoDichIrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoDichIrap
            End Get
        End Property

        Public ReadOnly Property TipoDichCNMColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoDichCNM
            End Get
        End Property

    End Class

End Class
