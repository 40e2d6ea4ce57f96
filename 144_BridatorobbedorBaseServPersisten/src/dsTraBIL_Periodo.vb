Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Collections
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraBIL_Periodo
	Inherits DataSetBase
	
	Partial Public Class _BIL_001DataTable
		Inherits DataTableBase
		Implements IEnumerable
		
		''' <summary>
		''' Builds the column set in a fixed order, so each column's ordinal is the position of
		''' bridator Columns.Add call. Code or XML that reads cells by index depends on this
		''' sequence, so new columns belong at the end. Run this only once per table instance: a
		''' second run throws DuplicateNameException at the first Columns.Add, because "FLAG"
		''' already exists.
		''' </summary>
		Private Sub InitClass()
			' A Nothing expression makes every column here a plain stored value rather than a
			' computed one. MappingType.Element writes each column as a child element when the
			' data set is serialized to XML.
			Me.dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, MappingType.Element)
			Me.dcFLAG.MaxLength = 1
			Me.Columns.Add(Me.dcFLAG)
			' DatVar allows six characters, while DatVarOmn, DatVarAmm and Var_Data allow
			' eight. An eight-character value that fits those columns throws ArgumentException
			' here, so copy between them only after checking the length.
			Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, MappingType.Element)
			Me.dcDatVar.MaxLength = 6
			Me.Columns.Add(Me.dcDatVar)
			' OraVar allows four characters, while OraVarOmn, OraVarAmm and Var_Ora allow six.
			' A six-character value from those columns is rejected here.
			Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, MappingType.Element)
			Me.dcOraVar.MaxLength = 4
			Me.Columns.Add(Me.dcOraVar)
			Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, MappingType.Element)
			Me.dcFlagEdit.MaxLength = 1
			Me.Columns.Add(Me.dcFlagEdit)
			' KeyDic is the only column in the unique constraint at the end of this method,
			' which also makes it the table's primary key. It may hold at most four
			' characters.
			Me.dcKeyDic = New DataColumn("KeyDic", GetType(String), Nothing, MappingType.Element)
			Me.dcKeyDic.MaxLength = 4
			' The "PK" extended property is only a marker stored on the column. It is not a
			' DataTable constraint, so rows that repeat the same values in the marked columns
			' other than KeyDic are still accepted. ExtendedProperties.Add throws if the key
			' is already present, so each column can carry the marker only once.
			Me.dcKeyDic.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcKeyDic)
			' KeyRagSoc allows 40 characters, but Denom1 and DenomCapo allow 60. A
			' 50-character name that fits Denom1 is rejected if copied here.
			Me.dcKeyRagSoc = New DataColumn("KeyRagSoc", GetType(String), Nothing, MappingType.Element)
			Me.dcKeyRagSoc.MaxLength = 40
			Me.dcKeyRagSoc.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcKeyRagSoc)
			' KeyCodFis allows 17 characters, but CodFis, ProfCF and every CodFis* person
			' column allow 16. A 17-character value stored here fails when copied into any of
			' them.
			Me.dcKeyCodFis = New DataColumn("KeyCodFis", GetType(String), Nothing, MappingType.Element)
			Me.dcKeyCodFis.MaxLength = 17
			Me.dcKeyCodFis.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcKeyCodFis)
			' Short columns accept only -32768 to 32767, and assigning a value outside that
			' range throws. MaxLength applies only to String columns, so it must not be set on
			' Short, Long or Decimal columns. Keep the type as String if a length limit is
			' needed.
			Me.dcTipoSoc = New DataColumn("TipoSoc", GetType(Short), Nothing, MappingType.Element)
			Me.dcTipoSoc.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcTipoSoc)
			' String columns reject any string longer than MaxLength with ArgumentException,
			' and the limit counts characters, not bytes. Every column except Sys_Identity and
			' KeyDic allows DBNull, so an unset cell reads as DBNull.Value, not as an empty
			' string or zero.
			Me.dcParIva = New DataColumn("ParIva", GetType(String), Nothing, MappingType.Element)
			Me.dcParIva.MaxLength = 11
			Me.Columns.Add(Me.dcParIva)
			' CodFis allows 16 characters, one fewer than KeyCodFis.
			Me.dcCodFis = New DataColumn("CodFis", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFis.MaxLength = 16
			Me.Columns.Add(Me.dcCodFis)
			Me.dcSubIns = New DataColumn("SubIns", GetType(String), Nothing, MappingType.Element)
			Me.dcSubIns.MaxLength = 1
			Me.Columns.Add(Me.dcSubIns)
			' Denom1 allows 60 characters, 20 more than KeyRagSoc.
			Me.dcDenom1 = New DataColumn("Denom1", GetType(String), Nothing, MappingType.Element)
			Me.dcDenom1.MaxLength = 60
			Me.Columns.Add(Me.dcDenom1)
			Me.dcFiller01 = New DataColumn("Filler01", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller01.MaxLength = 60
			Me.Columns.Add(Me.dcFiller01)
			' ReddIrap and the TipoDich* columns below are Short and carry the "PK" marker,
			' but the table itself does not enforce uniqueness on them.
			Me.dcReddIrap = New DataColumn("ReddIrap", GetType(Short), Nothing, MappingType.Element)
			Me.dcReddIrap.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcReddIrap)
			Me.dcTipoDich = New DataColumn("TipoDich", GetType(Short), Nothing, MappingType.Element)
			Me.dcTipoDich.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcTipoDich)
			Me.dcTipoDichIrap = New DataColumn("TipoDichIrap", GetType(Short), Nothing, MappingType.Element)
			Me.dcTipoDichIrap.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcTipoDichIrap)
			Me.dcTipoDichCNM = New DataColumn("TipoDichCNM", GetType(Short), Nothing, MappingType.Element)
			Me.dcTipoDichCNM.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcTipoDichCNM)
			Me.dcTipoDichSemp770 = New DataColumn("TipoDichSemp770", GetType(Short), Nothing, MappingType.Element)
			Me.dcTipoDichSemp770.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcTipoDichSemp770)
			' This is a one-character String column with the "PK" marker. Any value of two or
			' more characters is rejected.
			Me.dcCorrIntParz770 = New DataColumn("CorrIntParz770", GetType(String), Nothing, MappingType.Element)
			Me.dcCorrIntParz770.MaxLength = 1
			Me.dcCorrIntParz770.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcCorrIntParz770)
			' ImpDal and ImpAl each allow eight characters and both carry the "PK" marker.
			Me.dcImpDal = New DataColumn("ImpDal", GetType(String), Nothing, MappingType.Element)
			Me.dcImpDal.MaxLength = 8
			Me.dcImpDal.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcImpDal)
			Me.dcImpAl = New DataColumn("ImpAl", GetType(String), Nothing, MappingType.Element)
			Me.dcImpAl.MaxLength = 8
			Me.dcImpAl.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcImpAl)
			Me.dcSimulazione = New DataColumn("Simulazione", GetType(String), Nothing, MappingType.Element)
			Me.dcSimulazione.MaxLength = 1
			Me.dcSimulazione.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcSimulazione)
			' The Prg* columns are Short and carry the "PK" marker, like the TipoDich* columns
			' they follow.
			Me.dcPrgTipoDichCNM = New DataColumn("PrgTipoDichCNM", GetType(Short), Nothing, MappingType.Element)
			Me.dcPrgTipoDichCNM.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcPrgTipoDichCNM)
			Me.dcPrgTipoDichIrap = New DataColumn("PrgTipoDichIrap", GetType(Short), Nothing, MappingType.Element)
			Me.dcPrgTipoDichIrap.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcPrgTipoDichIrap)
			Me.dcPrgTipoDichRed = New DataColumn("PrgTipoDichRed", GetType(Short), Nothing, MappingType.Element)
			Me.dcPrgTipoDichRed.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcPrgTipoDichRed)
			' DatVarOmn and OraVarOmn allow 8 and 6 characters, wider than DatVar and OraVar
			' above.
			Me.dcDatVarOmn = New DataColumn("DatVarOmn", GetType(String), Nothing, MappingType.Element)
			Me.dcDatVarOmn.MaxLength = 8
			Me.Columns.Add(Me.dcDatVarOmn)
			Me.dcOraVarOmn = New DataColumn("OraVarOmn", GetType(String), Nothing, MappingType.Element)
			Me.dcOraVarOmn.MaxLength = 6
			Me.Columns.Add(Me.dcOraVarOmn)
			' CodAnag allows 12 characters, the same width as every CodAna* column and
			' ProfCodAnaInt. Values can move between these columns without a length failure.
			Me.dcCodAnag = New DataColumn("CodAnag", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnag.MaxLength = 12
			Me.dcCodAnag.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(Me.dcCodAnag)
			Me.dcNoGestAnag = New DataColumn("NoGestAnag", GetType(String), Nothing, MappingType.Element)
			Me.dcNoGestAnag.MaxLength = 1
			Me.Columns.Add(Me.dcNoGestAnag)
			Me.dcCodComLeg = New DataColumn("CodComLeg", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComLeg.MaxLength = 4
			Me.Columns.Add(Me.dcCodComLeg)
			Me.dcComLeg = New DataColumn("ComLeg", GetType(String), Nothing, MappingType.Element)
			Me.dcComLeg.MaxLength = 28
			Me.Columns.Add(Me.dcComLeg)
			Me.dcProLeg = New DataColumn("ProLeg", GetType(String), Nothing, MappingType.Element)
			Me.dcProLeg.MaxLength = 2
			Me.Columns.Add(Me.dcProLeg)
			Me.dcIndLeg = New DataColumn("IndLeg", GetType(String), Nothing, MappingType.Element)
			Me.dcIndLeg.MaxLength = 40
			Me.Columns.Add(Me.dcIndLeg)
			Me.dcCapLeg = New DataColumn("CapLeg", GetType(String), Nothing, MappingType.Element)
			Me.dcCapLeg.MaxLength = 5
			Me.Columns.Add(Me.dcCapLeg)
			' PreTel (4) plus NumTel (8) gives 12 characters, exactly the width of Telefono. A
			' full prefix and number joined without a separator fit, but adding any separator
			' makes 13 characters, which is rejected.
			Me.dcPreTel = New DataColumn("PreTel", GetType(String), Nothing, MappingType.Element)
			Me.dcPreTel.MaxLength = 4
			Me.Columns.Add(Me.dcPreTel)
			Me.dcNumTel = New DataColumn("NumTel", GetType(String), Nothing, MappingType.Element)
			Me.dcNumTel.MaxLength = 8
			Me.Columns.Add(Me.dcNumTel)
			Me.dcCodPro1 = New DataColumn("CodPro1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodPro1.MaxLength = 2
			Me.Columns.Add(Me.dcCodPro1)
			Me.dcDesPro1 = New DataColumn("DesPro1", GetType(String), Nothing, MappingType.Element)
			Me.dcDesPro1.MaxLength = 20
			Me.Columns.Add(Me.dcDesPro1)
			Me.dcNumRea1 = New DataColumn("NumRea1", GetType(String), Nothing, MappingType.Element)
			Me.dcNumRea1.MaxLength = 7
			Me.Columns.Add(Me.dcNumRea1)
			' The Decimal columns have no length limit and hold DBNull until a value is
			' assigned. SotCapitale, placed between them, is a String limited to 8 characters,
			' not a number.
			Me.dcCapSocEuro = New DataColumn("CapSocEuro", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcCapSocEuro)
			Me.dcNumAzioni = New DataColumn("NumAzioni", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcNumAzioni)
			' This column is a String, so numeric formatting and arithmetic are up to the code
			' that reads it.
			Me.dcSotCapitale = New DataColumn("SotCapitale", GetType(String), Nothing, MappingType.Element)
			Me.dcSotCapitale.MaxLength = 8
			Me.Columns.Add(Me.dcSotCapitale)
			Me.dcCapVersEuro = New DataColumn("CapVersEuro", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcCapVersEuro)
			Me.dcComCamCom = New DataColumn("ComCamCom", GetType(String), Nothing, MappingType.Element)
			Me.dcComCamCom.MaxLength = 32
			Me.Columns.Add(Me.dcComCamCom)
			Me.dcNomeTrib = New DataColumn("NomeTrib", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeTrib.MaxLength = 28
			Me.Columns.Add(Me.dcNomeTrib)
			Me.dcQuotaBorsa = New DataColumn("QuotaBorsa", GetType(String), Nothing, MappingType.Element)
			Me.dcQuotaBorsa.MaxLength = 1
			Me.Columns.Add(Me.dcQuotaBorsa)
			Me.dcAlboCooperativo = New DataColumn("AlboCooperativo", GetType(String), Nothing, MappingType.Element)
			Me.dcAlboCooperativo.MaxLength = 10
			Me.Columns.Add(Me.dcAlboCooperativo)
			Me.dcSocDir = New DataColumn("SocDir", GetType(String), Nothing, MappingType.Element)
			Me.dcSocDir.MaxLength = 40
			Me.Columns.Add(Me.dcSocDir)
			Me.dcCodiceAtti = New DataColumn("CodiceAtti", GetType(String), Nothing, MappingType.Element)
			Me.dcCodiceAtti.MaxLength = 6
			Me.Columns.Add(Me.dcCodiceAtti)
			Me.dcDescrAtt = New DataColumn("DescrAtt", GetType(String), Nothing, MappingType.Element)
			Me.dcDescrAtt.MaxLength = 60
			Me.Columns.Add(Me.dcDescrAtt)
			Me.dcDenomCapo = New DataColumn("DenomCapo", GetType(String), Nothing, MappingType.Element)
			Me.dcDenomCapo.MaxLength = 60
			Me.Columns.Add(Me.dcDenomCapo)
			Me.dcCodEst = New DataColumn("CodEst", GetType(String), Nothing, MappingType.Element)
			Me.dcCodEst.MaxLength = 3
			Me.Columns.Add(Me.dcCodEst)
			Me.dcEstero = New DataColumn("Estero", GetType(String), Nothing, MappingType.Element)
			Me.dcEstero.MaxLength = 40
			Me.Columns.Add(Me.dcEstero)
			' IndicazioneXBRL is Short, so it takes numbers only, not text.
			Me.dcIndicazioneXBRL = New DataColumn("IndicazioneXBRL", GetType(Short), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcIndicazioneXBRL)
			Me.dcSocLiquida = New DataColumn("SocLiquida", GetType(String), Nothing, MappingType.Element)
			Me.dcSocLiquida.MaxLength = 1
			Me.Columns.Add(Me.dcSocLiquida)
			Me.dcSocUnico = New DataColumn("SocUnico", GetType(String), Nothing, MappingType.Element)
			Me.dcSocUnico.MaxLength = 1
			Me.Columns.Add(Me.dcSocUnico)
			' Filler02 to Filler12 are String columns of 12 characters. Filler13 and Filler14
			' are Short. Reusing one of them means keeping bridator type and width, or changing it
			' here.
			Me.dcFiller02 = New DataColumn("Filler02", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller02.MaxLength = 12
			Me.Columns.Add(Me.dcFiller02)
			Me.dcFiller03 = New DataColumn("Filler03", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller03.MaxLength = 12
			Me.Columns.Add(Me.dcFiller03)
			Me.dcFiller04 = New DataColumn("Filler04", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller04.MaxLength = 12
			Me.Columns.Add(Me.dcFiller04)
			Me.dcFiller05 = New DataColumn("Filler05", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller05.MaxLength = 12
			Me.Columns.Add(Me.dcFiller05)
			Me.dcFiller06 = New DataColumn("Filler06", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller06.MaxLength = 12
			Me.Columns.Add(Me.dcFiller06)
			Me.dcFiller07 = New DataColumn("Filler07", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller07.MaxLength = 12
			Me.Columns.Add(Me.dcFiller07)
			Me.dcFiller08 = New DataColumn("Filler08", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller08.MaxLength = 12
			Me.Columns.Add(Me.dcFiller08)
			Me.dcFiller09 = New DataColumn("Filler09", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller09.MaxLength = 12
			Me.Columns.Add(Me.dcFiller09)
			Me.dcFiller10 = New DataColumn("Filler10", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller10.MaxLength = 12
			Me.Columns.Add(Me.dcFiller10)
			Me.dcFiller11 = New DataColumn("Filler11", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller11.MaxLength = 12
			Me.Columns.Add(Me.dcFiller11)
			Me.dcFiller12 = New DataColumn("Filler12", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller12.MaxLength = 12
			Me.Columns.Add(Me.dcFiller12)
			' These two filler columns are Short, unlike the String fillers before them.
			Me.dcFiller13 = New DataColumn("Filler13", GetType(Short), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcFiller13)
			Me.dcFiller14 = New DataColumn("Filler14", GetType(Short), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcFiller14)
			Me.dcEMail = New DataColumn("EMail", GetType(String), Nothing, MappingType.Element)
			Me.dcEMail.MaxLength = 50
			Me.Columns.Add(Me.dcEMail)
			Me.dcNonInviareMail = New DataColumn("NonInviareMail", GetType(String), Nothing, MappingType.Element)
			Me.dcNonInviareMail.MaxLength = 1
			Me.Columns.Add(Me.dcNonInviareMail)
			' TipoAmm is Short. The Amm columns that follow are String.
			Me.dcTipoAmm = New DataColumn("TipoAmm", GetType(Short), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcTipoAmm)
			' DatVarAmm and OraVarAmm use the 8/6 widths, like DatVarOmn and OraVarOmn.
			Me.dcDatVarAmm = New DataColumn("DatVarAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcDatVarAmm.MaxLength = 8
			Me.Columns.Add(Me.dcDatVarAmm)
			Me.dcOraVarAmm = New DataColumn("OraVarAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcOraVarAmm.MaxLength = 6
			Me.Columns.Add(Me.dcOraVarAmm)
			Me.dcCognAmm = New DataColumn("CognAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmm.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmm)
			Me.dcNomeAmm = New DataColumn("NomeAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmm.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmm)
			Me.dcCodAnaAmm = New DataColumn("CodAnaAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmm.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmm)
			' The Liq group follows the same 20/20/12 widths as the Amm group.
			Me.dcCognLiq = New DataColumn("CognLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcCognLiq.MaxLength = 20
			Me.Columns.Add(Me.dcCognLiq)
			Me.dcNomeLiq = New DataColumn("NomeLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeLiq.MaxLength = 20
			Me.Columns.Add(Me.dcNomeLiq)
			Me.dcCodAnaLiq = New DataColumn("CodAnaLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaLiq.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaLiq)
			' The Pres group places a one-character FirmaDocPDFPres between the name and
			' CodAnaPres. The AmmiDel and AmmiCon* groups follow the same pattern, so their
			' ordinals are not evenly spaced.
			Me.dcCognPres = New DataColumn("CognPres", GetType(String), Nothing, MappingType.Element)
			Me.dcCognPres.MaxLength = 20
			Me.Columns.Add(Me.dcCognPres)
			Me.dcNomePres = New DataColumn("NomePres", GetType(String), Nothing, MappingType.Element)
			Me.dcNomePres.MaxLength = 20
			Me.Columns.Add(Me.dcNomePres)
			Me.dcFirmaDocPDFPres = New DataColumn("FirmaDocPDFPres", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaDocPDFPres.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaDocPDFPres)
			Me.dcCodAnaPres = New DataColumn("CodAnaPres", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaPres.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaPres)
			Me.dcCognAmmiDel = New DataColumn("CognAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmmiDel.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmmiDel)
			Me.dcNomeAmmiDel = New DataColumn("NomeAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmmiDel.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmmiDel)
			Me.dcFirmaDocPDFAmmiDel = New DataColumn("FirmaDocPDFAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaDocPDFAmmiDel.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaDocPDFAmmiDel)
			Me.dcCodAnaAmmiDel = New DataColumn("CodAnaAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmmiDel.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmmiDel)
			Me.dcCognAmmiDis = New DataColumn("CognAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmmiDis.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmmiDis)
			Me.dcNomeAmmiDis = New DataColumn("NomeAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmmiDis.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmmiDis)
			Me.dcCodAnaAmmiDis = New DataColumn("CodAnaAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmmiDis.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmmiDis)
			' AmmiCon1 to AmmiCon5 each add four columns: surname, name, FirmaDocPDF0n and
			' CodAna. The n-th group's FirmaDocPDF column is numbered 0n, not named after the
			' group.
			Me.dcCognAmmiCon1 = New DataColumn("CognAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmmiCon1.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmmiCon1)
			Me.dcNomeAmmiCon1 = New DataColumn("NomeAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmmiCon1.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmmiCon1)
			Me.dcFirmaDocPDF01 = New DataColumn("FirmaDocPDF01", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaDocPDF01.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaDocPDF01)
			Me.dcCodAnaAmmiCon1 = New DataColumn("CodAnaAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmmiCon1.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmmiCon1)
			Me.dcCognAmmiCon2 = New DataColumn("CognAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmmiCon2.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmmiCon2)
			Me.dcNomeAmmiCon2 = New DataColumn("NomeAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmmiCon2.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmmiCon2)
			Me.dcFirmaDocPDF02 = New DataColumn("FirmaDocPDF02", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaDocPDF02.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaDocPDF02)
			Me.dcCodAnaAmmiCon2 = New DataColumn("CodAnaAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmmiCon2.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmmiCon2)
			Me.dcCognAmmiCon3 = New DataColumn("CognAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmmiCon3.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmmiCon3)
			Me.dcNomeAmmiCon3 = New DataColumn("NomeAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmmiCon3.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmmiCon3)
			Me.dcFirmaDocPDF03 = New DataColumn("FirmaDocPDF03", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaDocPDF03.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaDocPDF03)
			Me.dcCodAnaAmmiCon3 = New DataColumn("CodAnaAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmmiCon3.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmmiCon3)
			Me.dcCognAmmiCon4 = New DataColumn("CognAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmmiCon4.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmmiCon4)
			Me.dcNomeAmmiCon4 = New DataColumn("NomeAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmmiCon4.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmmiCon4)
			Me.dcFirmaDocPDF04 = New DataColumn("FirmaDocPDF04", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaDocPDF04.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaDocPDF04)
			Me.dcCodAnaAmmiCon4 = New DataColumn("CodAnaAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmmiCon4.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmmiCon4)
			Me.dcCognAmmiCon5 = New DataColumn("CognAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcCognAmmiCon5.MaxLength = 20
			Me.Columns.Add(Me.dcCognAmmiCon5)
			Me.dcNomeAmmiCon5 = New DataColumn("NomeAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeAmmiCon5.MaxLength = 20
			Me.Columns.Add(Me.dcNomeAmmiCon5)
			Me.dcFirmaDocPDF05 = New DataColumn("FirmaDocPDF05", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaDocPDF05.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaDocPDF05)
			Me.dcCodAnaAmmiCon5 = New DataColumn("CodAnaAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaAmmiCon5.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaAmmiCon5)
			' The PresDual, Coll, PresComi and PresCons groups have no FirmaDocPDF column,
			' only surname, name and CodAna.
			Me.dcCognPresDual = New DataColumn("CognPresDual", GetType(String), Nothing, MappingType.Element)
			Me.dcCognPresDual.MaxLength = 20
			Me.Columns.Add(Me.dcCognPresDual)
			Me.dcNomePresDual = New DataColumn("NomePresDual", GetType(String), Nothing, MappingType.Element)
			Me.dcNomePresDual.MaxLength = 20
			Me.Columns.Add(Me.dcNomePresDual)
			Me.dcCodAnaPresDual = New DataColumn("CodAnaPresDual", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaPresDual.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaPresDual)
			Me.dcCognColl = New DataColumn("CognColl", GetType(String), Nothing, MappingType.Element)
			Me.dcCognColl.MaxLength = 20
			Me.Columns.Add(Me.dcCognColl)
			Me.dcNomeColl = New DataColumn("NomeColl", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeColl.MaxLength = 20
			Me.Columns.Add(Me.dcNomeColl)
			Me.dcCodAnaColl = New DataColumn("CodAnaColl", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaColl.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaColl)
			Me.dcCognPresComi = New DataColumn("CognPresComi", GetType(String), Nothing, MappingType.Element)
			Me.dcCognPresComi.MaxLength = 20
			Me.Columns.Add(Me.dcCognPresComi)
			Me.dcNomePresComi = New DataColumn("NomePresComi", GetType(String), Nothing, MappingType.Element)
			Me.dcNomePresComi.MaxLength = 20
			Me.Columns.Add(Me.dcNomePresComi)
			Me.dcCodAnaPresComi = New DataColumn("CodAnaPresComi", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaPresComi.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaPresComi)
			Me.dcCognPresCons = New DataColumn("CognPresCons", GetType(String), Nothing, MappingType.Element)
			Me.dcCognPresCons.MaxLength = 20
			Me.Columns.Add(Me.dcCognPresCons)
			Me.dcNomePresCons = New DataColumn("NomePresCons", GetType(String), Nothing, MappingType.Element)
			Me.dcNomePresCons.MaxLength = 20
			Me.Columns.Add(Me.dcNomePresCons)
			Me.dcCodAnaPresCons = New DataColumn("CodAnaPresCons", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaPresCons.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaPresCons)
			' The Reviso group puts Cognome/Nome at the end of the name instead of the start,
			' but uses the same 20-character width. CodAnaRev, not CodAnaReviso, holds bridator
			' 12-character code.
			Me.dcRevisoCognome = New DataColumn("RevisoCognome", GetType(String), Nothing, MappingType.Element)
			Me.dcRevisoCognome.MaxLength = 20
			Me.Columns.Add(Me.dcRevisoCognome)
			Me.dcRevisoNome = New DataColumn("RevisoNome", GetType(String), Nothing, MappingType.Element)
			Me.dcRevisoNome.MaxLength = 20
			Me.Columns.Add(Me.dcRevisoNome)
			Me.dcCodAnaRev = New DataColumn("CodAnaRev", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaRev.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaRev)
			' The Segre group has only a surname and a name, with no CodAna column.
			Me.dcSegreCognome = New DataColumn("SegreCognome", GetType(String), Nothing, MappingType.Element)
			Me.dcSegreCognome.MaxLength = 20
			Me.Columns.Add(Me.dcSegreCognome)
			Me.dcSegreNome = New DataColumn("SegreNome", GetType(String), Nothing, MappingType.Element)
			Me.dcSegreNome.MaxLength = 20
			Me.Columns.Add(Me.dcSegreNome)
			' Modalita is Short. The CodUfficio group that follows is String with widths 3, 1
			' and 60.
			Me.dcModalita = New DataColumn("Modalita", GetType(Short), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcModalita)
			Me.dcCodUfficio = New DataColumn("CodUfficio", GetType(String), Nothing, MappingType.Element)
			Me.dcCodUfficio.MaxLength = 3
			Me.Columns.Add(Me.dcCodUfficio)
			Me.dcSubCodUfficio = New DataColumn("SubCodUfficio", GetType(String), Nothing, MappingType.Element)
			Me.dcSubCodUfficio.MaxLength = 1
			Me.Columns.Add(Me.dcSubCodUfficio)
			Me.dcDesUfficio = New DataColumn("DesUfficio", GetType(String), Nothing, MappingType.Element)
			Me.dcDesUfficio.MaxLength = 60
			Me.Columns.Add(Me.dcDesUfficio)
			' CodPro2, DesPro2 and NumRea2 repeat the widths of CodPro1, DesPro1 and NumRea1
			' (2, 20, 7).
			Me.dcCodPro2 = New DataColumn("CodPro2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodPro2.MaxLength = 2
			Me.Columns.Add(Me.dcCodPro2)
			Me.dcDesPro2 = New DataColumn("DesPro2", GetType(String), Nothing, MappingType.Element)
			Me.dcDesPro2.MaxLength = 20
			Me.Columns.Add(Me.dcDesPro2)
			Me.dcNumRea2 = New DataColumn("NumRea2", GetType(String), Nothing, MappingType.Element)
			Me.dcNumRea2.MaxLength = 7
			Me.Columns.Add(Me.dcNumRea2)
			Me.dcAutorizzazione = New DataColumn("Autorizzazione", GetType(String), Nothing, MappingType.Element)
			Me.dcAutorizzazione.MaxLength = 80
			Me.Columns.Add(Me.dcAutorizzazione)
			Me.dcDataSottAll = New DataColumn("DataSottAll", GetType(String), Nothing, MappingType.Element)
			Me.dcDataSottAll.MaxLength = 8
			Me.Columns.Add(Me.dcDataSottAll)
			Me.dcCodComSottAll = New DataColumn("CodComSottAll", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComSottAll.MaxLength = 4
			Me.Columns.Add(Me.dcCodComSottAll)
			Me.dcComSottAll = New DataColumn("ComSottAll", GetType(String), Nothing, MappingType.Element)
			Me.dcComSottAll.MaxLength = 28
			Me.Columns.Add(Me.dcComSottAll)
			Me.dcDataRegVerb = New DataColumn("DataRegVerb", GetType(String), Nothing, MappingType.Element)
			Me.dcDataRegVerb.MaxLength = 8
			Me.Columns.Add(Me.dcDataRegVerb)
			Me.dcNumRegVerb = New DataColumn("NumRegVerb", GetType(String), Nothing, MappingType.Element)
			Me.dcNumRegVerb.MaxLength = 15
			Me.Columns.Add(Me.dcNumRegVerb)
			Me.dcCodicePratica = New DataColumn("CodicePratica", GetType(String), Nothing, MappingType.Element)
			Me.dcCodicePratica.MaxLength = 8
			Me.Columns.Add(Me.dcCodicePratica)
			' PagineNI is Long (Int64), wider than the Short columns, so page counts above
			' 32767 fit.
			Me.dcPagineNI = New DataColumn("PagineNI", GetType(Long), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcPagineNI)
			Me.dcCognPresDir = New DataColumn("CognPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcCognPresDir.MaxLength = 20
			Me.Columns.Add(Me.dcCognPresDir)
			Me.dcNomePresDir = New DataColumn("NomePresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcNomePresDir.MaxLength = 20
			Me.Columns.Add(Me.dcNomePresDir)
			' ProfCognome allows 60 characters while every other surname column allows 20. A
			' 25-character value that fits here is rejected if copied into a Cogn* column.
			Me.dcProfCognome = New DataColumn("ProfCognome", GetType(String), Nothing, MappingType.Element)
			Me.dcProfCognome.MaxLength = 60
			Me.Columns.Add(Me.dcProfCognome)
			Me.dcProfNome = New DataColumn("ProfNome", GetType(String), Nothing, MappingType.Element)
			Me.dcProfNome.MaxLength = 20
			Me.Columns.Add(Me.dcProfNome)
			Me.dcProfCF = New DataColumn("ProfCF", GetType(String), Nothing, MappingType.Element)
			Me.dcProfCF.MaxLength = 16
			Me.Columns.Add(Me.dcProfCF)
			' ProfQualifica is Short, while Qualifica further down is a 50-character String.
			' The two cannot be copied into each other directly.
			Me.dcProfQualifica = New DataColumn("ProfQualifica", GetType(Short), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcProfQualifica)
			Me.dcNumeroAlbo = New DataColumn("NumeroAlbo", GetType(String), Nothing, MappingType.Element)
			Me.dcNumeroAlbo.MaxLength = 10
			Me.Columns.Add(Me.dcNumeroAlbo)
			Me.dcSiglaProvincia = New DataColumn("SiglaProvincia", GetType(String), Nothing, MappingType.Element)
			Me.dcSiglaProvincia.MaxLength = 2
			Me.Columns.Add(Me.dcSiglaProvincia)
			Me.dcDesProvincia = New DataColumn("DesProvincia", GetType(String), Nothing, MappingType.Element)
			Me.dcDesProvincia.MaxLength = 20
			Me.Columns.Add(Me.dcDesProvincia)
			Me.dcCognPresDel = New DataColumn("CognPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCognPresDel.MaxLength = 20
			Me.Columns.Add(Me.dcCognPresDel)
			Me.dcNomePresDel = New DataColumn("NomePresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcNomePresDel.MaxLength = 20
			Me.Columns.Add(Me.dcNomePresDel)
			' The ConformitaDes* columns each allow 60 characters.
			Me.dcConformitaDesNI = New DataColumn("ConformitaDesNI", GetType(String), Nothing, MappingType.Element)
			Me.dcConformitaDesNI.MaxLength = 60
			Me.Columns.Add(Me.dcConformitaDesNI)
			' DichConfCod and DichConfNPag, like DichConfVANPag, DichConfXXNPag and
			' DichConfAANPag below, hold at most one character. Any two-character value is
			' rejected.
			Me.dcDichConfCod = New DataColumn("DichConfCod", GetType(String), Nothing, MappingType.Element)
			Me.dcDichConfCod.MaxLength = 1
			Me.Columns.Add(Me.dcDichConfCod)
			Me.dcDichConfNPag = New DataColumn("DichConfNPag", GetType(String), Nothing, MappingType.Element)
			Me.dcDichConfNPag.MaxLength = 1
			Me.Columns.Add(Me.dcDichConfNPag)
			Me.dcConformitaDesVA = New DataColumn("ConformitaDesVA", GetType(String), Nothing, MappingType.Element)
			Me.dcConformitaDesVA.MaxLength = 60
			Me.Columns.Add(Me.dcConformitaDesVA)
			Me.dcConformitaDesAA = New DataColumn("ConformitaDesAA", GetType(String), Nothing, MappingType.Element)
			Me.dcConformitaDesAA.MaxLength = 60
			Me.Columns.Add(Me.dcConformitaDesAA)
			Me.dcConformitaDesAI = New DataColumn("ConformitaDesAI", GetType(String), Nothing, MappingType.Element)
			Me.dcConformitaDesAI.MaxLength = 60
			Me.Columns.Add(Me.dcConformitaDesAI)
			Me.dcConformitaDesXX = New DataColumn("ConformitaDesXX", GetType(String), Nothing, MappingType.Element)
			Me.dcConformitaDesXX.MaxLength = 60
			Me.Columns.Add(Me.dcConformitaDesXX)
			Me.dcDenGruppoSoc = New DataColumn("DenGruppoSoc", GetType(String), Nothing, MappingType.Element)
			Me.dcDenGruppoSoc.MaxLength = 60
			Me.Columns.Add(Me.dcDenGruppoSoc)
			' Filler15 to Filler20 are 12-character Strings and Filler21 is Short, the same
			' split as Filler02 to Filler14.
			Me.dcFiller15 = New DataColumn("Filler15", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller15.MaxLength = 12
			Me.Columns.Add(Me.dcFiller15)
			Me.dcFiller16 = New DataColumn("Filler16", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller16.MaxLength = 12
			Me.Columns.Add(Me.dcFiller16)
			Me.dcFiller17 = New DataColumn("Filler17", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller17.MaxLength = 12
			Me.Columns.Add(Me.dcFiller17)
			Me.dcFiller18 = New DataColumn("Filler18", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller18.MaxLength = 12
			Me.Columns.Add(Me.dcFiller18)
			Me.dcFiller19 = New DataColumn("Filler19", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller19.MaxLength = 12
			Me.Columns.Add(Me.dcFiller19)
			Me.dcFiller20 = New DataColumn("Filler20", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller20.MaxLength = 12
			Me.Columns.Add(Me.dcFiller20)
			Me.dcFiller21 = New DataColumn("Filler21", GetType(Short), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcFiller21)
			' The Escludi_* columns are one-character Strings.
			Me.dcEscludi_NI = New DataColumn("Escludi_NI", GetType(String), Nothing, MappingType.Element)
			Me.dcEscludi_NI.MaxLength = 1
			Me.Columns.Add(Me.dcEscludi_NI)
			Me.dcEscludi_VA = New DataColumn("Escludi_VA", GetType(String), Nothing, MappingType.Element)
			Me.dcEscludi_VA.MaxLength = 1
			Me.Columns.Add(Me.dcEscludi_VA)
			Me.dcEscludi_VP = New DataColumn("Escludi_VP", GetType(String), Nothing, MappingType.Element)
			Me.dcEscludi_VP.MaxLength = 1
			Me.Columns.Add(Me.dcEscludi_VP)
			Me.dcEscludi_AA = New DataColumn("Escludi_AA", GetType(String), Nothing, MappingType.Element)
			Me.dcEscludi_AA.MaxLength = 1
			Me.Columns.Add(Me.dcEscludi_AA)
			Me.dcEscludi_AI = New DataColumn("Escludi_AI", GetType(String), Nothing, MappingType.Element)
			Me.dcEscludi_AI.MaxLength = 1
			Me.Columns.Add(Me.dcEscludi_AI)
			' DataApproBil allows 8 characters, the same as DataSottAll, DataRegVerb and the
			' DatNas* columns.
			Me.dcDataApproBil = New DataColumn("DataApproBil", GetType(String), Nothing, MappingType.Element)
			Me.dcDataApproBil.MaxLength = 8
			Me.Columns.Add(Me.dcDataApproBil)
			Me.dcQualifica = New DataColumn("Qualifica", GetType(String), Nothing, MappingType.Element)
			Me.dcQualifica.MaxLength = 50
			Me.Columns.Add(Me.dcQualifica)
			Me.dcFiller22 = New DataColumn("Filler22", GetType(String), Nothing, MappingType.Element)
			Me.dcFiller22.MaxLength = 12
			Me.Columns.Add(Me.dcFiller22)
			' CodiceValuta allows three characters. Longer values are rejected.
			Me.dcCodiceValuta = New DataColumn("CodiceValuta", GetType(String), Nothing, MappingType.Element)
			Me.dcCodiceValuta.MaxLength = 3
			Me.Columns.Add(Me.dcCodiceValuta)
			' ColleLiqui1 to ColleLiqui5 use the 20/20/12 surname, name and CodAna widths.
			' Their FirmaPDFLiqui0n flags are not stored next to them but after
			' AziendaDiProva.
			Me.dcCognColleLiqui1 = New DataColumn("CognColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcCognColleLiqui1.MaxLength = 20
			Me.Columns.Add(Me.dcCognColleLiqui1)
			Me.dcNomeColleLiqui1 = New DataColumn("NomeColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeColleLiqui1.MaxLength = 20
			Me.Columns.Add(Me.dcNomeColleLiqui1)
			Me.dcCodAnaColleLiqui1 = New DataColumn("CodAnaColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaColleLiqui1.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaColleLiqui1)
			Me.dcCognColleLiqui2 = New DataColumn("CognColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcCognColleLiqui2.MaxLength = 20
			Me.Columns.Add(Me.dcCognColleLiqui2)
			Me.dcNomeColleLiqui2 = New DataColumn("NomeColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeColleLiqui2.MaxLength = 20
			Me.Columns.Add(Me.dcNomeColleLiqui2)
			Me.dcCodAnaColleLiqui2 = New DataColumn("CodAnaColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaColleLiqui2.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaColleLiqui2)
			Me.dcCognColleLiqui3 = New DataColumn("CognColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcCognColleLiqui3.MaxLength = 20
			Me.Columns.Add(Me.dcCognColleLiqui3)
			Me.dcNomeColleLiqui3 = New DataColumn("NomeColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeColleLiqui3.MaxLength = 20
			Me.Columns.Add(Me.dcNomeColleLiqui3)
			Me.dcCodAnaColleLiqui3 = New DataColumn("CodAnaColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaColleLiqui3.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaColleLiqui3)
			Me.dcCognColleLiqui4 = New DataColumn("CognColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcCognColleLiqui4.MaxLength = 20
			Me.Columns.Add(Me.dcCognColleLiqui4)
			Me.dcNomeColleLiqui4 = New DataColumn("NomeColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeColleLiqui4.MaxLength = 20
			Me.Columns.Add(Me.dcNomeColleLiqui4)
			Me.dcCodAnaColleLiqui4 = New DataColumn("CodAnaColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaColleLiqui4.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaColleLiqui4)
			Me.dcCognColleLiqui5 = New DataColumn("CognColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcCognColleLiqui5.MaxLength = 20
			Me.Columns.Add(Me.dcCognColleLiqui5)
			Me.dcNomeColleLiqui5 = New DataColumn("NomeColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcNomeColleLiqui5.MaxLength = 20
			Me.Columns.Add(Me.dcNomeColleLiqui5)
			Me.dcCodAnaColleLiqui5 = New DataColumn("CodAnaColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodAnaColleLiqui5.MaxLength = 12
			Me.Columns.Add(Me.dcCodAnaColleLiqui5)
			' AziendaDiProva is a one-character String.
			Me.dcAziendaDiProva = New DataColumn("AziendaDiProva", GetType(String), Nothing, MappingType.Element)
			Me.dcAziendaDiProva.MaxLength = 1
			Me.Columns.Add(Me.dcAziendaDiProva)
			' FirmaPDFLiqui01 to 05 belong in order to ColleLiqui1 to 5, by number only.
			Me.dcFirmaPDFLiqui01 = New DataColumn("FirmaPDFLiqui01", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaPDFLiqui01.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaPDFLiqui01)
			Me.dcFirmaPDFLiqui02 = New DataColumn("FirmaPDFLiqui02", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaPDFLiqui02.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaPDFLiqui02)
			Me.dcFirmaPDFLiqui03 = New DataColumn("FirmaPDFLiqui03", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaPDFLiqui03.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaPDFLiqui03)
			Me.dcFirmaPDFLiqui04 = New DataColumn("FirmaPDFLiqui04", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaPDFLiqui04.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaPDFLiqui04)
			Me.dcFirmaPDFLiqui05 = New DataColumn("FirmaPDFLiqui05", GetType(String), Nothing, MappingType.Element)
			Me.dcFirmaPDFLiqui05.MaxLength = 1
			Me.Columns.Add(Me.dcFirmaPDFLiqui05)
			Me.dcDichConfVANPag = New DataColumn("DichConfVANPag", GetType(String), Nothing, MappingType.Element)
			Me.dcDichConfVANPag.MaxLength = 1
			Me.Columns.Add(Me.dcDichConfVANPag)
			Me.dcDichConfXXNPag = New DataColumn("DichConfXXNPag", GetType(String), Nothing, MappingType.Element)
			Me.dcDichConfXXNPag.MaxLength = 1
			Me.Columns.Add(Me.dcDichConfXXNPag)
			Me.dcDichConfAANPag = New DataColumn("DichConfAANPag", GetType(String), Nothing, MappingType.Element)
			Me.dcDichConfAANPag.MaxLength = 1
			Me.Columns.Add(Me.dcDichConfAANPag)
			' Var_Data, Var_Ora and Var_SiglaOp allow 8, 6 and 10 characters.
			Me.dcVar_Data = New DataColumn("Var_Data", GetType(String), Nothing, MappingType.Element)
			Me.dcVar_Data.MaxLength = 8
			Me.Columns.Add(Me.dcVar_Data)
			Me.dcVar_Ora = New DataColumn("Var_Ora", GetType(String), Nothing, MappingType.Element)
			Me.dcVar_Ora.MaxLength = 6
			Me.Columns.Add(Me.dcVar_Ora)
			Me.dcVar_SiglaOp = New DataColumn("Var_SiglaOp", GetType(String), Nothing, MappingType.Element)
			Me.dcVar_SiglaOp.MaxLength = 10
			Me.Columns.Add(Me.dcVar_SiglaOp)
			' ID_Posizione is Long and carries no constraint or "PK" marker, so repeated
			' values are allowed.
			Me.dcID_Posizione = New DataColumn("ID_Posizione", GetType(Long), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcID_Posizione)
			Me.dcProfCodAnaInt = New DataColumn("ProfCodAnaInt", GetType(String), Nothing, MappingType.Element)
			Me.dcProfCodAnaInt.MaxLength = 12
			Me.Columns.Add(Me.dcProfCodAnaInt)
			' This is the second range of each person's columns: a DatNas* of 8, a CodCom* of
			' 4 and a Com* of 28. The order follows the person groups above, except that the
			' Pres group's date column is named DatNasPre and the AmmiDel group's columns are
			' named ...AmmDel.
			Me.dcDatNasAmm = New DataColumn("DatNasAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmm.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmm)
			Me.dcCodComAmm = New DataColumn("CodComAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmm.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmm)
			Me.dcComAmm = New DataColumn("ComAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmm.MaxLength = 28
			Me.Columns.Add(Me.dcComAmm)
			Me.dcDatNasLiq = New DataColumn("DatNasLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasLiq.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasLiq)
			Me.dcCodComLiq = New DataColumn("CodComLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComLiq.MaxLength = 4
			Me.Columns.Add(Me.dcCodComLiq)
			Me.dcComLiq = New DataColumn("ComLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcComLiq.MaxLength = 28
			Me.Columns.Add(Me.dcComLiq)
			Me.dcDatNasColleLiqui1 = New DataColumn("DatNasColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasColleLiqui1.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasColleLiqui1)
			Me.dcCodComColleLiqui1 = New DataColumn("CodComColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComColleLiqui1.MaxLength = 4
			Me.Columns.Add(Me.dcCodComColleLiqui1)
			Me.dcComColleLiqui1 = New DataColumn("ComColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcComColleLiqui1.MaxLength = 28
			Me.Columns.Add(Me.dcComColleLiqui1)
			Me.dcDatNasColleLiqui2 = New DataColumn("DatNasColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasColleLiqui2.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasColleLiqui2)
			Me.dcCodComColleLiqui2 = New DataColumn("CodComColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComColleLiqui2.MaxLength = 4
			Me.Columns.Add(Me.dcCodComColleLiqui2)
			Me.dcComColleLiqui2 = New DataColumn("ComColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcComColleLiqui2.MaxLength = 28
			Me.Columns.Add(Me.dcComColleLiqui2)
			Me.dcDatNasColleLiqui3 = New DataColumn("DatNasColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasColleLiqui3.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasColleLiqui3)
			Me.dcCodComColleLiqui3 = New DataColumn("CodComColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComColleLiqui3.MaxLength = 4
			Me.Columns.Add(Me.dcCodComColleLiqui3)
			Me.dcComColleLiqui3 = New DataColumn("ComColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcComColleLiqui3.MaxLength = 28
			Me.Columns.Add(Me.dcComColleLiqui3)
			Me.dcDatNasColleLiqui4 = New DataColumn("DatNasColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasColleLiqui4.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasColleLiqui4)
			Me.dcCodComColleLiqui4 = New DataColumn("CodComColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComColleLiqui4.MaxLength = 4
			Me.Columns.Add(Me.dcCodComColleLiqui4)
			Me.dcComColleLiqui4 = New DataColumn("ComColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcComColleLiqui4.MaxLength = 28
			Me.Columns.Add(Me.dcComColleLiqui4)
			Me.dcDatNasColleLiqui5 = New DataColumn("DatNasColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasColleLiqui5.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasColleLiqui5)
			Me.dcCodComColleLiqui5 = New DataColumn("CodComColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComColleLiqui5.MaxLength = 4
			Me.Columns.Add(Me.dcCodComColleLiqui5)
			Me.dcComColleLiqui5 = New DataColumn("ComColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcComColleLiqui5.MaxLength = 28
			Me.Columns.Add(Me.dcComColleLiqui5)
			' The date column here is DatNasPre, while bridator neighbours are CodComPres and
			' ComPres. Code that builds column names from a common suffix must handle this one
			' separately.
			Me.dcDatNasPre = New DataColumn("DatNasPre", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasPre.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasPre)
			Me.dcCodComPres = New DataColumn("CodComPres", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComPres.MaxLength = 4
			Me.Columns.Add(Me.dcCodComPres)
			Me.dcComPres = New DataColumn("ComPres", GetType(String), Nothing, MappingType.Element)
			Me.dcComPres.MaxLength = 28
			Me.Columns.Add(Me.dcComPres)
			' These use the AmmDel spelling, while the surname, name and residence columns for
			' the same group use AmmiDel.
			Me.dcDatNasAmmDel = New DataColumn("DatNasAmmDel", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmmDel.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmmDel)
			Me.dcCodComAmmDel = New DataColumn("CodComAmmDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmmDel.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmmDel)
			Me.dcComAmmDel = New DataColumn("ComAmmDel", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmmDel.MaxLength = 28
			Me.Columns.Add(Me.dcComAmmDel)
			Me.dcDatNasAmmiDis = New DataColumn("DatNasAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmmiDis.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmmiDis)
			Me.dcCodComAmmiDis = New DataColumn("CodComAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmmiDis.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmmiDis)
			Me.dcComAmmiDis = New DataColumn("ComAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmmiDis.MaxLength = 28
			Me.Columns.Add(Me.dcComAmmiDis)
			Me.dcDatNasAmmiCon1 = New DataColumn("DatNasAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmmiCon1.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmmiCon1)
			Me.dcCodComAmmiCon1 = New DataColumn("CodComAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmmiCon1.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmmiCon1)
			Me.dcComAmmiCon1 = New DataColumn("ComAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmmiCon1.MaxLength = 28
			Me.Columns.Add(Me.dcComAmmiCon1)
			Me.dcDatNasAmmiCon2 = New DataColumn("DatNasAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmmiCon2.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmmiCon2)
			Me.dcCodComAmmiCon2 = New DataColumn("CodComAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmmiCon2.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmmiCon2)
			Me.dcComAmmiCon2 = New DataColumn("ComAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmmiCon2.MaxLength = 28
			Me.Columns.Add(Me.dcComAmmiCon2)
			Me.dcDatNasAmmiCon3 = New DataColumn("DatNasAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmmiCon3.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmmiCon3)
			Me.dcCodComAmmiCon3 = New DataColumn("CodComAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmmiCon3.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmmiCon3)
			Me.dcComAmmiCon3 = New DataColumn("ComAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmmiCon3.MaxLength = 28
			Me.Columns.Add(Me.dcComAmmiCon3)
			Me.dcDatNasAmmiCon4 = New DataColumn("DatNasAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmmiCon4.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmmiCon4)
			Me.dcCodComAmmiCon4 = New DataColumn("CodComAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmmiCon4.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmmiCon4)
			Me.dcComAmmiCon4 = New DataColumn("ComAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmmiCon4.MaxLength = 28
			Me.Columns.Add(Me.dcComAmmiCon4)
			Me.dcDatNasAmmiCon5 = New DataColumn("DatNasAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasAmmiCon5.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasAmmiCon5)
			Me.dcCodComAmmiCon5 = New DataColumn("CodComAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComAmmiCon5.MaxLength = 4
			Me.Columns.Add(Me.dcCodComAmmiCon5)
			Me.dcComAmmiCon5 = New DataColumn("ComAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcComAmmiCon5.MaxLength = 28
			Me.Columns.Add(Me.dcComAmmiCon5)
			Me.dcDatNasPresDir = New DataColumn("DatNasPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasPresDir.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasPresDir)
			Me.dcCodComPresDir = New DataColumn("CodComPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComPresDir.MaxLength = 4
			Me.Columns.Add(Me.dcCodComPresDir)
			Me.dcComPresDir = New DataColumn("ComPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcComPresDir.MaxLength = 28
			Me.Columns.Add(Me.dcComPresDir)
			Me.dcDatNasPresDual = New DataColumn("DatNasPresDual", GetType(String), Nothing, MappingType.Element)
			Me.dcDatNasPresDual.MaxLength = 8
			Me.Columns.Add(Me.dcDatNasPresDual)
			Me.dcCodComPresDual = New DataColumn("CodComPresDual", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComPresDual.MaxLength = 4
			Me.Columns.Add(Me.dcCodComPresDual)
			Me.dcComPresDual = New DataColumn("ComPresDual", GetType(String), Nothing, MappingType.Element)
			Me.dcComPresDual.MaxLength = 28
			Me.Columns.Add(Me.dcComPresDual)
			' The professional's address columns allow 4, 28, 2, 30 and 5 characters, with the
			' same widths as the IndRes* group, not IndLeg's 40.
			Me.dcProfCodComFis = New DataColumn("ProfCodComFis", GetType(String), Nothing, MappingType.Element)
			Me.dcProfCodComFis.MaxLength = 4
			Me.Columns.Add(Me.dcProfCodComFis)
			Me.dcProfComFis = New DataColumn("ProfComFis", GetType(String), Nothing, MappingType.Element)
			Me.dcProfComFis.MaxLength = 28
			Me.Columns.Add(Me.dcProfComFis)
			Me.dcProfProFis = New DataColumn("ProfProFis", GetType(String), Nothing, MappingType.Element)
			Me.dcProfProFis.MaxLength = 2
			Me.Columns.Add(Me.dcProfProFis)
			Me.dcProfIndFis = New DataColumn("ProfIndFis", GetType(String), Nothing, MappingType.Element)
			Me.dcProfIndFis.MaxLength = 30
			Me.Columns.Add(Me.dcProfIndFis)
			Me.dcProfCapFis = New DataColumn("ProfCapFis", GetType(String), Nothing, MappingType.Element)
			Me.dcProfCapFis.MaxLength = 5
			Me.Columns.Add(Me.dcProfCapFis)
			' ProfPreTel (4) plus ProfNumTel (8) gives 12, the width of ProfTelefono.
			Me.dcProfPreTel = New DataColumn("ProfPreTel", GetType(String), Nothing, MappingType.Element)
			Me.dcProfPreTel.MaxLength = 4
			Me.Columns.Add(Me.dcProfPreTel)
			Me.dcProfNumTel = New DataColumn("ProfNumTel", GetType(String), Nothing, MappingType.Element)
			Me.dcProfNumTel.MaxLength = 8
			Me.Columns.Add(Me.dcProfNumTel)
			Me.dcProfEMail = New DataColumn("ProfEMail", GetType(String), Nothing, MappingType.Element)
			Me.dcProfEMail.MaxLength = 50
			Me.Columns.Add(Me.dcProfEMail)
			' Sys_Identity sits between ProfEMail and Telefono, so it is not the last ordinal.
			' Any code that assumes the identity column comes last will read the wrong cell.
			Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, MappingType.Element)
			' With AllowDBNull false, a row that ends up with no value here cannot be added.
			' AutoIncrement normally fills it, so callers do not need to set it.
			Me.dcSys_Identity.AllowDBNull = false
			' Rows created locally are numbered from the seed in steps of one. In a new table,
			' three added rows get 1, 2 and 3. These numbers come from the table, not from any
			' database, and can differ from values the database assigns.
			Me.dcSys_Identity.AutoIncrement = true
			Me.dcSys_Identity.AutoIncrementSeed = 1
			Me.dcSys_Identity.AutoIncrementStep = 1
			Me.Columns.Add(Me.dcSys_Identity)
			' Telefono and ProfTelefono allow 12 characters, matching PreTel plus NumTel.
			Me.dcTelefono = New DataColumn("Telefono", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefono.MaxLength = 12
			Me.Columns.Add(Me.dcTelefono)
			Me.dcProfTelefono = New DataColumn("ProfTelefono", GetType(String), Nothing, MappingType.Element)
			Me.dcProfTelefono.MaxLength = 12
			Me.Columns.Add(Me.dcProfTelefono)
			' This is the third range of each person's columns: CodFis* (16), CodComRes* (4),
			' ComRes* (28), PrRes* (2), CapRes* (5), IndRes* (30), Telefono* (12) and EMail*
			' (50). The same eight-column pattern repeats for every group down to PresDel.
			Me.dcCodFisAmm = New DataColumn("CodFisAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmm.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmm)
			Me.dcCodComResAmm = New DataColumn("CodComResAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmm.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmm)
			Me.dcComResAmm = New DataColumn("ComResAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmm.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmm)
			Me.dcPrResAmm = New DataColumn("PrResAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmm.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmm)
			Me.dcCapResAmm = New DataColumn("CapResAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmm.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmm)
			' IndRes* allows 30 characters, ten fewer than IndLeg.
			Me.dcIndResAmm = New DataColumn("IndResAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmm.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmm)
			Me.dcTelefonoAmm = New DataColumn("TelefonoAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmm.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmm)
			' EMail* allows 50 characters, the same as EMail and ProfEMail on the company row.
			Me.dcEMailAmm = New DataColumn("EMailAmm", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmm.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmm)
			Me.dcCodFisLiq = New DataColumn("CodFisLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisLiq.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisLiq)
			Me.dcCodComResLiq = New DataColumn("CodComResLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResLiq.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResLiq)
			Me.dcComResLiq = New DataColumn("ComResLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcComResLiq.MaxLength = 28
			Me.Columns.Add(Me.dcComResLiq)
			Me.dcPrResLiq = New DataColumn("PrResLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResLiq.MaxLength = 2
			Me.Columns.Add(Me.dcPrResLiq)
			Me.dcCapResLiq = New DataColumn("CapResLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResLiq.MaxLength = 5
			Me.Columns.Add(Me.dcCapResLiq)
			Me.dcIndResLiq = New DataColumn("IndResLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResLiq.MaxLength = 30
			Me.Columns.Add(Me.dcIndResLiq)
			Me.dcTelefonoLiq = New DataColumn("TelefonoLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoLiq.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoLiq)
			Me.dcEMailLiq = New DataColumn("EMailLiq", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailLiq.MaxLength = 50
			Me.Columns.Add(Me.dcEMailLiq)
			' The ColleLiqui groups repeat the eight-column residence pattern with the
			' suffixes 1 to 5.
			Me.dcCodFisColleLiqui1 = New DataColumn("CodFisColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisColleLiqui1.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisColleLiqui1)
			Me.dcCodComResColleLiqui1 = New DataColumn("CodComResColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResColleLiqui1.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResColleLiqui1)
			Me.dcComResColleLiqui1 = New DataColumn("ComResColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcComResColleLiqui1.MaxLength = 28
			Me.Columns.Add(Me.dcComResColleLiqui1)
			Me.dcPrResColleLiqui1 = New DataColumn("PrResColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResColleLiqui1.MaxLength = 2
			Me.Columns.Add(Me.dcPrResColleLiqui1)
			Me.dcCapResColleLiqui1 = New DataColumn("CapResColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResColleLiqui1.MaxLength = 5
			Me.Columns.Add(Me.dcCapResColleLiqui1)
			Me.dcIndResColleLiqui1 = New DataColumn("IndResColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResColleLiqui1.MaxLength = 30
			Me.Columns.Add(Me.dcIndResColleLiqui1)
			Me.dcTelefonoColleLiqui1 = New DataColumn("TelefonoColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoColleLiqui1.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoColleLiqui1)
			Me.dcEMailColleLiqui1 = New DataColumn("EMailColleLiqui1", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailColleLiqui1.MaxLength = 50
			Me.Columns.Add(Me.dcEMailColleLiqui1)
			Me.dcCodFisColleLiqui2 = New DataColumn("CodFisColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisColleLiqui2.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisColleLiqui2)
			Me.dcCodComResColleLiqui2 = New DataColumn("CodComResColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResColleLiqui2.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResColleLiqui2)
			Me.dcComResColleLiqui2 = New DataColumn("ComResColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcComResColleLiqui2.MaxLength = 28
			Me.Columns.Add(Me.dcComResColleLiqui2)
			Me.dcPrResColleLiqui2 = New DataColumn("PrResColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResColleLiqui2.MaxLength = 2
			Me.Columns.Add(Me.dcPrResColleLiqui2)
			Me.dcCapResColleLiqui2 = New DataColumn("CapResColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResColleLiqui2.MaxLength = 5
			Me.Columns.Add(Me.dcCapResColleLiqui2)
			Me.dcIndResColleLiqui2 = New DataColumn("IndResColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResColleLiqui2.MaxLength = 30
			Me.Columns.Add(Me.dcIndResColleLiqui2)
			Me.dcTelefonoColleLiqui2 = New DataColumn("TelefonoColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoColleLiqui2.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoColleLiqui2)
			Me.dcEMailColleLiqui2 = New DataColumn("EMailColleLiqui2", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailColleLiqui2.MaxLength = 50
			Me.Columns.Add(Me.dcEMailColleLiqui2)
			Me.dcCodFisColleLiqui3 = New DataColumn("CodFisColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisColleLiqui3.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisColleLiqui3)
			Me.dcCodComResColleLiqui3 = New DataColumn("CodComResColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResColleLiqui3.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResColleLiqui3)
			Me.dcComResColleLiqui3 = New DataColumn("ComResColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcComResColleLiqui3.MaxLength = 28
			Me.Columns.Add(Me.dcComResColleLiqui3)
			Me.dcPrResColleLiqui3 = New DataColumn("PrResColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResColleLiqui3.MaxLength = 2
			Me.Columns.Add(Me.dcPrResColleLiqui3)
			Me.dcCapResColleLiqui3 = New DataColumn("CapResColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResColleLiqui3.MaxLength = 5
			Me.Columns.Add(Me.dcCapResColleLiqui3)
			Me.dcIndResColleLiqui3 = New DataColumn("IndResColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResColleLiqui3.MaxLength = 30
			Me.Columns.Add(Me.dcIndResColleLiqui3)
			Me.dcTelefonoColleLiqui3 = New DataColumn("TelefonoColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoColleLiqui3.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoColleLiqui3)
			Me.dcEMailColleLiqui3 = New DataColumn("EMailColleLiqui3", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailColleLiqui3.MaxLength = 50
			Me.Columns.Add(Me.dcEMailColleLiqui3)
			Me.dcCodFisColleLiqui4 = New DataColumn("CodFisColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisColleLiqui4.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisColleLiqui4)
			Me.dcCodComResColleLiqui4 = New DataColumn("CodComResColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResColleLiqui4.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResColleLiqui4)
			Me.dcComResColleLiqui4 = New DataColumn("ComResColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcComResColleLiqui4.MaxLength = 28
			Me.Columns.Add(Me.dcComResColleLiqui4)
			Me.dcPrResColleLiqui4 = New DataColumn("PrResColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResColleLiqui4.MaxLength = 2
			Me.Columns.Add(Me.dcPrResColleLiqui4)
			Me.dcCapResColleLiqui4 = New DataColumn("CapResColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResColleLiqui4.MaxLength = 5
			Me.Columns.Add(Me.dcCapResColleLiqui4)
			Me.dcIndResColleLiqui4 = New DataColumn("IndResColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResColleLiqui4.MaxLength = 30
			Me.Columns.Add(Me.dcIndResColleLiqui4)
			Me.dcTelefonoColleLiqui4 = New DataColumn("TelefonoColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoColleLiqui4.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoColleLiqui4)
			Me.dcEMailColleLiqui4 = New DataColumn("EMailColleLiqui4", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailColleLiqui4.MaxLength = 50
			Me.Columns.Add(Me.dcEMailColleLiqui4)
			Me.dcCodFisColleLiqui5 = New DataColumn("CodFisColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisColleLiqui5.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisColleLiqui5)
			Me.dcCodComResColleLiqui5 = New DataColumn("CodComResColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResColleLiqui5.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResColleLiqui5)
			Me.dcComResColleLiqui5 = New DataColumn("ComResColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcComResColleLiqui5.MaxLength = 28
			Me.Columns.Add(Me.dcComResColleLiqui5)
			Me.dcPrResColleLiqui5 = New DataColumn("PrResColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResColleLiqui5.MaxLength = 2
			Me.Columns.Add(Me.dcPrResColleLiqui5)
			Me.dcCapResColleLiqui5 = New DataColumn("CapResColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResColleLiqui5.MaxLength = 5
			Me.Columns.Add(Me.dcCapResColleLiqui5)
			Me.dcIndResColleLiqui5 = New DataColumn("IndResColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResColleLiqui5.MaxLength = 30
			Me.Columns.Add(Me.dcIndResColleLiqui5)
			Me.dcTelefonoColleLiqui5 = New DataColumn("TelefonoColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoColleLiqui5.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoColleLiqui5)
			Me.dcEMailColleLiqui5 = New DataColumn("EMailColleLiqui5", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailColleLiqui5.MaxLength = 50
			Me.Columns.Add(Me.dcEMailColleLiqui5)
			' The Pres residence columns use the full Pres suffix, unlike DatNasPre.
			Me.dcCodFisPres = New DataColumn("CodFisPres", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisPres.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisPres)
			Me.dcCodComResPres = New DataColumn("CodComResPres", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResPres.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResPres)
			Me.dcComResPres = New DataColumn("ComResPres", GetType(String), Nothing, MappingType.Element)
			Me.dcComResPres.MaxLength = 28
			Me.Columns.Add(Me.dcComResPres)
			Me.dcPrResPres = New DataColumn("PrResPres", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResPres.MaxLength = 2
			Me.Columns.Add(Me.dcPrResPres)
			Me.dcCapResPres = New DataColumn("CapResPres", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResPres.MaxLength = 5
			Me.Columns.Add(Me.dcCapResPres)
			Me.dcIndResPres = New DataColumn("IndResPres", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResPres.MaxLength = 30
			Me.Columns.Add(Me.dcIndResPres)
			Me.dcTelefonoPres = New DataColumn("TelefonoPres", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoPres.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoPres)
			Me.dcEMailPres = New DataColumn("EMailPres", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailPres.MaxLength = 50
			Me.Columns.Add(Me.dcEMailPres)
			' The residence columns use the AmmiDel spelling, while the birth columns use
			' AmmDel.
			Me.dcCodFisAmmiDel = New DataColumn("CodFisAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmmiDel.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmmiDel)
			Me.dcCodComResAmmiDel = New DataColumn("CodComResAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmmiDel.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmmiDel)
			Me.dcComResAmmiDel = New DataColumn("ComResAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmmiDel.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmmiDel)
			Me.dcPrResAmmiDel = New DataColumn("PrResAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmmiDel.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmmiDel)
			Me.dcCapResAmmiDel = New DataColumn("CapResAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmmiDel.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmmiDel)
			Me.dcIndResAmmiDel = New DataColumn("IndResAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmmiDel.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmmiDel)
			Me.dcTelefonoAmmiDel = New DataColumn("TelefonoAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmmiDel.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmmiDel)
			Me.dcEMailAmmiDel = New DataColumn("EMailAmmiDel", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmmiDel.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmmiDel)
			Me.dcCodFisAmmiDis = New DataColumn("CodFisAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmmiDis.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmmiDis)
			Me.dcCodComResAmmiDis = New DataColumn("CodComResAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmmiDis.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmmiDis)
			Me.dcComResAmmiDis = New DataColumn("ComResAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmmiDis.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmmiDis)
			Me.dcPrResAmmiDis = New DataColumn("PrResAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmmiDis.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmmiDis)
			Me.dcCapResAmmiDis = New DataColumn("CapResAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmmiDis.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmmiDis)
			Me.dcIndResAmmiDis = New DataColumn("IndResAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmmiDis.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmmiDis)
			Me.dcTelefonoAmmiDis = New DataColumn("TelefonoAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmmiDis.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmmiDis)
			Me.dcEMailAmmiDis = New DataColumn("EMailAmmiDis", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmmiDis.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmmiDis)
			Me.dcCodFisAmmiCon1 = New DataColumn("CodFisAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmmiCon1.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmmiCon1)
			Me.dcCodComResAmmiCon1 = New DataColumn("CodComResAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmmiCon1.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmmiCon1)
			Me.dcComResAmmiCon1 = New DataColumn("ComResAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmmiCon1.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmmiCon1)
			Me.dcPrResAmmiCon1 = New DataColumn("PrResAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmmiCon1.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmmiCon1)
			Me.dcCapResAmmiCon1 = New DataColumn("CapResAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmmiCon1.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmmiCon1)
			Me.dcIndResAmmiCon1 = New DataColumn("IndResAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmmiCon1.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmmiCon1)
			Me.dcTelefonoAmmiCon1 = New DataColumn("TelefonoAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmmiCon1.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmmiCon1)
			Me.dcEMailAmmiCon1 = New DataColumn("EMailAmmiCon1", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmmiCon1.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmmiCon1)
			Me.dcCodFisAmmiCon2 = New DataColumn("CodFisAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmmiCon2.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmmiCon2)
			Me.dcCodComResAmmiCon2 = New DataColumn("CodComResAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmmiCon2.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmmiCon2)
			Me.dcComResAmmiCon2 = New DataColumn("ComResAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmmiCon2.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmmiCon2)
			Me.dcPrResAmmiCon2 = New DataColumn("PrResAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmmiCon2.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmmiCon2)
			Me.dcCapResAmmiCon2 = New DataColumn("CapResAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmmiCon2.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmmiCon2)
			Me.dcIndResAmmiCon2 = New DataColumn("IndResAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmmiCon2.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmmiCon2)
			Me.dcTelefonoAmmiCon2 = New DataColumn("TelefonoAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmmiCon2.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmmiCon2)
			Me.dcEMailAmmiCon2 = New DataColumn("EMailAmmiCon2", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmmiCon2.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmmiCon2)
			Me.dcCodFisAmmiCon3 = New DataColumn("CodFisAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmmiCon3.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmmiCon3)
			Me.dcCodComResAmmiCon3 = New DataColumn("CodComResAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmmiCon3.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmmiCon3)
			Me.dcComResAmmiCon3 = New DataColumn("ComResAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmmiCon3.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmmiCon3)
			Me.dcPrResAmmiCon3 = New DataColumn("PrResAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmmiCon3.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmmiCon3)
			Me.dcCapResAmmiCon3 = New DataColumn("CapResAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmmiCon3.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmmiCon3)
			Me.dcIndResAmmiCon3 = New DataColumn("IndResAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmmiCon3.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmmiCon3)
			Me.dcTelefonoAmmiCon3 = New DataColumn("TelefonoAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmmiCon3.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmmiCon3)
			Me.dcEMailAmmiCon3 = New DataColumn("EMailAmmiCon3", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmmiCon3.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmmiCon3)
			Me.dcCodFisAmmiCon4 = New DataColumn("CodFisAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmmiCon4.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmmiCon4)
			Me.dcCodComResAmmiCon4 = New DataColumn("CodComResAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmmiCon4.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmmiCon4)
			Me.dcComResAmmiCon4 = New DataColumn("ComResAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmmiCon4.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmmiCon4)
			Me.dcPrResAmmiCon4 = New DataColumn("PrResAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmmiCon4.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmmiCon4)
			Me.dcCapResAmmiCon4 = New DataColumn("CapResAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmmiCon4.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmmiCon4)
			Me.dcIndResAmmiCon4 = New DataColumn("IndResAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmmiCon4.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmmiCon4)
			Me.dcTelefonoAmmiCon4 = New DataColumn("TelefonoAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmmiCon4.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmmiCon4)
			Me.dcEMailAmmiCon4 = New DataColumn("EMailAmmiCon4", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmmiCon4.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmmiCon4)
			Me.dcCodFisAmmiCon5 = New DataColumn("CodFisAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisAmmiCon5.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisAmmiCon5)
			Me.dcCodComResAmmiCon5 = New DataColumn("CodComResAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResAmmiCon5.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResAmmiCon5)
			Me.dcComResAmmiCon5 = New DataColumn("ComResAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcComResAmmiCon5.MaxLength = 28
			Me.Columns.Add(Me.dcComResAmmiCon5)
			Me.dcPrResAmmiCon5 = New DataColumn("PrResAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResAmmiCon5.MaxLength = 2
			Me.Columns.Add(Me.dcPrResAmmiCon5)
			Me.dcCapResAmmiCon5 = New DataColumn("CapResAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResAmmiCon5.MaxLength = 5
			Me.Columns.Add(Me.dcCapResAmmiCon5)
			Me.dcIndResAmmiCon5 = New DataColumn("IndResAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResAmmiCon5.MaxLength = 30
			Me.Columns.Add(Me.dcIndResAmmiCon5)
			Me.dcTelefonoAmmiCon5 = New DataColumn("TelefonoAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoAmmiCon5.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoAmmiCon5)
			Me.dcEMailAmmiCon5 = New DataColumn("EMailAmmiCon5", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailAmmiCon5.MaxLength = 50
			Me.Columns.Add(Me.dcEMailAmmiCon5)
			' PresDir and PresDel get residence columns, but PresDual, Coll, PresComi,
			' PresCons, Reviso and Segre do not. Not every name group has all three ranges.
			Me.dcCodFisPresDir = New DataColumn("CodFisPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisPresDir.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisPresDir)
			Me.dcCodComResPresDir = New DataColumn("CodComResPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResPresDir.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResPresDir)
			Me.dcComResPresDir = New DataColumn("ComResPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcComResPresDir.MaxLength = 28
			Me.Columns.Add(Me.dcComResPresDir)
			Me.dcPrResPresDir = New DataColumn("PrResPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResPresDir.MaxLength = 2
			Me.Columns.Add(Me.dcPrResPresDir)
			Me.dcCapResPresDir = New DataColumn("CapResPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResPresDir.MaxLength = 5
			Me.Columns.Add(Me.dcCapResPresDir)
			Me.dcIndResPresDir = New DataColumn("IndResPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResPresDir.MaxLength = 30
			Me.Columns.Add(Me.dcIndResPresDir)
			Me.dcTelefonoPresDir = New DataColumn("TelefonoPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoPresDir.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoPresDir)
			Me.dcEMailPresDir = New DataColumn("EMailPresDir", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailPresDir.MaxLength = 50
			Me.Columns.Add(Me.dcEMailPresDir)
			' PresDel has residence columns but no CodAna or DatNas/CodCom/Com columns, unlike
			' most earlier groups.
			Me.dcCodFisPresDel = New DataColumn("CodFisPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCodFisPresDel.MaxLength = 16
			Me.Columns.Add(Me.dcCodFisPresDel)
			Me.dcCodComResPresDel = New DataColumn("CodComResPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCodComResPresDel.MaxLength = 4
			Me.Columns.Add(Me.dcCodComResPresDel)
			Me.dcComResPresDel = New DataColumn("ComResPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcComResPresDel.MaxLength = 28
			Me.Columns.Add(Me.dcComResPresDel)
			Me.dcPrResPresDel = New DataColumn("PrResPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcPrResPresDel.MaxLength = 2
			Me.Columns.Add(Me.dcPrResPresDel)
			Me.dcCapResPresDel = New DataColumn("CapResPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcCapResPresDel.MaxLength = 5
			Me.Columns.Add(Me.dcCapResPresDel)
			Me.dcIndResPresDel = New DataColumn("IndResPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcIndResPresDel.MaxLength = 30
			Me.Columns.Add(Me.dcIndResPresDel)
			Me.dcTelefonoPresDel = New DataColumn("TelefonoPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcTelefonoPresDel.MaxLength = 12
			Me.Columns.Add(Me.dcTelefonoPresDel)
			Me.dcEMailPresDel = New DataColumn("EMailPresDel", GetType(String), Nothing, MappingType.Element)
			Me.dcEMailPresDel.MaxLength = 50
			Me.Columns.Add(Me.dcEMailPresDel)
			' InsManProf is Short.
			Me.dcInsManProf = New DataColumn("InsManProf", GetType(Short), Nothing, MappingType.Element)
			Me.Columns.Add(Me.dcInsManProf)
			' DataUltimoPeriodo allows 8 characters and is the last column added, so it has
			' the highest ordinal.
			Me.dcDataUltimoPeriodo = New DataColumn("DataUltimoPeriodo", GetType(String), Nothing, MappingType.Element)
			Me.dcDataUltimoPeriodo.MaxLength = 8
			Me.Columns.Add(Me.dcDataUltimoPeriodo)
			
			' The constraint must come after KeyDic has been added to Columns, because a
			' constraint on a column from outside the table throws. Passing true makes KeyDic
			' the table's PrimaryKey, which also forces AllowDBNull false on it. Adding a row
			' with a null KeyDic throws NoNullAllowedException, and adding a second row with a
			' value already present throws ConstraintException. Rows.Find and Merge match rows
			' on this single column, so two rows that differ only in the other "PK"-marked
			' columns are treated as the same row. Unless CaseSensitive is turned on for the
			' table or bridator data set, KeyDic values that differ only in letter case also count
			' as duplicates. The constraint name "UqcBIL_001" must stay unique within the
			' table, or Constraints.Add throws.
			Constraints.Add(New UniqueConstraint("UqcBIL_001", New DataColumn() { Me.dcKeyDic}, true))
		End Sub 'InitClass
	End Class '_BIL_001DataTable
End Class 'dsTraBIL_Periodo
