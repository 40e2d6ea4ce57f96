Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
    Partial  Public Class _BIL_001DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Builds every column of the table, and the order of the Add calls sets each column's
        ''' ordinal: FLAG is 0, DatVar is 1, and so on. Inserting, removing or moving a column
        ''' shifts every later ordinal, which breaks any access by index. Each string column gets a
        ''' length limit, and assigning a longer string to a row raises an ArgumentException instead
        ''' of truncating. Numeric columns have no length check, only their type's range. The
        ''' Nothing argument means no column has an Expression, so no value is computed and every
        ''' value comes from the caller or from a load. MappingType.Element writes each column as a
        ''' child element in XML.
        ''' </summary>
        Private Sub InitClass()
            ' FLAG holds a single character. Assigning two or more characters throws.
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            ' DatVar holds at most 6 characters, unlike Var_Data, DatVarAmm and DatVarOmn, which
            ' hold 8. Values cannot move between them without conversion. The table does no date
            ' check: any 6 characters are accepted.
            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            ' OraVar is 4 characters, while Var_Ora, OraVarAmm and OraVarOmn are 6.
            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            ' FlagEdit holds a single character.
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            ' KeyDic holds at most 4 characters. It is the only one of the "PK"-tagged columns
            ' that the table actually keeps unique and non-null.
            Me.dcKeyDic = New DataColumn("KeyDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyDic.MaxLength = 4
            ' The "PK" extended property is only metadata. ADO.NET stores it without acting on it,
            ' so it neither makes a column unique nor forbids null. Only the constraint at the end
            ' of this method enforces a key.
            Me.dcKeyDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcKeyDic)
            ' KeyRagSoc is tagged "PK" but is not in the enforced key. At 40 characters it is
            ' shorter than Denom1 (60), so a 60-character Denom1 value does not fit here.
            Me.dcKeyRagSoc = New DataColumn("KeyRagSoc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyRagSoc.MaxLength = 40
            Me.dcKeyRagSoc.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcKeyRagSoc)
            ' KeyCodFis allows 17 characters, one more than CodFis, ProfCF and every CodFis*
            ' officer column (16 each). A value valid here can therefore be rejected by any of
            ' those.
            Me.dcKeyCodFis = New DataColumn("KeyCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyCodFis.MaxLength = 17
            Me.dcKeyCodFis.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcKeyCodFis)
            ' TipoSoc is Int16, so only -32,768 to 32,767 can be stored. Bridator "PK" tag does not
            ' stop it from being null.
            Me.dcTipoSoc = New DataColumn("TipoSoc", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.dcTipoSoc.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcTipoSoc)
            ' ParIva is 11 characters and CodFis 16. Both are text, so leading zeros survive.
            Me.dcParIva = New DataColumn("ParIva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcParIva.MaxLength = 11
            MyBase.Columns.Add(Me.dcParIva)
            Me.dcCodFis = New DataColumn("CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFis.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFis)
            ' SubIns holds a single character.
            Me.dcSubIns = New DataColumn("SubIns", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSubIns.MaxLength = 1
            MyBase.Columns.Add(Me.dcSubIns)
            ' Denom1 is 60 characters, like Filler01, DescrAtt, DenomCapo, DenGruppoSoc and
            ' DesUfficio.
            Me.dcDenom1 = New DataColumn("Denom1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDenom1.MaxLength = 60
            MyBase.Columns.Add(Me.dcDenom1)
            Me.dcFiller01 = New DataColumn("Filler01", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller01.MaxLength = 60
            MyBase.Columns.Add(Me.dcFiller01)
            ' ReddIrap and the four TipoDich columns that follow are Int16 and tagged "PK". None
            ' of them is in the enforced key, so none is required or unique.
            Me.dcReddIrap = New DataColumn("ReddIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.dcReddIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcReddIrap)
            Me.dcTipoDich = New DataColumn("TipoDich", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDich.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcTipoDich)
            Me.dcTipoDichIrap = New DataColumn("TipoDichIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDichIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcTipoDichIrap)
            Me.dcTipoDichCNM = New DataColumn("TipoDichCNM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDichCNM.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcTipoDichCNM)
            Me.dcTipoDichSemp770 = New DataColumn("TipoDichSemp770", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDichSemp770.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcTipoDichSemp770)
            ' CorrIntParz770 holds a single character. Assigning two or more characters throws.
            Me.dcCorrIntParz770 = New DataColumn("CorrIntParz770", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCorrIntParz770.MaxLength = 1
            Me.dcCorrIntParz770.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcCorrIntParz770)
            ' ImpDal and ImpAl are 8-character text and both are tagged "PK". Any sort or Select
            ' comparison on them is a string comparison, not a numeric or date one.
            Me.dcImpDal = New DataColumn("ImpDal", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcImpDal.MaxLength = 8
            Me.dcImpDal.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcImpDal)
            Me.dcImpAl = New DataColumn("ImpAl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcImpAl.MaxLength = 8
            Me.dcImpAl.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcImpAl)
            ' Simulazione is a single character and is tagged "PK", but it takes part in no
            ' constraint.
            Me.dcSimulazione = New DataColumn("Simulazione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSimulazione.MaxLength = 1
            Me.dcSimulazione.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcSimulazione)
            ' The three Prg columns are Int16 and tagged "PK". Like the other tagged columns they
            ' accept DBNull.
            Me.dcPrgTipoDichCNM = New DataColumn("PrgTipoDichCNM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.dcPrgTipoDichCNM.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcPrgTipoDichCNM)
            Me.dcPrgTipoDichIrap = New DataColumn("PrgTipoDichIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.dcPrgTipoDichIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcPrgTipoDichIrap)
            Me.dcPrgTipoDichRed = New DataColumn("PrgTipoDichRed", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.dcPrgTipoDichRed.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcPrgTipoDichRed)
            ' DatVarOmn (8) and OraVarOmn (6) are each two characters wider than DatVar (6) and
            ' OraVar (4). A value that fits here can be rejected by the narrower pair.
            Me.dcDatVarOmn = New DataColumn("DatVarOmn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarOmn.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatVarOmn)
            Me.dcOraVarOmn = New DataColumn("OraVarOmn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarOmn.MaxLength = 6
            MyBase.Columns.Add(Me.dcOraVarOmn)
            ' CodAnag is 12 characters, the same width as every CodAna* officer column and
            ' ProfCodAnaInt. A code moves between any of them without hitting a limit.
            Me.dcCodAnag = New DataColumn("CodAnag", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnag.MaxLength = 12
            Me.dcCodAnag.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcCodAnag)
            ' NoGestAnag holds a single character.
            Me.dcNoGestAnag = New DataColumn("NoGestAnag", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNoGestAnag.MaxLength = 1
            MyBase.Columns.Add(Me.dcNoGestAnag)
            ' The registered-office group is CodComLeg 4, ComLeg 28, ProLeg 2, IndLeg 40 and
            ' CapLeg 5. IndLeg is 40 while every IndRes* column and ProfIndFis are 30, so an
            ' address that fits here can fail there.
            Me.dcCodComLeg = New DataColumn("CodComLeg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComLeg.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComLeg)
            Me.dcComLeg = New DataColumn("ComLeg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComLeg.MaxLength = 28
            MyBase.Columns.Add(Me.dcComLeg)
            Me.dcProLeg = New DataColumn("ProLeg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProLeg.MaxLength = 2
            MyBase.Columns.Add(Me.dcProLeg)
            Me.dcIndLeg = New DataColumn("IndLeg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndLeg.MaxLength = 40
            MyBase.Columns.Add(Me.dcIndLeg)
            Me.dcCapLeg = New DataColumn("CapLeg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapLeg.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapLeg)
            ' PreTel (4) plus NumTel (8) give 12 characters, the same width as Telefono. All three
            ' are text, so any leading zero in the digits is kept.
            Me.dcPreTel = New DataColumn("PreTel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPreTel.MaxLength = 4
            MyBase.Columns.Add(Me.dcPreTel)
            Me.dcNumTel = New DataColumn("NumTel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumTel.MaxLength = 8
            MyBase.Columns.Add(Me.dcNumTel)
            ' CodPro1 (2), DesPro1 (20) and NumRea1 (7) are mirrored by CodPro2, DesPro2 and
            ' NumRea2 with the same widths. SiglaProvincia and DesProvincia also use 2 and 20.
            Me.dcCodPro1 = New DataColumn("CodPro1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodPro1.MaxLength = 2
            MyBase.Columns.Add(Me.dcCodPro1)
            Me.dcDesPro1 = New DataColumn("DesPro1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDesPro1.MaxLength = 20
            MyBase.Columns.Add(Me.dcDesPro1)
            Me.dcNumRea1 = New DataColumn("NumRea1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumRea1.MaxLength = 7
            MyBase.Columns.Add(Me.dcNumRea1)
            ' CapSocEuro, NumAzioni and CapVersEuro are Decimal, with no length or scale set by
            ' the table. Rounding and precision are left to whoever writes them. SotCapitale,
            ' between them, is 8-character text and is not numeric.
            Me.dcCapSocEuro = New DataColumn("CapSocEuro", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCapSocEuro)
            Me.dcNumAzioni = New DataColumn("NumAzioni", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcNumAzioni)
            Me.dcSotCapitale = New DataColumn("SotCapitale", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSotCapitale.MaxLength = 8
            MyBase.Columns.Add(Me.dcSotCapitale)
            Me.dcCapVersEuro = New DataColumn("CapVersEuro", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCapVersEuro)
            ' ComCamCom is 32 characters, wider than the 28 used by every Com* municipality
            ' column.
            Me.dcComCamCom = New DataColumn("ComCamCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComCamCom.MaxLength = 32
            MyBase.Columns.Add(Me.dcComCamCom)
            ' NomeTrib is 28 characters, the same width as the municipality name columns.
            Me.dcNomeTrib = New DataColumn("NomeTrib", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeTrib.MaxLength = 28
            MyBase.Columns.Add(Me.dcNomeTrib)
            ' QuotaBorsa holds a single character.
            Me.dcQuotaBorsa = New DataColumn("QuotaBorsa", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcQuotaBorsa.MaxLength = 1
            MyBase.Columns.Add(Me.dcQuotaBorsa)
            ' AlboCooperativo is 10 characters, like NumeroAlbo and Var_SiglaOp.
            Me.dcAlboCooperativo = New DataColumn("AlboCooperativo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAlboCooperativo.MaxLength = 10
            MyBase.Columns.Add(Me.dcAlboCooperativo)
            ' SocDir is 40 characters.
            Me.dcSocDir = New DataColumn("SocDir", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSocDir.MaxLength = 40
            MyBase.Columns.Add(Me.dcSocDir)
            ' CodiceAtti is 6 characters and DescrAtt 60.
            Me.dcCodiceAtti = New DataColumn("CodiceAtti", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodiceAtti.MaxLength = 6
            MyBase.Columns.Add(Me.dcCodiceAtti)
            Me.dcDescrAtt = New DataColumn("DescrAtt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDescrAtt.MaxLength = 60
            MyBase.Columns.Add(Me.dcDescrAtt)
            Me.dcDenomCapo = New DataColumn("DenomCapo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDenomCapo.MaxLength = 60
            MyBase.Columns.Add(Me.dcDenomCapo)
            ' CodEst holds 3 characters and Estero 40. Both are text.
            Me.dcCodEst = New DataColumn("CodEst", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodEst.MaxLength = 3
            MyBase.Columns.Add(Me.dcCodEst)
            Me.dcEstero = New DataColumn("Estero", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEstero.MaxLength = 40
            MyBase.Columns.Add(Me.dcEstero)
            ' IndicazioneXBRL is Int16 and carries no length limit.
            Me.dcIndicazioneXBRL = New DataColumn("IndicazioneXBRL", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIndicazioneXBRL)
            ' SocLiquida and SocUnico are one character each.
            Me.dcSocLiquida = New DataColumn("SocLiquida", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSocLiquida.MaxLength = 1
            MyBase.Columns.Add(Me.dcSocLiquida)
            Me.dcSocUnico = New DataColumn("SocUnico", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSocUnico.MaxLength = 1
            MyBase.Columns.Add(Me.dcSocUnico)
            ' Filler02 to Filler12 are 12-character strings. They still occupy ordinals, so
            ' removing one shifts every later column.
            Me.dcFiller02 = New DataColumn("Filler02", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller02.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller02)
            Me.dcFiller03 = New DataColumn("Filler03", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller03.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller03)
            Me.dcFiller04 = New DataColumn("Filler04", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller04.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller04)
            Me.dcFiller05 = New DataColumn("Filler05", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller05.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller05)
            Me.dcFiller06 = New DataColumn("Filler06", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller06.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller06)
            Me.dcFiller07 = New DataColumn("Filler07", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller07.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller07)
            Me.dcFiller08 = New DataColumn("Filler08", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller08.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller08)
            Me.dcFiller09 = New DataColumn("Filler09", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller09.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller09)
            Me.dcFiller10 = New DataColumn("Filler10", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller10.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller10)
            Me.dcFiller11 = New DataColumn("Filler11", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller11.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller11)
            Me.dcFiller12 = New DataColumn("Filler12", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller12.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller12)
            ' Filler13 and Filler14 are Int16, not text. A string assigned to them must convert to
            ' a number within -32,768 to 32,767.
            Me.dcFiller13 = New DataColumn("Filler13", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFiller13)
            Me.dcFiller14 = New DataColumn("Filler14", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFiller14)
            ' EMail is 50 characters, the same as ProfEMail and every EMail* officer column.
            Me.dcEMail = New DataColumn("EMail", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMail.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMail)
            ' NonInviareMail holds a single character.
            Me.dcNonInviareMail = New DataColumn("NonInviareMail", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNonInviareMail.MaxLength = 1
            MyBase.Columns.Add(Me.dcNonInviareMail)
            ' TipoAmm is Int16. DatVarAmm (8) and OraVarAmm (6) follow it.
            Me.dcTipoAmm = New DataColumn("TipoAmm", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoAmm)
            Me.dcDatVarAmm = New DataColumn("DatVarAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarAmm.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatVarAmm)
            Me.dcOraVarAmm = New DataColumn("OraVarAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarAmm.MaxLength = 6
            MyBase.Columns.Add(Me.dcOraVarAmm)
            ' The name pattern starts here: surname 20, name 20, code 12. It repeats for Liq,
            ' Pres, AmmiDel, AmmiDis, AmmiCon1-5, PresDual, Coll, PresComi, PresCons and
            ' ColleLiqui1-5, with RevisoCognome, RevisoNome and CodAnaRev as well.
            Me.dcCognAmm = New DataColumn("CognAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmm.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmm)
            Me.dcNomeAmm = New DataColumn("NomeAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmm.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmm)
            Me.dcCodAnaAmm = New DataColumn("CodAnaAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmm.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmm)
            ' The Liq name triplet uses the same 20/20/12 widths as Amm.
            Me.dcCognLiq = New DataColumn("CognLiq", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognLiq.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognLiq)
            Me.dcNomeLiq = New DataColumn("NomeLiq", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeLiq.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeLiq)
            Me.dcCodAnaLiq = New DataColumn("CodAnaLiq", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaLiq.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaLiq)
            Me.dcCognPres = New DataColumn("CognPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPres.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPres)
            Me.dcNomePres = New DataColumn("NomePres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePres.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePres)
            ' FirmaDocPDFPres is a single character. The AmmiDel and AmmiCon slots carry their own
            ' flag between name and code, but the Liq, AmmiDis and PresDual blocks have none.
            Me.dcFirmaDocPDFPres = New DataColumn("FirmaDocPDFPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDFPres.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDFPres)
            Me.dcCodAnaPres = New DataColumn("CodAnaPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaPres.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaPres)
            Me.dcCognAmmiDel = New DataColumn("CognAmmiDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiDel.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiDel)
            Me.dcNomeAmmiDel = New DataColumn("NomeAmmiDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiDel.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiDel)
            Me.dcFirmaDocPDFAmmiDel = New DataColumn("FirmaDocPDFAmmiDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDFAmmiDel.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDFAmmiDel)
            Me.dcCodAnaAmmiDel = New DataColumn("CodAnaAmmiDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiDel.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiDel)
            Me.dcCognAmmiDis = New DataColumn("CognAmmiDis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiDis.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiDis)
            Me.dcNomeAmmiDis = New DataColumn("NomeAmmiDis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiDis.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiDis)
            Me.dcCodAnaAmmiDis = New DataColumn("CodAnaAmmiDis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiDis.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiDis)
            ' AmmiCon1 to AmmiCon5 are five parallel slots with identical limits. One slot's data
            ' is spread over three places: name, signature flag and code here, birth columns from
            ' DatNasAmmiCon1, and residence columns from CodFisAmmiCon1. Adding a sixth slot needs
            ' columns in all three places.
            Me.dcCognAmmiCon1 = New DataColumn("CognAmmiCon1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiCon1.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiCon1)
            Me.dcNomeAmmiCon1 = New DataColumn("NomeAmmiCon1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiCon1.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiCon1)
            Me.dcFirmaDocPDF01 = New DataColumn("FirmaDocPDF01", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDF01.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDF01)
            Me.dcCodAnaAmmiCon1 = New DataColumn("CodAnaAmmiCon1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiCon1.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiCon1)
            Me.dcCognAmmiCon2 = New DataColumn("CognAmmiCon2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiCon2.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiCon2)
            Me.dcNomeAmmiCon2 = New DataColumn("NomeAmmiCon2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiCon2.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiCon2)
            Me.dcFirmaDocPDF02 = New DataColumn("FirmaDocPDF02", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDF02.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDF02)
            Me.dcCodAnaAmmiCon2 = New DataColumn("CodAnaAmmiCon2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiCon2.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiCon2)
            Me.dcCognAmmiCon3 = New DataColumn("CognAmmiCon3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiCon3.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiCon3)
            Me.dcNomeAmmiCon3 = New DataColumn("NomeAmmiCon3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiCon3.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiCon3)
            Me.dcFirmaDocPDF03 = New DataColumn("FirmaDocPDF03", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDF03.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDF03)
            Me.dcCodAnaAmmiCon3 = New DataColumn("CodAnaAmmiCon3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiCon3.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiCon3)
            Me.dcCognAmmiCon4 = New DataColumn("CognAmmiCon4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiCon4.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiCon4)
            Me.dcNomeAmmiCon4 = New DataColumn("NomeAmmiCon4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiCon4.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiCon4)
            Me.dcFirmaDocPDF04 = New DataColumn("FirmaDocPDF04", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDF04.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDF04)
            Me.dcCodAnaAmmiCon4 = New DataColumn("CodAnaAmmiCon4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiCon4.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiCon4)
            Me.dcCognAmmiCon5 = New DataColumn("CognAmmiCon5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiCon5.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiCon5)
            Me.dcNomeAmmiCon5 = New DataColumn("NomeAmmiCon5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiCon5.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiCon5)
            Me.dcFirmaDocPDF05 = New DataColumn("FirmaDocPDF05", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDF05.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDF05)
            Me.dcCodAnaAmmiCon5 = New DataColumn("CodAnaAmmiCon5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiCon5.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiCon5)
            ' The PresDual triplet has birth columns but no residence columns in this table.
            Me.dcCognPresDual = New DataColumn("CognPresDual", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPresDual.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPresDual)
            Me.dcNomePresDual = New DataColumn("NomePresDual", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePresDual.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePresDual)
            Me.dcCodAnaPresDual = New DataColumn("CodAnaPresDual", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaPresDual.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaPresDual)
            ' CognColl, NomeColl and CodAnaColl have no birth or residence columns.
            Me.dcCognColl = New DataColumn("CognColl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColl.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColl)
            Me.dcNomeColl = New DataColumn("NomeColl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColl.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColl)
            Me.dcCodAnaColl = New DataColumn("CodAnaColl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColl.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColl)
            ' The PresComi and PresCons triplets also have no birth or residence columns.
            Me.dcCognPresComi = New DataColumn("CognPresComi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPresComi.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPresComi)
            Me.dcNomePresComi = New DataColumn("NomePresComi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePresComi.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePresComi)
            Me.dcCodAnaPresComi = New DataColumn("CodAnaPresComi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaPresComi.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaPresComi)
            Me.dcCognPresCons = New DataColumn("CognPresCons", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPresCons.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPresCons)
            Me.dcNomePresCons = New DataColumn("NomePresCons", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePresCons.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePresCons)
            Me.dcCodAnaPresCons = New DataColumn("CodAnaPresCons", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaPresCons.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaPresCons)
            ' RevisoCognome and RevisoNome pair with CodAnaRev.
            Me.dcRevisoCognome = New DataColumn("RevisoCognome", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRevisoCognome.MaxLength = 20
            MyBase.Columns.Add(Me.dcRevisoCognome)
            Me.dcRevisoNome = New DataColumn("RevisoNome", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRevisoNome.MaxLength = 20
            MyBase.Columns.Add(Me.dcRevisoNome)
            Me.dcCodAnaRev = New DataColumn("CodAnaRev", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaRev.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaRev)
            ' SegreCognome and SegreNome have no CodAna column next to them. No officer code is
            ' stored for this pair.
            Me.dcSegreCognome = New DataColumn("SegreCognome", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSegreCognome.MaxLength = 20
            MyBase.Columns.Add(Me.dcSegreCognome)
            Me.dcSegreNome = New DataColumn("SegreNome", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSegreNome.MaxLength = 20
            MyBase.Columns.Add(Me.dcSegreNome)
            ' Modalita is Int16.
            Me.dcModalita = New DataColumn("Modalita", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcModalita)
            ' CodUfficio is 3 characters, SubCodUfficio 1 and DesUfficio 60.
            Me.dcCodUfficio = New DataColumn("CodUfficio", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodUfficio.MaxLength = 3
            MyBase.Columns.Add(Me.dcCodUfficio)
            Me.dcSubCodUfficio = New DataColumn("SubCodUfficio", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSubCodUfficio.MaxLength = 1
            MyBase.Columns.Add(Me.dcSubCodUfficio)
            Me.dcDesUfficio = New DataColumn("DesUfficio", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDesUfficio.MaxLength = 60
            MyBase.Columns.Add(Me.dcDesUfficio)
            Me.dcCodPro2 = New DataColumn("CodPro2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodPro2.MaxLength = 2
            MyBase.Columns.Add(Me.dcCodPro2)
            Me.dcDesPro2 = New DataColumn("DesPro2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDesPro2.MaxLength = 20
            MyBase.Columns.Add(Me.dcDesPro2)
            Me.dcNumRea2 = New DataColumn("NumRea2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumRea2.MaxLength = 7
            MyBase.Columns.Add(Me.dcNumRea2)
            ' Autorizzazione is the widest string column at 80 characters. Every other text column
            ' is 60 or less.
            Me.dcAutorizzazione = New DataColumn("Autorizzazione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAutorizzazione.MaxLength = 80
            MyBase.Columns.Add(Me.dcAutorizzazione)
            ' DataSottAll is 8 characters with no date check. CodComSottAll (4) and ComSottAll
            ' (28) match the widths of the other municipality code and name pairs.
            Me.dcDataSottAll = New DataColumn("DataSottAll", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataSottAll.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataSottAll)
            Me.dcCodComSottAll = New DataColumn("CodComSottAll", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComSottAll.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComSottAll)
            Me.dcComSottAll = New DataColumn("ComSottAll", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComSottAll.MaxLength = 28
            MyBase.Columns.Add(Me.dcComSottAll)
            ' DataRegVerb is 8 characters, NumRegVerb 15 and CodicePratica 8.
            Me.dcDataRegVerb = New DataColumn("DataRegVerb", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataRegVerb.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataRegVerb)
            Me.dcNumRegVerb = New DataColumn("NumRegVerb", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumRegVerb.MaxLength = 15
            MyBase.Columns.Add(Me.dcNumRegVerb)
            Me.dcCodicePratica = New DataColumn("CodicePratica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodicePratica.MaxLength = 8
            MyBase.Columns.Add(Me.dcCodicePratica)
            ' PagineNI is Int64, the same type as ID_Posizione.
            Me.dcPagineNI = New DataColumn("PagineNI", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcPagineNI)
            ' CognPresDir and NomePresDir also have no CodAna column here. Their birth columns
            ' start at DatNasPresDir and their residence columns at CodFisPresDir.
            Me.dcCognPresDir = New DataColumn("CognPresDir", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPresDir.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPresDir)
            Me.dcNomePresDir = New DataColumn("NomePresDir", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePresDir.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePresDir)
            ' ProfCognome allows 60 characters, three times every other surname column (20), while
            ' ProfNome stays at 20.
            Me.dcProfCognome = New DataColumn("ProfCognome", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProfCognome.MaxLength = 60
            MyBase.Columns.Add(Me.dcProfCognome)
            Me.dcProfNome = New DataColumn("ProfNome", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProfNome.MaxLength = 20
            MyBase.Columns.Add(Me.dcProfNome)
            ' ProfCF is 16 characters, one less than KeyCodFis.
            Me.dcProfCF = New DataColumn("ProfCF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProfCF.MaxLength = 16
            MyBase.Columns.Add(Me.dcProfCF)
            ' ProfQualifica is Int16, while Qualifica is 50-character text. Values cannot be
            ' copied between them without conversion.
            Me.dcProfQualifica = New DataColumn("ProfQualifica", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcProfQualifica)
            ' NumeroAlbo is 10 characters.
            Me.dcNumeroAlbo = New DataColumn("NumeroAlbo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumeroAlbo.MaxLength = 10
            MyBase.Columns.Add(Me.dcNumeroAlbo)
            Me.dcSiglaProvincia = New DataColumn("SiglaProvincia", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaProvincia.MaxLength = 2
            MyBase.Columns.Add(Me.dcSiglaProvincia)
            Me.dcDesProvincia = New DataColumn("DesProvincia", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDesProvincia.MaxLength = 20
            MyBase.Columns.Add(Me.dcDesProvincia)
            ' CognPresDel and NomePresDel have residence columns from CodFisPresDel but no birth
            ' columns anywhere in this table.
            Me.dcCognPresDel = New DataColumn("CognPresDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPresDel.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPresDel)
            Me.dcNomePresDel = New DataColumn("NomePresDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePresDel.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePresDel)
            ' ConformitaDesNI, VA, AA, AI and XX are 60 characters each. This suffix set differs
            ' from the Escludi set (NI, VA, VP, AA, AI) and from the NPag set (VA, XX, AA). A loop
            ' over one common suffix list would miss columns or name ones that do not exist.
            Me.dcConformitaDesNI = New DataColumn("ConformitaDesNI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcConformitaDesNI.MaxLength = 60
            MyBase.Columns.Add(Me.dcConformitaDesNI)
            ' DichConfCod and DichConfNPag are single characters. The VA, XX and AA variants of
            ' NPag appear later with the same width.
            Me.dcDichConfCod = New DataColumn("DichConfCod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDichConfCod.MaxLength = 1
            MyBase.Columns.Add(Me.dcDichConfCod)
            Me.dcDichConfNPag = New DataColumn("DichConfNPag", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDichConfNPag.MaxLength = 1
            MyBase.Columns.Add(Me.dcDichConfNPag)
            Me.dcConformitaDesVA = New DataColumn("ConformitaDesVA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcConformitaDesVA.MaxLength = 60
            MyBase.Columns.Add(Me.dcConformitaDesVA)
            Me.dcConformitaDesAA = New DataColumn("ConformitaDesAA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcConformitaDesAA.MaxLength = 60
            MyBase.Columns.Add(Me.dcConformitaDesAA)
            Me.dcConformitaDesAI = New DataColumn("ConformitaDesAI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcConformitaDesAI.MaxLength = 60
            MyBase.Columns.Add(Me.dcConformitaDesAI)
            Me.dcConformitaDesXX = New DataColumn("ConformitaDesXX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcConformitaDesXX.MaxLength = 60
            MyBase.Columns.Add(Me.dcConformitaDesXX)
            ' DenGruppoSoc is 60 characters.
            Me.dcDenGruppoSoc = New DataColumn("DenGruppoSoc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDenGruppoSoc.MaxLength = 60
            MyBase.Columns.Add(Me.dcDenGruppoSoc)
            ' Filler15 to Filler20 repeat the 12-character filler width used earlier.
            Me.dcFiller15 = New DataColumn("Filler15", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller15.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller15)
            Me.dcFiller16 = New DataColumn("Filler16", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller16.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller16)
            Me.dcFiller17 = New DataColumn("Filler17", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller17.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller17)
            Me.dcFiller18 = New DataColumn("Filler18", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller18.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller18)
            Me.dcFiller19 = New DataColumn("Filler19", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller19.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller19)
            Me.dcFiller20 = New DataColumn("Filler20", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller20.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller20)
            ' Filler21 is Int16 like Filler13 and Filler14.
            Me.dcFiller21 = New DataColumn("Filler21", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFiller21)
            ' Each Escludi column holds one character. VP has no Conformita column, and XX has no
            ' Escludi column.
            Me.dcEscludi_NI = New DataColumn("Escludi_NI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEscludi_NI.MaxLength = 1
            MyBase.Columns.Add(Me.dcEscludi_NI)
            Me.dcEscludi_VA = New DataColumn("Escludi_VA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEscludi_VA.MaxLength = 1
            MyBase.Columns.Add(Me.dcEscludi_VA)
            Me.dcEscludi_VP = New DataColumn("Escludi_VP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEscludi_VP.MaxLength = 1
            MyBase.Columns.Add(Me.dcEscludi_VP)
            Me.dcEscludi_AA = New DataColumn("Escludi_AA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEscludi_AA.MaxLength = 1
            MyBase.Columns.Add(Me.dcEscludi_AA)
            Me.dcEscludi_AI = New DataColumn("Escludi_AI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEscludi_AI.MaxLength = 1
            MyBase.Columns.Add(Me.dcEscludi_AI)
            ' DataApproBil is 8 characters of text. The table does not check that it parses as a
            ' date.
            Me.dcDataApproBil = New DataColumn("DataApproBil", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataApproBil.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataApproBil)
            ' Qualifica is free text up to 50 characters and has no numeric range.
            Me.dcQualifica = New DataColumn("Qualifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcQualifica.MaxLength = 50
            MyBase.Columns.Add(Me.dcQualifica)
            ' Filler22 is a 12-character string and sits between Qualifica and CodiceValuta.
            Me.dcFiller22 = New DataColumn("Filler22", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller22.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller22)
            ' CodiceValuta holds at most 3 characters.
            Me.dcCodiceValuta = New DataColumn("CodiceValuta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodiceValuta.MaxLength = 3
            MyBase.Columns.Add(Me.dcCodiceValuta)
            ' ColleLiqui1 to ColleLiqui5 follow the same pattern. Name and code are here, the
            ' signature flags are at FirmaPDFLiqui01, birth columns start at DatNasColleLiqui1 and
            ' residence columns at CodFisColleLiqui1. Every slot must keep the same widths.
            Me.dcCognColleLiqui1 = New DataColumn("CognColleLiqui1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColleLiqui1.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColleLiqui1)
            Me.dcNomeColleLiqui1 = New DataColumn("NomeColleLiqui1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColleLiqui1.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColleLiqui1)
            Me.dcCodAnaColleLiqui1 = New DataColumn("CodAnaColleLiqui1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColleLiqui1.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColleLiqui1)
            Me.dcCognColleLiqui2 = New DataColumn("CognColleLiqui2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColleLiqui2.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColleLiqui2)
            Me.dcNomeColleLiqui2 = New DataColumn("NomeColleLiqui2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColleLiqui2.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColleLiqui2)
            Me.dcCodAnaColleLiqui2 = New DataColumn("CodAnaColleLiqui2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColleLiqui2.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColleLiqui2)
            Me.dcCognColleLiqui3 = New DataColumn("CognColleLiqui3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColleLiqui3.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColleLiqui3)
            Me.dcNomeColleLiqui3 = New DataColumn("NomeColleLiqui3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColleLiqui3.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColleLiqui3)
            Me.dcCodAnaColleLiqui3 = New DataColumn("CodAnaColleLiqui3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColleLiqui3.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColleLiqui3)
            Me.dcCognColleLiqui4 = New DataColumn("CognColleLiqui4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColleLiqui4.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColleLiqui4)
            Me.dcNomeColleLiqui4 = New DataColumn("NomeColleLiqui4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColleLiqui4.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColleLiqui4)
            Me.dcCodAnaColleLiqui4 = New DataColumn("CodAnaColleLiqui4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColleLiqui4.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColleLiqui4)
            Me.dcCognColleLiqui5 = New DataColumn("CognColleLiqui5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColleLiqui5.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColleLiqui5)
            Me.dcNomeColleLiqui5 = New DataColumn("NomeColleLiqui5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColleLiqui5.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColleLiqui5)
            Me.dcCodAnaColleLiqui5 = New DataColumn("CodAnaColleLiqui5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColleLiqui5.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColleLiqui5)
            ' AziendaDiProva holds a single character.
            Me.dcAziendaDiProva = New DataColumn("AziendaDiProva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAziendaDiProva.MaxLength = 1
            MyBase.Columns.Add(Me.dcAziendaDiProva)
            ' The five FirmaPDFLiqui flags are numbered 01 to 05 like the ColleLiqui slots. Unlike
            ' FirmaDocPDF01-05, they are grouped here rather than inside each slot.
            Me.dcFirmaPDFLiqui01 = New DataColumn("FirmaPDFLiqui01", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaPDFLiqui01.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaPDFLiqui01)
            Me.dcFirmaPDFLiqui02 = New DataColumn("FirmaPDFLiqui02", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaPDFLiqui02.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaPDFLiqui02)
            Me.dcFirmaPDFLiqui03 = New DataColumn("FirmaPDFLiqui03", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaPDFLiqui03.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaPDFLiqui03)
            Me.dcFirmaPDFLiqui04 = New DataColumn("FirmaPDFLiqui04", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaPDFLiqui04.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaPDFLiqui04)
            Me.dcFirmaPDFLiqui05 = New DataColumn("FirmaPDFLiqui05", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaPDFLiqui05.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaPDFLiqui05)
            ' DichConfVANPag, DichConfXXNPag and DichConfAANPag are one character each, the same
            ' as DichConfNPag.
            Me.dcDichConfVANPag = New DataColumn("DichConfVANPag", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDichConfVANPag.MaxLength = 1
            MyBase.Columns.Add(Me.dcDichConfVANPag)
            Me.dcDichConfXXNPag = New DataColumn("DichConfXXNPag", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDichConfXXNPag.MaxLength = 1
            MyBase.Columns.Add(Me.dcDichConfXXNPag)
            Me.dcDichConfAANPag = New DataColumn("DichConfAANPag", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDichConfAANPag.MaxLength = 1
            MyBase.Columns.Add(Me.dcDichConfAANPag)
            ' Var_Data is 8 characters, Var_Ora 6 and Var_SiglaOp 10. The table does no format
            ' check on any of them.
            Me.dcVar_Data = New DataColumn("Var_Data", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Data.MaxLength = 8
            MyBase.Columns.Add(Me.dcVar_Data)
            Me.dcVar_Ora = New DataColumn("Var_Ora", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Ora.MaxLength = 6
            MyBase.Columns.Add(Me.dcVar_Ora)
            Me.dcVar_SiglaOp = New DataColumn("Var_SiglaOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOp.MaxLength = 10
            MyBase.Columns.Add(Me.dcVar_SiglaOp)
            ' ID_Posizione is Int64. It has no constraint, so it may be null or repeat.
            Me.dcID_Posizione = New DataColumn("ID_Posizione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcID_Posizione)
            ' ProfCodAnaInt is 12 characters, matching CodAnag.
            Me.dcProfCodAnaInt = New DataColumn("ProfCodAnaInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProfCodAnaInt.MaxLength = 12
            MyBase.Columns.Add(Me.dcProfCodAnaInt)
            ' Start of the birth block. Each officer gets three columns: DatNas (8), CodCom (4)
            ' and Com (28). There are 17 officers: Amm, Liq, ColleLiqui1-5, Pre, AmmDel, AmmiDis,
            ' AmmiCon1-5, PresDir and PresDual. That makes 17 × 3 = 51 columns, ending at
            ' ComPresDual.
            Me.dcDatNasAmm = New DataColumn("DatNasAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmm.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmm)
            Me.dcCodComAmm = New DataColumn("CodComAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmm.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmm)
            Me.dcComAmm = New DataColumn("ComAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmm.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmm)
            Me.dcDatNasLiq = New DataColumn("DatNasLiq", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasLiq.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasLiq)
            Me.dcCodComLiq = New DataColumn("CodComLiq", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComLiq.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComLiq)
            Me.dcComLiq = New DataColumn("ComLiq", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComLiq.MaxLength = 28
            MyBase.Columns.Add(Me.dcComLiq)
            Me.dcDatNasColleLiqui1 = New DataColumn("DatNasColleLiqui1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasColleLiqui1.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasColleLiqui1)
            Me.dcCodComColleLiqui1 = New DataColumn("CodComColleLiqui1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComColleLiqui1.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComColleLiqui1)
            Me.dcComColleLiqui1 = New DataColumn("ComColleLiqui1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComColleLiqui1.MaxLength = 28
            MyBase.Columns.Add(Me.dcComColleLiqui1)
            Me.dcDatNasColleLiqui2 = New DataColumn("DatNasColleLiqui2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasColleLiqui2.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasColleLiqui2)
            Me.dcCodComColleLiqui2 = New DataColumn("CodComColleLiqui2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComColleLiqui2.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComColleLiqui2)
            Me.dcComColleLiqui2 = New DataColumn("ComColleLiqui2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComColleLiqui2.MaxLength = 28
            MyBase.Columns.Add(Me.dcComColleLiqui2)
            Me.dcDatNasColleLiqui3 = New DataColumn("DatNasColleLiqui3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasColleLiqui3.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasColleLiqui3)
            Me.dcCodComColleLiqui3 = New DataColumn("CodComColleLiqui3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComColleLiqui3.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComColleLiqui3)
            Me.dcComColleLiqui3 = New DataColumn("ComColleLiqui3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComColleLiqui3.MaxLength = 28
            MyBase.Columns.Add(Me.dcComColleLiqui3)
            Me.dcDatNasColleLiqui4 = New DataColumn("DatNasColleLiqui4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasColleLiqui4.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasColleLiqui4)
            Me.dcCodComColleLiqui4 = New DataColumn("CodComColleLiqui4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComColleLiqui4.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComColleLiqui4)
            Me.dcComColleLiqui4 = New DataColumn("ComColleLiqui4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComColleLiqui4.MaxLength = 28
            MyBase.Columns.Add(Me.dcComColleLiqui4)
            Me.dcDatNasColleLiqui5 = New DataColumn("DatNasColleLiqui5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasColleLiqui5.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasColleLiqui5)
            Me.dcCodComColleLiqui5 = New DataColumn("CodComColleLiqui5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComColleLiqui5.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComColleLiqui5)
            Me.dcComColleLiqui5 = New DataColumn("ComColleLiqui5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComColleLiqui5.MaxLength = 28
            MyBase.Columns.Add(Me.dcComColleLiqui5)
            ' The birth columns spell this officer Pre and AmmDel, while the matching residence
            ' columns use Pres and AmmiDel. Lookup by name must use the exact spelling of each
            ' column.
            Me.dcDatNasPre = New DataColumn("DatNasPre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasPre.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasPre)
            Me.dcCodComPres = New DataColumn("CodComPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComPres.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComPres)
            Me.dcComPres = New DataColumn("ComPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComPres.MaxLength = 28
            MyBase.Columns.Add(Me.dcComPres)
            Me.dcDatNasAmmDel = New DataColumn("DatNasAmmDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmDel.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmDel)
            Me.dcCodComAmmDel = New DataColumn("CodComAmmDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmDel.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmDel)
            Me.dcComAmmDel = New DataColumn("ComAmmDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmDel.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmDel)
            Me.dcDatNasAmmiDis = New DataColumn("DatNasAmmiDis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiDis.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiDis)
            Me.dcCodComAmmiDis = New DataColumn("CodComAmmiDis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiDis.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiDis)
            Me.dcComAmmiDis = New DataColumn("ComAmmiDis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiDis.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiDis)
            Me.dcDatNasAmmiCon1 = New DataColumn("DatNasAmmiCon1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiCon1.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiCon1)
            Me.dcCodComAmmiCon1 = New DataColumn("CodComAmmiCon1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiCon1.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiCon1)
            Me.dcComAmmiCon1 = New DataColumn("ComAmmiCon1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiCon1.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiCon1)
            Me.dcDatNasAmmiCon2 = New DataColumn("DatNasAmmiCon2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiCon2.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiCon2)
            Me.dcCodComAmmiCon2 = New DataColumn("CodComAmmiCon2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiCon2.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiCon2)
            Me.dcComAmmiCon2 = New DataColumn("ComAmmiCon2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiCon2.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiCon2)
            Me.dcDatNasAmmiCon3 = New DataColumn("DatNasAmmiCon3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiCon3.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiCon3)
            Me.dcCodComAmmiCon3 = New DataColumn("CodComAmmiCon3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiCon3.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiCon3)
            Me.dcComAmmiCon3 = New DataColumn("ComAmmiCon3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiCon3.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiCon3)
            Me.dcDatNasAmmiCon4 = New DataColumn("DatNasAmmiCon4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiCon4.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiCon4)
            Me.dcCodComAmmiCon4 = New DataColumn("CodComAmmiCon4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiCon4.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiCon4)
            Me.dcComAmmiCon4 = New DataColumn("ComAmmiCon4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiCon4.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiCon4)
            Me.dcDatNasAmmiCon5 = New DataColumn("DatNasAmmiCon5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiCon5.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiCon5)
            Me.dcCodComAmmiCon5 = New DataColumn("CodComAmmiCon5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiCon5.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiCon5)
            Me.dcComAmmiCon5 = New DataColumn("ComAmmiCon5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiCon5.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiCon5)
            Me.dcDatNasPresDir = New DataColumn("DatNasPresDir", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasPresDir.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasPresDir)
            Me.dcCodComPresDir = New DataColumn("CodComPresDir", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComPresDir.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComPresDir)
            Me.dcComPresDir = New DataColumn("ComPresDir", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComPresDir.MaxLength = 28
            MyBase.Columns.Add(Me.dcComPresDir)
            Me.dcDatNasPresDual = New DataColumn("DatNasPresDual", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasPresDual.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasPresDual)
            Me.dcCodComPresDual = New DataColumn("CodComPresDual", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComPresDual.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComPresDual)
            Me.dcComPresDual = New DataColumn("ComPresDual", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComPresDual.MaxLength = 28
            MyBase.Columns.Add(Me.dcComPresDual)
            ' The Prof fiscal-address group is ProfCodComFis 4, ProfComFis 28, ProfProFis 2,
            ' ProfIndFis 30 and ProfCapFis 5. These are the same widths as the officer residence
            ' columns.
            Me.dcProfCodComFis = New DataColumn("ProfCodComFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProfCodComFis.MaxLength = 4
            MyBase.Columns.Add(Me.dcProfCodComFis)
            Me.dcProfComFis = New DataColumn("ProfComFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProfComFis.MaxLength = 28
            MyBase.Columns.Add(Me.dcProfComFis)
            Me.dcProfProFis = New DataColumn("ProfProFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProfProFis.MaxLength = 2
            MyBase.Columns.Add(Me.dcProfProFis)
            Me.dcProfIndFis = New DataColumn("ProfIndFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProfIndFis.MaxLength = 30
            MyBase.Columns.Add(Me.dcProfIndFis)
            Me.dcProfCapFis = New DataColumn("ProfCapFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProfCapFis.MaxLength = 5
            MyBase.Columns.Add(Me.dcProfCapFis)
            ' ProfPreTel (4) plus ProfNumTel (8) also total 12, the width of ProfTelefono.
            Me.dcProfPreTel = New DataColumn("ProfPreTel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProfPreTel.MaxLength = 4
            MyBase.Columns.Add(Me.dcProfPreTel)
            Me.dcProfNumTel = New DataColumn("ProfNumTel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProfNumTel.MaxLength = 8
            MyBase.Columns.Add(Me.dcProfNumTel)
            ' ProfEMail is 50 characters.
            Me.dcProfEMail = New DataColumn("ProfEMail", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProfEMail.MaxLength = 50
            MyBase.Columns.Add(Me.dcProfEMail)
            ' Sys_Identity is the only Int32 column and is not part of the primary key. Nothing
            ' here makes it unique, so a value set explicitly can repeat one that was generated.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Because nulls are refused here, a row must have a value in this column. Adding a row
            ' relies on the auto-increment to supply one.
            Me.dcSys_Identity.AllowDBNull = False
            ' A row added without a value gets 1, then 2, then 3. The numbers are generated by
            ' this DataTable in memory, not by any store.
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            ' Telefono is 12 characters, equal to PreTel 4 + NumTel 8, and every officer Telefono*
            ' column uses the same 12.
            Me.dcTelefono = New DataColumn("Telefono", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefono.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefono)
            Me.dcProfTelefono = New DataColumn("ProfTelefono", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProfTelefono.MaxLength = 12
            MyBase.Columns.Add(Me.dcProfTelefono)
            ' Start of the residence block. Each officer gets eight columns: CodFis 16, CodComRes
            ' 4, ComRes 28, PrRes 2, CapRes 5, IndRes 30, Telefono 12 and EMail 50. There are 17
            ' officers, so 17 × 8 = 136 columns, ending at EMailPresDel. This block covers PresDel
            ' but not PresDual, while the birth block covers PresDual but not PresDel.
            Me.dcCodFisAmm = New DataColumn("CodFisAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmm.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmm)
            Me.dcCodComResAmm = New DataColumn("CodComResAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmm.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmm)
            Me.dcComResAmm = New DataColumn("ComResAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmm.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmm)
            Me.dcPrResAmm = New DataColumn("PrResAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmm.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmm)
            Me.dcCapResAmm = New DataColumn("CapResAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmm.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmm)
            Me.dcIndResAmm = New DataColumn("IndResAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmm.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmm)
            Me.dcTelefonoAmm = New DataColumn("TelefonoAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmm.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmm)
            Me.dcEMailAmm = New DataColumn("EMailAmm", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmm.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmm)
            Me.dcCodFisLiq = New DataColumn("CodFisLiq", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisLiq.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisLiq)
            Me.dcCodComResLiq = New DataColumn("CodComResLiq", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResLiq.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResLiq)
            Me.dcComResLiq = New DataColumn("ComResLiq", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResLiq.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResLiq)
            Me.dcPrResLiq = New DataColumn("PrResLiq", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResLiq.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResLiq)
            Me.dcCapResLiq = New DataColumn("CapResLiq", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResLiq.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResLiq)
            Me.dcIndResLiq = New DataColumn("IndResLiq", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResLiq.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResLiq)
            Me.dcTelefonoLiq = New DataColumn("TelefonoLiq", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoLiq.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoLiq)
            Me.dcEMailLiq = New DataColumn("EMailLiq", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailLiq.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailLiq)
            Me.dcCodFisColleLiqui1 = New DataColumn("CodFisColleLiqui1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisColleLiqui1.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisColleLiqui1)
            Me.dcCodComResColleLiqui1 = New DataColumn("CodComResColleLiqui1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResColleLiqui1.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResColleLiqui1)
            Me.dcComResColleLiqui1 = New DataColumn("ComResColleLiqui1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResColleLiqui1.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResColleLiqui1)
            Me.dcPrResColleLiqui1 = New DataColumn("PrResColleLiqui1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResColleLiqui1.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResColleLiqui1)
            Me.dcCapResColleLiqui1 = New DataColumn("CapResColleLiqui1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResColleLiqui1.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResColleLiqui1)
            Me.dcIndResColleLiqui1 = New DataColumn("IndResColleLiqui1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResColleLiqui1.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResColleLiqui1)
            Me.dcTelefonoColleLiqui1 = New DataColumn("TelefonoColleLiqui1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoColleLiqui1.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoColleLiqui1)
            Me.dcEMailColleLiqui1 = New DataColumn("EMailColleLiqui1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailColleLiqui1.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailColleLiqui1)
            Me.dcCodFisColleLiqui2 = New DataColumn("CodFisColleLiqui2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisColleLiqui2.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisColleLiqui2)
            Me.dcCodComResColleLiqui2 = New DataColumn("CodComResColleLiqui2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResColleLiqui2.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResColleLiqui2)
            Me.dcComResColleLiqui2 = New DataColumn("ComResColleLiqui2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResColleLiqui2.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResColleLiqui2)
            Me.dcPrResColleLiqui2 = New DataColumn("PrResColleLiqui2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResColleLiqui2.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResColleLiqui2)
            Me.dcCapResColleLiqui2 = New DataColumn("CapResColleLiqui2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResColleLiqui2.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResColleLiqui2)
            Me.dcIndResColleLiqui2 = New DataColumn("IndResColleLiqui2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResColleLiqui2.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResColleLiqui2)
            Me.dcTelefonoColleLiqui2 = New DataColumn("TelefonoColleLiqui2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoColleLiqui2.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoColleLiqui2)
            Me.dcEMailColleLiqui2 = New DataColumn("EMailColleLiqui2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailColleLiqui2.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailColleLiqui2)
            Me.dcCodFisColleLiqui3 = New DataColumn("CodFisColleLiqui3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisColleLiqui3.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisColleLiqui3)
            Me.dcCodComResColleLiqui3 = New DataColumn("CodComResColleLiqui3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResColleLiqui3.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResColleLiqui3)
            Me.dcComResColleLiqui3 = New DataColumn("ComResColleLiqui3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResColleLiqui3.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResColleLiqui3)
            Me.dcPrResColleLiqui3 = New DataColumn("PrResColleLiqui3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResColleLiqui3.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResColleLiqui3)
            Me.dcCapResColleLiqui3 = New DataColumn("CapResColleLiqui3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResColleLiqui3.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResColleLiqui3)
            Me.dcIndResColleLiqui3 = New DataColumn("IndResColleLiqui3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResColleLiqui3.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResColleLiqui3)
            Me.dcTelefonoColleLiqui3 = New DataColumn("TelefonoColleLiqui3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoColleLiqui3.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoColleLiqui3)
            Me.dcEMailColleLiqui3 = New DataColumn("EMailColleLiqui3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailColleLiqui3.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailColleLiqui3)
            Me.dcCodFisColleLiqui4 = New DataColumn("CodFisColleLiqui4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisColleLiqui4.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisColleLiqui4)
            Me.dcCodComResColleLiqui4 = New DataColumn("CodComResColleLiqui4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResColleLiqui4.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResColleLiqui4)
            Me.dcComResColleLiqui4 = New DataColumn("ComResColleLiqui4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResColleLiqui4.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResColleLiqui4)
            Me.dcPrResColleLiqui4 = New DataColumn("PrResColleLiqui4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResColleLiqui4.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResColleLiqui4)
            Me.dcCapResColleLiqui4 = New DataColumn("CapResColleLiqui4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResColleLiqui4.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResColleLiqui4)
            Me.dcIndResColleLiqui4 = New DataColumn("IndResColleLiqui4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResColleLiqui4.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResColleLiqui4)
            Me.dcTelefonoColleLiqui4 = New DataColumn("TelefonoColleLiqui4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoColleLiqui4.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoColleLiqui4)
            Me.dcEMailColleLiqui4 = New DataColumn("EMailColleLiqui4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailColleLiqui4.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailColleLiqui4)
            Me.dcCodFisColleLiqui5 = New DataColumn("CodFisColleLiqui5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisColleLiqui5.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisColleLiqui5)
            Me.dcCodComResColleLiqui5 = New DataColumn("CodComResColleLiqui5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResColleLiqui5.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResColleLiqui5)
            Me.dcComResColleLiqui5 = New DataColumn("ComResColleLiqui5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResColleLiqui5.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResColleLiqui5)
            Me.dcPrResColleLiqui5 = New DataColumn("PrResColleLiqui5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResColleLiqui5.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResColleLiqui5)
            Me.dcCapResColleLiqui5 = New DataColumn("CapResColleLiqui5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResColleLiqui5.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResColleLiqui5)
            Me.dcIndResColleLiqui5 = New DataColumn("IndResColleLiqui5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResColleLiqui5.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResColleLiqui5)
            Me.dcTelefonoColleLiqui5 = New DataColumn("TelefonoColleLiqui5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoColleLiqui5.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoColleLiqui5)
            Me.dcEMailColleLiqui5 = New DataColumn("EMailColleLiqui5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailColleLiqui5.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailColleLiqui5)
            Me.dcCodFisPres = New DataColumn("CodFisPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisPres.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisPres)
            Me.dcCodComResPres = New DataColumn("CodComResPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResPres.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResPres)
            Me.dcComResPres = New DataColumn("ComResPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResPres.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResPres)
            Me.dcPrResPres = New DataColumn("PrResPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResPres.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResPres)
            Me.dcCapResPres = New DataColumn("CapResPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResPres.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResPres)
            Me.dcIndResPres = New DataColumn("IndResPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResPres.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResPres)
            Me.dcTelefonoPres = New DataColumn("TelefonoPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoPres.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoPres)
            Me.dcEMailPres = New DataColumn("EMailPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailPres.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailPres)
            Me.dcCodFisAmmiDel = New DataColumn("CodFisAmmiDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiDel.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiDel)
            Me.dcCodComResAmmiDel = New DataColumn("CodComResAmmiDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiDel.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiDel)
            Me.dcComResAmmiDel = New DataColumn("ComResAmmiDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiDel.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiDel)
            Me.dcPrResAmmiDel = New DataColumn("PrResAmmiDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiDel.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiDel)
            Me.dcCapResAmmiDel = New DataColumn("CapResAmmiDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiDel.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiDel)
            Me.dcIndResAmmiDel = New DataColumn("IndResAmmiDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiDel.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiDel)
            Me.dcTelefonoAmmiDel = New DataColumn("TelefonoAmmiDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiDel.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiDel)
            Me.dcEMailAmmiDel = New DataColumn("EMailAmmiDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiDel.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiDel)
            Me.dcCodFisAmmiDis = New DataColumn("CodFisAmmiDis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiDis.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiDis)
            Me.dcCodComResAmmiDis = New DataColumn("CodComResAmmiDis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiDis.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiDis)
            Me.dcComResAmmiDis = New DataColumn("ComResAmmiDis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiDis.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiDis)
            Me.dcPrResAmmiDis = New DataColumn("PrResAmmiDis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiDis.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiDis)
            Me.dcCapResAmmiDis = New DataColumn("CapResAmmiDis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiDis.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiDis)
            Me.dcIndResAmmiDis = New DataColumn("IndResAmmiDis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiDis.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiDis)
            Me.dcTelefonoAmmiDis = New DataColumn("TelefonoAmmiDis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiDis.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiDis)
            Me.dcEMailAmmiDis = New DataColumn("EMailAmmiDis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiDis.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiDis)
            Me.dcCodFisAmmiCon1 = New DataColumn("CodFisAmmiCon1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiCon1.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiCon1)
            Me.dcCodComResAmmiCon1 = New DataColumn("CodComResAmmiCon1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiCon1.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiCon1)
            Me.dcComResAmmiCon1 = New DataColumn("ComResAmmiCon1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiCon1.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiCon1)
            Me.dcPrResAmmiCon1 = New DataColumn("PrResAmmiCon1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiCon1.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiCon1)
            Me.dcCapResAmmiCon1 = New DataColumn("CapResAmmiCon1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiCon1.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiCon1)
            Me.dcIndResAmmiCon1 = New DataColumn("IndResAmmiCon1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiCon1.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiCon1)
            Me.dcTelefonoAmmiCon1 = New DataColumn("TelefonoAmmiCon1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiCon1.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiCon1)
            Me.dcEMailAmmiCon1 = New DataColumn("EMailAmmiCon1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiCon1.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiCon1)
            Me.dcCodFisAmmiCon2 = New DataColumn("CodFisAmmiCon2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiCon2.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiCon2)
            Me.dcCodComResAmmiCon2 = New DataColumn("CodComResAmmiCon2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiCon2.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiCon2)
            Me.dcComResAmmiCon2 = New DataColumn("ComResAmmiCon2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiCon2.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiCon2)
            Me.dcPrResAmmiCon2 = New DataColumn("PrResAmmiCon2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiCon2.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiCon2)
            Me.dcCapResAmmiCon2 = New DataColumn("CapResAmmiCon2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiCon2.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiCon2)
            Me.dcIndResAmmiCon2 = New DataColumn("IndResAmmiCon2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiCon2.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiCon2)
            Me.dcTelefonoAmmiCon2 = New DataColumn("TelefonoAmmiCon2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiCon2.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiCon2)
            Me.dcEMailAmmiCon2 = New DataColumn("EMailAmmiCon2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiCon2.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiCon2)
            Me.dcCodFisAmmiCon3 = New DataColumn("CodFisAmmiCon3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiCon3.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiCon3)
            Me.dcCodComResAmmiCon3 = New DataColumn("CodComResAmmiCon3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiCon3.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiCon3)
            Me.dcComResAmmiCon3 = New DataColumn("ComResAmmiCon3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiCon3.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiCon3)
            Me.dcPrResAmmiCon3 = New DataColumn("PrResAmmiCon3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiCon3.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiCon3)
            Me.dcCapResAmmiCon3 = New DataColumn("CapResAmmiCon3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiCon3.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiCon3)
            Me.dcIndResAmmiCon3 = New DataColumn("IndResAmmiCon3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiCon3.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiCon3)
            Me.dcTelefonoAmmiCon3 = New DataColumn("TelefonoAmmiCon3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiCon3.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiCon3)
            Me.dcEMailAmmiCon3 = New DataColumn("EMailAmmiCon3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiCon3.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiCon3)
            Me.dcCodFisAmmiCon4 = New DataColumn("CodFisAmmiCon4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiCon4.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiCon4)
            Me.dcCodComResAmmiCon4 = New DataColumn("CodComResAmmiCon4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiCon4.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiCon4)
            Me.dcComResAmmiCon4 = New DataColumn("ComResAmmiCon4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiCon4.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiCon4)
            Me.dcPrResAmmiCon4 = New DataColumn("PrResAmmiCon4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiCon4.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiCon4)
            Me.dcCapResAmmiCon4 = New DataColumn("CapResAmmiCon4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiCon4.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiCon4)
            Me.dcIndResAmmiCon4 = New DataColumn("IndResAmmiCon4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiCon4.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiCon4)
            Me.dcTelefonoAmmiCon4 = New DataColumn("TelefonoAmmiCon4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiCon4.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiCon4)
            Me.dcEMailAmmiCon4 = New DataColumn("EMailAmmiCon4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiCon4.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiCon4)
            Me.dcCodFisAmmiCon5 = New DataColumn("CodFisAmmiCon5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiCon5.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiCon5)
            Me.dcCodComResAmmiCon5 = New DataColumn("CodComResAmmiCon5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiCon5.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiCon5)
            Me.dcComResAmmiCon5 = New DataColumn("ComResAmmiCon5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiCon5.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiCon5)
            Me.dcPrResAmmiCon5 = New DataColumn("PrResAmmiCon5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiCon5.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiCon5)
            Me.dcCapResAmmiCon5 = New DataColumn("CapResAmmiCon5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiCon5.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiCon5)
            Me.dcIndResAmmiCon5 = New DataColumn("IndResAmmiCon5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiCon5.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiCon5)
            Me.dcTelefonoAmmiCon5 = New DataColumn("TelefonoAmmiCon5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiCon5.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiCon5)
            Me.dcEMailAmmiCon5 = New DataColumn("EMailAmmiCon5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiCon5.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiCon5)
            Me.dcCodFisPresDir = New DataColumn("CodFisPresDir", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisPresDir.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisPresDir)
            Me.dcCodComResPresDir = New DataColumn("CodComResPresDir", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResPresDir.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResPresDir)
            Me.dcComResPresDir = New DataColumn("ComResPresDir", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResPresDir.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResPresDir)
            Me.dcPrResPresDir = New DataColumn("PrResPresDir", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResPresDir.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResPresDir)
            Me.dcCapResPresDir = New DataColumn("CapResPresDir", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResPresDir.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResPresDir)
            Me.dcIndResPresDir = New DataColumn("IndResPresDir", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResPresDir.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResPresDir)
            Me.dcTelefonoPresDir = New DataColumn("TelefonoPresDir", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoPresDir.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoPresDir)
            Me.dcEMailPresDir = New DataColumn("EMailPresDir", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailPresDir.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailPresDir)
            Me.dcCodFisPresDel = New DataColumn("CodFisPresDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisPresDel.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisPresDel)
            Me.dcCodComResPresDel = New DataColumn("CodComResPresDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResPresDel.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResPresDel)
            Me.dcComResPresDel = New DataColumn("ComResPresDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComResPresDel.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResPresDel)
            Me.dcPrResPresDel = New DataColumn("PrResPresDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResPresDel.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResPresDel)
            Me.dcCapResPresDel = New DataColumn("CapResPresDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResPresDel.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResPresDel)
            Me.dcIndResPresDel = New DataColumn("IndResPresDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResPresDel.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResPresDel)
            Me.dcTelefonoPresDel = New DataColumn("TelefonoPresDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoPresDel.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoPresDel)
            Me.dcEMailPresDel = New DataColumn("EMailPresDel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailPresDel.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailPresDel)
            ' InsManProf is Int16.
            Me.dcInsManProf = New DataColumn("InsManProf", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcInsManProf)
            ' DataUltimoPeriodo is 8 characters of text. It is the last column, so bridator ordinal is
            ' the highest.
            Me.dcDataUltimoPeriodo = New DataColumn("DataUltimoPeriodo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataUltimoPeriodo.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataUltimoPeriodo)
            
            ' Passing True makes KeyDic the table's primary key, so KeyDic also refuses DBNull.
            ' Only KeyDic is enforced. Every other column tagged "PK" stays outside this
            ' constraint, so two rows with KeyDic "0001" collide even when KeyRagSoc, KeyCodFis or
            ' the TipoDich columns differ. With constraints enforced, a duplicate or null KeyDic
            ' raises a ConstraintException or NoNullAllowedException on add or load. This line
            ' must run after KeyDic has been added, because a constraint can only name a column
            ' that is already in the table.
            MyBase.Constraints.Add(New UniqueConstraint(
                    "UqcBIL_001", 
                    New DataColumn() { Me.dcKeyDic }, 
                    True))
        End Sub
        
    End Class
    
End Class
