Option Explicit On
Option Strict Off
Option Infer On
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Data.SqlClient
Imports System
Imports Microsoft.VisualBasic

Partial Public Class dsAnagrafica750
   Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

#Region " Typed DataTable "

   Partial Public Class _750_001DataTable
      Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
      Implements System.Collections.IEnumerable

#Region " Column Property "
      ''' <summary>
      ''' Builds the table schema. Columns.Add order fixes each column's ordinal, so code that reads
      ''' rows by index depends on this order. Any column inserted or moved shifts every later
      ''' ordinal. Columns default to AllowDBNull True, so apart from the identity and primary-key
      ''' columns every field may hold DBNull.
      ''' </summary>
      Private Sub InitClass()

         ' The arguments are name, type, expression and mapping. vbNullString gives no expression,
         ' so the column stores values instead of computing them. MappingType.Element writes the
         ' column as a child element in XML output. The name string must stay the same as the one
         ' used by any code that reads columns by name.
         dcFLAG = New DataColumn("FLAG", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         ' For string columns the DataTable rejects a value longer than MaxLength with an
         ' ArgumentException when it is assigned. Values are not trimmed. A two-character value
         ' set here fails.
         dcFLAG.MaxLength = 1
         Columns.Add(dcFLAG)

         ' DatVar allows 6 characters and OraVar 4, while DatVarCarR and DatVarAnaR allow 8 and
         ' OraVarCarR and OraVarAnaR allow 6. Copying an 8-character value from one of those into
         ' DatVar throws.
         dcDatVar = New DataColumn("DatVar", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcDatVar.MaxLength = 6
         Columns.Add(dcDatVar)

         dcOraVar = New DataColumn("OraVar", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcOraVar.MaxLength = 4
         Columns.Add(dcOraVar)

         dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcFlagEdit.MaxLength = 1
         Columns.Add(dcFlagEdit)

         dcKeyDic = New DataColumn("KeyDic", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcKeyDic.MaxLength = 4
         ' The "PK" entry is only extended-property metadata that ADO.NET neither reads nor
         ' enforces. It does not join this column to PrimaryKey, so duplicates and DBNull are
         ' still accepted here. Only code that looks up the marker gives it meaning.
         dcKeyDic.ExtendedProperties.Add("PK", True)
         Columns.Add(dcKeyDic)

         dcKeyRagSoc = New DataColumn("KeyRagSoc", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcKeyRagSoc.MaxLength = 40
         dcKeyRagSoc.ExtendedProperties.Add("PK", True)
         Columns.Add(dcKeyRagSoc)

         dcKeyCodFis = New DataColumn("KeyCodFis", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcKeyCodFis.MaxLength = 17
         dcKeyCodFis.ExtendedProperties.Add("PK", True)
         Columns.Add(dcKeyCodFis)

         dcSubIns = New DataColumn("SubIns", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcSubIns.MaxLength = 1
         Columns.Add(dcSubIns)

         dcC_CodReg = New DataColumn("C_CodReg", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcC_CodReg.MaxLength = 1
         dcC_CodReg.ExtendedProperties.Add("PK", True)
         Columns.Add(dcC_CodReg)

         dcC_CodPro = New DataColumn("C_CodPro", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcC_CodPro.MaxLength = 2
         dcC_CodPro.ExtendedProperties.Add("PK", True)
         Columns.Add(dcC_CodPro)

         dcC_CodCom = New DataColumn("C_CodCom", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcC_CodCom.MaxLength = 4
         dcC_CodCom.ExtendedProperties.Add("PK", True)
         Columns.Add(dcC_CodCom)

         dcC_CodZon = New DataColumn("C_CodZon", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcC_CodZon.MaxLength = 8
         dcC_CodZon.ExtendedProperties.Add("PK", True)
         Columns.Add(dcC_CodZon)

         dcKEYCAF = New DataColumn("KEYCAF", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcKEYCAF.MaxLength = 3
         dcKEYCAF.ExtendedProperties.Add("PK", True)
         Columns.Add(dcKEYCAF)

         dcPrgForn = New DataColumn("PrgForn", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcPrgForn.MaxLength = 3
         dcPrgForn.ExtendedProperties.Add("PK", True)
         Columns.Add(dcPrgForn)

         dcScaForn = New DataColumn("ScaForn", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcScaForn.MaxLength = 1
         Columns.Add(dcScaForn)

         dcCodAnag = New DataColumn("CodAnag", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCodAnag.MaxLength = 12
         dcCodAnag.ExtendedProperties.Add("PK", True)
         Columns.Add(dcCodAnag)

         ' Int16 columns take no MaxLength, and their range is -32768 to 32767. A value outside
         ' that range fails when it is converted on assignment.
         dcTipoDich = New DataColumn("TipoDich", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         dcTipoDich.ExtendedProperties.Add("PK", True)
         Columns.Add(dcTipoDich)

         dcStato = New DataColumn("Stato", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcStato.MaxLength = 1
         dcStato.ExtendedProperties.Add("PK", True)
         Columns.Add(dcStato)

         dcTipoDich_IRAP = New DataColumn("TipoDich_IRAP", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         dcTipoDich_IRAP.ExtendedProperties.Add("PK", True)
         Columns.Add(dcTipoDich_IRAP)

         dcKEYCAF_IRAP = New DataColumn("KEYCAF_IRAP", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcKEYCAF_IRAP.MaxLength = 3
         dcKEYCAF_IRAP.ExtendedProperties.Add("PK", True)
         Columns.Add(dcKEYCAF_IRAP)

         dcPrgForn_IRAP = New DataColumn("PrgForn_IRAP", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcPrgForn_IRAP.MaxLength = 3
         dcPrgForn_IRAP.ExtendedProperties.Add("PK", True)
         Columns.Add(dcPrgForn_IRAP)

         dcScaForn_IRAP = New DataColumn("ScaForn_IRAP", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcScaForn_IRAP.MaxLength = 1
         Columns.Add(dcScaForn_IRAP)

         dcPrgTipoDichRed = New DataColumn("PrgTipoDichRed", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         dcPrgTipoDichRed.ExtendedProperties.Add("PK", True)
         Columns.Add(dcPrgTipoDichRed)

         dcReddIrap = New DataColumn("ReddIrap", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         dcReddIrap.ExtendedProperties.Add("PK", True)
         Columns.Add(dcReddIrap)

         dcPrgTipoDichIrap = New DataColumn("PrgTipoDichIrap", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         dcPrgTipoDichIrap.ExtendedProperties.Add("PK", True)
         Columns.Add(dcPrgTipoDichIrap)

         dcTipoDichSemp770 = New DataColumn("TipoDichSemp770", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         dcTipoDichSemp770.ExtendedProperties.Add("PK", True)
         Columns.Add(dcTipoDichSemp770)

         dcCorrIntParz770 = New DataColumn("CorrIntParz770", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCorrIntParz770.MaxLength = 1
         dcCorrIntParz770.ExtendedProperties.Add("PK", True)
         Columns.Add(dcCorrIntParz770)

         dcTipoDichCNM = New DataColumn("TipoDichCNM", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         dcTipoDichCNM.ExtendedProperties.Add("PK", True)
         Columns.Add(dcTipoDichCNM)

         ' The period bounds are held as 8-character text, not DateTime, so no date validation or
         ' date ordering happens in this table.
         dcIniPer = New DataColumn("IniPer", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcIniPer.MaxLength = 8
         dcIniPer.ExtendedProperties.Add("PK", True)
         Columns.Add(dcIniPer)

         dcFinPer = New DataColumn("FinPer", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcFinPer.MaxLength = 8
         dcFinPer.ExtendedProperties.Add("PK", True)
         Columns.Add(dcFinPer)

         dcSimulazione = New DataColumn("Simulazione", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcSimulazione.MaxLength = 1
         dcSimulazione.ExtendedProperties.Add("PK", True)
         Columns.Add(dcSimulazione)

         dcPrgTipoDichCNM = New DataColumn("PrgTipoDichCNM", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         dcPrgTipoDichCNM.ExtendedProperties.Add("PK", True)
         Columns.Add(dcPrgTipoDichCNM)

         ' CodFis allows 11 characters, but KeyCodFis allows 17 and CodFisR 16. Copying a key
         ' value longer than 11 characters into this column throws.
         dcCodFis = New DataColumn("CodFis", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCodFis.MaxLength = 11
         Columns.Add(dcCodFis)

         dcParIva = New DataColumn("ParIva", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcParIva.MaxLength = 11
         Columns.Add(dcParIva)

         dcTelefonoS = New DataColumn("TelefonoS", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcTelefonoS.MaxLength = 14
         Columns.Add(dcTelefonoS)

         dcFax = New DataColumn("Fax", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcFax.MaxLength = 14
         Columns.Add(dcFax)

         dcDenom1 = New DataColumn("Denom1", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcDenom1.MaxLength = 60
         Columns.Add(dcDenom1)

         dcDenom2 = New DataColumn("Denom2", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcDenom2.MaxLength = 60
         Columns.Add(dcDenom2)

         dcEMail = New DataColumn("EMail", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcEMail.MaxLength = 50
         Columns.Add(dcEMail)

         dcMMLeg = New DataColumn("MMLeg", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcMMLeg.MaxLength = 2
         Columns.Add(dcMMLeg)

         dcAALeg = New DataColumn("AALeg", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcAALeg.MaxLength = 4
         Columns.Add(dcAALeg)

         dcCodComLeg = New DataColumn("CodComLeg", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCodComLeg.MaxLength = 4
         Columns.Add(dcCodComLeg)

         dcComLeg = New DataColumn("ComLeg", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcComLeg.MaxLength = 28
         Columns.Add(dcComLeg)

         dcProLeg = New DataColumn("ProLeg", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcProLeg.MaxLength = 2
         Columns.Add(dcProLeg)

         dcIndLeg = New DataColumn("IndLeg", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcIndLeg.MaxLength = 30
         Columns.Add(dcIndLeg)

         dcCapLeg = New DataColumn("CapLeg", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCapLeg.MaxLength = 5
         Columns.Add(dcCapLeg)

         dcMMFis = New DataColumn("MMFis", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcMMFis.MaxLength = 2
         Columns.Add(dcMMFis)

         dcAAFis = New DataColumn("AAFis", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcAAFis.MaxLength = 4
         Columns.Add(dcAAFis)

         dcCodComFis = New DataColumn("CodComFis", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCodComFis.MaxLength = 4
         Columns.Add(dcCodComFis)

         dcComFis = New DataColumn("ComFis", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcComFis.MaxLength = 28
         Columns.Add(dcComFis)

         dcProFis = New DataColumn("ProFis", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcProFis.MaxLength = 2
         Columns.Add(dcProFis)

         dcIndFis = New DataColumn("IndFis", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcIndFis.MaxLength = 30
         Columns.Add(dcIndFis)

         dcCapFis = New DataColumn("CapFis", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCapFis.MaxLength = 5
         Columns.Add(dcCapFis)

         dcNatura = New DataColumn("Natura", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcNatura.MaxLength = 2
         Columns.Add(dcNatura)

         dcSituaz = New DataColumn("Situaz", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcSituaz.MaxLength = 1
         Columns.Add(dcSituaz)

         dcFiscFus = New DataColumn("FiscFus", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcFiscFus.MaxLength = 11
         Columns.Add(dcFiscFus)

         dcEveNat = New DataColumn("EveNat", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         Columns.Add(dcEveNat)

         dcGrandiContr = New DataColumn("GrandiContr", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcGrandiContr.MaxLength = 1
         Columns.Add(dcGrandiContr)

         dcCanoneRAI = New DataColumn("CanoneRAI", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         Columns.Add(dcCanoneRAI)

         dcCodif = New DataColumn("Codif", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCodif.MaxLength = 6
         Columns.Add(dcCodif)

         dcDesAt = New DataColumn("DesAt", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcDesAt.MaxLength = 46
         Columns.Add(dcDesAt)

         ' CodAnaR and CodAnaSocR share CodAnag's width of 12, so a value that fits one of these
         ' columns fits the other two.
         dcCodAnaR = New DataColumn("CodAnaR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCodAnaR.MaxLength = 12
         Columns.Add(dcCodAnaR)

         dcDatVarCarR = New DataColumn("DatVarCarR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcDatVarCarR.MaxLength = 8
         Columns.Add(dcDatVarCarR)

         dcOraVarCarR = New DataColumn("OraVarCarR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcOraVarCarR.MaxLength = 6
         Columns.Add(dcOraVarCarR)

         dcDatVarAnaR = New DataColumn("DatVarAnaR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcDatVarAnaR.MaxLength = 8
         Columns.Add(dcDatVarAnaR)

         dcOraVarAnaR = New DataColumn("OraVarAnaR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcOraVarAnaR.MaxLength = 6
         Columns.Add(dcOraVarAnaR)

         dcCodFisR = New DataColumn("CodFisR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCodFisR.MaxLength = 16
         Columns.Add(dcCodFisR)

         dcCodAnaSocR = New DataColumn("CodAnaSocR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCodAnaSocR.MaxLength = 12
         Columns.Add(dcCodAnaSocR)

         dcCodFisSocDic_IRAP = New DataColumn("CodFisSocDic_IRAP", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCodFisSocDic_IRAP.MaxLength = 11
         Columns.Add(dcCodFisSocDic_IRAP)

         dcCognomeR = New DataColumn("CognomeR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCognomeR.MaxLength = 20
         Columns.Add(dcCognomeR)

         dcNomeR = New DataColumn("NomeR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcNomeR.MaxLength = 20
         Columns.Add(dcNomeR)

         dcSessoR = New DataColumn("SessoR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcSessoR.MaxLength = 1
         Columns.Add(dcSessoR)

         dcDatNasR = New DataColumn("DatNasR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcDatNasR.MaxLength = 8
         Columns.Add(dcDatNasR)

         dcCodComNasR = New DataColumn("CodComNasR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCodComNasR.MaxLength = 4
         Columns.Add(dcCodComNasR)

         dcComNasR = New DataColumn("ComNasR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcComNasR.MaxLength = 28
         Columns.Add(dcComNasR)

         dcProNasR = New DataColumn("ProNasR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcProNasR.MaxLength = 2
         Columns.Add(dcProNasR)

         dcCodCarR = New DataColumn("CodCarR", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         Columns.Add(dcCodCarR)

         dcDatCarR = New DataColumn("DatCarR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcDatCarR.MaxLength = 8
         Columns.Add(dcDatCarR)

         dcTelefonoR = New DataColumn("TelefonoR", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcTelefonoR.MaxLength = 14
         Columns.Add(dcTelefonoR)

         dcRifConv = New DataColumn("RifConv", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         Columns.Add(dcRifConv)

         dcNonInviareMail = New DataColumn("NonInviareMail", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcNonInviareMail.MaxLength = 1
         Columns.Add(dcNonInviareMail)

         dcMailInviataLaser = New DataColumn("MailInviataLaser", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcMailInviataLaser.MaxLength = 1
         Columns.Add(dcMailInviataLaser)

         dcMailInviataImpTel = New DataColumn("MailInviataImpTel", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcMailInviataImpTel.MaxLength = 1
         Columns.Add(dcMailInviataImpTel)

         dcCodReg_Irap = New DataColumn("CodReg_Irap", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCodReg_Irap.MaxLength = 2
         Columns.Add(dcCodReg_Irap)

         dcDesReg_Irap = New DataColumn("DesReg_Irap", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcDesReg_Irap.MaxLength = 40
         Columns.Add(dcDesReg_Irap)

         dcDatIniProc_IRAP = New DataColumn("DatIniProc_IRAP", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcDatIniProc_IRAP.MaxLength = 8
         Columns.Add(dcDatIniProc_IRAP)

         dcDatFinProc_IRAP = New DataColumn("DatFinProc_IRAP", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcDatFinProc_IRAP.MaxLength = 8
         Columns.Add(dcDatFinProc_IRAP)

         dcNoTerm_IRAP = New DataColumn("NoTerm_IRAP", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcNoTerm_IRAP.MaxLength = 1
         Columns.Add(dcNoTerm_IRAP)

         dcMailInviataIrap = New DataColumn("MailInviataIrap", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcMailInviataIrap.MaxLength = 1
         Columns.Add(dcMailInviataIrap)

         dcMailImpTelIrap = New DataColumn("MailImpTelIrap", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcMailImpTelIrap.MaxLength = 1
         Columns.Add(dcMailImpTelIrap)

         dcMailInviataSaldoAcc = New DataColumn("MailInviataSaldoAcc", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcMailInviataSaldoAcc.MaxLength = 1
         Columns.Add(dcMailInviataSaldoAcc)

         dcMailInviataIIAcc = New DataColumn("MailInviataIIAcc", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcMailInviataIIAcc.MaxLength = 1
         Columns.Add(dcMailInviataIIAcc)

         dcMailInviataCirc = New DataColumn("MailInviataCirc", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcMailInviataCirc.MaxLength = 1
         Columns.Add(dcMailInviataCirc)

         dcMailInviataVers = New DataColumn("MailInviataVers", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcMailInviataVers.MaxLength = 1
         Columns.Add(dcMailInviataVers)

         dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcForzaQuadro.MaxLength = 1
         Columns.Add(dcForzaQuadro)

         dcCollImmobiliDis = New DataColumn("CollImmobiliDis", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCollImmobiliDis.MaxLength = 1
         Columns.Add(dcCollImmobiliDis)

         dcVariazioneCodFis = New DataColumn("VariazioneCodFis", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         Columns.Add(dcVariazioneCodFis)

         dcStatoPost = New DataColumn("StatoPost", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcStatoPost.MaxLength = 1
         Columns.Add(dcStatoPost)

         dcDatEffGiu = New DataColumn("DatEffGiu", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcDatEffGiu.MaxLength = 8
         Columns.Add(dcDatEffGiu)

         dcDatCarRPrec = New DataColumn("DatCarRPrec", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcDatCarRPrec.MaxLength = 8
         Columns.Add(dcDatCarRPrec)

         dcStatoTelDich = New DataColumn("StatoTelDich", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         Columns.Add(dcStatoTelDich)

         dcStatoTelDichIrap = New DataColumn("StatoTelDichIrap", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         Columns.Add(dcStatoTelDichIrap)

         dcImpresaSociale = New DataColumn("ImpresaSociale", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcImpresaSociale.MaxLength = 1
         Columns.Add(dcImpresaSociale)

         dcArt32Quater = New DataColumn("Art32Quater", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcArt32Quater.MaxLength = 1
         Columns.Add(dcArt32Quater)

         dcMailInviataVer = New DataColumn("MailInviataVer", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcMailInviataVer.MaxLength = 1
         Columns.Add(dcMailInviataVer)

         dcMailInviataRiep = New DataColumn("MailInviataRiep", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcMailInviataRiep.MaxLength = 1
         Columns.Add(dcMailInviataRiep)

         dcMailInvVersamenti = New DataColumn("MailInvVersamenti", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcMailInvVersamenti.MaxLength = 1
         Columns.Add(dcMailInvVersamenti)

         dcCodCafCassFisc = New DataColumn("CodCafCassFisc", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcCodCafCassFisc.MaxLength = 3
         Columns.Add(dcCodCafCassFisc)

         dcStatoOTPImpTelRedd = New DataColumn("StatoOTPImpTelRedd", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         Columns.Add(dcStatoOTPImpTelRedd)

         dcStatoOTPImpTelIrap = New DataColumn("StatoOTPImpTelIrap", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         Columns.Add(dcStatoOTPImpTelIrap)

         dcStatoOTPImpTelRipUt = New DataColumn("StatoOTPImpTelRipUt", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         Columns.Add(dcStatoOTPImpTelRipUt)

         dcStatoOTPCreOn = New DataColumn("StatoOTPCreOn", GetType(System.Int16), vbNullString, System.Data.MappingType.Element)
         Columns.Add(dcStatoOTPCreOn)

         dcDatCesxPartSoci = New DataColumn("DatCesxPartSoci", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcDatCesxPartSoci.MaxLength = 8
         Columns.Add(dcDatCesxPartSoci)

         dcImmSeqEse = New DataColumn("ImmSeqEse", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcImmSeqEse.MaxLength = 1
         Columns.Add(dcImmSeqEse)

         ' Sys_NumArc has no "PK" marker, yet the constraint at the end of InitClass puts it in
         ' the enforced primary key. The marked columns and the enforced key are therefore two
         ' different sets.
         dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), vbNullString, System.Data.MappingType.Element)
         dcSys_NumArc.MaxLength = 3
         Columns.Add(dcSys_NumArc)

         ' Sys_Identity is numbered by the DataTable in memory. It is not part of the primary key,
         ' so bridator values play no part in the uniqueness rule.
         dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), vbNullString, System.Data.MappingType.Element)
         ' Rows added without a value still pass, because AutoIncrement supplies one before the
         ' null check would fail.
         dcSys_Identity.AllowDBNull = False
         dcSys_Identity.AutoIncrement = True
         ' With seed 1 and step 1, the first three rows added get 1, 2 and 3. The counter belongs
         ' to this table instance only.
         dcSys_Identity.AutoIncrementSeed = 1
         dcSys_Identity.AutoIncrementStep = 1
         Columns.Add(dcSys_Identity)

         ' Passing True as the last argument makes this the table's real PrimaryKey, so ADO.NET
         ' sets AllowDBNull to False on KeyDic and Sys_NumArc. From then on, a row whose KeyDic
         ' and Sys_NumArc pair is already present raises a ConstraintException, and a DBNull in
         ' either column raises a NoNullAllowedException. A table holds only one primary key, so
         ' adding a second primary-key constraint later throws. The constraint must come after
         ' both columns are added, because bridator columns have to belong to this table.
         Constraints.Add(New System.Data.UniqueConstraint("Uqc750_001", New System.Data.DataColumn() {dcKeyDic, dcSys_NumArc}, True))

      End Sub
#End Region

#Region " Column Property "
      ''' <summary>
      ''' Each accessor returns the same DataColumn instance that InitClass added to Columns.
      ''' Indexing rows with it avoids a name lookup, and it stays valid if the name string changes.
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
      Public ReadOnly Property KeyDicColumn() As DataColumn
         Get
            Return dcKeyDic
         End Get
      End Property
      Public ReadOnly Property KeyRagSocColumn() As DataColumn
         Get
            Return dcKeyRagSoc
         End Get
      End Property
      Public ReadOnly Property KeyCodFisColumn() As DataColumn
         Get
            Return dcKeyCodFis
         End Get
      End Property
      Public ReadOnly Property SubInsColumn() As DataColumn
         Get
            Return dcSubIns
         End Get
      End Property
      Public ReadOnly Property C_CodRegColumn() As DataColumn
         Get
            Return dcC_CodReg
         End Get
      End Property
      Public ReadOnly Property C_CodProColumn() As DataColumn
         Get
            Return dcC_CodPro
         End Get
      End Property
      Public ReadOnly Property C_CodComColumn() As DataColumn
         Get
            Return dcC_CodCom
         End Get
      End Property
      Public ReadOnly Property C_CodZonColumn() As DataColumn
         Get
            Return dcC_CodZon
         End Get
      End Property
      Public ReadOnly Property KEYCAFColumn() As DataColumn
         Get
            Return dcKEYCAF
         End Get
      End Property
      Public ReadOnly Property PrgFornColumn() As DataColumn
         Get
            Return dcPrgForn
         End Get
      End Property
      Public ReadOnly Property ScaFornColumn() As DataColumn
         Get
            Return dcScaForn
         End Get
      End Property
      Public ReadOnly Property CodAnagColumn() As DataColumn
         Get
            Return dcCodAnag
         End Get
      End Property
      Public ReadOnly Property TipoDichColumn() As DataColumn
         Get
            Return dcTipoDich
         End Get
      End Property
      Public ReadOnly Property StatoColumn() As DataColumn
         Get
            Return dcStato
         End Get
      End Property
      Public ReadOnly Property TipoDich_IRAPColumn() As DataColumn
         Get
            Return dcTipoDich_IRAP
         End Get
      End Property
      Public ReadOnly Property KEYCAF_IRAPColumn() As DataColumn
         Get
            Return dcKEYCAF_IRAP
         End Get
      End Property
      Public ReadOnly Property PrgForn_IRAPColumn() As DataColumn
         Get
            Return dcPrgForn_IRAP
         End Get
      End Property
      Public ReadOnly Property ScaForn_IRAPColumn() As DataColumn
         Get
            Return dcScaForn_IRAP
         End Get
      End Property
      Public ReadOnly Property PrgTipoDichRedColumn() As DataColumn
         Get
            Return dcPrgTipoDichRed
         End Get
      End Property
      Public ReadOnly Property ReddIrapColumn() As DataColumn
         Get
            Return dcReddIrap
         End Get
      End Property
      Public ReadOnly Property PrgTipoDichIrapColumn() As DataColumn
         Get
            Return dcPrgTipoDichIrap
         End Get
      End Property
      Public ReadOnly Property TipoDichSemp770Column() As DataColumn
         Get
            Return dcTipoDichSemp770
         End Get
      End Property
      Public ReadOnly Property CorrIntParz770Column() As DataColumn
         Get
            Return dcCorrIntParz770
         End Get
      End Property
      Public ReadOnly Property TipoDichCNMColumn() As DataColumn
         Get
            Return dcTipoDichCNM
         End Get
      End Property
#End Region

   End Class

#End Region

End Class

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Each property passes the base helpers both the cell and the column name. Only Natura,
        ''' Situaz and EveNat filter a value before writing; every other setter stores what it is
        ''' given.
        ''' </summary>
        Public Property PrgTipoDichRed() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_001.PrgTipoDichRedColumn), dt750_001.PrgTipoDichRedColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.PrgTipoDichRedColumn), value, dt750_001.PrgTipoDichRedColumn.ColumnName)
            End Set
        End Property
        
        Public Property ReddIrap() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_001.ReddIrapColumn), dt750_001.ReddIrapColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.ReddIrapColumn), value, dt750_001.ReddIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrgTipoDichIrap() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_001.PrgTipoDichIrapColumn), dt750_001.PrgTipoDichIrapColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.PrgTipoDichIrapColumn), value, dt750_001.PrgTipoDichIrapColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' TipoDichSemp770 is a Short, while bridator companion CorrIntParz770 below is a String. Keep
        ''' these types in step with the table columns when changing either one.
        ''' </summary>
        Public Property TipoDichSemp770() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_001.TipoDichSemp770Column), dt750_001.TipoDichSemp770Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.TipoDichSemp770Column), value, dt750_001.TipoDichSemp770Column.ColumnName)
            End Set
        End Property
        
        Public Property CorrIntParz770() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.CorrIntParz770Column), dt750_001.CorrIntParz770Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.CorrIntParz770Column), value, dt750_001.CorrIntParz770Column.ColumnName)
            End Set
        End Property
        
        Public Property TipoDichCNM() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_001.TipoDichCNMColumn), dt750_001.TipoDichCNMColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.TipoDichCNMColumn), value, dt750_001.TipoDichCNMColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' IniPer and FinPer are plain strings. This row enforces no format on them and no ordering
        ''' between them.
        ''' </summary>
        Public Property IniPer() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.IniPerColumn), dt750_001.IniPerColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.IniPerColumn), value, dt750_001.IniPerColumn.ColumnName)
            End Set
        End Property
        
        Public Property FinPer() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.FinPerColumn), dt750_001.FinPerColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.FinPerColumn), value, dt750_001.FinPerColumn.ColumnName)
            End Set
        End Property
        
        Public Property Simulazione() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.SimulazioneColumn), dt750_001.SimulazioneColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.SimulazioneColumn), value, dt750_001.SimulazioneColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrgTipoDichCNM() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_001.PrgTipoDichCNMColumn), dt750_001.PrgTipoDichCNMColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.PrgTipoDichCNMColumn), value, dt750_001.PrgTipoDichCNMColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodFis and ParIva are stored exactly as given, with no length or format check at this
        ''' level.
        ''' </summary>
        Public Property CodFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.CodFisColumn), dt750_001.CodFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.CodFisColumn), value, dt750_001.CodFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property ParIva() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.ParIvaColumn), dt750_001.ParIvaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.ParIvaColumn), value, dt750_001.ParIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoS() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.TelefonoSColumn), dt750_001.TelefonoSColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.TelefonoSColumn), value, dt750_001.TelefonoSColumn.ColumnName)
            End Set
        End Property
        
        Public Property Fax() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.FaxColumn), dt750_001.FaxColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.FaxColumn), value, dt750_001.FaxColumn.ColumnName)
            End Set
        End Property
        
        Public Property Denom1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.Denom1Column), dt750_001.Denom1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.Denom1Column), value, dt750_001.Denom1Column.ColumnName)
            End Set
        End Property
        
        Public Property Denom2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.Denom2Column), dt750_001.Denom2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.Denom2Column), value, dt750_001.Denom2Column.ColumnName)
            End Set
        End Property
        
        Public Property EMail() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.EMailColumn), dt750_001.EMailColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.EMailColumn), value, dt750_001.EMailColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The Leg fields here and the Fis fields further down mirror each other field for field:
        ''' MM, AA, CodCom, Com, Pro, Ind, Cap. A change to one group of accessors has a counterpart
        ''' in the other.
        ''' </summary>
        Public Property MMLeg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.MMLegColumn), dt750_001.MMLegColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.MMLegColumn), value, dt750_001.MMLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property AALeg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.AALegColumn), dt750_001.AALegColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.AALegColumn), value, dt750_001.AALegColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComLeg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.CodComLegColumn), dt750_001.CodComLegColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.CodComLegColumn), value, dt750_001.CodComLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComLeg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.ComLegColumn), dt750_001.ComLegColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.ComLegColumn), value, dt750_001.ComLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProLeg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.ProLegColumn), dt750_001.ProLegColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.ProLegColumn), value, dt750_001.ProLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndLeg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.IndLegColumn), dt750_001.IndLegColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.IndLegColumn), value, dt750_001.IndLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property CapLeg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.CapLegColumn), dt750_001.CapLegColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.CapLegColumn), value, dt750_001.CapLegColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This starts the fiscal group, which matches the legal group above one to one.
        ''' </summary>
        Public Property MMFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.MMFisColumn), dt750_001.MMFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.MMFisColumn), value, dt750_001.MMFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property AAFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.AAFisColumn), dt750_001.AAFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.AAFisColumn), value, dt750_001.AAFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.CodComFisColumn), dt750_001.CodComFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.CodComFisColumn), value, dt750_001.CodComFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.ComFisColumn), dt750_001.ComFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.ComFisColumn), value, dt750_001.ComFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.ProFisColumn), dt750_001.ProFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.ProFisColumn), value, dt750_001.ProFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.IndFisColumn), dt750_001.IndFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.IndFisColumn), value, dt750_001.IndFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property CapFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.CapFisColumn), dt750_001.CapFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.CapFisColumn), value, dt750_001.CapFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property Natura() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.NaturaColumn), dt750_001.NaturaColumn.ColumnName)
            End Get
            Set
                ' The allowed choices are kept as one pipe-separated literal, and the test is
                ' String.Contains on that literal. It runs before the write, so a rejected value
                ' never reaches the row. The leading two spaces make a two-space code one of the
                ' accepted choices.
                If Not "  |23|24|25|26|27|28|29|45|59|61".Contains(value.ToString) Then
                    ' A rejected value shows a message box and the setter returns normally. No
                    ' exception is raised and the column keeps bridator previous value, so a caller
                    ' cannot tell from the call alone that the write was dropped.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Natura della tabella 750_001", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_001.NaturaColumn), value, dt750_001.NaturaColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Situaz() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.SituazColumn), dt750_001.SituazColumn.ColumnName)
            End Get
            Set
                ' This uses the same guard as Natura. Adding or removing a choice means editing
                ' this literal, and the order of the entries has no effect on the test.
                If Not "6|1|2|3|4|5|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Situaz della tabella 750_001", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_001.SituazColumn), value, dt750_001.SituazColumn.ColumnName)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FiscFus has no choice guard, unlike the Natura, Situaz and EveNat columns next to it, so
        ''' any string is written.
        ''' </summary>
        Public Property FiscFus() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.FiscFusColumn), dt750_001.FiscFusColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.FiscFusColumn), value, dt750_001.FiscFusColumn.ColumnName)
            End Set
        End Property
        
        Public Property EveNat() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_001.EveNatColumn), dt750_001.EveNatColumn.ColumnName)
            End Get
            Set
                ' EveNat is numeric, so the Short is turned into bridator decimal text before the test.
                ' For example, 99 is checked as "99" and passes, while 5 is checked as "5" and is
                ' rejected with the message.
                If Not "0|1|2|99".Contains(value.ToString) Then
                    ' As with the string columns, the rejected number is only reported and the
                    ' stored value stays as it was.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna EveNat della tabella 750_001", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_001.EveNatColumn), value, dt750_001.EveNatColumn.ColumnName)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' GrandiContr is also written without a choice check.
        ''' </summary>
        Public Property GrandiContr() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.GrandiContrColumn), dt750_001.GrandiContrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.GrandiContrColumn), value, dt750_001.GrandiContrColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property MailInviataVers() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.MailInviataVersColumn), Me.dt750_001.MailInviataVersColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.MailInviataVersColumn), value, Me.dt750_001.MailInviataVersColumn.ColumnName)
            End Set
        End Property
        
        Public Property ForzaQuadro() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.ForzaQuadroColumn), Me.dt750_001.ForzaQuadroColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.ForzaQuadroColumn), value, Me.dt750_001.ForzaQuadroColumn.ColumnName)
            End Set
        End Property
        
        Public Property CollImmobiliDis() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.CollImmobiliDisColumn), Me.dt750_001.CollImmobiliDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.CollImmobiliDisColumn), value, Me.dt750_001.CollImmobiliDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property VariazioneCodFis() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_001.VariazioneCodFisColumn), Me.dt750_001.VariazioneCodFisColumn.ColumnName)
            End Get
            Set
                ' Only 0 and 1 are accepted. A Short's text is digits with an optional minus sign
                ' and never contains the separator, so only those two values match the list.
                If "0|1".Contains(value.ToString) = False Then
                    ' A rejected value raises no exception. The user sees a blocking message box
                    ' and the setter returns, so the stored value stays as it was and the caller
                    ' is not told.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna VariazioneCodFis della tabella 750_001", value.ToString))
                    Exit Property
                End If
                ' Reached only for 0 or 1.
                Me.SetField(Me.Item(Me.dt750_001.VariazioneCodFisColumn), value, Me.dt750_001.VariazioneCodFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoPost() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.StatoPostColumn), Me.dt750_001.StatoPostColumn.ColumnName)
            End Get
            Set
                ' The check is a substring test of the value's text against this list. The listed
                ' choices are a single blank and the digits 1 to 4.
                If " |1|2|3|4".Contains(value.ToString) = False Then
                    ' As with VariazioneCodFis, a rejected value only shows the warning. The
                    ' column keeps bridator previous content and the caller gets no error.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StatoPost della tabella 750_001", value.ToString))
                    Exit Property
                End If
                ' Written only after the list check passes. The other string columns of this row
                ' are written without any check.
                Me.SetField(Me.Item(Me.dt750_001.StatoPostColumn), value, Me.dt750_001.StatoPostColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatEffGiu() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.DatEffGiuColumn), Me.dt750_001.DatEffGiuColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.DatEffGiuColumn), value, Me.dt750_001.DatEffGiuColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatCarRPrec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.DatCarRPrecColumn), Me.dt750_001.DatCarRPrecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.DatCarRPrecColumn), value, Me.dt750_001.DatCarRPrecColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoTelDich() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_001.StatoTelDichColumn), Me.dt750_001.StatoTelDichColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.StatoTelDichColumn), value, Me.dt750_001.StatoTelDichColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoTelDichIrap() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_001.StatoTelDichIrapColumn), Me.dt750_001.StatoTelDichIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.StatoTelDichIrapColumn), value, Me.dt750_001.StatoTelDichIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property ImpresaSociale() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.ImpresaSocialeColumn), Me.dt750_001.ImpresaSocialeColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.ImpresaSocialeColumn), value, Me.dt750_001.ImpresaSocialeColumn.ColumnName)
            End Set
        End Property
        
        Public Property Art32Quater() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.Art32QuaterColumn), Me.dt750_001.Art32QuaterColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.Art32QuaterColumn), value, Me.dt750_001.Art32QuaterColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataVer() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.MailInviataVerColumn), Me.dt750_001.MailInviataVerColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.MailInviataVerColumn), value, Me.dt750_001.MailInviataVerColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataRiep() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.MailInviataRiepColumn), Me.dt750_001.MailInviataRiepColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.MailInviataRiepColumn), value, Me.dt750_001.MailInviataRiepColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInvVersamenti() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.MailInvVersamentiColumn), Me.dt750_001.MailInvVersamentiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.MailInvVersamentiColumn), value, Me.dt750_001.MailInvVersamentiColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodCafCassFisc() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.CodCafCassFiscColumn), Me.dt750_001.CodCafCassFiscColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.CodCafCassFiscColumn), value, Me.dt750_001.CodCafCassFiscColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoOTPImpTelRedd() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_001.StatoOTPImpTelReddColumn), Me.dt750_001.StatoOTPImpTelReddColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.StatoOTPImpTelReddColumn), value, Me.dt750_001.StatoOTPImpTelReddColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoOTPImpTelIrap() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_001.StatoOTPImpTelIrapColumn), Me.dt750_001.StatoOTPImpTelIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.StatoOTPImpTelIrapColumn), value, Me.dt750_001.StatoOTPImpTelIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoOTPImpTelRipUt() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_001.StatoOTPImpTelRipUtColumn), Me.dt750_001.StatoOTPImpTelRipUtColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.StatoOTPImpTelRipUtColumn), value, Me.dt750_001.StatoOTPImpTelRipUtColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoOTPCreOn() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_001.StatoOTPCreOnColumn), Me.dt750_001.StatoOTPCreOnColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.StatoOTPCreOnColumn), value, Me.dt750_001.StatoOTPCreOnColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatCesxPartSoci() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.DatCesxPartSociColumn), Me.dt750_001.DatCesxPartSociColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.DatCesxPartSociColumn), value, Me.dt750_001.DatCesxPartSociColumn.ColumnName)
            End Set
        End Property
        
        Public Property ImmSeqEse() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.ImmSeqEseColumn), Me.dt750_001.ImmSeqEseColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.ImmSeqEseColumn), value, Me.dt750_001.ImmSeqEseColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.Sys_NumArcColumn), Me.dt750_001.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.Sys_NumArcColumn), value, Me.dt750_001.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Integer column, read and written like the other fields with no range check in this
        ''' setter.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(Me.dt750_001.Sys_IdentityColumn), Me.dt750_001.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.Sys_IdentityColumn), value, Me.dt750_001.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the 750_088 rows linked to this record through the data set relation named here.
        ''' If the record has no linked rows, the result is an empty array, not Nothing.
        ''' </summary>
        Public Function Get750_088Rows() As _750_088Row()
            ' The relation is looked up by bridator exact name. If no relation in the data set has this
            ' name, the lookup gives Nothing and GetChildRows throws. The cast to the typed array
            ' assumes the child table produces _750_088Row objects.
            Return CType(MyBase.GetChildRows(MyBase.Table.ChildRelations("750_001750_088")),_750_088Row())
        End Function
        
    End Class
    
End Class

Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _750_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each of these private fields holds a reference to one DataColumn of this table.
        ''' Declaring a field adds no column to the table. A field stays Nothing until a member of
        ''' this partial class assigns it, and any read before that gets Nothing. A column's name in
        ''' the table is bridator own ColumnName property, so renaming a field here does not rename the
        ''' column. The order of these declarations does not set the order of the columns either,
        ''' since that follows the order in which columns are added to the table. The fields are
        ''' Private, so only members of _750_088DataTable, in any of bridator partial declarations, can
        ''' reach them; the enclosing dsAnagrafica750 cannot read them directly. The
        ''' DebuggerStepThrough attribute on the class makes the debugger step over bridator members
        ''' rather than into them.
        ''' </summary>
        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcChiavePadre As System.Data.DataColumn
        Private dcChiaveCustom As System.Data.DataColumn
        Private dcPronSta As System.Data.DataColumn
        Private dcForzatura As System.Data.DataColumn
        Private dcCompIva As System.Data.DataColumn
        Private dcCompVO As System.Data.DataColumn
        Private dcCompRedd As System.Data.DataColumn
        Private dcCalcISA As System.Data.DataColumn
        Private dcISA As System.Data.DataColumn
        Private dcRettPrimaPres As System.Data.DataColumn
        Private dcDatPresDich As System.Data.DataColumn
        Private dcRettPrimaPresIRAP As System.Data.DataColumn
        Private dcDatPresDich_IRAP As System.Data.DataColumn
        Private dcBarISARH As System.Data.DataColumn
        Private dcIntErroriCont As System.Data.DataColumn
        Private dcIntErroriContIRAP As System.Data.DataColumn
        ''' <summary>
        ''' The Rich fields from here to dcRichSocNoOp line up one for one with the Comp fields
        ''' starting at dcCompAC, in the same order. The Comp block then adds dcCompEC, which has no
        ''' Rich field. dcRichDirCam/dcCompDirCam and dcRichIntCorr/dcCompIntCorr belong to the same
        ''' family but are declared further down, away from this block.
        ''' </summary>
        Private dcRichAC As System.Data.DataColumn
        Private dcRichFC As System.Data.DataColumn
        Private dcRichOP As System.Data.DataColumn
        Private dcRichA As System.Data.DataColumn
        Private dcRichB As System.Data.DataColumn
        Private dcRichD As System.Data.DataColumn
        Private dcRichE As System.Data.DataColumn
        Private dcRichF As System.Data.DataColumn
        Private dcRichG As System.Data.DataColumn
        Private dcRichTR As System.Data.DataColumn
        Private dcRichH As System.Data.DataColumn
        Private dcRichIrap As System.Data.DataColumn
        Private dcRichJ As System.Data.DataColumn
        Private dcRichO_I As System.Data.DataColumn
        Private dcRichO_II As System.Data.DataColumn
        Private dcRichO_II_2 As System.Data.DataColumn
        Private dcRichO_II_3 As System.Data.DataColumn
        Private dcRichL As System.Data.DataColumn
        Private dcRichM As System.Data.DataColumn
        Private dcRichN As System.Data.DataColumn
        Private dcRichS As System.Data.DataColumn
        Private dcRichP As System.Data.DataColumn
        Private dcRichQ As System.Data.DataColumn
        Private dcRichT As System.Data.DataColumn
        Private dcRichU As System.Data.DataColumn
        Private dcRichV As System.Data.DataColumn
        Private dcRichV_2 As System.Data.DataColumn
        Private dcRichW As System.Data.DataColumn
        Private dcRichX As System.Data.DataColumn
        Private dcRichDI As System.Data.DataColumn
        Private dcRichVO As System.Data.DataColumn
        Private dcRichComp As System.Data.DataColumn
        Private dcRichAcconti As System.Data.DataColumn
        Private dcRichSocNoOp As System.Data.DataColumn
        Private dcCompAC As System.Data.DataColumn
        Private dcCompFC As System.Data.DataColumn
        Private dcCompOP As System.Data.DataColumn
        Private dcCompA As System.Data.DataColumn
        Private dcCompB As System.Data.DataColumn
        Private dcCompD As System.Data.DataColumn
        Private dcCompE As System.Data.DataColumn
        Private dcCompF As System.Data.DataColumn
        Private dcCompG As System.Data.DataColumn
        Private dcCompTR As System.Data.DataColumn
        Private dcCompH As System.Data.DataColumn
        Private dcCompIrap As System.Data.DataColumn
        Private dcCompJ As System.Data.DataColumn
        Private dcCompO_I As System.Data.DataColumn
        Private dcCompO_II As System.Data.DataColumn
        Private dcCompO_II_2 As System.Data.DataColumn
        Private dcCompO_II_3 As System.Data.DataColumn
        Private dcCompL As System.Data.DataColumn
        Private dcCompM As System.Data.DataColumn
        Private dcCompN As System.Data.DataColumn
        Private dcCompS As System.Data.DataColumn
        Private dcCompP As System.Data.DataColumn
        Private dcCompQ As System.Data.DataColumn
        Private dcCompT As System.Data.DataColumn
        Private dcCompU As System.Data.DataColumn
        Private dcCompV As System.Data.DataColumn
        Private dcCompV_2 As System.Data.DataColumn
        Private dcCompW As System.Data.DataColumn
        Private dcCompX As System.Data.DataColumn
        Private dcCompDI As System.Data.DataColumn
        ''' <summary>
        ''' Unlike bridator neighbours, this field is spelled dcComp_VO, with an underscore. The matching
        ''' Rich field is dcRichVO and the matching Old_Comp field is dcOld_CompVO, so searching for
        ''' "CompVO" alone misses this one.
        ''' </summary>
        Private dcComp_VO As System.Data.DataColumn
        Private dcCompComp As System.Data.DataColumn
        Private dcCompAcconti As System.Data.DataColumn
        Private dcCompSocNoOp As System.Data.DataColumn
        Private dcCompEC As System.Data.DataColumn
        ''' <summary>
        ''' Not every Old_Comp field is in this block. dcOld_CompTR, dcOld_CompDI, dcOld_CompVO and
        ''' dcOld_DirCam are declared further down, so check those too when changing this group. The
        ''' block also holds dcOld_CompK and dcOld_CompO, which have no dcCompK or dcCompO
        ''' counterpart. It has no Old_Comp field for AC's neighbours O_I, O_II, O_II_2 or O_II_3.
        ''' </summary>
        Private dcOld_CompAC As System.Data.DataColumn
        Private dcOld_CompFC As System.Data.DataColumn
        Private dcOld_CompOP As System.Data.DataColumn
        Private dcOld_CompA As System.Data.DataColumn
        Private dcOld_CompB As System.Data.DataColumn
        Private dcOld_CompD As System.Data.DataColumn
        Private dcOld_CompE As System.Data.DataColumn
        Private dcOld_CompF As System.Data.DataColumn
        Private dcOld_CompG As System.Data.DataColumn
        Private dcOld_CompH As System.Data.DataColumn
        Private dcOld_CompIrap As System.Data.DataColumn
        Private dcOld_CompJ As System.Data.DataColumn
        Private dcOld_CompK As System.Data.DataColumn
        Private dcOld_CompL As System.Data.DataColumn
        Private dcOld_CompM As System.Data.DataColumn
        Private dcOld_CompN As System.Data.DataColumn
        Private dcOld_CompO As System.Data.DataColumn
        Private dcOld_CompP As System.Data.DataColumn
        Private dcOld_CompQ As System.Data.DataColumn
        Private dcOld_CompT As System.Data.DataColumn
        Private dcOld_CompU As System.Data.DataColumn
        Private dcOld_CompV As System.Data.DataColumn
        Private dcOld_CompV_2 As System.Data.DataColumn
        Private dcOld_CompW As System.Data.DataColumn
        Private dcOld_CompX As System.Data.DataColumn
        Private dcOld_CompS As System.Data.DataColumn
        Private dcOld_CompComp As System.Data.DataColumn
        Private dcOld_CompEC As System.Data.DataColumn
        Private dcOld_CompSocNoOp As System.Data.DataColumn
        ''' <summary>
        ''' The _F fields cover only part of the Comp letters: there is no _F field for TR's IRAP
        ''' counterpart, W, V_2 or the O_II variants. dcCompIP_F, dcCompIR_F and dcCompIS_F belong
        ''' to the same suffix family but are declared further down, next to the IRAP fields.
        ''' </summary>
        Private dcCompA_F As System.Data.DataColumn
        Private dcCompB_F As System.Data.DataColumn
        Private dcCompD_F As System.Data.DataColumn
        Private dcCompE_F As System.Data.DataColumn
        Private dcCompF_F As System.Data.DataColumn
        Private dcCompFC_F As System.Data.DataColumn
        Private dcCompOP_F As System.Data.DataColumn
        Private dcCompG_F As System.Data.DataColumn
        Private dcCompTR_F As System.Data.DataColumn
        Private dcCompH_F As System.Data.DataColumn
        Private dcCompJ_F As System.Data.DataColumn
        Private dcCompL_F As System.Data.DataColumn
        Private dcCompM_F As System.Data.DataColumn
        Private dcCompN_F As System.Data.DataColumn
        Private dcCompO_F As System.Data.DataColumn
        Private dcCompP_F As System.Data.DataColumn
        Private dcCompQ_F As System.Data.DataColumn
        Private dcCompS_F As System.Data.DataColumn
        Private dcCompT_F As System.Data.DataColumn
        Private dcCompU_F As System.Data.DataColumn
        Private dcCompV_F As System.Data.DataColumn
        Private dcCompX_F As System.Data.DataColumn
        Private dcCompDI_F As System.Data.DataColumn
        Private dcSituazPart As System.Data.DataColumn
        Private dcNumIntSTS As System.Data.DataColumn
        Private dcTipoStampa As System.Data.DataColumn
        Private dcDisplaySt As System.Data.DataColumn
        Private dcM750Impegno As System.Data.DataColumn
        Private dcM750Impegno_IRAP As System.Data.DataColumn
        ''' <summary>
        ''' Row-count fields with the Num prefix are spread through the class, not only in this
        ''' block. Others include the dcNumIns_ fields, dcNumOPSezI, dcNumX with dcNumRighiXSezII
        ''' and dcNumRighiXSezIV, dcNumRighiRACont and dcNumRighiRBCont, the later dcNumS_ fields,
        ''' and dcNum_Irap with bridator variants.
        ''' </summary>
        Private dcNumBase As System.Data.DataColumn
        Private dcNumA As System.Data.DataColumn
        Private dcNumB As System.Data.DataColumn
        Private dcNumD As System.Data.DataColumn
        Private dcNumE As System.Data.DataColumn
        Private dcNumF As System.Data.DataColumn
        Private dcNumG As System.Data.DataColumn
        Private dcNumTR As System.Data.DataColumn
        Private dcNumH As System.Data.DataColumn
        Private dcNumHSezI As System.Data.DataColumn
        Private dcNumJ As System.Data.DataColumn
        Private dcNumJSezI As System.Data.DataColumn
        Private dcNumL As System.Data.DataColumn
        Private dcNumL1 As System.Data.DataColumn
        Private dcNumL2 As System.Data.DataColumn
        Private dcNumM As System.Data.DataColumn
        Private dcNumMSezI As System.Data.DataColumn
        Private dcNumMSezII As System.Data.DataColumn
        Private dcNumMSezIII As System.Data.DataColumn
        Private dcNumMSezIV As System.Data.DataColumn
        Private dcNumMSezV As System.Data.DataColumn
        Private dcNumMSezVII As System.Data.DataColumn
        Private dcNumO As System.Data.DataColumn
        Private dcNumOSezI As System.Data.DataColumn
        Private dcNumOSezII As System.Data.DataColumn
        Private dcNumP As System.Data.DataColumn
        Private dcNumQ As System.Data.DataColumn
        Private dcNumQSezIII As System.Data.DataColumn
        Private dcNumQSezVIB As System.Data.DataColumn
        Private dcNumQSezXIX As System.Data.DataColumn
        Private dcNumS As System.Data.DataColumn
        Private dcNumS_F As System.Data.DataColumn
        Private dcNumS_G As System.Data.DataColumn
        Private dcNumS_N As System.Data.DataColumn
        Private dcNumS_RighiS41 As System.Data.DataColumn
        Private dcFiller01 As System.Data.DataColumn
        Private dcNumS_RighiRAI As System.Data.DataColumn
        Private dcNumS_RighiS401 As System.Data.DataColumn
        Private dcNumS_RighiS402 As System.Data.DataColumn
        Private dcNumT As System.Data.DataColumn
        Private dcNumTSezIII As System.Data.DataColumn
        Private dcNumTSezPart As System.Data.DataColumn
        Private dcNumTSezVIII As System.Data.DataColumn
        Private dcNumU As System.Data.DataColumn
        Private dcNumUSezI As System.Data.DataColumn
        Private dcNumUSezIIIA As System.Data.DataColumn
        Private dcNumUSezIIIB As System.Data.DataColumn
        Private dcNumUSezIIIC_3 As System.Data.DataColumn
        Private dcNumUSezIIIC_4 As System.Data.DataColumn
        Private dcNumUSezIIIC_5 As System.Data.DataColumn
        Private dcNumV As System.Data.DataColumn
        Private dcNumVSezI As System.Data.DataColumn
        Private dcNumVSezII As System.Data.DataColumn
        Private dcNumW_I As System.Data.DataColumn
        Private dcNumW As System.Data.DataColumn
        Private dcNumAC As System.Data.DataColumn
        Private dcNumFC As System.Data.DataColumn
        Private dcNumOP As System.Data.DataColumn
        Private dcNumDI As System.Data.DataColumn
        ''' <summary>
        ''' The Las block is not complete on bridator own. dcLasStaUni, dcLasRiep and the four dcLasIrap
        ''' fields are declared further down.
        ''' </summary>
        Private dcLasBase As System.Data.DataColumn
        Private dcLasA As System.Data.DataColumn
        Private dcLasB As System.Data.DataColumn
        Private dcLasD As System.Data.DataColumn
        Private dcLasE As System.Data.DataColumn
        Private dcLasF As System.Data.DataColumn
        Private dcLasG As System.Data.DataColumn
        Private dcLasTR As System.Data.DataColumn
        Private dcLasH As System.Data.DataColumn
        Private dcLasJ As System.Data.DataColumn
        Private dcLasK As System.Data.DataColumn
        Private dcLasL As System.Data.DataColumn
        Private dcLasM As System.Data.DataColumn
        Private dcLasN As System.Data.DataColumn
        Private dcLasO As System.Data.DataColumn
        Private dcLasP As System.Data.DataColumn
        Private dcLasQ As System.Data.DataColumn
        Private dcLasS As System.Data.DataColumn
        Private dcLasT As System.Data.DataColumn
        Private dcLasU As System.Data.DataColumn
        Private dcLasV As System.Data.DataColumn
        Private dcLasW As System.Data.DataColumn
        Private dcLasX As System.Data.DataColumn
        Private dcLasDI As System.Data.DataColumn
        Private dcLasVO As System.Data.DataColumn
        Private dcLasAC As System.Data.DataColumn
        Private dcLasFC As System.Data.DataColumn
        Private dcLasOP As System.Data.DataColumn
        ''' <summary>
        ''' The income-return submission fields here have _IRAP counterparts starting at
        ''' dcVistoConf_IRAP. The IRAP side has no field for CerTrib, ScritContab or Annotazioni,
        ''' and it adds dcScartata_IRAP. dcEsoneroVistoConf pairs with dcEsoneroVC_IRAP, which is
        ''' declared much further down under a shortened stem; so do dcFlagEsoneroVistoConf and
        ''' dcFlagEsoneroVC_IRAP.
        ''' </summary>
        Private dcVistoConf As System.Data.DataColumn
        Private dcEsoneroVistoConf As System.Data.DataColumn
        Private dcDatPresenta As System.Data.DataColumn
        Private dcNumProtTel1 As System.Data.DataColumn
        Private dcNumProtTel2 As System.Data.DataColumn
        Private dcTipoPres As System.Data.DataColumn
        Private dcCerTrib As System.Data.DataColumn
        Private dcScritContab As System.Data.DataColumn
        Private dcInvioAvviso As System.Data.DataColumn
        Private dcRicezAvviso As System.Data.DataColumn
        Private dcAnnotazioni As System.Data.DataColumn
        Private dcVistoConf_IRAP As System.Data.DataColumn
        Private dcDatPresenta_IRAP As System.Data.DataColumn
        Private dcNumProtTel1_IRAP As System.Data.DataColumn
        Private dcNumProtTel2_IRAP As System.Data.DataColumn
        Private dcTipoPres_IRAP As System.Data.DataColumn
        Private dcInvioAvviso_IRAP As System.Data.DataColumn
        Private dcRicezAvviso_IRAP As System.Data.DataColumn
        Private dcInvioAltreCom_IRAP As System.Data.DataColumn
        Private dcRicezAltreCom_IRAP As System.Data.DataColumn
        Private dcScartata_IRAP As System.Data.DataColumn
        ''' <summary>
        ''' Operator stamps come as triplets of date, time and operator code. Here that is
        ''' Var_Data/Var_Ora/Var_SiglaOp, with the _Studi and _Red variants, then
        ''' DatCtrl/OraCtrl/SiglaOpCtrl and Data_Sta/Ora_Sta/SiglaOp_Sta. The last triplet pairs
        ''' DatVarForn and OraVarForn with dcSiglaOp_Sca, whose stem differs from bridator two partners.
        ''' </summary>
        Private dcVar_Data As System.Data.DataColumn
        Private dcVar_Ora As System.Data.DataColumn
        Private dcVar_SiglaOp As System.Data.DataColumn
        Private dcVar_Data_Studi As System.Data.DataColumn
        Private dcVar_Ora_Studi As System.Data.DataColumn
        Private dcVar_SiglaOp_Studi As System.Data.DataColumn
        Private dcVar_Data_Red As System.Data.DataColumn
        Private dcVar_Ora_Red As System.Data.DataColumn
        Private dcVar_SiglaOp_Red As System.Data.DataColumn
        Private dcDatCtrl As System.Data.DataColumn
        Private dcOraCtrl As System.Data.DataColumn
        Private dcSiglaOpCtrl As System.Data.DataColumn
        Private dcData_Sta As System.Data.DataColumn
        Private dcOra_Sta As System.Data.DataColumn
        Private dcSiglaOp_Sta As System.Data.DataColumn
        Private dcDatVarForn As System.Data.DataColumn
        Private dcOraVarForn As System.Data.DataColumn
        Private dcSiglaOp_Sca As System.Data.DataColumn
        ''' <summary>
        ''' The _Irap stamps mirror the triplets above in the same order. They have no counterparts
        ''' for the _Studi and _Red variants, so the two groups are not the same size.
        ''' </summary>
        Private dcVar_Data_Irap As System.Data.DataColumn
        Private dcVar_Ora_Irap As System.Data.DataColumn
        Private dcVar_SiglaOp_Irap As System.Data.DataColumn
        Private dcDatCtrl_Irap As System.Data.DataColumn
        Private dcOraCtrl_Irap As System.Data.DataColumn
        Private dcSiglaOpCtrl_Irap As System.Data.DataColumn
        Private dcData_Sta_Irap As System.Data.DataColumn
        Private dcOra_Sta_Irap As System.Data.DataColumn
        Private dcSiglaOp_Sta_Irap As System.Data.DataColumn
        Private dcDatVarForn_Irap As System.Data.DataColumn
        Private dcOraVarForn_Irap As System.Data.DataColumn
        Private dcSiglaOp_Sca_Irap As System.Data.DataColumn
        Private dcCompTer As System.Data.DataColumn
        Private dcCompFab As System.Data.DataColumn
        Private dcMessaggi As System.Data.DataColumn
        Private dcEseguiMes As System.Data.DataColumn
        Private dcGestF24 As System.Data.DataColumn
        Private dcDaCalcolare As System.Data.DataColumn
        Private dcNumS_F_CFC As System.Data.DataColumn
        Private dcNumS_G_CFC As System.Data.DataColumn
        Private dcNumIns_Ter As System.Data.DataColumn
        Private dcNumIns_Fab As System.Data.DataColumn
        Private dcNumIns_RO_I As System.Data.DataColumn
        Private dcNumIns_RO_II As System.Data.DataColumn
        Private dcNumIns_RP As System.Data.DataColumn
        Private dcNumIns_RV_I As System.Data.DataColumn
        Private dcNumIns_RW As System.Data.DataColumn
        Private dcDicErrRedditi As System.Data.DataColumn
        Private dcDicErrStudi As System.Data.DataColumn
        ''' <summary>
        ''' Most date fields have a time field with the same stem, but the stems are spelled in more
        ''' than one way. Examples are DatVar/OraVar, Var_Data/Var_Ora and Data_Sta/Ora_Sta. A
        ''' search for one spelling will not find the pairs that use another.
        ''' </summary>
        Private dcDatVarRERFRG As System.Data.DataColumn
        Private dcOraVarRERFRG As System.Data.DataColumn
        Private dcDatVarGer As System.Data.DataColumn
        Private dcOraVarGer As System.Data.DataColumn
        Private dcLasStaUni As System.Data.DataColumn
        Private dcRicalcola750 As System.Data.DataColumn
        Private dcForzatura_Irap As System.Data.DataColumn
        Private dcSituazPart_IRAP As System.Data.DataColumn
        Private dcCompIP_F As System.Data.DataColumn
        Private dcCompIR_F As System.Data.DataColumn
        Private dcCompIS_F As System.Data.DataColumn
        Private dcLasIrapBase As System.Data.DataColumn
        Private dcLasIrapIP As System.Data.DataColumn
        Private dcLasIrapIR As System.Data.DataColumn
        Private dcLasIrapIS As System.Data.DataColumn
        Private dcNum_Irap As System.Data.DataColumn
        Private dcNum_Irap_SezV As System.Data.DataColumn
        Private dcNum_IrapIR As System.Data.DataColumn
        Private dcNum_IrapIS As System.Data.DataColumn
        Private dcBlackOut As System.Data.DataColumn
        Private dcDatVarF24 As System.Data.DataColumn
        Private dcOraVarF24 As System.Data.DataColumn
        ''' <summary>
        ''' From here through dcChkLst_FornIRAPUnNec, each checklist item has exactly three fields
        ''' with the suffixes Yes, No and UnNec, declared in that order. The stem sits before the
        ''' suffix, so dcChkLst_ImpTel_IYes belongs to stem ImpTel_I, not to ImpTel. The fields
        ''' dcDatVarFornTmp/dcOraVarFornTmp and dcDatVarFTmp_IRP/dcOraVarFTmp_IRP sit inside this
        ''' run without being checklist items.
        ''' </summary>
        Private dcChkLst_LettYes As System.Data.DataColumn
        Private dcChkLst_LettNo As System.Data.DataColumn
        Private dcChkLst_LettUnNec As System.Data.DataColumn
        Private dcChkLst_DocYes As System.Data.DataColumn
        Private dcChkLst_DocNo As System.Data.DataColumn
        Private dcChkLst_DocUnNec As System.Data.DataColumn
        Private dcChkLst_ConvYes As System.Data.DataColumn
        Private dcChkLst_ConvNo As System.Data.DataColumn
        Private dcChkLst_ConvUnNec As System.Data.DataColumn
        Private dcChkLst_AnagYes As System.Data.DataColumn
        Private dcChkLst_AnagNo As System.Data.DataColumn
        Private dcChkLst_AnagUnNec As System.Data.DataColumn
        Private dcChkLst_RappYes As System.Data.DataColumn
        Private dcChkLst_RappNo As System.Data.DataColumn
        Private dcChkLst_RappUnNec As System.Data.DataColumn
        Private dcChkLst_AmmYes As System.Data.DataColumn
        Private dcChkLst_AmmNo As System.Data.DataColumn
        Private dcChkLst_AmmUnNec As System.Data.DataColumn
        Private dcChkLst_SociYes As System.Data.DataColumn
        Private dcChkLst_SociNo As System.Data.DataColumn
        Private dcChkLst_SociUnNec As System.Data.DataColumn
        Private dcChkLst_PartYes As System.Data.DataColumn
        Private dcChkLst_PartNo As System.Data.DataColumn
        Private dcChkLst_PartUnNec As System.Data.DataColumn
        Private dcChkLst_TraDaF24Yes As System.Data.DataColumn
        Private dcChkLst_TraDaF24No As System.Data.DataColumn
        Private dcChkLst_TraDaF24UnNec As System.Data.DataColumn
        Private dcChkLst_GetImmoYes As System.Data.DataColumn
        Private dcChkLst_GetImmoNo As System.Data.DataColumn
        Private dcChkLst_GetImmoUnNec As System.Data.DataColumn
        Private dcChkLst_TraIvaYes As System.Data.DataColumn
        Private dcChkLst_TraIvaNo As System.Data.DataColumn
        Private dcChkLst_TraIvaUnNec As System.Data.DataColumn
        Private dcChkLst_TraImpYes As System.Data.DataColumn
        Private dcChkLst_TraImpNo As System.Data.DataColumn
        Private dcChkLst_TraImpUnNec As System.Data.DataColumn
        Private dcChkLst_TraBilYes As System.Data.DataColumn
        Private dcChkLst_TraBilNo As System.Data.DataColumn
        Private dcChkLst_TraBilUnNec As System.Data.DataColumn
        Private dcChkLst_TraContYes As System.Data.DataColumn
        Private dcChkLst_TraContNo As System.Data.DataColumn
        Private dcChkLst_TraContUnNec As System.Data.DataColumn
        Private dcChkLst_PagheYes As System.Data.DataColumn
        Private dcChkLst_PagheNo As System.Data.DataColumn
        Private dcChkLst_PagheUnNec As System.Data.DataColumn
        Private dcChkLst_QuaRFRGYes As System.Data.DataColumn
        Private dcChkLst_QuaRFRGNo As System.Data.DataColumn
        Private dcChkLst_QuaRFRGUnNec As System.Data.DataColumn
        Private dcChkLst_ISAYes As System.Data.DataColumn
        Private dcChkLst_ISANo As System.Data.DataColumn
        Private dcChkLst_ISAUnNec As System.Data.DataColumn
        Private dcChkLst_AnomYes As System.Data.DataColumn
        Private dcChkLst_AnomNo As System.Data.DataColumn
        Private dcChkLst_AnomUnNec As System.Data.DataColumn
        Private dcChkLst_CompYes As System.Data.DataColumn
        Private dcChkLst_CompNo As System.Data.DataColumn
        Private dcChkLst_CompUnNec As System.Data.DataColumn
        Private dcChkLst_TraInF24Yes As System.Data.DataColumn
        Private dcChkLst_TraInF24No As System.Data.DataColumn
        Private dcChkLst_TraInF24UnNec As System.Data.DataColumn
        Private dcChkLst_QuaVerYes As System.Data.DataColumn
        Private dcChkLst_QuaVerNo As System.Data.DataColumn
        Private dcChkLst_QuaVerUnNec As System.Data.DataColumn
        Private dcChkLst_TraRH740Yes As System.Data.DataColumn
        Private dcChkLst_TraRH740No As System.Data.DataColumn
        Private dcChkLst_TraRH740UnNec As System.Data.DataColumn
        Private dcChkLst_StRipUtYes As System.Data.DataColumn
        Private dcChkLst_StRipUtNo As System.Data.DataColumn
        Private dcChkLst_StRipUtUnNec As System.Data.DataColumn
        Private dcChkLst_ImpTelYes As System.Data.DataColumn
        Private dcChkLst_ImpTelNo As System.Data.DataColumn
        Private dcChkLst_ImpTelUnNec As System.Data.DataColumn
        Private dcChkLst_ImpTel_IYes As System.Data.DataColumn
        Private dcChkLst_ImpTel_INo As System.Data.DataColumn
        Private dcChkLst_ImpTel_IUnNec As System.Data.DataColumn
        Private dcChkLst_LettSalYes As System.Data.DataColumn
        Private dcChkLst_LettSalNo As System.Data.DataColumn
        Private dcChkLst_LettSalUnNec As System.Data.DataColumn
        Private dcChkLst_LettAccYes As System.Data.DataColumn
        Private dcChkLst_LettAccNo As System.Data.DataColumn
        Private dcChkLst_LettAccUnNec As System.Data.DataColumn
        Private dcChkLst_AbLasYes As System.Data.DataColumn
        Private dcChkLst_AbLasNo As System.Data.DataColumn
        Private dcChkLst_AbLasUnNec As System.Data.DataColumn
        Private dcDatVarFornTmp As System.Data.DataColumn
        Private dcOraVarFornTmp As System.Data.DataColumn
        Private dcChkLst_FornTempYes As System.Data.DataColumn
        Private dcChkLst_FornTempNo As System.Data.DataColumn
        Private dcChkLst_FornTempUnNec As System.Data.DataColumn
        Private dcDatVarFTmp_IRP As System.Data.DataColumn
        Private dcOraVarFTmp_IRP As System.Data.DataColumn
        Private dcChkLst_FTmp_IRPYes As System.Data.DataColumn
        Private dcChkLst_FTmp_IRPNo As System.Data.DataColumn
        Private dcChkLst_FTmp_IRPUnNec As System.Data.DataColumn
        Private dcChkLst_FornYes As System.Data.DataColumn
        Private dcChkLst_FornNo As System.Data.DataColumn
        Private dcChkLst_FornUnNec As System.Data.DataColumn
        Private dcChkLst_FornIRAPYes As System.Data.DataColumn
        Private dcChkLst_FornIRAPNo As System.Data.DataColumn
        Private dcChkLst_FornIRAPUnNec As System.Data.DataColumn
        ''' <summary>
        ''' Each of the ten Altro entries has four fields, Cod, Dex, Yes and No, numbered 01 to 10
        ''' with a leading zero. None of them has an UnNec field, unlike the triplets above.
        ''' </summary>
        Private dcChkLst_Altro01Cod As System.Data.DataColumn
        Private dcChkLst_Altro01Dex As System.Data.DataColumn
        Private dcChkLst_Altro01Yes As System.Data.DataColumn
        Private dcChkLst_Altro01No As System.Data.DataColumn
        Private dcChkLst_Altro02Cod As System.Data.DataColumn
        Private dcChkLst_Altro02Dex As System.Data.DataColumn
        Private dcChkLst_Altro02Yes As System.Data.DataColumn
        Private dcChkLst_Altro02No As System.Data.DataColumn
        Private dcChkLst_Altro03Cod As System.Data.DataColumn
        Private dcChkLst_Altro03Dex As System.Data.DataColumn
        Private dcChkLst_Altro03Yes As System.Data.DataColumn
        Private dcChkLst_Altro03No As System.Data.DataColumn
        Private dcChkLst_Altro04Cod As System.Data.DataColumn
        Private dcChkLst_Altro04Dex As System.Data.DataColumn
        Private dcChkLst_Altro04Yes As System.Data.DataColumn
        Private dcChkLst_Altro04No As System.Data.DataColumn
        Private dcChkLst_Altro05Cod As System.Data.DataColumn
        Private dcChkLst_Altro05Dex As System.Data.DataColumn
        Private dcChkLst_Altro05Yes As System.Data.DataColumn
        Private dcChkLst_Altro05No As System.Data.DataColumn
        Private dcChkLst_Altro06Cod As System.Data.DataColumn
        Private dcChkLst_Altro06Dex As System.Data.DataColumn
        Private dcChkLst_Altro06Yes As System.Data.DataColumn
        Private dcChkLst_Altro06No As System.Data.DataColumn
        Private dcChkLst_Altro07Cod As System.Data.DataColumn
        Private dcChkLst_Altro07Dex As System.Data.DataColumn
        Private dcChkLst_Altro07Yes As System.Data.DataColumn
        Private dcChkLst_Altro07No As System.Data.DataColumn
        Private dcChkLst_Altro08Cod As System.Data.DataColumn
        Private dcChkLst_Altro08Dex As System.Data.DataColumn
        Private dcChkLst_Altro08Yes As System.Data.DataColumn
        Private dcChkLst_Altro08No As System.Data.DataColumn
        Private dcChkLst_Altro09Cod As System.Data.DataColumn
        Private dcChkLst_Altro09Dex As System.Data.DataColumn
        Private dcChkLst_Altro09Yes As System.Data.DataColumn
        Private dcChkLst_Altro09No As System.Data.DataColumn
        Private dcChkLst_Altro10Cod As System.Data.DataColumn
        Private dcChkLst_Altro10Dex As System.Data.DataColumn
        Private dcChkLst_Altro10Yes As System.Data.DataColumn
        Private dcChkLst_Altro10No As System.Data.DataColumn
        Private dcProvConv As System.Data.DataColumn
        Private dcDatVarConv As System.Data.DataColumn
        Private dcOraVarConv As System.Data.DataColumn
        Private dcDatVarOmn As System.Data.DataColumn
        Private dcOraVarOmn As System.Data.DataColumn
        Private dcVar_DataF24 As System.Data.DataColumn
        Private dcVar_OraF24 As System.Data.DataColumn
        Private dcNoTrasfDaF24 As System.Data.DataColumn
        Private dcTrasfDaF24Avvenuto As System.Data.DataColumn
        Private dcDatVarTraIva As System.Data.DataColumn
        Private dcOraVarTraIva As System.Data.DataColumn
        Private dcVar_DataImp As System.Data.DataColumn
        Private dcVar_OraImp As System.Data.DataColumn
        Private dcVar_DataBil As System.Data.DataColumn
        Private dcVar_OraBil As System.Data.DataColumn
        Private dcVar_DataContab As System.Data.DataColumn
        Private dcVar_OraContab As System.Data.DataColumn
        Private dcDatVarPaghe As System.Data.DataColumn
        Private dcOraVarPaghe As System.Data.DataColumn
        Private dcDatVarTraRH740 As System.Data.DataColumn
        Private dcOraVarTraRH740 As System.Data.DataColumn
        Private dcPeriodoUtDal As System.Data.DataColumn
        Private dcPeriodoUtAl As System.Data.DataColumn
        Private dcConsideraVersato As System.Data.DataColumn
        Private dcAssenzaStudiCompF As System.Data.DataColumn
        Private dcAssenzaStudiCompG As System.Data.DataColumn
        ''' <summary>
        ''' These two fields have _IRAP counterparts, dcInvioAltreCom_IRAP and dcRicezAltreCom_IRAP,
        ''' declared with the other IRAP submission fields rather than next to these.
        ''' </summary>
        Private dcInvioAltreCom As System.Data.DataColumn
        Private dcRicezAltreCom As System.Data.DataColumn
        ''' <summary>
        ''' This is the only checklist field in the triplet area without a Yes, No or UnNec suffix.
        ''' It sits apart from the dcChkLst_TraImp triplet it shares a stem with, so a loop or
        ''' search keyed on those three suffixes will not find it.
        ''' </summary>
        Private dcChkLst_TraImpCalc As System.Data.DataColumn
        ''' <summary>
        ''' The five intermediary fields here, CodFisInt, CognomeInt, NomeInt, FirmaInt and
        ''' TitoloInt, are repeated with the _IRAP suffix immediately below, in the same order.
        ''' </summary>
        Private dcCodFisInt As System.Data.DataColumn
        Private dcCognomeInt As System.Data.DataColumn
        Private dcNomeInt As System.Data.DataColumn
        Private dcFirmaInt As System.Data.DataColumn
        Private dcTitoloInt As System.Data.DataColumn
        Private dcCodFisInt_IRAP As System.Data.DataColumn
        Private dcCognomeInt_IRAP As System.Data.DataColumn
        Private dcNomeInt_IRAP As System.Data.DataColumn
        Private dcFirmaInt_IRAP As System.Data.DataColumn
        Private dcTitoloInt_IRAP As System.Data.DataColumn
        Private dcNumS_StartUp As System.Data.DataColumn
        Private dcNumS_ZFU As System.Data.DataColumn
        Private dcNumS_ZES As System.Data.DataColumn
        Private dcImpTelem As System.Data.DataColumn
        Private dcDichStudiChiusa As System.Data.DataColumn
        Private dcDichStudiAnamalia As System.Data.DataColumn
        Private dcDichStudiStampata As System.Data.DataColumn
        Private dcOld_CompTR As System.Data.DataColumn
        Private dcCalcolo_FRedditi As System.Data.DataColumn
        Private dcCalcolo_FIrap As System.Data.DataColumn
        Private dcNumOPSezI As System.Data.DataColumn
        Private dcStaSoloCol As System.Data.DataColumn
        Private dcDicCompilata As System.Data.DataColumn
        Private dcDicCompilata_Irap As System.Data.DataColumn
        Private dcDatPresDichIntRed As System.Data.DataColumn
        Private dcStabOrg As System.Data.DataColumn
        Private dcNumModSocAgr As System.Data.DataColumn
        Private dcNumIns_RH As System.Data.DataColumn
        Private dcNumIns_RL As System.Data.DataColumn
        Private dcNumIns_RMSezI As System.Data.DataColumn
        Private dcNumIns_RMSezII As System.Data.DataColumn
        Private dcNumIns_RMSezIII As System.Data.DataColumn
        Private dcNumIns_RMSezIV As System.Data.DataColumn
        Private dcNumIns_RMSezV As System.Data.DataColumn
        Private dcNumIns_RMSezVI As System.Data.DataColumn
        Private dcNumIns_RMSezVII As System.Data.DataColumn
        Private dcNumX As System.Data.DataColumn
        Private dcNumRighiXSezII As System.Data.DataColumn
        Private dcNumRighiXSezIV As System.Data.DataColumn
        Private dcInfedele As System.Data.DataColumn
        Private dcInfedele_Irap As System.Data.DataColumn
        Private dcCollegamentoStudi As System.Data.DataColumn
        Private dcNumRighiRACont As System.Data.DataColumn
        Private dcNumRighiRBCont As System.Data.DataColumn
        ''' <summary>
        ''' The StatoMessaggi fields are split across three places: these two, the long run starting
        ''' at dcStatoMessaggiIMP, and dcStatoMessaggiINTCORR next to the IntCorr fields.
        ''' </summary>
        Private dcStatoMessaggiRedd As System.Data.DataColumn
        Private dcStatoMessaggiIrap As System.Data.DataColumn
        Private dcRichDirCam As System.Data.DataColumn
        Private dcCompDirCam As System.Data.DataColumn
        Private dcOld_DirCam As System.Data.DataColumn
        ''' <summary>
        ''' From here the checklist items come in Yes/No pairs only, with no UnNec field. The set
        ''' ends with the date field dcDatChkLst_Redd.
        ''' </summary>
        Private dcChkLst_LibriContYes As System.Data.DataColumn
        Private dcChkLst_LibriContNo As System.Data.DataColumn
        Private dcChkLst_LibroGiorYes As System.Data.DataColumn
        Private dcChkLst_LibroGiorNo As System.Data.DataColumn
        Private dcChkLst_RegBeniYes As System.Data.DataColumn
        Private dcChkLst_RegBeniNo As System.Data.DataColumn
        Private dcChkLst_LibroInveYes As System.Data.DataColumn
        Private dcChkLst_LibroInveNo As System.Data.DataColumn
        Private dcChkLst_ScritContYes As System.Data.DataColumn
        Private dcChkLst_ScritContNo As System.Data.DataColumn
        Private dcChkLst_RegScrittYes As System.Data.DataColumn
        Private dcChkLst_RegScrittNo As System.Data.DataColumn
        Private dcChkLst_DepBilYes As System.Data.DataColumn
        Private dcChkLst_DepBilNo As System.Data.DataColumn
        Private dcChkLst_UtileRFYes As System.Data.DataColumn
        Private dcChkLst_UtileRFNo As System.Data.DataColumn
        Private dcChkLst_RettFiscFYes As System.Data.DataColumn
        Private dcChkLst_RettFiscFNo As System.Data.DataColumn
        Private dcChkLst_RettFiscGYes As System.Data.DataColumn
        Private dcChkLst_RettFiscGNo As System.Data.DataColumn
        Private dcChkLst_CredEmergYes As System.Data.DataColumn
        Private dcChkLst_CredEmergNo As System.Data.DataColumn
        Private dcChkLst_CompAnnoYes As System.Data.DataColumn
        Private dcChkLst_CompAnnoNo As System.Data.DataColumn
        Private dcChkLst_ConF24SalYes As System.Data.DataColumn
        Private dcChkLst_ConF24SalNo As System.Data.DataColumn
        Private dcChkLst_ConF24AccYes As System.Data.DataColumn
        Private dcChkLst_ConF24AccNo As System.Data.DataColumn
        Private dcChkLst_RitenSubYes As System.Data.DataColumn
        Private dcChkLst_RitenSubNo As System.Data.DataColumn
        Private dcChkLst_CreImpIndYes As System.Data.DataColumn
        Private dcChkLst_CreImpIndNo As System.Data.DataColumn
        Private dcChkLst_PerdPregYes As System.Data.DataColumn
        Private dcChkLst_PerdPregNo As System.Data.DataColumn
        Private dcChkLst_UtiPerPreYes As System.Data.DataColumn
        Private dcChkLst_UtiPerPreNo As System.Data.DataColumn
        Private dcChkLst_ContrPosYes As System.Data.DataColumn
        Private dcChkLst_ContrPosNo As System.Data.DataColumn
        Private dcChkLst_VistoConYes As System.Data.DataColumn
        Private dcChkLst_VistoConNo As System.Data.DataColumn
        Private dcDatChkLst_Redd As System.Data.DataColumn
        ''' <summary>
        ''' The ChkLstI set repeats most stems of the ChkLst pairs above and ends with bridator own date
        ''' field, dcDatChkLst_Irap. It is not a one-for-one copy. It lacks UtileRF, RettFiscF,
        ''' RettFiscG, RitenSub, CreImpInd, PerdPreg and UtiPerPre, and adds BilIrap, DedIrap and
        ''' RettFiscI.
        ''' </summary>
        Private dcChkLstI_LibriContYes As System.Data.DataColumn
        Private dcChkLstI_LibriContNo As System.Data.DataColumn
        Private dcChkLstI_LibroGiorYes As System.Data.DataColumn
        Private dcChkLstI_LibroGiorNo As System.Data.DataColumn
        Private dcChkLstI_RegBeniYes As System.Data.DataColumn
        Private dcChkLstI_RegBeniNo As System.Data.DataColumn
        Private dcChkLstI_LibroInveYes As System.Data.DataColumn
        Private dcChkLstI_LibroInveNo As System.Data.DataColumn
        Private dcChkLstI_ScritContYes As System.Data.DataColumn
        Private dcChkLstI_ScritContNo As System.Data.DataColumn
        Private dcChkLstI_RegScrittYes As System.Data.DataColumn
        Private dcChkLstI_RegScrittNo As System.Data.DataColumn
        Private dcChkLstI_DepBilYes As System.Data.DataColumn
        Private dcChkLstI_DepBilNo As System.Data.DataColumn
        Private dcChkLstI_BilIrapYes As System.Data.DataColumn
        Private dcChkLstI_BilIrapNo As System.Data.DataColumn
        Private dcChkLstI_DedIrapYes As System.Data.DataColumn
        Private dcChkLstI_DedIrapNo As System.Data.DataColumn
        Private dcChkLstI_RettFiscIYes As System.Data.DataColumn
        Private dcChkLstI_RettFiscINo As System.Data.DataColumn
        Private dcChkLstI_CredEmergYes As System.Data.DataColumn
        Private dcChkLstI_CredEmergNo As System.Data.DataColumn
        Private dcChkLstI_CompAnnoYes As System.Data.DataColumn
        Private dcChkLstI_CompAnnoNo As System.Data.DataColumn
        Private dcChkLstI_ConF24SalYes As System.Data.DataColumn
        Private dcChkLstI_ConF24SalNo As System.Data.DataColumn
        Private dcChkLstI_ConF24AccYes As System.Data.DataColumn
        Private dcChkLstI_ConF24AccNo As System.Data.DataColumn
        Private dcChkLstI_ContrPosYes As System.Data.DataColumn
        Private dcChkLstI_ContrPosNo As System.Data.DataColumn
        Private dcChkLstI_VistoConYes As System.Data.DataColumn
        Private dcChkLstI_VistoConNo As System.Data.DataColumn
        Private dcDatChkLst_Irap As System.Data.DataColumn
        ''' <summary>
        ''' These two run in the order G then F, the reverse of dcAssenzaStudiCompF and
        ''' dcAssenzaStudiCompG above.
        ''' </summary>
        Private dcNoStudiCompG As System.Data.DataColumn
        Private dcNoStudiCompF As System.Data.DataColumn
        Private dcOld_CompDI As System.Data.DataColumn
        Private dcOld_CompVO As System.Data.DataColumn
        Private dcProspVerifica As System.Data.DataColumn
        Private dcLasRiep As System.Data.DataColumn
        Private dcFromPCH4 As System.Data.DataColumn
        Private dcPresTardiva As System.Data.DataColumn
        Private dcPresTardiva_Irap As System.Data.DataColumn
        Private dcDatVarRXdaF24 As System.Data.DataColumn
        Private dcOraVarRXdaF24 As System.Data.DataColumn
        Private dcNumS_RighiS45 As System.Data.DataColumn
        Private dcFlagEsoneroVistoConf As System.Data.DataColumn
        Private dcStatoMessaggiIMP As System.Data.DataColumn
        Private dcStatoMessaggiANA As System.Data.DataColumn
        Private dcStatoMessaggiAC As System.Data.DataColumn
        Private dcStatoMessaggiSOCNOOP As System.Data.DataColumn
        Private dcStatoMessaggiRN As System.Data.DataColumn
        Private dcStatoMessaggiRE As System.Data.DataColumn
        Private dcStatoMessaggiRF As System.Data.DataColumn
        Private dcStatoMessaggiRG As System.Data.DataColumn
        Private dcStatoMessaggiRJ As System.Data.DataColumn
        Private dcStatoMessaggiRU As System.Data.DataColumn
        Private dcStatoMessaggiRQ As System.Data.DataColumn
        Private dcStatoMessaggiRA As System.Data.DataColumn
        Private dcStatoMessaggiRB As System.Data.DataColumn
        Private dcStatoMessaggiRD As System.Data.DataColumn
        Private dcStatoMessaggiRT As System.Data.DataColumn
        Private dcStatoMessaggiFC As System.Data.DataColumn
        Private dcStatoMessaggiDI As System.Data.DataColumn
        Private dcStatoMessaggiEC As System.Data.DataColumn
        Private dcStatoMessaggiRX As System.Data.DataColumn
        Private dcStatoMessaggiACC As System.Data.DataColumn
        Private dcStatoMessaggiDIRCAM As System.Data.DataColumn
        Private dcStatoMessaggiRH As System.Data.DataColumn
        Private dcStatoMessaggiIP As System.Data.DataColumn
        Private dcStatoMessaggiRP As System.Data.DataColumn
        Private dcStatoMessaggiRV As System.Data.DataColumn
        Private dcStatoMessaggiRV2 As System.Data.DataColumn
        Private dcStatoMessaggiTR As System.Data.DataColumn
        Private dcStatoMessaggiRL As System.Data.DataColumn
        Private dcStatoMessaggiRM As System.Data.DataColumn
        Private dcStatoMessaggiRW As System.Data.DataColumn
        Private dcStatoMessaggiROII As System.Data.DataColumn
        Private dcStatoMessaggiRS As System.Data.DataColumn
        Private dcStatoMessaggiOP As System.Data.DataColumn
        Private dcFlagEsoneroVC_IRAP As System.Data.DataColumn
        Private dcEsoneroVC_IRAP As System.Data.DataColumn
        Private dcDatVarImpCaFi As System.Data.DataColumn
        Private dcOraVarImpCaFi As System.Data.DataColumn
        Private dcChkLst_ImpCaFiYes As System.Data.DataColumn
        Private dcChkLst_ImpCaFiNo As System.Data.DataColumn
        Private dcChkLst_ImpCaFiUnNec As System.Data.DataColumn
        Private dcImpCasFiscEseguito As System.Data.DataColumn
        Private dcCompIntCorr As System.Data.DataColumn
        Private dcRichIntCorr As System.Data.DataColumn
        Private dcStatoMessaggiINTCORR As System.Data.DataColumn
        Private dcDatVarAccRidPrev As System.Data.DataColumn
        Private dcOraVarAccRidPrev As System.Data.DataColumn
        Private dcNumS_RighiS490 As System.Data.DataColumn
        Private dcNumS_PatentBox As System.Data.DataColumn
        Private dcPresVistoSuperBonus As System.Data.DataColumn
        Private dcDataAcc As System.Data.DataColumn
        Private dcDataAcc_IRAP As System.Data.DataColumn
        Private dcDatVarImpPDS As System.Data.DataColumn
        Private dcOraVarImpPDS As System.Data.DataColumn
        Private dcChkLst_ImpPDSYes As System.Data.DataColumn
        Private dcChkLst_ImpPDSNo As System.Data.DataColumn
        Private dcChkLst_ImpPDSUnNec As System.Data.DataColumn
        Private dcImpPDSEseguito As System.Data.DataColumn
        Private dcNumS_RighiS45c15 As System.Data.DataColumn
        Private dcStatoArchModRedd As System.Data.DataColumn
        Private dcStatoArchImpRedd As System.Data.DataColumn
        Private dcStatoArchProsp As System.Data.DataColumn
        Private dcDatVarArch As System.Data.DataColumn
        Private dcOraVarArch As System.Data.DataColumn
        Private dcSiglaOpArch As System.Data.DataColumn
        Private dcPubblica As System.Data.DataColumn
        Private dcNotifica As System.Data.DataColumn
        Private dcSys_NumArc As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_NumDic As System.Data.DataColumn
    End Class

End Class

Partial Public Class dsAnagrafica750
    Inherits DataSetBase

    Partial Public Class _750_088DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Caches a reference to each named column of this table in bridator dc field, so the typed
        ''' members reach a column without a name lookup on every access. The fields keep the
        ''' DataColumn objects that exist at the moment of the call. If the Columns collection is
        ''' rebuilt, or a column is removed and added again, this must run again, or the fields go
        ''' on pointing at columns that are no longer in the table. Each line only reads Columns and
        ''' writes one field, so the order of the lines has no effect, and a new binding can go
        ''' anywhere in the list.
        ''' </summary>
        Friend Sub InitVars()

            ' DataColumnCollection returns Nothing for a name it does not contain instead of
            ' throwing. A misspelled or renamed column therefore leaves bridator field Nothing here
            ' without any error, and the failure only surfaces later, at the first access through
            ' that field. The lookup uses the string, never the field name, so each string must
            ' match the column name in the table schema.
            Me.dcFLAG = Me.Columns("FLAG")
            ' Columns whose names start with Dat or DatVar are paired with an Ora or OraVar column
            ' throughout this list. Each column of a pair is bound by bridator own line, so a new pair
            ' needs both lines.
            Me.dcDatVar = Me.Columns("DatVar")
            Me.dcOraVar = Me.Columns("OraVar")
            Me.dcFlagEdit = Me.Columns("FlagEdit")
            Me.dcChiavePadre = Me.Columns("ChiavePadre")
            Me.dcChiaveCustom = Me.Columns("ChiaveCustom")
            Me.dcPronSta = Me.Columns("PronSta")
            Me.dcForzatura = Me.Columns("Forzatura")
            Me.dcCompIva = Me.Columns("CompIva")
            Me.dcCompVO = Me.Columns("CompVO")
            Me.dcCompRedd = Me.Columns("CompRedd")
            Me.dcCalcISA = Me.Columns("CalcISA")
            Me.dcISA = Me.Columns("ISA")
            ' The IRAP twins in this group do not share one suffix style. The twins are
            ' RettPrimaPresIRAP and DatPresDich_IRAP, one without an underscore and one with. The
            ' other filing column here, DatPresDichIntRed, is bound much further down and has no
            ' IRAP twin.
            Me.dcRettPrimaPres = Me.Columns("RettPrimaPres")
            Me.dcDatPresDich = Me.Columns("DatPresDich")
            Me.dcRettPrimaPresIRAP = Me.Columns("RettPrimaPresIRAP")
            Me.dcDatPresDich_IRAP = Me.Columns("DatPresDich_IRAP")
            Me.dcBarISARH = Me.Columns("BarISARH")
            Me.dcIntErroriCont = Me.Columns("IntErroriCont")
            Me.dcIntErroriContIRAP = Me.Columns("IntErroriContIRAP")
            ' The Rich run and the Comp run below use largely the same suffixes in nearly the same
            ' order. The Comp run ends with CompEC, which has no Rich counterpart. The Comp
            ' position that matches RichVO is spelled Comp_VO. The DirCam and IntCorr pairs are
            ' bound much further down. Adding a suffix to one run does not add it to the other.
            Me.dcRichAC = Me.Columns("RichAC")
            Me.dcRichFC = Me.Columns("RichFC")
            Me.dcRichOP = Me.Columns("RichOP")
            Me.dcRichA = Me.Columns("RichA")
            Me.dcRichB = Me.Columns("RichB")
            Me.dcRichD = Me.Columns("RichD")
            Me.dcRichE = Me.Columns("RichE")
            Me.dcRichF = Me.Columns("RichF")
            Me.dcRichG = Me.Columns("RichG")
            Me.dcRichTR = Me.Columns("RichTR")
            Me.dcRichH = Me.Columns("RichH")
            Me.dcRichIrap = Me.Columns("RichIrap")
            Me.dcRichJ = Me.Columns("RichJ")
            Me.dcRichO_I = Me.Columns("RichO_I")
            Me.dcRichO_II = Me.Columns("RichO_II")
            Me.dcRichO_II_2 = Me.Columns("RichO_II_2")
            Me.dcRichO_II_3 = Me.Columns("RichO_II_3")
            Me.dcRichL = Me.Columns("RichL")
            Me.dcRichM = Me.Columns("RichM")
            Me.dcRichN = Me.Columns("RichN")
            Me.dcRichS = Me.Columns("RichS")
            Me.dcRichP = Me.Columns("RichP")
            Me.dcRichQ = Me.Columns("RichQ")
            Me.dcRichT = Me.Columns("RichT")
            Me.dcRichU = Me.Columns("RichU")
            Me.dcRichV = Me.Columns("RichV")
            Me.dcRichV_2 = Me.Columns("RichV_2")
            Me.dcRichW = Me.Columns("RichW")
            Me.dcRichX = Me.Columns("RichX")
            Me.dcRichDI = Me.Columns("RichDI")
            Me.dcRichVO = Me.Columns("RichVO")
            Me.dcRichComp = Me.Columns("RichComp")
            Me.dcRichAcconti = Me.Columns("RichAcconti")
            Me.dcRichSocNoOp = Me.Columns("RichSocNoOp")
            Me.dcCompAC = Me.Columns("CompAC")
            Me.dcCompFC = Me.Columns("CompFC")
            Me.dcCompOP = Me.Columns("CompOP")
            Me.dcCompA = Me.Columns("CompA")
            Me.dcCompB = Me.Columns("CompB")
            Me.dcCompD = Me.Columns("CompD")
            Me.dcCompE = Me.Columns("CompE")
            Me.dcCompF = Me.Columns("CompF")
            Me.dcCompG = Me.Columns("CompG")
            Me.dcCompTR = Me.Columns("CompTR")
            Me.dcCompH = Me.Columns("CompH")
            Me.dcCompIrap = Me.Columns("CompIrap")
            Me.dcCompJ = Me.Columns("CompJ")
            Me.dcCompO_I = Me.Columns("CompO_I")
            Me.dcCompO_II = Me.Columns("CompO_II")
            Me.dcCompO_II_2 = Me.Columns("CompO_II_2")
            Me.dcCompO_II_3 = Me.Columns("CompO_II_3")
            Me.dcCompL = Me.Columns("CompL")
            Me.dcCompM = Me.Columns("CompM")
            Me.dcCompN = Me.Columns("CompN")
            Me.dcCompS = Me.Columns("CompS")
            Me.dcCompP = Me.Columns("CompP")
            Me.dcCompQ = Me.Columns("CompQ")
            Me.dcCompT = Me.Columns("CompT")
            Me.dcCompU = Me.Columns("CompU")
            Me.dcCompV = Me.Columns("CompV")
            Me.dcCompV_2 = Me.Columns("CompV_2")
            Me.dcCompW = Me.Columns("CompW")
            Me.dcCompX = Me.Columns("CompX")
            Me.dcCompDI = Me.Columns("CompDI")
            ' Comp_VO is a different column from CompVO, which is bound near the top. In the Comp
            ' run, Comp_VO sits in the position that matches RichVO in the Rich run. If the two
            ' strings were swapped, each field would bind to the other column without any error.
            Me.dcComp_VO = Me.Columns("Comp_VO")
            Me.dcCompComp = Me.Columns("CompComp")
            Me.dcCompAcconti = Me.Columns("CompAcconti")
            Me.dcCompSocNoOp = Me.Columns("CompSocNoOp")
            Me.dcCompEC = Me.Columns("CompEC")
            ' The Old_Comp suffixes do not mirror the Comp run one for one. K and O appear here
            ' although the Comp run has no CompK or CompO. Several Comp suffixes, such as the O_I
            ' and O_II variants, have no Old_ twin at all. Old_CompTR, Old_CompDI, Old_CompVO and
            ' Old_DirCam are bound further down, away from this block. An Old_ field cannot be
            ' assumed to exist for a given Comp field.
            Me.dcOld_CompAC = Me.Columns("Old_CompAC")
            Me.dcOld_CompFC = Me.Columns("Old_CompFC")
            Me.dcOld_CompOP = Me.Columns("Old_CompOP")
            Me.dcOld_CompA = Me.Columns("Old_CompA")
            Me.dcOld_CompB = Me.Columns("Old_CompB")
            Me.dcOld_CompD = Me.Columns("Old_CompD")
            Me.dcOld_CompE = Me.Columns("Old_CompE")
            Me.dcOld_CompF = Me.Columns("Old_CompF")
            Me.dcOld_CompG = Me.Columns("Old_CompG")
            Me.dcOld_CompH = Me.Columns("Old_CompH")
            Me.dcOld_CompIrap = Me.Columns("Old_CompIrap")
            Me.dcOld_CompJ = Me.Columns("Old_CompJ")
            Me.dcOld_CompK = Me.Columns("Old_CompK")
            Me.dcOld_CompL = Me.Columns("Old_CompL")
            Me.dcOld_CompM = Me.Columns("Old_CompM")
            Me.dcOld_CompN = Me.Columns("Old_CompN")
            Me.dcOld_CompO = Me.Columns("Old_CompO")
            Me.dcOld_CompP = Me.Columns("Old_CompP")
            Me.dcOld_CompQ = Me.Columns("Old_CompQ")
            Me.dcOld_CompT = Me.Columns("Old_CompT")
            Me.dcOld_CompU = Me.Columns("Old_CompU")
            Me.dcOld_CompV = Me.Columns("Old_CompV")
            Me.dcOld_CompV_2 = Me.Columns("Old_CompV_2")
            Me.dcOld_CompW = Me.Columns("Old_CompW")
            Me.dcOld_CompX = Me.Columns("Old_CompX")
            Me.dcOld_CompS = Me.Columns("Old_CompS")
            Me.dcOld_CompComp = Me.Columns("Old_CompComp")
            Me.dcOld_CompEC = Me.Columns("Old_CompEC")
            Me.dcOld_CompSocNoOp = Me.Columns("Old_CompSocNoOp")
            ' The _F run covers only part of the Comp suffixes. It has no AC, Irap, W or V_2
            ' entries, for example. The CompIP_F, CompIR_F and CompIS_F columns are bound later,
            ' next to the IRAP Las columns.
            Me.dcCompA_F = Me.Columns("CompA_F")
            Me.dcCompB_F = Me.Columns("CompB_F")
            Me.dcCompD_F = Me.Columns("CompD_F")
            Me.dcCompE_F = Me.Columns("CompE_F")
            Me.dcCompF_F = Me.Columns("CompF_F")
            Me.dcCompFC_F = Me.Columns("CompFC_F")
            Me.dcCompOP_F = Me.Columns("CompOP_F")
            Me.dcCompG_F = Me.Columns("CompG_F")
            Me.dcCompTR_F = Me.Columns("CompTR_F")
            Me.dcCompH_F = Me.Columns("CompH_F")
            Me.dcCompJ_F = Me.Columns("CompJ_F")
            Me.dcCompL_F = Me.Columns("CompL_F")
            Me.dcCompM_F = Me.Columns("CompM_F")
            Me.dcCompN_F = Me.Columns("CompN_F")
            Me.dcCompO_F = Me.Columns("CompO_F")
            Me.dcCompP_F = Me.Columns("CompP_F")
            Me.dcCompQ_F = Me.Columns("CompQ_F")
            Me.dcCompS_F = Me.Columns("CompS_F")
            Me.dcCompT_F = Me.Columns("CompT_F")
            Me.dcCompU_F = Me.Columns("CompU_F")
            Me.dcCompV_F = Me.Columns("CompV_F")
            Me.dcCompX_F = Me.Columns("CompX_F")
            Me.dcCompDI_F = Me.Columns("CompDI_F")
            Me.dcSituazPart = Me.Columns("SituazPart")
            Me.dcNumIntSTS = Me.Columns("NumIntSTS")
            Me.dcTipoStampa = Me.Columns("TipoStampa")
            Me.dcDisplaySt = Me.Columns("DisplaySt")
            Me.dcM750Impegno = Me.Columns("M750Impegno")
            Me.dcM750Impegno_IRAP = Me.Columns("M750Impegno_IRAP")
            Me.dcNumBase = Me.Columns("NumBase")
            Me.dcNumA = Me.Columns("NumA")
            Me.dcNumB = Me.Columns("NumB")
            Me.dcNumD = Me.Columns("NumD")
            Me.dcNumE = Me.Columns("NumE")
            Me.dcNumF = Me.Columns("NumF")
            Me.dcNumG = Me.Columns("NumG")
            Me.dcNumTR = Me.Columns("NumTR")
            Me.dcNumH = Me.Columns("NumH")
            Me.dcNumHSezI = Me.Columns("NumHSezI")
            Me.dcNumJ = Me.Columns("NumJ")
            Me.dcNumJSezI = Me.Columns("NumJSezI")
            Me.dcNumL = Me.Columns("NumL")
            Me.dcNumL1 = Me.Columns("NumL1")
            Me.dcNumL2 = Me.Columns("NumL2")
            Me.dcNumM = Me.Columns("NumM")
            Me.dcNumMSezI = Me.Columns("NumMSezI")
            Me.dcNumMSezII = Me.Columns("NumMSezII")
            Me.dcNumMSezIII = Me.Columns("NumMSezIII")
            Me.dcNumMSezIV = Me.Columns("NumMSezIV")
            Me.dcNumMSezV = Me.Columns("NumMSezV")
            Me.dcNumMSezVII = Me.Columns("NumMSezVII")
            Me.dcNumO = Me.Columns("NumO")
            Me.dcNumOSezI = Me.Columns("NumOSezI")
            Me.dcNumOSezII = Me.Columns("NumOSezII")
            Me.dcNumP = Me.Columns("NumP")
            Me.dcNumQ = Me.Columns("NumQ")
            Me.dcNumQSezIII = Me.Columns("NumQSezIII")
            Me.dcNumQSezVIB = Me.Columns("NumQSezVIB")
            Me.dcNumQSezXIX = Me.Columns("NumQSezXIX")
            ' More NumS_ columns are bound outside this block. These are NumS_F_CFC, NumS_G_CFC,
            ' NumS_StartUp, NumS_ZFU, NumS_ZES, NumS_RighiS45, NumS_RighiS490, NumS_PatentBox and
            ' NumS_RighiS45c15. Check the whole list before adding one, not just this run.
            Me.dcNumS = Me.Columns("NumS")
            Me.dcNumS_F = Me.Columns("NumS_F")
            Me.dcNumS_G = Me.Columns("NumS_G")
            Me.dcNumS_N = Me.Columns("NumS_N")
            Me.dcNumS_RighiS41 = Me.Columns("NumS_RighiS41")
            ' Filler01 gets a column binding like any other field. It sits inside the NumS_ run
            ' only by position, and moving the line would change nothing.
            Me.dcFiller01 = Me.Columns("Filler01")
            Me.dcNumS_RighiRAI = Me.Columns("NumS_RighiRAI")
            Me.dcNumS_RighiS401 = Me.Columns("NumS_RighiS401")
            Me.dcNumS_RighiS402 = Me.Columns("NumS_RighiS402")
            Me.dcNumT = Me.Columns("NumT")
            Me.dcNumTSezIII = Me.Columns("NumTSezIII")
            Me.dcNumTSezPart = Me.Columns("NumTSezPart")
            Me.dcNumTSezVIII = Me.Columns("NumTSezVIII")
            Me.dcNumU = Me.Columns("NumU")
            Me.dcNumUSezI = Me.Columns("NumUSezI")
            Me.dcNumUSezIIIA = Me.Columns("NumUSezIIIA")
            Me.dcNumUSezIIIB = Me.Columns("NumUSezIIIB")
            Me.dcNumUSezIIIC_3 = Me.Columns("NumUSezIIIC_3")
            Me.dcNumUSezIIIC_4 = Me.Columns("NumUSezIIIC_4")
            Me.dcNumUSezIIIC_5 = Me.Columns("NumUSezIIIC_5")
            Me.dcNumV = Me.Columns("NumV")
            Me.dcNumVSezI = Me.Columns("NumVSezI")
            Me.dcNumVSezII = Me.Columns("NumVSezII")
            Me.dcNumW_I = Me.Columns("NumW_I")
            Me.dcNumW = Me.Columns("NumW")
            Me.dcNumAC = Me.Columns("NumAC")
            Me.dcNumFC = Me.Columns("NumFC")
            Me.dcNumOP = Me.Columns("NumOP")
            Me.dcNumDI = Me.Columns("NumDI")
            ' The Las run includes LasK and LasVO, which the Comp run has no matching plain suffix
            ' for. LasStaUni, LasRiep and the LasIrap columns are bound elsewhere in the list.
            Me.dcLasBase = Me.Columns("LasBase")
            Me.dcLasA = Me.Columns("LasA")
            Me.dcLasB = Me.Columns("LasB")
            Me.dcLasD = Me.Columns("LasD")
            Me.dcLasE = Me.Columns("LasE")
            Me.dcLasF = Me.Columns("LasF")
            Me.dcLasG = Me.Columns("LasG")
            Me.dcLasTR = Me.Columns("LasTR")
            Me.dcLasH = Me.Columns("LasH")
            Me.dcLasJ = Me.Columns("LasJ")
            Me.dcLasK = Me.Columns("LasK")
            Me.dcLasL = Me.Columns("LasL")
            Me.dcLasM = Me.Columns("LasM")
            Me.dcLasN = Me.Columns("LasN")
            Me.dcLasO = Me.Columns("LasO")
            Me.dcLasP = Me.Columns("LasP")
            Me.dcLasQ = Me.Columns("LasQ")
            Me.dcLasS = Me.Columns("LasS")
            Me.dcLasT = Me.Columns("LasT")
            Me.dcLasU = Me.Columns("LasU")
            Me.dcLasV = Me.Columns("LasV")
            Me.dcLasW = Me.Columns("LasW")
            Me.dcLasX = Me.Columns("LasX")
            Me.dcLasDI = Me.Columns("LasDI")
            Me.dcLasVO = Me.Columns("LasVO")
            Me.dcLasAC = Me.Columns("LasAC")
            Me.dcLasFC = Me.Columns("LasFC")
            Me.dcLasOP = Me.Columns("LasOP")
            ' This run and the _IRAP run after it are not exact mirrors. EsoneroVistoConf,
            ' CerTrib, ScritContab and Annotazioni have no _IRAP twin. Scartata_IRAP has no plain
            ' twin. The plain InvioAltreCom and RicezAltreCom are bound much further down, not in
            ' this run.
            Me.dcVistoConf = Me.Columns("VistoConf")
            Me.dcEsoneroVistoConf = Me.Columns("EsoneroVistoConf")
            Me.dcDatPresenta = Me.Columns("DatPresenta")
            Me.dcNumProtTel1 = Me.Columns("NumProtTel1")
            Me.dcNumProtTel2 = Me.Columns("NumProtTel2")
            Me.dcTipoPres = Me.Columns("TipoPres")
            Me.dcCerTrib = Me.Columns("CerTrib")
            Me.dcScritContab = Me.Columns("ScritContab")
            Me.dcInvioAvviso = Me.Columns("InvioAvviso")
            Me.dcRicezAvviso = Me.Columns("RicezAvviso")
            Me.dcAnnotazioni = Me.Columns("Annotazioni")
            Me.dcVistoConf_IRAP = Me.Columns("VistoConf_IRAP")
            Me.dcDatPresenta_IRAP = Me.Columns("DatPresenta_IRAP")
            Me.dcNumProtTel1_IRAP = Me.Columns("NumProtTel1_IRAP")
            Me.dcNumProtTel2_IRAP = Me.Columns("NumProtTel2_IRAP")
            Me.dcTipoPres_IRAP = Me.Columns("TipoPres_IRAP")
            Me.dcInvioAvviso_IRAP = Me.Columns("InvioAvviso_IRAP")
            Me.dcRicezAvviso_IRAP = Me.Columns("RicezAvviso_IRAP")
            Me.dcInvioAltreCom_IRAP = Me.Columns("InvioAltreCom_IRAP")
            Me.dcRicezAltreCom_IRAP = Me.Columns("RicezAltreCom_IRAP")
            Me.dcScartata_IRAP = Me.Columns("Scartata_IRAP")
            ' The Var_Data, Var_Ora and Var_SiglaOp columns come in triples, and each triple has
            ' bridator own suffix. The whole series repeats below with an _Irap suffix. This run spells
            ' the suffix _Irap, while the filing run above spells it _IRAP. Each string must be
            ' kept as the schema spells it.
            Me.dcVar_Data = Me.Columns("Var_Data")
            Me.dcVar_Ora = Me.Columns("Var_Ora")
            Me.dcVar_SiglaOp = Me.Columns("Var_SiglaOp")
            Me.dcVar_Data_Studi = Me.Columns("Var_Data_Studi")
            Me.dcVar_Ora_Studi = Me.Columns("Var_Ora_Studi")
            Me.dcVar_SiglaOp_Studi = Me.Columns("Var_SiglaOp_Studi")
            Me.dcVar_Data_Red = Me.Columns("Var_Data_Red")
            Me.dcVar_Ora_Red = Me.Columns("Var_Ora_Red")
            Me.dcVar_SiglaOp_Red = Me.Columns("Var_SiglaOp_Red")
            Me.dcDatCtrl = Me.Columns("DatCtrl")
            Me.dcOraCtrl = Me.Columns("OraCtrl")
            Me.dcSiglaOpCtrl = Me.Columns("SiglaOpCtrl")
            Me.dcData_Sta = Me.Columns("Data_Sta")
            Me.dcOra_Sta = Me.Columns("Ora_Sta")
            Me.dcSiglaOp_Sta = Me.Columns("SiglaOp_Sta")
            ' Here the date and time columns carry the Forn name, but the operator column is
            ' SiglaOp_Sca. The _Irap run below repeats the same three names with the suffix added.
            Me.dcDatVarForn = Me.Columns("DatVarForn")
            Me.dcOraVarForn = Me.Columns("OraVarForn")
            Me.dcSiglaOp_Sca = Me.Columns("SiglaOp_Sca")
            ' This _Irap run lines up with the run above, name for name, in the same order. A new
            ' plain column in that run has no IRAP twin unless a line is added here as well.
            Me.dcVar_Data_Irap = Me.Columns("Var_Data_Irap")
            Me.dcVar_Ora_Irap = Me.Columns("Var_Ora_Irap")
            Me.dcVar_SiglaOp_Irap = Me.Columns("Var_SiglaOp_Irap")
            Me.dcDatCtrl_Irap = Me.Columns("DatCtrl_Irap")
            Me.dcOraCtrl_Irap = Me.Columns("OraCtrl_Irap")
            Me.dcSiglaOpCtrl_Irap = Me.Columns("SiglaOpCtrl_Irap")
            Me.dcData_Sta_Irap = Me.Columns("Data_Sta_Irap")
            Me.dcOra_Sta_Irap = Me.Columns("Ora_Sta_Irap")
            Me.dcSiglaOp_Sta_Irap = Me.Columns("SiglaOp_Sta_Irap")
            Me.dcDatVarForn_Irap = Me.Columns("DatVarForn_Irap")
            Me.dcOraVarForn_Irap = Me.Columns("OraVarForn_Irap")
            Me.dcSiglaOp_Sca_Irap = Me.Columns("SiglaOp_Sca_Irap")
            Me.dcCompTer = Me.Columns("CompTer")
            Me.dcCompFab = Me.Columns("CompFab")
            Me.dcMessaggi = Me.Columns("Messaggi")
            Me.dcEseguiMes = Me.Columns("EseguiMes")
            Me.dcGestF24 = Me.Columns("GestF24")
            Me.dcDaCalcolare = Me.Columns("DaCalcolare")
            Me.dcNumS_F_CFC = Me.Columns("NumS_F_CFC")
            Me.dcNumS_G_CFC = Me.Columns("NumS_G_CFC")
            Me.dcNumIns_Ter = Me.Columns("NumIns_Ter")
            Me.dcNumIns_Fab = Me.Columns("NumIns_Fab")
            Me.dcNumIns_RO_I = Me.Columns("NumIns_RO_I")
            Me.dcNumIns_RO_II = Me.Columns("NumIns_RO_II")
            Me.dcNumIns_RP = Me.Columns("NumIns_RP")
            Me.dcNumIns_RV_I = Me.Columns("NumIns_RV_I")
            Me.dcNumIns_RW = Me.Columns("NumIns_RW")
            Me.dcDicErrRedditi = Me.Columns("DicErrRedditi")
            Me.dcDicErrStudi = Me.Columns("DicErrStudi")
            Me.dcDatVarRERFRG = Me.Columns("DatVarRERFRG")
            Me.dcOraVarRERFRG = Me.Columns("OraVarRERFRG")
            Me.dcDatVarGer = Me.Columns("DatVarGer")
            Me.dcOraVarGer = Me.Columns("OraVarGer")
            Me.dcLasStaUni = Me.Columns("LasStaUni")
            Me.dcRicalcola750 = Me.Columns("Ricalcola750")
            Me.dcForzatura_Irap = Me.Columns("Forzatura_Irap")
            Me.dcSituazPart_IRAP = Me.Columns("SituazPart_IRAP")
            Me.dcCompIP_F = Me.Columns("CompIP_F")
            Me.dcCompIR_F = Me.Columns("CompIR_F")
            Me.dcCompIS_F = Me.Columns("CompIS_F")
            Me.dcLasIrapBase = Me.Columns("LasIrapBase")
            Me.dcLasIrapIP = Me.Columns("LasIrapIP")
            Me.dcLasIrapIR = Me.Columns("LasIrapIR")
            Me.dcLasIrapIS = Me.Columns("LasIrapIS")
            Me.dcNum_Irap = Me.Columns("Num_Irap")
            Me.dcNum_Irap_SezV = Me.Columns("Num_Irap_SezV")
            Me.dcNum_IrapIR = Me.Columns("Num_IrapIR")
            Me.dcNum_IrapIS = Me.Columns("Num_IrapIS")
            Me.dcBlackOut = Me.Columns("BlackOut")
            Me.dcDatVarF24 = Me.Columns("DatVarF24")
            Me.dcOraVarF24 = Me.Columns("OraVarF24")
            ' From here through ChkLst_FornIRAP, each item binds three columns: Yes, No and UnNec.
            ' A new item needs all three lines, because a missing one leaves bridator field Nothing.
            ' ImpCaFi and ImpPDS follow the same three-column pattern further down, each next to
            ' bridator own DatVar/OraVar pair.
            Me.dcChkLst_LettYes = Me.Columns("ChkLst_LettYes")
            Me.dcChkLst_LettNo = Me.Columns("ChkLst_LettNo")
            Me.dcChkLst_LettUnNec = Me.Columns("ChkLst_LettUnNec")
            Me.dcChkLst_DocYes = Me.Columns("ChkLst_DocYes")
            Me.dcChkLst_DocNo = Me.Columns("ChkLst_DocNo")
            Me.dcChkLst_DocUnNec = Me.Columns("ChkLst_DocUnNec")
            Me.dcChkLst_ConvYes = Me.Columns("ChkLst_ConvYes")
            Me.dcChkLst_ConvNo = Me.Columns("ChkLst_ConvNo")
            Me.dcChkLst_ConvUnNec = Me.Columns("ChkLst_ConvUnNec")
            Me.dcChkLst_AnagYes = Me.Columns("ChkLst_AnagYes")
            Me.dcChkLst_AnagNo = Me.Columns("ChkLst_AnagNo")
            Me.dcChkLst_AnagUnNec = Me.Columns("ChkLst_AnagUnNec")
            Me.dcChkLst_RappYes = Me.Columns("ChkLst_RappYes")
            Me.dcChkLst_RappNo = Me.Columns("ChkLst_RappNo")
            Me.dcChkLst_RappUnNec = Me.Columns("ChkLst_RappUnNec")
            Me.dcChkLst_AmmYes = Me.Columns("ChkLst_AmmYes")
            Me.dcChkLst_AmmNo = Me.Columns("ChkLst_AmmNo")
            Me.dcChkLst_AmmUnNec = Me.Columns("ChkLst_AmmUnNec")
            Me.dcChkLst_SociYes = Me.Columns("ChkLst_SociYes")
            Me.dcChkLst_SociNo = Me.Columns("ChkLst_SociNo")
            Me.dcChkLst_SociUnNec = Me.Columns("ChkLst_SociUnNec")
            Me.dcChkLst_PartYes = Me.Columns("ChkLst_PartYes")
            Me.dcChkLst_PartNo = Me.Columns("ChkLst_PartNo")
            Me.dcChkLst_PartUnNec = Me.Columns("ChkLst_PartUnNec")
            Me.dcChkLst_TraDaF24Yes = Me.Columns("ChkLst_TraDaF24Yes")
            Me.dcChkLst_TraDaF24No = Me.Columns("ChkLst_TraDaF24No")
            Me.dcChkLst_TraDaF24UnNec = Me.Columns("ChkLst_TraDaF24UnNec")
            Me.dcChkLst_GetImmoYes = Me.Columns("ChkLst_GetImmoYes")
            Me.dcChkLst_GetImmoNo = Me.Columns("ChkLst_GetImmoNo")
            Me.dcChkLst_GetImmoUnNec = Me.Columns("ChkLst_GetImmoUnNec")
            Me.dcChkLst_TraIvaYes = Me.Columns("ChkLst_TraIvaYes")
            Me.dcChkLst_TraIvaNo = Me.Columns("ChkLst_TraIvaNo")
            Me.dcChkLst_TraIvaUnNec = Me.Columns("ChkLst_TraIvaUnNec")
            Me.dcChkLst_TraImpYes = Me.Columns("ChkLst_TraImpYes")
            Me.dcChkLst_TraImpNo = Me.Columns("ChkLst_TraImpNo")
            Me.dcChkLst_TraImpUnNec = Me.Columns("ChkLst_TraImpUnNec")
            Me.dcChkLst_TraBilYes = Me.Columns("ChkLst_TraBilYes")
            Me.dcChkLst_TraBilNo = Me.Columns("ChkLst_TraBilNo")
            Me.dcChkLst_TraBilUnNec = Me.Columns("ChkLst_TraBilUnNec")
            Me.dcChkLst_TraContYes = Me.Columns("ChkLst_TraContYes")
            Me.dcChkLst_TraContNo = Me.Columns("ChkLst_TraContNo")
            Me.dcChkLst_TraContUnNec = Me.Columns("ChkLst_TraContUnNec")
            Me.dcChkLst_PagheYes = Me.Columns("ChkLst_PagheYes")
            Me.dcChkLst_PagheNo = Me.Columns("ChkLst_PagheNo")
            Me.dcChkLst_PagheUnNec = Me.Columns("ChkLst_PagheUnNec")
            Me.dcChkLst_QuaRFRGYes = Me.Columns("ChkLst_QuaRFRGYes")
            Me.dcChkLst_QuaRFRGNo = Me.Columns("ChkLst_QuaRFRGNo")
            Me.dcChkLst_QuaRFRGUnNec = Me.Columns("ChkLst_QuaRFRGUnNec")
            Me.dcChkLst_ISAYes = Me.Columns("ChkLst_ISAYes")
            Me.dcChkLst_ISANo = Me.Columns("ChkLst_ISANo")
            Me.dcChkLst_ISAUnNec = Me.Columns("ChkLst_ISAUnNec")
            Me.dcChkLst_AnomYes = Me.Columns("ChkLst_AnomYes")
            Me.dcChkLst_AnomNo = Me.Columns("ChkLst_AnomNo")
            Me.dcChkLst_AnomUnNec = Me.Columns("ChkLst_AnomUnNec")
            Me.dcChkLst_CompYes = Me.Columns("ChkLst_CompYes")
            Me.dcChkLst_CompNo = Me.Columns("ChkLst_CompNo")
            Me.dcChkLst_CompUnNec = Me.Columns("ChkLst_CompUnNec")
            Me.dcChkLst_TraInF24Yes = Me.Columns("ChkLst_TraInF24Yes")
            Me.dcChkLst_TraInF24No = Me.Columns("ChkLst_TraInF24No")
            Me.dcChkLst_TraInF24UnNec = Me.Columns("ChkLst_TraInF24UnNec")
            Me.dcChkLst_QuaVerYes = Me.Columns("ChkLst_QuaVerYes")
            Me.dcChkLst_QuaVerNo = Me.Columns("ChkLst_QuaVerNo")
            Me.dcChkLst_QuaVerUnNec = Me.Columns("ChkLst_QuaVerUnNec")
            Me.dcChkLst_TraRH740Yes = Me.Columns("ChkLst_TraRH740Yes")
            Me.dcChkLst_TraRH740No = Me.Columns("ChkLst_TraRH740No")
            Me.dcChkLst_TraRH740UnNec = Me.Columns("ChkLst_TraRH740UnNec")
            Me.dcChkLst_StRipUtYes = Me.Columns("ChkLst_StRipUtYes")
            Me.dcChkLst_StRipUtNo = Me.Columns("ChkLst_StRipUtNo")
            Me.dcChkLst_StRipUtUnNec = Me.Columns("ChkLst_StRipUtUnNec")
            Me.dcChkLst_ImpTelYes = Me.Columns("ChkLst_ImpTelYes")
            Me.dcChkLst_ImpTelNo = Me.Columns("ChkLst_ImpTelNo")
            Me.dcChkLst_ImpTelUnNec = Me.Columns("ChkLst_ImpTelUnNec")
            Me.dcChkLst_ImpTel_IYes = Me.Columns("ChkLst_ImpTel_IYes")
            Me.dcChkLst_ImpTel_INo = Me.Columns("ChkLst_ImpTel_INo")
            Me.dcChkLst_ImpTel_IUnNec = Me.Columns("ChkLst_ImpTel_IUnNec")
            Me.dcChkLst_LettSalYes = Me.Columns("ChkLst_LettSalYes")
            Me.dcChkLst_LettSalNo = Me.Columns("ChkLst_LettSalNo")
            Me.dcChkLst_LettSalUnNec = Me.Columns("ChkLst_LettSalUnNec")
            Me.dcChkLst_LettAccYes = Me.Columns("ChkLst_LettAccYes")
            Me.dcChkLst_LettAccNo = Me.Columns("ChkLst_LettAccNo")
            Me.dcChkLst_LettAccUnNec = Me.Columns("ChkLst_LettAccUnNec")
            Me.dcChkLst_AbLasYes = Me.Columns("ChkLst_AbLasYes")
            Me.dcChkLst_AbLasNo = Me.Columns("ChkLst_AbLasNo")
            Me.dcChkLst_AbLasUnNec = Me.Columns("ChkLst_AbLasUnNec")
            Me.dcDatVarFornTmp = Me.Columns("DatVarFornTmp")
            Me.dcOraVarFornTmp = Me.Columns("OraVarFornTmp")
            Me.dcChkLst_FornTempYes = Me.Columns("ChkLst_FornTempYes")
            Me.dcChkLst_FornTempNo = Me.Columns("ChkLst_FornTempNo")
            Me.dcChkLst_FornTempUnNec = Me.Columns("ChkLst_FornTempUnNec")
            Me.dcDatVarFTmp_IRP = Me.Columns("DatVarFTmp_IRP")
            Me.dcOraVarFTmp_IRP = Me.Columns("OraVarFTmp_IRP")
            Me.dcChkLst_FTmp_IRPYes = Me.Columns("ChkLst_FTmp_IRPYes")
            Me.dcChkLst_FTmp_IRPNo = Me.Columns("ChkLst_FTmp_IRPNo")
            Me.dcChkLst_FTmp_IRPUnNec = Me.Columns("ChkLst_FTmp_IRPUnNec")
            Me.dcChkLst_FornYes = Me.Columns("ChkLst_FornYes")
            Me.dcChkLst_FornNo = Me.Columns("ChkLst_FornNo")
            Me.dcChkLst_FornUnNec = Me.Columns("ChkLst_FornUnNec")
            Me.dcChkLst_FornIRAPYes = Me.Columns("ChkLst_FornIRAPYes")
            Me.dcChkLst_FornIRAPNo = Me.Columns("ChkLst_FornIRAPNo")
            Me.dcChkLst_FornIRAPUnNec = Me.Columns("ChkLst_FornIRAPUnNec")
            ' The Altro slots are numbered 01 through 10, and each slot binds exactly four
            ' columns: Cod, Dex, Yes and No. They have no UnNec, unlike the triples above. Another
            ' slot would need bridator own four lines and four matching columns in the schema.
            Me.dcChkLst_Altro01Cod = Me.Columns("ChkLst_Altro01Cod")
            Me.dcChkLst_Altro01Dex = Me.Columns("ChkLst_Altro01Dex")
            Me.dcChkLst_Altro01Yes = Me.Columns("ChkLst_Altro01Yes")
            Me.dcChkLst_Altro01No = Me.Columns("ChkLst_Altro01No")
            Me.dcChkLst_Altro02Cod = Me.Columns("ChkLst_Altro02Cod")
            Me.dcChkLst_Altro02Dex = Me.Columns("ChkLst_Altro02Dex")
            Me.dcChkLst_Altro02Yes = Me.Columns("ChkLst_Altro02Yes")
            Me.dcChkLst_Altro02No = Me.Columns("ChkLst_Altro02No")
            Me.dcChkLst_Altro03Cod = Me.Columns("ChkLst_Altro03Cod")
            Me.dcChkLst_Altro03Dex = Me.Columns("ChkLst_Altro03Dex")
            Me.dcChkLst_Altro03Yes = Me.Columns("ChkLst_Altro03Yes")
            Me.dcChkLst_Altro03No = Me.Columns("ChkLst_Altro03No")
            Me.dcChkLst_Altro04Cod = Me.Columns("ChkLst_Altro04Cod")
            Me.dcChkLst_Altro04Dex = Me.Columns("ChkLst_Altro04Dex")
            Me.dcChkLst_Altro04Yes = Me.Columns("ChkLst_Altro04Yes")
            Me.dcChkLst_Altro04No = Me.Columns("ChkLst_Altro04No")
            Me.dcChkLst_Altro05Cod = Me.Columns("ChkLst_Altro05Cod")
            Me.dcChkLst_Altro05Dex = Me.Columns("ChkLst_Altro05Dex")
            Me.dcChkLst_Altro05Yes = Me.Columns("ChkLst_Altro05Yes")
            Me.dcChkLst_Altro05No = Me.Columns("ChkLst_Altro05No")
            Me.dcChkLst_Altro06Cod = Me.Columns("ChkLst_Altro06Cod")
            Me.dcChkLst_Altro06Dex = Me.Columns("ChkLst_Altro06Dex")
            Me.dcChkLst_Altro06Yes = Me.Columns("ChkLst_Altro06Yes")
            Me.dcChkLst_Altro06No = Me.Columns("ChkLst_Altro06No")
            Me.dcChkLst_Altro07Cod = Me.Columns("ChkLst_Altro07Cod")
            Me.dcChkLst_Altro07Dex = Me.Columns("ChkLst_Altro07Dex")
            Me.dcChkLst_Altro07Yes = Me.Columns("ChkLst_Altro07Yes")
            Me.dcChkLst_Altro07No = Me.Columns("ChkLst_Altro07No")
            Me.dcChkLst_Altro08Cod = Me.Columns("ChkLst_Altro08Cod")
            Me.dcChkLst_Altro08Dex = Me.Columns("ChkLst_Altro08Dex")
            Me.dcChkLst_Altro08Yes = Me.Columns("ChkLst_Altro08Yes")
            Me.dcChkLst_Altro08No = Me.Columns("ChkLst_Altro08No")
            Me.dcChkLst_Altro09Cod = Me.Columns("ChkLst_Altro09Cod")
            Me.dcChkLst_Altro09Dex = Me.Columns("ChkLst_Altro09Dex")
            Me.dcChkLst_Altro09Yes = Me.Columns("ChkLst_Altro09Yes")
            Me.dcChkLst_Altro09No = Me.Columns("ChkLst_Altro09No")
            Me.dcChkLst_Altro10Cod = Me.Columns("ChkLst_Altro10Cod")
            Me.dcChkLst_Altro10Dex = Me.Columns("ChkLst_Altro10Dex")
            Me.dcChkLst_Altro10Yes = Me.Columns("ChkLst_Altro10Yes")
            Me.dcChkLst_Altro10No = Me.Columns("ChkLst_Altro10No")
            Me.dcProvConv = Me.Columns("ProvConv")
            Me.dcDatVarConv = Me.Columns("DatVarConv")
            Me.dcOraVarConv = Me.Columns("OraVarConv")
            Me.dcDatVarOmn = Me.Columns("DatVarOmn")
            Me.dcOraVarOmn = Me.Columns("OraVarOmn")
            Me.dcVar_DataF24 = Me.Columns("Var_DataF24")
            Me.dcVar_OraF24 = Me.Columns("Var_OraF24")
            Me.dcNoTrasfDaF24 = Me.Columns("NoTrasfDaF24")
            Me.dcTrasfDaF24Avvenuto = Me.Columns("TrasfDaF24Avvenuto")
            Me.dcDatVarTraIva = Me.Columns("DatVarTraIva")
            Me.dcOraVarTraIva = Me.Columns("OraVarTraIva")
            Me.dcVar_DataImp = Me.Columns("Var_DataImp")
            Me.dcVar_OraImp = Me.Columns("Var_OraImp")
            Me.dcVar_DataBil = Me.Columns("Var_DataBil")
            Me.dcVar_OraBil = Me.Columns("Var_OraBil")
            Me.dcVar_DataContab = Me.Columns("Var_DataContab")
            Me.dcVar_OraContab = Me.Columns("Var_OraContab")
            Me.dcDatVarPaghe = Me.Columns("DatVarPaghe")
            Me.dcOraVarPaghe = Me.Columns("OraVarPaghe")
            Me.dcDatVarTraRH740 = Me.Columns("DatVarTraRH740")
            Me.dcOraVarTraRH740 = Me.Columns("OraVarTraRH740")
            Me.dcPeriodoUtDal = Me.Columns("PeriodoUtDal")
            Me.dcPeriodoUtAl = Me.Columns("PeriodoUtAl")
            Me.dcConsideraVersato = Me.Columns("ConsideraVersato")
            Me.dcAssenzaStudiCompF = Me.Columns("AssenzaStudiCompF")
            Me.dcAssenzaStudiCompG = Me.Columns("AssenzaStudiCompG")
            Me.dcInvioAltreCom = Me.Columns("InvioAltreCom")
            Me.dcRicezAltreCom = Me.Columns("RicezAltreCom")
            ' ChkLst_TraImpCalc stands alone even though it shares the prefix of the TraImp
            ' triple. It is not part of a Yes/No/UnNec set.
            Me.dcChkLst_TraImpCalc = Me.Columns("ChkLst_TraImpCalc")
            ' This group of five columns is repeated with the _IRAP suffix right below, in the
            ' same order. A change to one group normally needs the same change in the other.
            Me.dcCodFisInt = Me.Columns("CodFisInt")
            Me.dcCognomeInt = Me.Columns("CognomeInt")
            Me.dcNomeInt = Me.Columns("NomeInt")
            Me.dcFirmaInt = Me.Columns("FirmaInt")
            Me.dcTitoloInt = Me.Columns("TitoloInt")
            Me.dcCodFisInt_IRAP = Me.Columns("CodFisInt_IRAP")
            Me.dcCognomeInt_IRAP = Me.Columns("CognomeInt_IRAP")
            Me.dcNomeInt_IRAP = Me.Columns("NomeInt_IRAP")
            Me.dcFirmaInt_IRAP = Me.Columns("FirmaInt_IRAP")
            Me.dcTitoloInt_IRAP = Me.Columns("TitoloInt_IRAP")
            Me.dcNumS_StartUp = Me.Columns("NumS_StartUp")
            Me.dcNumS_ZFU = Me.Columns("NumS_ZFU")
            Me.dcNumS_ZES = Me.Columns("NumS_ZES")
            Me.dcImpTelem = Me.Columns("ImpTelem")
            Me.dcDichStudiChiusa = Me.Columns("DichStudiChiusa")
            Me.dcDichStudiAnamalia = Me.Columns("DichStudiAnamalia")
            Me.dcDichStudiStampata = Me.Columns("DichStudiStampata")
            ' Old_CompTR belongs with the Old_Comp columns, but it is bound here. Because the
            ' lines are independent, bridator position has no effect.
            Me.dcOld_CompTR = Me.Columns("Old_CompTR")
            Me.dcCalcolo_FRedditi = Me.Columns("Calcolo_FRedditi")
            Me.dcCalcolo_FIrap = Me.Columns("Calcolo_FIrap")
            Me.dcNumOPSezI = Me.Columns("NumOPSezI")
            Me.dcStaSoloCol = Me.Columns("StaSoloCol")
            Me.dcDicCompilata = Me.Columns("DicCompilata")
            Me.dcDicCompilata_Irap = Me.Columns("DicCompilata_Irap")
            Me.dcDatPresDichIntRed = Me.Columns("DatPresDichIntRed")
            Me.dcStabOrg = Me.Columns("StabOrg")
            Me.dcNumModSocAgr = Me.Columns("NumModSocAgr")
            Me.dcNumIns_RH = Me.Columns("NumIns_RH")
            Me.dcNumIns_RL = Me.Columns("NumIns_RL")
            Me.dcNumIns_RMSezI = Me.Columns("NumIns_RMSezI")
            Me.dcNumIns_RMSezII = Me.Columns("NumIns_RMSezII")
            Me.dcNumIns_RMSezIII = Me.Columns("NumIns_RMSezIII")
            Me.dcNumIns_RMSezIV = Me.Columns("NumIns_RMSezIV")
            Me.dcNumIns_RMSezV = Me.Columns("NumIns_RMSezV")
            Me.dcNumIns_RMSezVI = Me.Columns("NumIns_RMSezVI")
            Me.dcNumIns_RMSezVII = Me.Columns("NumIns_RMSezVII")
            Me.dcNumX = Me.Columns("NumX")
            Me.dcNumRighiXSezII = Me.Columns("NumRighiXSezII")
            Me.dcNumRighiXSezIV = Me.Columns("NumRighiXSezIV")
            Me.dcInfedele = Me.Columns("Infedele")
            Me.dcInfedele_Irap = Me.Columns("Infedele_Irap")
            Me.dcCollegamentoStudi = Me.Columns("CollegamentoStudi")
            Me.dcNumRighiRACont = Me.Columns("NumRighiRACont")
            Me.dcNumRighiRBCont = Me.Columns("NumRighiRBCont")
            Me.dcStatoMessaggiRedd = Me.Columns("StatoMessaggiRedd")
            Me.dcStatoMessaggiIrap = Me.Columns("StatoMessaggiIrap")
            ' The DirCam trio is bound here, away from the Rich, Comp and Old_Comp runs. Bridator Old_
            ' column is named Old_DirCam, not Old_CompDirCam.
            Me.dcRichDirCam = Me.Columns("RichDirCam")
            Me.dcCompDirCam = Me.Columns("CompDirCam")
            Me.dcOld_DirCam = Me.Columns("Old_DirCam")
            ' From here on, each ChkLst_ item has only a Yes and a No column, with no UnNec. The
            ' ChkLstI_ run below differs from this prefix by one letter and does not match it item
            ' for item. ChkLstI_ adds BilIrap, DedIrap and RettFiscI. It has no UtileRF,
            ' RettFiscF, RettFiscG, RitenSub, CreImpInd, PerdPreg or UtiPerPre. Each run ends with
            ' bridator own DatChkLst_ column.
            Me.dcChkLst_LibriContYes = Me.Columns("ChkLst_LibriContYes")
            Me.dcChkLst_LibriContNo = Me.Columns("ChkLst_LibriContNo")
            Me.dcChkLst_LibroGiorYes = Me.Columns("ChkLst_LibroGiorYes")
            Me.dcChkLst_LibroGiorNo = Me.Columns("ChkLst_LibroGiorNo")
            Me.dcChkLst_RegBeniYes = Me.Columns("ChkLst_RegBeniYes")
            Me.dcChkLst_RegBeniNo = Me.Columns("ChkLst_RegBeniNo")
            Me.dcChkLst_LibroInveYes = Me.Columns("ChkLst_LibroInveYes")
            Me.dcChkLst_LibroInveNo = Me.Columns("ChkLst_LibroInveNo")
            Me.dcChkLst_ScritContYes = Me.Columns("ChkLst_ScritContYes")
            Me.dcChkLst_ScritContNo = Me.Columns("ChkLst_ScritContNo")
            Me.dcChkLst_RegScrittYes = Me.Columns("ChkLst_RegScrittYes")
            Me.dcChkLst_RegScrittNo = Me.Columns("ChkLst_RegScrittNo")
            Me.dcChkLst_DepBilYes = Me.Columns("ChkLst_DepBilYes")
            Me.dcChkLst_DepBilNo = Me.Columns("ChkLst_DepBilNo")
            Me.dcChkLst_UtileRFYes = Me.Columns("ChkLst_UtileRFYes")
            Me.dcChkLst_UtileRFNo = Me.Columns("ChkLst_UtileRFNo")
            Me.dcChkLst_RettFiscFYes = Me.Columns("ChkLst_RettFiscFYes")
            Me.dcChkLst_RettFiscFNo = Me.Columns("ChkLst_RettFiscFNo")
            Me.dcChkLst_RettFiscGYes = Me.Columns("ChkLst_RettFiscGYes")
            Me.dcChkLst_RettFiscGNo = Me.Columns("ChkLst_RettFiscGNo")
            Me.dcChkLst_CredEmergYes = Me.Columns("ChkLst_CredEmergYes")
            Me.dcChkLst_CredEmergNo = Me.Columns("ChkLst_CredEmergNo")
            Me.dcChkLst_CompAnnoYes = Me.Columns("ChkLst_CompAnnoYes")
            Me.dcChkLst_CompAnnoNo = Me.Columns("ChkLst_CompAnnoNo")
            Me.dcChkLst_ConF24SalYes = Me.Columns("ChkLst_ConF24SalYes")
            Me.dcChkLst_ConF24SalNo = Me.Columns("ChkLst_ConF24SalNo")
            Me.dcChkLst_ConF24AccYes = Me.Columns("ChkLst_ConF24AccYes")
            Me.dcChkLst_ConF24AccNo = Me.Columns("ChkLst_ConF24AccNo")
            Me.dcChkLst_RitenSubYes = Me.Columns("ChkLst_RitenSubYes")
            Me.dcChkLst_RitenSubNo = Me.Columns("ChkLst_RitenSubNo")
            Me.dcChkLst_CreImpIndYes = Me.Columns("ChkLst_CreImpIndYes")
            Me.dcChkLst_CreImpIndNo = Me.Columns("ChkLst_CreImpIndNo")
            Me.dcChkLst_PerdPregYes = Me.Columns("ChkLst_PerdPregYes")
            Me.dcChkLst_PerdPregNo = Me.Columns("ChkLst_PerdPregNo")
            Me.dcChkLst_UtiPerPreYes = Me.Columns("ChkLst_UtiPerPreYes")
            Me.dcChkLst_UtiPerPreNo = Me.Columns("ChkLst_UtiPerPreNo")
            Me.dcChkLst_ContrPosYes = Me.Columns("ChkLst_ContrPosYes")
            Me.dcChkLst_ContrPosNo = Me.Columns("ChkLst_ContrPosNo")
            Me.dcChkLst_VistoConYes = Me.Columns("ChkLst_VistoConYes")
            Me.dcChkLst_VistoConNo = Me.Columns("ChkLst_VistoConNo")
            Me.dcDatChkLst_Redd = Me.Columns("DatChkLst_Redd")
            Me.dcChkLstI_LibriContYes = Me.Columns("ChkLstI_LibriContYes")
            Me.dcChkLstI_LibriContNo = Me.Columns("ChkLstI_LibriContNo")
            Me.dcChkLstI_LibroGiorYes = Me.Columns("ChkLstI_LibroGiorYes")
            Me.dcChkLstI_LibroGiorNo = Me.Columns("ChkLstI_LibroGiorNo")
            Me.dcChkLstI_RegBeniYes = Me.Columns("ChkLstI_RegBeniYes")
            Me.dcChkLstI_RegBeniNo = Me.Columns("ChkLstI_RegBeniNo")
            Me.dcChkLstI_LibroInveYes = Me.Columns("ChkLstI_LibroInveYes")
            Me.dcChkLstI_LibroInveNo = Me.Columns("ChkLstI_LibroInveNo")
            Me.dcChkLstI_ScritContYes = Me.Columns("ChkLstI_ScritContYes")
            Me.dcChkLstI_ScritContNo = Me.Columns("ChkLstI_ScritContNo")
            Me.dcChkLstI_RegScrittYes = Me.Columns("ChkLstI_RegScrittYes")
            Me.dcChkLstI_RegScrittNo = Me.Columns("ChkLstI_RegScrittNo")
            Me.dcChkLstI_DepBilYes = Me.Columns("ChkLstI_DepBilYes")
            Me.dcChkLstI_DepBilNo = Me.Columns("ChkLstI_DepBilNo")
            Me.dcChkLstI_BilIrapYes = Me.Columns("ChkLstI_BilIrapYes")
            Me.dcChkLstI_BilIrapNo = Me.Columns("ChkLstI_BilIrapNo")
            Me.dcChkLstI_DedIrapYes = Me.Columns("ChkLstI_DedIrapYes")
            Me.dcChkLstI_DedIrapNo = Me.Columns("ChkLstI_DedIrapNo")
            Me.dcChkLstI_RettFiscIYes = Me.Columns("ChkLstI_RettFiscIYes")
            Me.dcChkLstI_RettFiscINo = Me.Columns("ChkLstI_RettFiscINo")
            Me.dcChkLstI_CredEmergYes = Me.Columns("ChkLstI_CredEmergYes")
            Me.dcChkLstI_CredEmergNo = Me.Columns("ChkLstI_CredEmergNo")
            Me.dcChkLstI_CompAnnoYes = Me.Columns("ChkLstI_CompAnnoYes")
            Me.dcChkLstI_CompAnnoNo = Me.Columns("ChkLstI_CompAnnoNo")
            Me.dcChkLstI_ConF24SalYes = Me.Columns("ChkLstI_ConF24SalYes")
            Me.dcChkLstI_ConF24SalNo = Me.Columns("ChkLstI_ConF24SalNo")
            Me.dcChkLstI_ConF24AccYes = Me.Columns("ChkLstI_ConF24AccYes")
            Me.dcChkLstI_ConF24AccNo = Me.Columns("ChkLstI_ConF24AccNo")
            Me.dcChkLstI_ContrPosYes = Me.Columns("ChkLstI_ContrPosYes")
            Me.dcChkLstI_ContrPosNo = Me.Columns("ChkLstI_ContrPosNo")
            Me.dcChkLstI_VistoConYes = Me.Columns("ChkLstI_VistoConYes")
            Me.dcChkLstI_VistoConNo = Me.Columns("ChkLstI_VistoConNo")
            Me.dcDatChkLst_Irap = Me.Columns("DatChkLst_Irap")
            ' NoStudiCompG and NoStudiCompF are separate columns from AssenzaStudiCompF and
            ' AssenzaStudiCompG above. Since the order of the lines has no effect, their order
            ' here does not matter.
            Me.dcNoStudiCompG = Me.Columns("NoStudiCompG")
            Me.dcNoStudiCompF = Me.Columns("NoStudiCompF")
            Me.dcOld_CompDI = Me.Columns("Old_CompDI")
            Me.dcOld_CompVO = Me.Columns("Old_CompVO")
            Me.dcProspVerifica = Me.Columns("ProspVerifica")
            Me.dcLasRiep = Me.Columns("LasRiep")
            Me.dcFromPCH4 = Me.Columns("FromPCH4")
            Me.dcPresTardiva = Me.Columns("PresTardiva")
            Me.dcPresTardiva_Irap = Me.Columns("PresTardiva_Irap")
            Me.dcDatVarRXdaF24 = Me.Columns("DatVarRXdaF24")
            Me.dcOraVarRXdaF24 = Me.Columns("OraVarRXdaF24")
            Me.dcNumS_RighiS45 = Me.Columns("NumS_RighiS45")
            ' FlagEsoneroVistoConf and EsoneroVistoConf are two separate columns. Their IRAP
            ' counterparts are spelled FlagEsoneroVC_IRAP and EsoneroVC_IRAP. The IRAP names
            ' therefore cannot be formed by adding a suffix to these names.
            Me.dcFlagEsoneroVistoConf = Me.Columns("FlagEsoneroVistoConf")
            ' The StatoMessaggi columns are not all in this block. StatoMessaggiRedd and
            ' StatoMessaggiIrap are bound earlier. StatoMessaggiINTCORR is bound later, next to
            ' the IntCorr columns.
            Me.dcStatoMessaggiIMP = Me.Columns("StatoMessaggiIMP")
            Me.dcStatoMessaggiANA = Me.Columns("StatoMessaggiANA")
            Me.dcStatoMessaggiAC = Me.Columns("StatoMessaggiAC")
            Me.dcStatoMessaggiSOCNOOP = Me.Columns("StatoMessaggiSOCNOOP")
            Me.dcStatoMessaggiRN = Me.Columns("StatoMessaggiRN")
            Me.dcStatoMessaggiRE = Me.Columns("StatoMessaggiRE")
            Me.dcStatoMessaggiRF = Me.Columns("StatoMessaggiRF")
            Me.dcStatoMessaggiRG = Me.Columns("StatoMessaggiRG")
            Me.dcStatoMessaggiRJ = Me.Columns("StatoMessaggiRJ")
            Me.dcStatoMessaggiRU = Me.Columns("StatoMessaggiRU")
            Me.dcStatoMessaggiRQ = Me.Columns("StatoMessaggiRQ")
            Me.dcStatoMessaggiRA = Me.Columns("StatoMessaggiRA")
            Me.dcStatoMessaggiRB = Me.Columns("StatoMessaggiRB")
            Me.dcStatoMessaggiRD = Me.Columns("StatoMessaggiRD")
            Me.dcStatoMessaggiRT = Me.Columns("StatoMessaggiRT")
            Me.dcStatoMessaggiFC = Me.Columns("StatoMessaggiFC")
            Me.dcStatoMessaggiDI = Me.Columns("StatoMessaggiDI")
            Me.dcStatoMessaggiEC = Me.Columns("StatoMessaggiEC")
            Me.dcStatoMessaggiRX = Me.Columns("StatoMessaggiRX")
            Me.dcStatoMessaggiACC = Me.Columns("StatoMessaggiACC")
            Me.dcStatoMessaggiDIRCAM = Me.Columns("StatoMessaggiDIRCAM")
            Me.dcStatoMessaggiRH = Me.Columns("StatoMessaggiRH")
            Me.dcStatoMessaggiIP = Me.Columns("StatoMessaggiIP")
            Me.dcStatoMessaggiRP = Me.Columns("StatoMessaggiRP")
            Me.dcStatoMessaggiRV = Me.Columns("StatoMessaggiRV")
            Me.dcStatoMessaggiRV2 = Me.Columns("StatoMessaggiRV2")
            Me.dcStatoMessaggiTR = Me.Columns("StatoMessaggiTR")
            Me.dcStatoMessaggiRL = Me.Columns("StatoMessaggiRL")
            Me.dcStatoMessaggiRM = Me.Columns("StatoMessaggiRM")
            Me.dcStatoMessaggiRW = Me.Columns("StatoMessaggiRW")
            Me.dcStatoMessaggiROII = Me.Columns("StatoMessaggiROII")
            Me.dcStatoMessaggiRS = Me.Columns("StatoMessaggiRS")
            Me.dcStatoMessaggiOP = Me.Columns("StatoMessaggiOP")
            Me.dcFlagEsoneroVC_IRAP = Me.Columns("FlagEsoneroVC_IRAP")
            Me.dcEsoneroVC_IRAP = Me.Columns("EsoneroVC_IRAP")
            Me.dcDatVarImpCaFi = Me.Columns("DatVarImpCaFi")
            Me.dcOraVarImpCaFi = Me.Columns("OraVarImpCaFi")
            Me.dcChkLst_ImpCaFiYes = Me.Columns("ChkLst_ImpCaFiYes")
            Me.dcChkLst_ImpCaFiNo = Me.Columns("ChkLst_ImpCaFiNo")
            Me.dcChkLst_ImpCaFiUnNec = Me.Columns("ChkLst_ImpCaFiUnNec")
            Me.dcImpCasFiscEseguito = Me.Columns("ImpCasFiscEseguito")
            Me.dcCompIntCorr = Me.Columns("CompIntCorr")
            Me.dcRichIntCorr = Me.Columns("RichIntCorr")
            Me.dcStatoMessaggiINTCORR = Me.Columns("StatoMessaggiINTCORR")
            Me.dcDatVarAccRidPrev = Me.Columns("DatVarAccRidPrev")
            Me.dcOraVarAccRidPrev = Me.Columns("OraVarAccRidPrev")
            Me.dcNumS_RighiS490 = Me.Columns("NumS_RighiS490")
            Me.dcNumS_PatentBox = Me.Columns("NumS_PatentBox")
            Me.dcPresVistoSuperBonus = Me.Columns("PresVistoSuperBonus")
            Me.dcDataAcc = Me.Columns("DataAcc")
            Me.dcDataAcc_IRAP = Me.Columns("DataAcc_IRAP")
            Me.dcDatVarImpPDS = Me.Columns("DatVarImpPDS")
            Me.dcOraVarImpPDS = Me.Columns("OraVarImpPDS")
            Me.dcChkLst_ImpPDSYes = Me.Columns("ChkLst_ImpPDSYes")
            Me.dcChkLst_ImpPDSNo = Me.Columns("ChkLst_ImpPDSNo")
            Me.dcChkLst_ImpPDSUnNec = Me.Columns("ChkLst_ImpPDSUnNec")
            Me.dcImpPDSEseguito = Me.Columns("ImpPDSEseguito")
            Me.dcNumS_RighiS45c15 = Me.Columns("NumS_RighiS45c15")
            Me.dcStatoArchModRedd = Me.Columns("StatoArchModRedd")
            Me.dcStatoArchImpRedd = Me.Columns("StatoArchImpRedd")
            Me.dcStatoArchProsp = Me.Columns("StatoArchProsp")
            Me.dcDatVarArch = Me.Columns("DatVarArch")
            Me.dcOraVarArch = Me.Columns("OraVarArch")
            Me.dcSiglaOpArch = Me.Columns("SiglaOpArch")
            Me.dcPubblica = Me.Columns("Pubblica")
            Me.dcNotifica = Me.Columns("Notifica")
            ' Nothing in this method treats the Sys_ columns differently from the rest. Keeping a
            ' reference to a DataColumn does not change settings such as AutoIncrement or unique
            ' constraints, so whatever the table relies on for these columns comes from the column
            ' definitions.
            Me.dcSys_NumArc = Me.Columns("Sys_NumArc")
            Me.dcSys_Identity = Me.Columns("Sys_Identity")
            Me.dcSys_NumDic = Me.Columns("Sys_NumDic")
        End Sub

    End Class

End Class

Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable


#Region " InitClass "
        '''<summary>
        '''Inizializzazione della classe
        '''</summary>
        Private Sub InitClass()


            'dcFLAG
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Builds the whole schema in one pass: each column is created, limited and added in
            ' turn, and the key constraint comes last. Run it once per table instance. A second
            ' call would add columns whose names already exist, which Columns.Add rejects with
            ' DuplicateNameException. The order of the Columns.Add calls sets each column's
            ' ordinal, so any code reading rows by position depends on it. Adding new columns at
            ' the end keeps existing ordinals stable. FLAG itself holds a single character.
            Me.dcFLAG.MaxLength = 1
            ' Every column in this method is built with no expression, so bridator values are stored
            ' rather than computed. Each uses MappingType.Element, so WriteXml writes it as a
            ' child element of the row.
            Columns.Add(Me.dcFLAG)
            'dcDatVar
            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVar is 6 characters wide and OraVar 4. The other date and time pairs further down
            ' use 8 and 6. A value that fits one of those pairs is rejected here unless it is
            ' first shortened.
            Me.dcDatVar.MaxLength = 6
            Columns.Add(Me.dcDatVar)
            'dcOraVar
            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' OraVar, at 4 characters, is the only time column narrower than 6 in this table.
            Me.dcOraVar.MaxLength = 4
            Columns.Add(Me.dcOraVar)
            'dcFlagEdit
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength is checked when a value is set on a row. A longer string throws
            ' ArgumentException instead of being cut. An empty string and DBNull both pass this
            ' check.
            Me.dcFlagEdit.MaxLength = 1
            Columns.Add(Me.dcFlagEdit)
            'dcChiavePadre
            Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' ChiavePadre holds at most 4 characters. As part of the table key it cannot stay
            ' DBNull once the constraint at the end of this method is in place.
            Me.dcChiavePadre.MaxLength = 4
            ' The "PK" entry is only stored in the column's ExtendedProperties, and ADO.NET never
            ' acts on it. Uniqueness and the ban on nulls come from the constraint added at the
            ' end of this method. Adding the same key to ExtendedProperties twice throws, so this
            ' runs once per column.
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
            Columns.Add(Me.dcChiavePadre)
            'dcChiaveCustom
            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' ChiaveCustom holds at most 3 characters. A longer code is rejected by MaxLength
            ' before any key check runs.
            Me.dcChiaveCustom.MaxLength = 3
            ' Key comparison follows the table's CaseSensitive setting, which is False by default.
            ' Two ChiaveCustom values that differ only in letter case therefore clash as duplicate
            ' keys when the other two key columns match. An empty string is a real value here and
            ' is accepted, but DBNull is not.
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(Me.dcChiaveCustom)
            'dcPronSta
            Me.dcPronSta = New DataColumn("PronSta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' PronSta holds a single character. No list of allowed values is set here, so any one
            ' character is accepted.
            Me.dcPronSta.MaxLength = 1
            Columns.Add(Me.dcPronSta)
            'dcForzatura
            Me.dcForzatura = New DataColumn("Forzatura", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' A new row starts with DBNull in this column, not zero. A direct cast of the cell to
            ' Short throws until a value has been set. The same holds for every numeric column
            ' here except Sys_Identity.
            Columns.Add(Me.dcForzatura)
            'dcCompIva
            Me.dcCompIva = New DataColumn("CompIva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' CompIva, CompVO and CompRedd are single characters added apart from the main Comp
            ' group further down.
            Me.dcCompIva.MaxLength = 1
            Columns.Add(Me.dcCompIva)
            'dcCompVO
            Me.dcCompVO = New DataColumn("CompVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompVO.MaxLength = 1
            Columns.Add(Me.dcCompVO)
            'dcCompRedd
            Me.dcCompRedd = New DataColumn("CompRedd", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompRedd.MaxLength = 1
            Columns.Add(Me.dcCompRedd)
            'dcCalcISA
            Me.dcCalcISA = New DataColumn("CalcISA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcCalcISA)
            'dcISA
            Me.dcISA = New DataColumn("ISA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcISA.MaxLength = 1
            Columns.Add(Me.dcISA)
            'dcRettPrimaPres
            Me.dcRettPrimaPres = New DataColumn("RettPrimaPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' RettPrimaPres pairs with RettPrimaPresIRAP, and DatPresDich with DatPresDich_IRAP.
            ' Each twin has the same width as bridator partner.
            Me.dcRettPrimaPres.MaxLength = 1
            Columns.Add(Me.dcRettPrimaPres)
            'dcDatPresDich
            Me.dcDatPresDich = New DataColumn("DatPresDich", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatPresDich holds at most 8 characters, the width shared by most date columns in
            ' this table.
            Me.dcDatPresDich.MaxLength = 8
            Columns.Add(Me.dcDatPresDich)
            'dcRettPrimaPresIRAP
            Me.dcRettPrimaPresIRAP = New DataColumn("RettPrimaPresIRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRettPrimaPresIRAP.MaxLength = 1
            Columns.Add(Me.dcRettPrimaPresIRAP)
            'dcDatPresDich_IRAP
            Me.dcDatPresDich_IRAP = New DataColumn("DatPresDich_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatPresDich_IRAP.MaxLength = 8
            Columns.Add(Me.dcDatPresDich_IRAP)
            'dcBarISARH
            Me.dcBarISARH = New DataColumn("BarISARH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' BarISARH holds a single character.
            Me.dcBarISARH.MaxLength = 1
            Columns.Add(Me.dcBarISARH)
            'dcIntErroriCont
            Me.dcIntErroriCont = New DataColumn("IntErroriCont", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' IntErroriCont and IntErroriContIRAP are two independent single-character flags.
            ' Setting one does not touch the other.
            Me.dcIntErroriCont.MaxLength = 1
            Columns.Add(Me.dcIntErroriCont)
            'dcIntErroriContIRAP
            Me.dcIntErroriContIRAP = New DataColumn("IntErroriContIRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIntErroriContIRAP.MaxLength = 1
            Columns.Add(Me.dcIntErroriContIRAP)
            'dcRichAC
            Me.dcRichAC = New DataColumn("RichAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Rich columns start here with AC, FC and OP, then run through letter codes to
            ' SocNoOp. Each is one character.
            Me.dcRichAC.MaxLength = 1
            Columns.Add(Me.dcRichAC)
            'dcRichFC
            Me.dcRichFC = New DataColumn("RichFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichFC.MaxLength = 1
            Columns.Add(Me.dcRichFC)
            'dcRichOP
            Me.dcRichOP = New DataColumn("RichOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichOP.MaxLength = 1
            Columns.Add(Me.dcRichOP)
            'dcRichA
            Me.dcRichA = New DataColumn("RichA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The letter codes differ between families. Rich has no K, while Old_Comp and Las do.
            ' Code that loops over letter codes cannot assume every family has every letter.
            Me.dcRichA.MaxLength = 1
            Columns.Add(Me.dcRichA)
            'dcRichB
            Me.dcRichB = New DataColumn("RichB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichB.MaxLength = 1
            Columns.Add(Me.dcRichB)
            'dcRichD
            Me.dcRichD = New DataColumn("RichD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichD.MaxLength = 1
            Columns.Add(Me.dcRichD)
            'dcRichE
            Me.dcRichE = New DataColumn("RichE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichE.MaxLength = 1
            Columns.Add(Me.dcRichE)
            'dcRichF
            Me.dcRichF = New DataColumn("RichF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichF.MaxLength = 1
            Columns.Add(Me.dcRichF)
            'dcRichG
            Me.dcRichG = New DataColumn("RichG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichG.MaxLength = 1
            Columns.Add(Me.dcRichG)
            'dcRichTR
            Me.dcRichTR = New DataColumn("RichTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichTR.MaxLength = 1
            Columns.Add(Me.dcRichTR)
            'dcRichH
            Me.dcRichH = New DataColumn("RichH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichH.MaxLength = 1
            Columns.Add(Me.dcRichH)
            'dcRichIrap
            Me.dcRichIrap = New DataColumn("RichIrap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' RichIrap sits between RichH and RichJ. CompIrap and Old_CompIrap take the same place
            ' in their own groups.
            Me.dcRichIrap.MaxLength = 1
            Columns.Add(Me.dcRichIrap)
            'dcRichJ
            Me.dcRichJ = New DataColumn("RichJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichJ.MaxLength = 1
            Columns.Add(Me.dcRichJ)
            'dcRichO_I
            Me.dcRichO_I = New DataColumn("RichO_I", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Rich splits O into O_I, O_II, O_II_2 and O_II_3. Old_Comp, Las and the Comp_F group
            ' each have a single O column instead, so there is no one-to-one match between these
            ' groups.
            Me.dcRichO_I.MaxLength = 1
            Columns.Add(Me.dcRichO_I)
            'dcRichO_II
            Me.dcRichO_II = New DataColumn("RichO_II", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichO_II.MaxLength = 1
            Columns.Add(Me.dcRichO_II)
            'dcRichO_II_2
            Me.dcRichO_II_2 = New DataColumn("RichO_II_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichO_II_2.MaxLength = 1
            Columns.Add(Me.dcRichO_II_2)
            'dcRichO_II_3
            Me.dcRichO_II_3 = New DataColumn("RichO_II_3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichO_II_3.MaxLength = 1
            Columns.Add(Me.dcRichO_II_3)
            'dcRichL
            Me.dcRichL = New DataColumn("RichL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichL.MaxLength = 1
            Columns.Add(Me.dcRichL)
            'dcRichM
            Me.dcRichM = New DataColumn("RichM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichM.MaxLength = 1
            Columns.Add(Me.dcRichM)
            'dcRichN
            Me.dcRichN = New DataColumn("RichN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichN.MaxLength = 1
            Columns.Add(Me.dcRichN)
            'dcRichS
            Me.dcRichS = New DataColumn("RichS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichS.MaxLength = 1
            Columns.Add(Me.dcRichS)
            'dcRichP
            Me.dcRichP = New DataColumn("RichP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichP.MaxLength = 1
            Columns.Add(Me.dcRichP)
            'dcRichQ
            Me.dcRichQ = New DataColumn("RichQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichQ.MaxLength = 1
            Columns.Add(Me.dcRichQ)
            'dcRichT
            Me.dcRichT = New DataColumn("RichT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichT.MaxLength = 1
            Columns.Add(Me.dcRichT)
            'dcRichU
            Me.dcRichU = New DataColumn("RichU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichU.MaxLength = 1
            Columns.Add(Me.dcRichU)
            'dcRichV
            Me.dcRichV = New DataColumn("RichV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichV.MaxLength = 1
            Columns.Add(Me.dcRichV)
            'dcRichV_2
            Me.dcRichV_2 = New DataColumn("RichV_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' RichV_2 is a separate column from RichV. Both must be handled when V is processed.
            Me.dcRichV_2.MaxLength = 1
            Columns.Add(Me.dcRichV_2)
            'dcRichW
            Me.dcRichW = New DataColumn("RichW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichW.MaxLength = 1
            Columns.Add(Me.dcRichW)
            'dcRichX
            Me.dcRichX = New DataColumn("RichX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichX.MaxLength = 1
            Columns.Add(Me.dcRichX)
            'dcRichDI
            Me.dcRichDI = New DataColumn("RichDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichDI.MaxLength = 1
            Columns.Add(Me.dcRichDI)
            'dcRichVO
            Me.dcRichVO = New DataColumn("RichVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' RichVO has bridator Comp partner named Comp_VO, not CompVO.
            Me.dcRichVO.MaxLength = 1
            Columns.Add(Me.dcRichVO)
            'dcRichComp
            Me.dcRichComp = New DataColumn("RichComp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichComp.MaxLength = 1
            Columns.Add(Me.dcRichComp)
            'dcRichAcconti
            Me.dcRichAcconti = New DataColumn("RichAcconti", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichAcconti.MaxLength = 1
            Columns.Add(Me.dcRichAcconti)
            'dcRichSocNoOp
            Me.dcRichSocNoOp = New DataColumn("RichSocNoOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' RichComp, RichAcconti and RichSocNoOp close the Rich group. Their Comp partners are
            ' CompComp, CompAcconti and CompSocNoOp.
            Me.dcRichSocNoOp.MaxLength = 1
            Columns.Add(Me.dcRichSocNoOp)
            'dcCompAC
            Me.dcCompAC = New DataColumn("CompAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Comp group follows the Rich group in the same order, one column for each. The
            ' exceptions are that VO appears as Comp_VO and that CompEC is added at the end with
            ' no Rich partner.
            Me.dcCompAC.MaxLength = 1
            Columns.Add(Me.dcCompAC)
            'dcCompFC
            Me.dcCompFC = New DataColumn("CompFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompFC.MaxLength = 1
            Columns.Add(Me.dcCompFC)
            'dcCompOP
            Me.dcCompOP = New DataColumn("CompOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompOP.MaxLength = 1
            Columns.Add(Me.dcCompOP)
            'dcCompA
            Me.dcCompA = New DataColumn("CompA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompA.MaxLength = 1
            Columns.Add(Me.dcCompA)
            'dcCompB
            Me.dcCompB = New DataColumn("CompB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompB.MaxLength = 1
            Columns.Add(Me.dcCompB)
            'dcCompD
            Me.dcCompD = New DataColumn("CompD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompD.MaxLength = 1
            Columns.Add(Me.dcCompD)
            'dcCompE
            Me.dcCompE = New DataColumn("CompE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompE.MaxLength = 1
            Columns.Add(Me.dcCompE)
            'dcCompF
            Me.dcCompF = New DataColumn("CompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompF.MaxLength = 1
            Columns.Add(Me.dcCompF)
            'dcCompG
            Me.dcCompG = New DataColumn("CompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompG.MaxLength = 1
            Columns.Add(Me.dcCompG)
            'dcCompTR
            Me.dcCompTR = New DataColumn("CompTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompTR.MaxLength = 1
            Columns.Add(Me.dcCompTR)
            'dcCompH
            Me.dcCompH = New DataColumn("CompH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompH.MaxLength = 1
            Columns.Add(Me.dcCompH)
            'dcCompIrap
            Me.dcCompIrap = New DataColumn("CompIrap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompIrap.MaxLength = 1
            Columns.Add(Me.dcCompIrap)
            'dcCompJ
            Me.dcCompJ = New DataColumn("CompJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompJ.MaxLength = 1
            Columns.Add(Me.dcCompJ)
            'dcCompO_I
            Me.dcCompO_I = New DataColumn("CompO_I", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompO_I.MaxLength = 1
            Columns.Add(Me.dcCompO_I)
            'dcCompO_II
            Me.dcCompO_II = New DataColumn("CompO_II", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompO_II.MaxLength = 1
            Columns.Add(Me.dcCompO_II)
            'dcCompO_II_2
            Me.dcCompO_II_2 = New DataColumn("CompO_II_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompO_II_2.MaxLength = 1
            Columns.Add(Me.dcCompO_II_2)
            'dcCompO_II_3
            Me.dcCompO_II_3 = New DataColumn("CompO_II_3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompO_II_3.MaxLength = 1
            Columns.Add(Me.dcCompO_II_3)
            'dcCompL
            Me.dcCompL = New DataColumn("CompL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompL.MaxLength = 1
            Columns.Add(Me.dcCompL)
            'dcCompM
            Me.dcCompM = New DataColumn("CompM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompM.MaxLength = 1
            Columns.Add(Me.dcCompM)
            'dcCompN
            Me.dcCompN = New DataColumn("CompN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompN.MaxLength = 1
            Columns.Add(Me.dcCompN)
            'dcCompS
            Me.dcCompS = New DataColumn("CompS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompS.MaxLength = 1
            Columns.Add(Me.dcCompS)
            'dcCompP
            Me.dcCompP = New DataColumn("CompP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompP.MaxLength = 1
            Columns.Add(Me.dcCompP)
            'dcCompQ
            Me.dcCompQ = New DataColumn("CompQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompQ.MaxLength = 1
            Columns.Add(Me.dcCompQ)
            'dcCompT
            Me.dcCompT = New DataColumn("CompT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompT.MaxLength = 1
            Columns.Add(Me.dcCompT)
            'dcCompU
            Me.dcCompU = New DataColumn("CompU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompU.MaxLength = 1
            Columns.Add(Me.dcCompU)
            'dcCompV
            Me.dcCompV = New DataColumn("CompV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompV.MaxLength = 1
            Columns.Add(Me.dcCompV)
            'dcCompV_2
            Me.dcCompV_2 = New DataColumn("CompV_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompV_2.MaxLength = 1
            Columns.Add(Me.dcCompV_2)
            'dcCompW
            Me.dcCompW = New DataColumn("CompW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompW.MaxLength = 1
            Columns.Add(Me.dcCompW)
            'dcCompX
            Me.dcCompX = New DataColumn("CompX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompX.MaxLength = 1
            Columns.Add(Me.dcCompX)
            'dcCompDI
            Me.dcCompDI = New DataColumn("CompDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompDI.MaxLength = 1
            Columns.Add(Me.dcCompDI)
            'dcComp_VO
            Me.dcComp_VO = New DataColumn("Comp_VO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Comp_VO, with an underscore, is a different column from CompVO near the top of this
            ' method. Both exist, so a mistyped name reads the other column's value without any
            ' error.
            Me.dcComp_VO.MaxLength = 1
            Columns.Add(Me.dcComp_VO)
            'dcCompComp
            Me.dcCompComp = New DataColumn("CompComp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompComp.MaxLength = 1
            Columns.Add(Me.dcCompComp)
            'dcCompAcconti
            Me.dcCompAcconti = New DataColumn("CompAcconti", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompAcconti.MaxLength = 1
            Columns.Add(Me.dcCompAcconti)
            'dcCompSocNoOp
            Me.dcCompSocNoOp = New DataColumn("CompSocNoOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompSocNoOp.MaxLength = 1
            Columns.Add(Me.dcCompSocNoOp)
            'dcCompEC
            Me.dcCompEC = New DataColumn("CompEC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' CompEC has an Old_CompEC partner but no Rich or Las partner.
            Me.dcCompEC.MaxLength = 1
            Columns.Add(Me.dcCompEC)
            'dcOld_CompAC
            Me.dcOld_CompAC = New DataColumn("Old_CompAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Old_Comp columns do not follow the Comp order. They include K and a single O,
            ' place S after X, and leave TR, DI and VO to be added much further down.
            Me.dcOld_CompAC.MaxLength = 1
            Columns.Add(Me.dcOld_CompAC)
            'dcOld_CompFC
            Me.dcOld_CompFC = New DataColumn("Old_CompFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompFC.MaxLength = 1
            Columns.Add(Me.dcOld_CompFC)
            'dcOld_CompOP
            Me.dcOld_CompOP = New DataColumn("Old_CompOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompOP.MaxLength = 1
            Columns.Add(Me.dcOld_CompOP)
            'dcOld_CompA
            Me.dcOld_CompA = New DataColumn("Old_CompA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompA.MaxLength = 1
            Columns.Add(Me.dcOld_CompA)
            'dcOld_CompB
            Me.dcOld_CompB = New DataColumn("Old_CompB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompB.MaxLength = 1
            Columns.Add(Me.dcOld_CompB)
            'dcOld_CompD
            Me.dcOld_CompD = New DataColumn("Old_CompD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompD.MaxLength = 1
            Columns.Add(Me.dcOld_CompD)
            'dcOld_CompE
            Me.dcOld_CompE = New DataColumn("Old_CompE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompE.MaxLength = 1
            Columns.Add(Me.dcOld_CompE)
            'dcOld_CompF
            Me.dcOld_CompF = New DataColumn("Old_CompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompF.MaxLength = 1
            Columns.Add(Me.dcOld_CompF)
            'dcOld_CompG
            Me.dcOld_CompG = New DataColumn("Old_CompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompG.MaxLength = 1
            Columns.Add(Me.dcOld_CompG)
            'dcOld_CompH
            Me.dcOld_CompH = New DataColumn("Old_CompH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompH.MaxLength = 1
            Columns.Add(Me.dcOld_CompH)
            'dcOld_CompIrap
            Me.dcOld_CompIrap = New DataColumn("Old_CompIrap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompIrap.MaxLength = 1
            Columns.Add(Me.dcOld_CompIrap)
            'dcOld_CompJ
            Me.dcOld_CompJ = New DataColumn("Old_CompJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompJ.MaxLength = 1
            Columns.Add(Me.dcOld_CompJ)
            'dcOld_CompK
            Me.dcOld_CompK = New DataColumn("Old_CompK", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Old_CompK has no Comp or Rich partner, only LasK.
            Me.dcOld_CompK.MaxLength = 1
            Columns.Add(Me.dcOld_CompK)
            'dcOld_CompL
            Me.dcOld_CompL = New DataColumn("Old_CompL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompL.MaxLength = 1
            Columns.Add(Me.dcOld_CompL)
            'dcOld_CompM
            Me.dcOld_CompM = New DataColumn("Old_CompM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompM.MaxLength = 1
            Columns.Add(Me.dcOld_CompM)
            'dcOld_CompN
            Me.dcOld_CompN = New DataColumn("Old_CompN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompN.MaxLength = 1
            Columns.Add(Me.dcOld_CompN)
            'dcOld_CompO
            Me.dcOld_CompO = New DataColumn("Old_CompO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompO.MaxLength = 1
            Columns.Add(Me.dcOld_CompO)
            'dcOld_CompP
            Me.dcOld_CompP = New DataColumn("Old_CompP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompP.MaxLength = 1
            Columns.Add(Me.dcOld_CompP)
            'dcOld_CompQ
            Me.dcOld_CompQ = New DataColumn("Old_CompQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompQ.MaxLength = 1
            Columns.Add(Me.dcOld_CompQ)
            'dcOld_CompT
            Me.dcOld_CompT = New DataColumn("Old_CompT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompT.MaxLength = 1
            Columns.Add(Me.dcOld_CompT)
            'dcOld_CompU
            Me.dcOld_CompU = New DataColumn("Old_CompU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompU.MaxLength = 1
            Columns.Add(Me.dcOld_CompU)
            'dcOld_CompV
            Me.dcOld_CompV = New DataColumn("Old_CompV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompV.MaxLength = 1
            Columns.Add(Me.dcOld_CompV)
            'dcOld_CompV_2
            Me.dcOld_CompV_2 = New DataColumn("Old_CompV_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompV_2.MaxLength = 1
            Columns.Add(Me.dcOld_CompV_2)
            'dcOld_CompW
            Me.dcOld_CompW = New DataColumn("Old_CompW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompW.MaxLength = 1
            Columns.Add(Me.dcOld_CompW)
            'dcOld_CompX
            Me.dcOld_CompX = New DataColumn("Old_CompX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompX.MaxLength = 1
            Columns.Add(Me.dcOld_CompX)
            'dcOld_CompS
            Me.dcOld_CompS = New DataColumn("Old_CompS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Old_CompS comes after Old_CompX, unlike the letter order used in the Comp group.
            Me.dcOld_CompS.MaxLength = 1
            Columns.Add(Me.dcOld_CompS)
            'dcOld_CompComp
            Me.dcOld_CompComp = New DataColumn("Old_CompComp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompComp.MaxLength = 1
            Columns.Add(Me.dcOld_CompComp)
            'dcOld_CompEC
            Me.dcOld_CompEC = New DataColumn("Old_CompEC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompEC.MaxLength = 1
            Columns.Add(Me.dcOld_CompEC)
            'dcOld_CompSocNoOp
            Me.dcOld_CompSocNoOp = New DataColumn("Old_CompSocNoOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompSocNoOp.MaxLength = 1
            Columns.Add(Me.dcOld_CompSocNoOp)
            'dcCompA_F
            Me.dcCompA_F = New DataColumn("CompA_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Comp_F group starts here. It has no AC, Irap, W or VO columns. The Irap side
            ' uses CompIP_F, CompIR_F and CompIS_F, added much further down.
            Me.dcCompA_F.MaxLength = 1
            Columns.Add(Me.dcCompA_F)
            'dcCompB_F
            Me.dcCompB_F = New DataColumn("CompB_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompB_F.MaxLength = 1
            Columns.Add(Me.dcCompB_F)
            'dcCompD_F
            Me.dcCompD_F = New DataColumn("CompD_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompD_F.MaxLength = 1
            Columns.Add(Me.dcCompD_F)
            'dcCompE_F
            Me.dcCompE_F = New DataColumn("CompE_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompE_F.MaxLength = 1
            Columns.Add(Me.dcCompE_F)
            'dcCompF_F
            Me.dcCompF_F = New DataColumn("CompF_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompF_F.MaxLength = 1
            Columns.Add(Me.dcCompF_F)
            'dcCompFC_F
            Me.dcCompFC_F = New DataColumn("CompFC_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' CompFC_F and CompOP_F come after CompF_F, not at the start as FC and OP do in the
            ' Comp group.
            Me.dcCompFC_F.MaxLength = 1
            Columns.Add(Me.dcCompFC_F)
            'dcCompOP_F
            Me.dcCompOP_F = New DataColumn("CompOP_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompOP_F.MaxLength = 1
            Columns.Add(Me.dcCompOP_F)
            'dcCompG_F
            Me.dcCompG_F = New DataColumn("CompG_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompG_F.MaxLength = 1
            Columns.Add(Me.dcCompG_F)
            'dcCompTR_F
            Me.dcCompTR_F = New DataColumn("CompTR_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompTR_F.MaxLength = 1
            Columns.Add(Me.dcCompTR_F)
            'dcCompH_F
            Me.dcCompH_F = New DataColumn("CompH_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompH_F.MaxLength = 1
            Columns.Add(Me.dcCompH_F)
            'dcCompJ_F
            Me.dcCompJ_F = New DataColumn("CompJ_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompJ_F.MaxLength = 1
            Columns.Add(Me.dcCompJ_F)
            'dcCompL_F
            Me.dcCompL_F = New DataColumn("CompL_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompL_F.MaxLength = 1
            Columns.Add(Me.dcCompL_F)
            'dcCompM_F
            Me.dcCompM_F = New DataColumn("CompM_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompM_F.MaxLength = 1
            Columns.Add(Me.dcCompM_F)
            'dcCompN_F
            Me.dcCompN_F = New DataColumn("CompN_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompN_F.MaxLength = 1
            Columns.Add(Me.dcCompN_F)
            'dcCompO_F
            Me.dcCompO_F = New DataColumn("CompO_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompO_F.MaxLength = 1
            Columns.Add(Me.dcCompO_F)
            'dcCompP_F
            Me.dcCompP_F = New DataColumn("CompP_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompP_F.MaxLength = 1
            Columns.Add(Me.dcCompP_F)
            'dcCompQ_F
            Me.dcCompQ_F = New DataColumn("CompQ_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompQ_F.MaxLength = 1
            Columns.Add(Me.dcCompQ_F)
            'dcCompS_F
            Me.dcCompS_F = New DataColumn("CompS_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompS_F.MaxLength = 1
            Columns.Add(Me.dcCompS_F)
            'dcCompT_F
            Me.dcCompT_F = New DataColumn("CompT_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompT_F.MaxLength = 1
            Columns.Add(Me.dcCompT_F)
            'dcCompU_F
            Me.dcCompU_F = New DataColumn("CompU_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompU_F.MaxLength = 1
            Columns.Add(Me.dcCompU_F)
            'dcCompV_F
            Me.dcCompV_F = New DataColumn("CompV_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompV_F.MaxLength = 1
            Columns.Add(Me.dcCompV_F)
            'dcCompX_F
            Me.dcCompX_F = New DataColumn("CompX_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompX_F.MaxLength = 1
            Columns.Add(Me.dcCompX_F)
            'dcCompDI_F
            Me.dcCompDI_F = New DataColumn("CompDI_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompDI_F.MaxLength = 1
            Columns.Add(Me.dcCompDI_F)
            'dcSituazPart
            Me.dcSituazPart = New DataColumn("SituazPart", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' SituazPart holds up to 2 characters. SituazPart_IRAP further down has the same
            ' width.
            Me.dcSituazPart.MaxLength = 2
            Columns.Add(Me.dcSituazPart)
            'dcNumIntSTS
            Me.dcNumIntSTS = New DataColumn("NumIntSTS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumIntSTS is an Int16 count, so it tops out at 32767.
            Columns.Add(Me.dcNumIntSTS)
            'dcTipoStampa
            Me.dcTipoStampa = New DataColumn("TipoStampa", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' TipoStampa holds a single character.
            Me.dcTipoStampa.MaxLength = 1
            Columns.Add(Me.dcTipoStampa)
            'dcDisplaySt
            Me.dcDisplaySt = New DataColumn("DisplaySt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DisplaySt holds at most 18 characters. A longer display string throws when set
            ' rather than being cut.
            Me.dcDisplaySt.MaxLength = 18
            Columns.Add(Me.dcDisplaySt)
            'dcM750Impegno
            Me.dcM750Impegno = New DataColumn("M750Impegno", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' M750Impegno and M750Impegno_IRAP are separate single-character flags.
            Me.dcM750Impegno.MaxLength = 1
            Columns.Add(Me.dcM750Impegno)
            'dcM750Impegno_IRAP
            Me.dcM750Impegno_IRAP = New DataColumn("M750Impegno_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcM750Impegno_IRAP.MaxLength = 1
            Columns.Add(Me.dcM750Impegno_IRAP)
            'dcNumBase
            Me.dcNumBase = New DataColumn("NumBase", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumBase)
            'dcNumA
            Me.dcNumA = New DataColumn("NumA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumA)
            'dcNumB
            Me.dcNumB = New DataColumn("NumB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumB)
            'dcNumD
            Me.dcNumD = New DataColumn("NumD", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumD)
            'dcNumE
            Me.dcNumE = New DataColumn("NumE", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumE)
            'dcNumF
            Me.dcNumF = New DataColumn("NumF", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumF)
            'dcNumG
            Me.dcNumG = New DataColumn("NumG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumG)
            'dcNumTR
            Me.dcNumTR = New DataColumn("NumTR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumTR)
            'dcNumH
            Me.dcNumH = New DataColumn("NumH", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumH)
            'dcNumHSezI
            Me.dcNumHSezI = New DataColumn("NumHSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumHSezI sits next to NumH as bridator own column. Setting NumH does not update it.
            Columns.Add(Me.dcNumHSezI)
            'dcNumJ
            Me.dcNumJ = New DataColumn("NumJ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumJ)
            'dcNumJSezI
            Me.dcNumJSezI = New DataColumn("NumJSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumJSezI)
            'dcNumL
            Me.dcNumL = New DataColumn("NumL", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumL)
            'dcNumL1
            Me.dcNumL1 = New DataColumn("NumL1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumL1 and NumL2 are separate from NumL and from each other.
            Columns.Add(Me.dcNumL1)
            'dcNumL2
            Me.dcNumL2 = New DataColumn("NumL2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumL2)
            'dcNumM
            Me.dcNumM = New DataColumn("NumM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumM)
            'dcNumMSezI
            Me.dcNumMSezI = New DataColumn("NumMSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumMSezI)
            'dcNumMSezII
            Me.dcNumMSezII = New DataColumn("NumMSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumMSezII)
            'dcNumMSezIII
            Me.dcNumMSezIII = New DataColumn("NumMSezIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumMSezIII)
            'dcNumMSezIV
            Me.dcNumMSezIV = New DataColumn("NumMSezIV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumMSezIV)
            'dcNumMSezV
            Me.dcNumMSezV = New DataColumn("NumMSezV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumMSezV)
            'dcNumMSezVII
            Me.dcNumMSezVII = New DataColumn("NumMSezVII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumMSezVII)
            'dcNumO
            Me.dcNumO = New DataColumn("NumO", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumO)
            'dcNumOSezI
            Me.dcNumOSezI = New DataColumn("NumOSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumOSezI)
            'dcNumOSezII
            Me.dcNumOSezII = New DataColumn("NumOSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumOSezII)
            'dcNumP
            Me.dcNumP = New DataColumn("NumP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumP)
            'dcNumQ
            Me.dcNumQ = New DataColumn("NumQ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumQ)
            'dcNumQSezIII
            Me.dcNumQSezIII = New DataColumn("NumQSezIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumQSezIII)
            'dcNumQSezVIB
            Me.dcNumQSezVIB = New DataColumn("NumQSezVIB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumQSezVIB)
            'dcNumQSezXIX
            Me.dcNumQSezXIX = New DataColumn("NumQSezXIX", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumQSezXIX)
            'dcNumS
            Me.dcNumS = New DataColumn("NumS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumS is followed by a run of NumS_ counts. More NumS_ columns are added much further
            ' down, so they are not contiguous in ordinal order.
            Columns.Add(Me.dcNumS)
            'dcNumS_F
            Me.dcNumS_F = New DataColumn("NumS_F", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_F)
            'dcNumS_G
            Me.dcNumS_G = New DataColumn("NumS_G", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_G)
            'dcNumS_N
            Me.dcNumS_N = New DataColumn("NumS_N", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_N)
            'dcNumS_RighiS41
            Me.dcNumS_RighiS41 = New DataColumn("NumS_RighiS41", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_RighiS41)
            'dcFiller01
            Me.dcFiller01 = New DataColumn("Filler01", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' Filler01 is an Int16 column between NumS_RighiS41 and NumS_RighiRAI. Removing it
            ' would shift the ordinal of every column after it.
            Columns.Add(Me.dcFiller01)
            'dcNumS_RighiRAI
            Me.dcNumS_RighiRAI = New DataColumn("NumS_RighiRAI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_RighiRAI)
            'dcNumS_RighiS401
            Me.dcNumS_RighiS401 = New DataColumn("NumS_RighiS401", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_RighiS401)
            'dcNumS_RighiS402
            Me.dcNumS_RighiS402 = New DataColumn("NumS_RighiS402", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_RighiS402)
            'dcNumT
            Me.dcNumT = New DataColumn("NumT", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumT comes with bridator own section counts, NumTSezIII, NumTSezPart and NumTSezVIII.
            Columns.Add(Me.dcNumT)
            'dcNumTSezIII
            Me.dcNumTSezIII = New DataColumn("NumTSezIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumTSezIII)
            'dcNumTSezPart
            Me.dcNumTSezPart = New DataColumn("NumTSezPart", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumTSezPart)
            'dcNumTSezVIII
            Me.dcNumTSezVIII = New DataColumn("NumTSezVIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumTSezVIII)
            'dcNumU
            Me.dcNumU = New DataColumn("NumU", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumU)
            'dcNumUSezI
            Me.dcNumUSezI = New DataColumn("NumUSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumUSezI)
            'dcNumUSezIIIA
            Me.dcNumUSezIIIA = New DataColumn("NumUSezIIIA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumUSezIIIA)
            'dcNumUSezIIIB
            Me.dcNumUSezIIIB = New DataColumn("NumUSezIIIB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumUSezIIIB)
            'dcNumUSezIIIC_3
            Me.dcNumUSezIIIC_3 = New DataColumn("NumUSezIIIC_3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' The NumUSezIIIC columns carry suffixes 3, 4 and 5 only. A loop over them starts at
            ' 3, not 1.
            Columns.Add(Me.dcNumUSezIIIC_3)
            'dcNumUSezIIIC_4
            Me.dcNumUSezIIIC_4 = New DataColumn("NumUSezIIIC_4", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumUSezIIIC_4)
            'dcNumUSezIIIC_5
            Me.dcNumUSezIIIC_5 = New DataColumn("NumUSezIIIC_5", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumUSezIIIC_5)
            'dcNumV
            Me.dcNumV = New DataColumn("NumV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumV)
            'dcNumVSezI
            Me.dcNumVSezI = New DataColumn("NumVSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumVSezI)
            'dcNumVSezII
            Me.dcNumVSezII = New DataColumn("NumVSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumVSezII)
            'dcNumW_I
            Me.dcNumW_I = New DataColumn("NumW_I", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumW_I is added before NumW, so bridator ordinal is the lower of the two.
            Columns.Add(Me.dcNumW_I)
            'dcNumW
            Me.dcNumW = New DataColumn("NumW", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumW)
            'dcNumAC
            Me.dcNumAC = New DataColumn("NumAC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumAC, NumFC, NumOP and NumDI come after the letter counts, not at the start as in
            ' the Rich and Comp groups.
            Columns.Add(Me.dcNumAC)
            'dcNumFC
            Me.dcNumFC = New DataColumn("NumFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumFC)
            'dcNumOP
            Me.dcNumOP = New DataColumn("NumOP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumOP)
            'dcNumDI
            Me.dcNumDI = New DataColumn("NumDI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumDI)
            'dcLasBase
            Me.dcLasBase = New DataColumn("LasBase", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Las columns start with LasBase and then follow letter codes. They include K and
            ' a single O, and end with VO, AC, FC and OP rather than starting with AC, FC and OP.
            Me.dcLasBase.MaxLength = 1
            Columns.Add(Me.dcLasBase)
            'dcLasA
            Me.dcLasA = New DataColumn("LasA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasA.MaxLength = 1
            Columns.Add(Me.dcLasA)
            'dcLasB
            Me.dcLasB = New DataColumn("LasB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasB.MaxLength = 1
            Columns.Add(Me.dcLasB)
            'dcLasD
            Me.dcLasD = New DataColumn("LasD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasD.MaxLength = 1
            Columns.Add(Me.dcLasD)
            'dcLasE
            Me.dcLasE = New DataColumn("LasE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasE.MaxLength = 1
            Columns.Add(Me.dcLasE)
            'dcLasF
            Me.dcLasF = New DataColumn("LasF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasF.MaxLength = 1
            Columns.Add(Me.dcLasF)
            'dcLasG
            Me.dcLasG = New DataColumn("LasG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasG.MaxLength = 1
            Columns.Add(Me.dcLasG)
            'dcLasTR
            Me.dcLasTR = New DataColumn("LasTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasTR.MaxLength = 1
            Columns.Add(Me.dcLasTR)
            'dcLasH
            Me.dcLasH = New DataColumn("LasH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasH.MaxLength = 1
            Columns.Add(Me.dcLasH)
            'dcLasJ
            Me.dcLasJ = New DataColumn("LasJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasJ.MaxLength = 1
            Columns.Add(Me.dcLasJ)
            'dcLasK
            Me.dcLasK = New DataColumn("LasK", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' LasK is one of only two K columns in the table; the other is Old_CompK.
            Me.dcLasK.MaxLength = 1
            Columns.Add(Me.dcLasK)
            'dcLasL
            Me.dcLasL = New DataColumn("LasL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasL.MaxLength = 1
            Columns.Add(Me.dcLasL)
            'dcLasM
            Me.dcLasM = New DataColumn("LasM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasM.MaxLength = 1
            Columns.Add(Me.dcLasM)
            'dcLasN
            Me.dcLasN = New DataColumn("LasN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasN.MaxLength = 1
            Columns.Add(Me.dcLasN)
            'dcLasO
            Me.dcLasO = New DataColumn("LasO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasO.MaxLength = 1
            Columns.Add(Me.dcLasO)
            'dcLasP
            Me.dcLasP = New DataColumn("LasP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasP.MaxLength = 1
            Columns.Add(Me.dcLasP)
            'dcLasQ
            Me.dcLasQ = New DataColumn("LasQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasQ.MaxLength = 1
            Columns.Add(Me.dcLasQ)
            'dcLasS
            Me.dcLasS = New DataColumn("LasS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasS.MaxLength = 1
            Columns.Add(Me.dcLasS)
            'dcLasT
            Me.dcLasT = New DataColumn("LasT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasT.MaxLength = 1
            Columns.Add(Me.dcLasT)
            'dcLasU
            Me.dcLasU = New DataColumn("LasU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasU.MaxLength = 1
            Columns.Add(Me.dcLasU)
            'dcLasV
            Me.dcLasV = New DataColumn("LasV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasV.MaxLength = 1
            Columns.Add(Me.dcLasV)
            'dcLasW
            Me.dcLasW = New DataColumn("LasW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasW.MaxLength = 1
            Columns.Add(Me.dcLasW)
            'dcLasX
            Me.dcLasX = New DataColumn("LasX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasX.MaxLength = 1
            Columns.Add(Me.dcLasX)
            'dcLasDI
            Me.dcLasDI = New DataColumn("LasDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasDI.MaxLength = 1
            Columns.Add(Me.dcLasDI)
            'dcLasVO
            Me.dcLasVO = New DataColumn("LasVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasVO.MaxLength = 1
            Columns.Add(Me.dcLasVO)
            'dcLasAC
            Me.dcLasAC = New DataColumn("LasAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasAC.MaxLength = 1
            Columns.Add(Me.dcLasAC)
            'dcLasFC
            Me.dcLasFC = New DataColumn("LasFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasFC.MaxLength = 1
            Columns.Add(Me.dcLasFC)
            'dcLasOP
            Me.dcLasOP = New DataColumn("LasOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasOP.MaxLength = 1
            Columns.Add(Me.dcLasOP)
            'dcVistoConf
            Me.dcVistoConf = New DataColumn("VistoConf", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' VistoConf and EsoneroVistoConf are separate single-character columns. VistoConf_IRAP
            ' and EsoneroVC_IRAP are their IRAP counterparts.
            Me.dcVistoConf.MaxLength = 1
            Columns.Add(Me.dcVistoConf)
            'dcEsoneroVistoConf
            Me.dcEsoneroVistoConf = New DataColumn("EsoneroVistoConf", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEsoneroVistoConf.MaxLength = 1
            Columns.Add(Me.dcEsoneroVistoConf)
            'dcDatPresenta
            Me.dcDatPresenta = New DataColumn("DatPresenta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatPresenta holds at most 8 characters, the same as DatPresenta_IRAP.
            Me.dcDatPresenta.MaxLength = 8
            Columns.Add(Me.dcDatPresenta)
            'dcNumProtTel1
            Me.dcNumProtTel1 = New DataColumn("NumProtTel1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' NumProtTel1 holds 17 characters and NumProtTel2 holds 6. The IRAP pair further down
            ' uses the same widths, so values move between the two pairs without trimming.
            Me.dcNumProtTel1.MaxLength = 17
            Columns.Add(Me.dcNumProtTel1)
            'dcNumProtTel2
            Me.dcNumProtTel2 = New DataColumn("NumProtTel2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumProtTel2.MaxLength = 6
            Columns.Add(Me.dcNumProtTel2)
            'dcTipoPres
            Me.dcTipoPres = New DataColumn("TipoPres", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' TipoPres is Int16, so a new row reads DBNull here until it is set.
            Columns.Add(Me.dcTipoPres)
            'dcCerTrib
            Me.dcCerTrib = New DataColumn("CerTrib", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' CerTrib and ScritContab are single characters.
            Me.dcCerTrib.MaxLength = 1
            Columns.Add(Me.dcCerTrib)
            'dcScritContab
            Me.dcScritContab = New DataColumn("ScritContab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcScritContab.MaxLength = 1
            Columns.Add(Me.dcScritContab)
            'dcInvioAvviso
            Me.dcInvioAvviso = New DataColumn("InvioAvviso", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' InvioAvviso and RicezAvviso are independent one-character flags. Nothing here ties a
            ' receipt flag to bridator send flag.
            Me.dcInvioAvviso.MaxLength = 1
            Columns.Add(Me.dcInvioAvviso)
            'dcRicezAvviso
            Me.dcRicezAvviso = New DataColumn("RicezAvviso", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRicezAvviso.MaxLength = 1
            Columns.Add(Me.dcRicezAvviso)
            'dcAnnotazioni
            Me.dcAnnotazioni = New DataColumn("Annotazioni", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Annotazioni holds at most 20 characters. Longer free text is rejected when set
            ' rather than being cut.
            Me.dcAnnotazioni.MaxLength = 20
            Columns.Add(Me.dcAnnotazioni)
            'dcVistoConf_IRAP
            Me.dcVistoConf_IRAP = New DataColumn("VistoConf_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The _IRAP columns from here mirror the filing columns above with the same widths.
            Me.dcVistoConf_IRAP.MaxLength = 1
            Columns.Add(Me.dcVistoConf_IRAP)
            'dcDatPresenta_IRAP
            Me.dcDatPresenta_IRAP = New DataColumn("DatPresenta_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatPresenta_IRAP.MaxLength = 8
            Columns.Add(Me.dcDatPresenta_IRAP)
            'dcNumProtTel1_IRAP
            Me.dcNumProtTel1_IRAP = New DataColumn("NumProtTel1_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumProtTel1_IRAP.MaxLength = 17
            Columns.Add(Me.dcNumProtTel1_IRAP)
            'dcNumProtTel2_IRAP
            Me.dcNumProtTel2_IRAP = New DataColumn("NumProtTel2_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumProtTel2_IRAP.MaxLength = 6
            Columns.Add(Me.dcNumProtTel2_IRAP)
            'dcTipoPres_IRAP
            Me.dcTipoPres_IRAP = New DataColumn("TipoPres_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcTipoPres_IRAP)
            'dcInvioAvviso_IRAP
            Me.dcInvioAvviso_IRAP = New DataColumn("InvioAvviso_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcInvioAvviso_IRAP.MaxLength = 1
            Columns.Add(Me.dcInvioAvviso_IRAP)
            'dcRicezAvviso_IRAP
            Me.dcRicezAvviso_IRAP = New DataColumn("RicezAvviso_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRicezAvviso_IRAP.MaxLength = 1
            Columns.Add(Me.dcRicezAvviso_IRAP)
            'dcInvioAltreCom_IRAP
            Me.dcInvioAltreCom_IRAP = New DataColumn("InvioAltreCom_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' InvioAltreCom_IRAP and RicezAltreCom_IRAP are added here. Their non-IRAP twins come
            ' much further down, so the two pairs are far apart in ordinal order.
            Me.dcInvioAltreCom_IRAP.MaxLength = 1
            Columns.Add(Me.dcInvioAltreCom_IRAP)
            'dcRicezAltreCom_IRAP
            Me.dcRicezAltreCom_IRAP = New DataColumn("RicezAltreCom_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRicezAltreCom_IRAP.MaxLength = 1
            Columns.Add(Me.dcRicezAltreCom_IRAP)
            'dcScartata_IRAP
            Me.dcScartata_IRAP = New DataColumn("Scartata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Scartata_IRAP has no non-IRAP twin in this table.
            Me.dcScartata_IRAP.MaxLength = 1
            Columns.Add(Me.dcScartata_IRAP)
            'dcVar_Data
            Me.dcVar_Data = New DataColumn("Var_Data", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Var_Data, Var_Ora and Var_SiglaOp form a stamp of 8, 6 and 10 characters. The Studi,
            ' Red, Sta, Irap and Arch stamps below use the same widths, so a value that fits one
            ' stamp fits them all.
            Me.dcVar_Data.MaxLength = 8
            Columns.Add(Me.dcVar_Data)
            'dcVar_Ora
            Me.dcVar_Ora = New DataColumn("Var_Ora", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Ora.MaxLength = 6
            Columns.Add(Me.dcVar_Ora)
            'dcVar_SiglaOp
            Me.dcVar_SiglaOp = New DataColumn("Var_SiglaOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOp.MaxLength = 10
            Columns.Add(Me.dcVar_SiglaOp)
            'dcVar_Data_Studi
            Me.dcVar_Data_Studi = New DataColumn("Var_Data_Studi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Studi stamp repeats the 8, 6 and 10 widths of the Var_ stamp.
            Me.dcVar_Data_Studi.MaxLength = 8
            Columns.Add(Me.dcVar_Data_Studi)
            'dcVar_Ora_Studi
            Me.dcVar_Ora_Studi = New DataColumn("Var_Ora_Studi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Ora_Studi.MaxLength = 6
            Columns.Add(Me.dcVar_Ora_Studi)
            'dcVar_SiglaOp_Studi
            Me.dcVar_SiglaOp_Studi = New DataColumn("Var_SiglaOp_Studi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOp_Studi.MaxLength = 10
            Columns.Add(Me.dcVar_SiglaOp_Studi)
            'dcVar_Data_Red
            Me.dcVar_Data_Red = New DataColumn("Var_Data_Red", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Red stamp repeats the 8, 6 and 10 widths.
            Me.dcVar_Data_Red.MaxLength = 8
            Columns.Add(Me.dcVar_Data_Red)
            'dcVar_Ora_Red
            Me.dcVar_Ora_Red = New DataColumn("Var_Ora_Red", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Ora_Red.MaxLength = 6
            Columns.Add(Me.dcVar_Ora_Red)
            'dcVar_SiglaOp_Red
            Me.dcVar_SiglaOp_Red = New DataColumn("Var_SiglaOp_Red", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOp_Red.MaxLength = 10
            Columns.Add(Me.dcVar_SiglaOp_Red)
            'dcDatCtrl
            Me.dcDatCtrl = New DataColumn("DatCtrl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Ctrl stamp names bridator columns DatCtrl, OraCtrl and SiglaOpCtrl rather than using
            ' the Var_ pattern, but keeps the 8, 6 and 10 widths.
            Me.dcDatCtrl.MaxLength = 8
            Columns.Add(Me.dcDatCtrl)
            'dcOraCtrl
            Me.dcOraCtrl = New DataColumn("OraCtrl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraCtrl.MaxLength = 6
            Columns.Add(Me.dcOraCtrl)
            'dcSiglaOpCtrl
            Me.dcSiglaOpCtrl = New DataColumn("SiglaOpCtrl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOpCtrl.MaxLength = 10
            Columns.Add(Me.dcSiglaOpCtrl)
            'dcData_Sta
            Me.dcData_Sta = New DataColumn("Data_Sta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Sta stamp uses Data_Sta, Ora_Sta and SiglaOp_Sta, with widths 8, 6 and 10.
            Me.dcData_Sta.MaxLength = 8
            Columns.Add(Me.dcData_Sta)
            'dcOra_Sta
            Me.dcOra_Sta = New DataColumn("Ora_Sta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOra_Sta.MaxLength = 6
            Columns.Add(Me.dcOra_Sta)
            'dcSiglaOp_Sta
            Me.dcSiglaOp_Sta = New DataColumn("SiglaOp_Sta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOp_Sta.MaxLength = 10
            Columns.Add(Me.dcSiglaOp_Sta)
            'dcDatVarForn
            Me.dcDatVarForn = New DataColumn("DatVarForn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The operator column that follows DatVarForn and OraVarForn is named SiglaOp_Sca, not
            ' after Forn.
            Me.dcDatVarForn.MaxLength = 8
            Columns.Add(Me.dcDatVarForn)
            'dcOraVarForn
            Me.dcOraVarForn = New DataColumn("OraVarForn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarForn.MaxLength = 6
            Columns.Add(Me.dcOraVarForn)
            'dcSiglaOp_Sca
            Me.dcSiglaOp_Sca = New DataColumn("SiglaOp_Sca", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOp_Sca.MaxLength = 10
            Columns.Add(Me.dcSiglaOp_Sca)
            'dcVar_Data_Irap
            Me.dcVar_Data_Irap = New DataColumn("Var_Data_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The Irap stamps repeat the Var_, Ctrl, Sta and Forn stamps above with an _Irap
            ' suffix and the same widths.
            Me.dcVar_Data_Irap.MaxLength = 8
            Columns.Add(Me.dcVar_Data_Irap)
            'dcVar_Ora_Irap
            Me.dcVar_Ora_Irap = New DataColumn("Var_Ora_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Ora_Irap.MaxLength = 6
            Columns.Add(Me.dcVar_Ora_Irap)
            'dcVar_SiglaOp_Irap
            Me.dcVar_SiglaOp_Irap = New DataColumn("Var_SiglaOp_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOp_Irap.MaxLength = 10
            Columns.Add(Me.dcVar_SiglaOp_Irap)
            'dcDatCtrl_Irap
            Me.dcDatCtrl_Irap = New DataColumn("DatCtrl_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatCtrl_Irap.MaxLength = 8
            Columns.Add(Me.dcDatCtrl_Irap)
            'dcOraCtrl_Irap
            Me.dcOraCtrl_Irap = New DataColumn("OraCtrl_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraCtrl_Irap.MaxLength = 6
            Columns.Add(Me.dcOraCtrl_Irap)
            'dcSiglaOpCtrl_Irap
            Me.dcSiglaOpCtrl_Irap = New DataColumn("SiglaOpCtrl_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOpCtrl_Irap.MaxLength = 10
            Columns.Add(Me.dcSiglaOpCtrl_Irap)
            'dcData_Sta_Irap
            Me.dcData_Sta_Irap = New DataColumn("Data_Sta_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcData_Sta_Irap.MaxLength = 8
            Columns.Add(Me.dcData_Sta_Irap)
            'dcOra_Sta_Irap
            Me.dcOra_Sta_Irap = New DataColumn("Ora_Sta_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOra_Sta_Irap.MaxLength = 6
            Columns.Add(Me.dcOra_Sta_Irap)
            'dcSiglaOp_Sta_Irap
            Me.dcSiglaOp_Sta_Irap = New DataColumn("SiglaOp_Sta_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOp_Sta_Irap.MaxLength = 10
            Columns.Add(Me.dcSiglaOp_Sta_Irap)
            'dcDatVarForn_Irap
            Me.dcDatVarForn_Irap = New DataColumn("DatVarForn_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarForn_Irap.MaxLength = 8
            Columns.Add(Me.dcDatVarForn_Irap)
            'dcOraVarForn_Irap
            Me.dcOraVarForn_Irap = New DataColumn("OraVarForn_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarForn_Irap.MaxLength = 6
            Columns.Add(Me.dcOraVarForn_Irap)
            'dcSiglaOp_Sca_Irap
            Me.dcSiglaOp_Sca_Irap = New DataColumn("SiglaOp_Sca_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOp_Sca_Irap.MaxLength = 10
            Columns.Add(Me.dcSiglaOp_Sca_Irap)
            'dcCompTer
            Me.dcCompTer = New DataColumn("CompTer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' CompTer and CompFab are single-character flags. NumIns_Ter and NumIns_Fab further
            ' down are separate Int64 columns.
            Me.dcCompTer.MaxLength = 1
            Columns.Add(Me.dcCompTer)
            'dcCompFab
            Me.dcCompFab = New DataColumn("CompFab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompFab.MaxLength = 1
            Columns.Add(Me.dcCompFab)
            'dcMessaggi
            Me.dcMessaggi = New DataColumn("Messaggi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' Messaggi is an Int16 count, while EseguiMes just after it is a single character.
            Columns.Add(Me.dcMessaggi)
            'dcEseguiMes
            Me.dcEseguiMes = New DataColumn("EseguiMes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEseguiMes.MaxLength = 1
            Columns.Add(Me.dcEseguiMes)
            'dcGestF24
            Me.dcGestF24 = New DataColumn("GestF24", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' GestF24 is Int16.
            Columns.Add(Me.dcGestF24)
            'dcDaCalcolare
            Me.dcDaCalcolare = New DataColumn("DaCalcolare", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDaCalcolare.MaxLength = 1
            ' DaCalcolare holds a single character.
            Columns.Add(Me.dcDaCalcolare)
            'dcNumS_F_CFC
            Me.dcNumS_F_CFC = New DataColumn("NumS_F_CFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumS_F_CFC and NumS_G_CFC are Int16 counts separate from NumS_F and NumS_G.
            Columns.Add(Me.dcNumS_F_CFC)
            'dcNumS_G_CFC
            Me.dcNumS_G_CFC = New DataColumn("NumS_G_CFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_G_CFC)
            'dcNumIns_Ter
            Me.dcNumIns_Ter = New DataColumn("NumIns_Ter", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_Ter)
            'dcNumIns_Fab
            Me.dcNumIns_Fab = New DataColumn("NumIns_Fab", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_Fab)
            'dcNumIns_RO_I
            Me.dcNumIns_RO_I = New DataColumn("NumIns_RO_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RO_I)
            'dcNumIns_RO_II
            Me.dcNumIns_RO_II = New DataColumn("NumIns_RO_II", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RO_II)
            'dcNumIns_RP
            Me.dcNumIns_RP = New DataColumn("NumIns_RP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RP)
            'dcNumIns_RV_I
            Me.dcNumIns_RV_I = New DataColumn("NumIns_RV_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RV_I)
            'dcNumIns_RW
            Me.dcNumIns_RW = New DataColumn("NumIns_RW", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RW)
            'dcDicErrRedditi
            Me.dcDicErrRedditi = New DataColumn("DicErrRedditi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DicErrRedditi and DicErrStudi are independent single-character flags.
            Me.dcDicErrRedditi.MaxLength = 1
            Columns.Add(Me.dcDicErrRedditi)
            'dcDicErrStudi
            Me.dcDicErrStudi = New DataColumn("DicErrStudi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDicErrStudi.MaxLength = 1
            Columns.Add(Me.dcDicErrStudi)
            'dcDatVarRERFRG
            Me.dcDatVarRERFRG = New DataColumn("DatVarRERFRG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVarRERFRG and OraVarRERFRG form a date and time pair of 8 and 6 characters with
            ' no operator column.
            Me.dcDatVarRERFRG.MaxLength = 8
            Columns.Add(Me.dcDatVarRERFRG)
            'dcOraVarRERFRG
            Me.dcOraVarRERFRG = New DataColumn("OraVarRERFRG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarRERFRG.MaxLength = 6
            Columns.Add(Me.dcOraVarRERFRG)
            'dcDatVarGer
            Me.dcDatVarGer = New DataColumn("DatVarGer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarGer.MaxLength = 8
            Columns.Add(Me.dcDatVarGer)
            'dcOraVarGer
            Me.dcOraVarGer = New DataColumn("OraVarGer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarGer.MaxLength = 6
            Columns.Add(Me.dcOraVarGer)
            'dcLasStaUni
            Me.dcLasStaUni = New DataColumn("LasStaUni", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasStaUni.MaxLength = 1
            ' LasStaUni is a single character, added apart from the other Las columns.
            Columns.Add(Me.dcLasStaUni)
            'dcRicalcola750
            Me.dcRicalcola750 = New DataColumn("Ricalcola750", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRicalcola750.MaxLength = 1
            ' Ricalcola750 holds a single character.
            Columns.Add(Me.dcRicalcola750)
            'dcForzatura_Irap
            Me.dcForzatura_Irap = New DataColumn("Forzatura_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' Forzatura_Irap is Int16 like Forzatura, with the same range of -32768 to 32767.
            Columns.Add(Me.dcForzatura_Irap)
            'dcSituazPart_IRAP
            Me.dcSituazPart_IRAP = New DataColumn("SituazPart_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSituazPart_IRAP.MaxLength = 2
            Columns.Add(Me.dcSituazPart_IRAP)
            'dcCompIP_F
            Me.dcCompIP_F = New DataColumn("CompIP_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' CompIP_F, CompIR_F and CompIS_F stand in for Irap in the Comp_F group.
            Me.dcCompIP_F.MaxLength = 1
            Columns.Add(Me.dcCompIP_F)
            'dcCompIR_F
            Me.dcCompIR_F = New DataColumn("CompIR_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompIR_F.MaxLength = 1
            Columns.Add(Me.dcCompIR_F)
            'dcCompIS_F
            Me.dcCompIS_F = New DataColumn("CompIS_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompIS_F.MaxLength = 1
            Columns.Add(Me.dcCompIS_F)
            'dcLasIrapBase
            Me.dcLasIrapBase = New DataColumn("LasIrapBase", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' LasIrapBase, LasIrapIP, LasIrapIR and LasIrapIS are separate from LasBase and from
            ' the other Las columns.
            Me.dcLasIrapBase.MaxLength = 1
            Columns.Add(Me.dcLasIrapBase)
            'dcLasIrapIP
            Me.dcLasIrapIP = New DataColumn("LasIrapIP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasIrapIP.MaxLength = 1
            Columns.Add(Me.dcLasIrapIP)
            'dcLasIrapIR
            Me.dcLasIrapIR = New DataColumn("LasIrapIR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasIrapIR.MaxLength = 1
            Columns.Add(Me.dcLasIrapIR)
            'dcLasIrapIS
            Me.dcLasIrapIS = New DataColumn("LasIrapIS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasIrapIS.MaxLength = 1
            Columns.Add(Me.dcLasIrapIS)
            'dcNum_Irap
            Me.dcNum_Irap = New DataColumn("Num_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' The IRAP counts use a Num_ prefix with an underscore, unlike the Num counts above.
            Columns.Add(Me.dcNum_Irap)
            'dcNum_Irap_SezV
            Me.dcNum_Irap_SezV = New DataColumn("Num_Irap_SezV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNum_Irap_SezV)
            'dcNum_IrapIR
            Me.dcNum_IrapIR = New DataColumn("Num_IrapIR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNum_IrapIR)
            'dcNum_IrapIS
            Me.dcNum_IrapIS = New DataColumn("Num_IrapIS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNum_IrapIS)
            'dcBlackOut
            Me.dcBlackOut = New DataColumn("BlackOut", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBlackOut.MaxLength = 1
            ' BlackOut holds a single character.
            Columns.Add(Me.dcBlackOut)
            'dcDatVarF24
            Me.dcDatVarF24 = New DataColumn("DatVarF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarF24.MaxLength = 8
            ' DatVarF24 and OraVarF24 are a different pair from Var_DataF24 and Var_OraF24 further
            ' down. Both pairs exist, so the names must not be mixed up.
            Columns.Add(Me.dcDatVarF24)
            'dcOraVarF24
            Me.dcOraVarF24 = New DataColumn("OraVarF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarF24.MaxLength = 6
            Columns.Add(Me.dcOraVarF24)
            'dcChkLst_LettYes
            Me.dcChkLst_LettYes = New DataColumn("ChkLst_LettYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Each checklist item uses three separate one-character columns: Yes, No and UnNec.
            ' Nothing in this table stops more than one of the three from being set, or all three
            ' from staying DBNull.
            Me.dcChkLst_LettYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettYes)
            'dcChkLst_LettNo
            Me.dcChkLst_LettNo = New DataColumn("ChkLst_LettNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettNo)
            'dcChkLst_LettUnNec
            Me.dcChkLst_LettUnNec = New DataColumn("ChkLst_LettUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettUnNec)
            'dcChkLst_DocYes
            Me.dcChkLst_DocYes = New DataColumn("ChkLst_DocYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_DocYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_DocYes)
            'dcChkLst_DocNo
            Me.dcChkLst_DocNo = New DataColumn("ChkLst_DocNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_DocNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_DocNo)
            'dcChkLst_DocUnNec
            Me.dcChkLst_DocUnNec = New DataColumn("ChkLst_DocUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_DocUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_DocUnNec)
            'dcChkLst_ConvYes
            Me.dcChkLst_ConvYes = New DataColumn("ChkLst_ConvYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ConvYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ConvYes)
            'dcChkLst_ConvNo
            Me.dcChkLst_ConvNo = New DataColumn("ChkLst_ConvNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ConvNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ConvNo)
            'dcChkLst_ConvUnNec
            Me.dcChkLst_ConvUnNec = New DataColumn("ChkLst_ConvUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ConvUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_ConvUnNec)
            'dcChkLst_AnagYes
            Me.dcChkLst_AnagYes = New DataColumn("ChkLst_AnagYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AnagYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_AnagYes)
            'dcChkLst_AnagNo
            Me.dcChkLst_AnagNo = New DataColumn("ChkLst_AnagNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AnagNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_AnagNo)
            'dcChkLst_AnagUnNec
            Me.dcChkLst_AnagUnNec = New DataColumn("ChkLst_AnagUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AnagUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_AnagUnNec)
            'dcChkLst_RappYes
            Me.dcChkLst_RappYes = New DataColumn("ChkLst_RappYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RappYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_RappYes)
            'dcChkLst_RappNo
            Me.dcChkLst_RappNo = New DataColumn("ChkLst_RappNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RappNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_RappNo)
            'dcChkLst_RappUnNec
            Me.dcChkLst_RappUnNec = New DataColumn("ChkLst_RappUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RappUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_RappUnNec)
            'dcChkLst_AmmYes
            Me.dcChkLst_AmmYes = New DataColumn("ChkLst_AmmYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AmmYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_AmmYes)
            'dcChkLst_AmmNo
            Me.dcChkLst_AmmNo = New DataColumn("ChkLst_AmmNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AmmNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_AmmNo)
            'dcChkLst_AmmUnNec
            Me.dcChkLst_AmmUnNec = New DataColumn("ChkLst_AmmUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AmmUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_AmmUnNec)
            'dcChkLst_SociYes
            Me.dcChkLst_SociYes = New DataColumn("ChkLst_SociYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_SociYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_SociYes)
            'dcChkLst_SociNo
            Me.dcChkLst_SociNo = New DataColumn("ChkLst_SociNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_SociNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_SociNo)
            'dcChkLst_SociUnNec
            Me.dcChkLst_SociUnNec = New DataColumn("ChkLst_SociUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_SociUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_SociUnNec)
            'dcChkLst_PartYes
            Me.dcChkLst_PartYes = New DataColumn("ChkLst_PartYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PartYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_PartYes)
            'dcChkLst_PartNo
            Me.dcChkLst_PartNo = New DataColumn("ChkLst_PartNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PartNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_PartNo)
            'dcChkLst_PartUnNec
            Me.dcChkLst_PartUnNec = New DataColumn("ChkLst_PartUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PartUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_PartUnNec)
            'dcChkLst_TraDaF24Yes
            Me.dcChkLst_TraDaF24Yes = New DataColumn("ChkLst_TraDaF24Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraDaF24Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraDaF24Yes)
            'dcChkLst_TraDaF24No
            Me.dcChkLst_TraDaF24No = New DataColumn("ChkLst_TraDaF24No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraDaF24No.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraDaF24No)
            'dcChkLst_TraDaF24UnNec
            Me.dcChkLst_TraDaF24UnNec = New DataColumn("ChkLst_TraDaF24UnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraDaF24UnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraDaF24UnNec)
            'dcChkLst_GetImmoYes
            Me.dcChkLst_GetImmoYes = New DataColumn("ChkLst_GetImmoYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_GetImmoYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_GetImmoYes)
            'dcChkLst_GetImmoNo
            Me.dcChkLst_GetImmoNo = New DataColumn("ChkLst_GetImmoNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_GetImmoNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_GetImmoNo)
            'dcChkLst_GetImmoUnNec
            Me.dcChkLst_GetImmoUnNec = New DataColumn("ChkLst_GetImmoUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_GetImmoUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_GetImmoUnNec)
            'dcChkLst_TraIvaYes
            Me.dcChkLst_TraIvaYes = New DataColumn("ChkLst_TraIvaYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraIvaYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraIvaYes)
            'dcChkLst_TraIvaNo
            Me.dcChkLst_TraIvaNo = New DataColumn("ChkLst_TraIvaNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraIvaNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraIvaNo)
            'dcChkLst_TraIvaUnNec
            Me.dcChkLst_TraIvaUnNec = New DataColumn("ChkLst_TraIvaUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraIvaUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraIvaUnNec)
            'dcChkLst_TraImpYes
            Me.dcChkLst_TraImpYes = New DataColumn("ChkLst_TraImpYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraImpYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraImpYes)
            'dcChkLst_TraImpNo
            Me.dcChkLst_TraImpNo = New DataColumn("ChkLst_TraImpNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraImpNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraImpNo)
            'dcChkLst_TraImpUnNec
            Me.dcChkLst_TraImpUnNec = New DataColumn("ChkLst_TraImpUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraImpUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraImpUnNec)
            'dcChkLst_TraBilYes
            Me.dcChkLst_TraBilYes = New DataColumn("ChkLst_TraBilYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraBilYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraBilYes)
            'dcChkLst_TraBilNo
            Me.dcChkLst_TraBilNo = New DataColumn("ChkLst_TraBilNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraBilNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraBilNo)
            'dcChkLst_TraBilUnNec
            Me.dcChkLst_TraBilUnNec = New DataColumn("ChkLst_TraBilUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraBilUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraBilUnNec)
            'dcChkLst_TraContYes
            Me.dcChkLst_TraContYes = New DataColumn("ChkLst_TraContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraContYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraContYes)
            'dcChkLst_TraContNo
            Me.dcChkLst_TraContNo = New DataColumn("ChkLst_TraContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraContNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraContNo)
            'dcChkLst_TraContUnNec
            Me.dcChkLst_TraContUnNec = New DataColumn("ChkLst_TraContUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraContUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraContUnNec)
            'dcChkLst_PagheYes
            Me.dcChkLst_PagheYes = New DataColumn("ChkLst_PagheYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PagheYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_PagheYes)
            'dcChkLst_PagheNo
            Me.dcChkLst_PagheNo = New DataColumn("ChkLst_PagheNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PagheNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_PagheNo)
            'dcChkLst_PagheUnNec
            Me.dcChkLst_PagheUnNec = New DataColumn("ChkLst_PagheUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PagheUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_PagheUnNec)
            'dcChkLst_QuaRFRGYes
            Me.dcChkLst_QuaRFRGYes = New DataColumn("ChkLst_QuaRFRGYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_QuaRFRGYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_QuaRFRGYes)
            'dcChkLst_QuaRFRGNo
            Me.dcChkLst_QuaRFRGNo = New DataColumn("ChkLst_QuaRFRGNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_QuaRFRGNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_QuaRFRGNo)
            'dcChkLst_QuaRFRGUnNec
            Me.dcChkLst_QuaRFRGUnNec = New DataColumn("ChkLst_QuaRFRGUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_QuaRFRGUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_QuaRFRGUnNec)
            'dcChkLst_ISAYes
            Me.dcChkLst_ISAYes = New DataColumn("ChkLst_ISAYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ISAYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ISAYes)
            'dcChkLst_ISANo
            Me.dcChkLst_ISANo = New DataColumn("ChkLst_ISANo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ISANo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ISANo)
            'dcChkLst_ISAUnNec
            Me.dcChkLst_ISAUnNec = New DataColumn("ChkLst_ISAUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ISAUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_ISAUnNec)
            'dcChkLst_AnomYes
            Me.dcChkLst_AnomYes = New DataColumn("ChkLst_AnomYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AnomYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_AnomYes)
            'dcChkLst_AnomNo
            Me.dcChkLst_AnomNo = New DataColumn("ChkLst_AnomNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AnomNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_AnomNo)
            'dcChkLst_AnomUnNec
            Me.dcChkLst_AnomUnNec = New DataColumn("ChkLst_AnomUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AnomUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_AnomUnNec)
            'dcChkLst_CompYes
            Me.dcChkLst_CompYes = New DataColumn("ChkLst_CompYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CompYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_CompYes)
            'dcChkLst_CompNo
            Me.dcChkLst_CompNo = New DataColumn("ChkLst_CompNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CompNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_CompNo)
            'dcChkLst_CompUnNec
            Me.dcChkLst_CompUnNec = New DataColumn("ChkLst_CompUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CompUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_CompUnNec)
            'dcChkLst_TraInF24Yes
            Me.dcChkLst_TraInF24Yes = New DataColumn("ChkLst_TraInF24Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraInF24Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraInF24Yes)
            'dcChkLst_TraInF24No
            Me.dcChkLst_TraInF24No = New DataColumn("ChkLst_TraInF24No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraInF24No.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraInF24No)
            'dcChkLst_TraInF24UnNec
            Me.dcChkLst_TraInF24UnNec = New DataColumn("ChkLst_TraInF24UnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraInF24UnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraInF24UnNec)
            'dcChkLst_QuaVerYes
            Me.dcChkLst_QuaVerYes = New DataColumn("ChkLst_QuaVerYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_QuaVerYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_QuaVerYes)
            'dcChkLst_QuaVerNo
            Me.dcChkLst_QuaVerNo = New DataColumn("ChkLst_QuaVerNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_QuaVerNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_QuaVerNo)
            'dcChkLst_QuaVerUnNec
            Me.dcChkLst_QuaVerUnNec = New DataColumn("ChkLst_QuaVerUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_QuaVerUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_QuaVerUnNec)
            'dcChkLst_TraRH740Yes
            Me.dcChkLst_TraRH740Yes = New DataColumn("ChkLst_TraRH740Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraRH740Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraRH740Yes)
            'dcChkLst_TraRH740No
            Me.dcChkLst_TraRH740No = New DataColumn("ChkLst_TraRH740No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraRH740No.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraRH740No)
            'dcChkLst_TraRH740UnNec
            Me.dcChkLst_TraRH740UnNec = New DataColumn("ChkLst_TraRH740UnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraRH740UnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_TraRH740UnNec)
            'dcChkLst_StRipUtYes
            Me.dcChkLst_StRipUtYes = New DataColumn("ChkLst_StRipUtYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_StRipUtYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_StRipUtYes)
            'dcChkLst_StRipUtNo
            Me.dcChkLst_StRipUtNo = New DataColumn("ChkLst_StRipUtNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_StRipUtNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_StRipUtNo)
            'dcChkLst_StRipUtUnNec
            Me.dcChkLst_StRipUtUnNec = New DataColumn("ChkLst_StRipUtUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_StRipUtUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_StRipUtUnNec)
            'dcChkLst_ImpTelYes
            Me.dcChkLst_ImpTelYes = New DataColumn("ChkLst_ImpTelYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpTelYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpTelYes)
            'dcChkLst_ImpTelNo
            Me.dcChkLst_ImpTelNo = New DataColumn("ChkLst_ImpTelNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpTelNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpTelNo)
            'dcChkLst_ImpTelUnNec
            Me.dcChkLst_ImpTelUnNec = New DataColumn("ChkLst_ImpTelUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpTelUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpTelUnNec)
            'dcChkLst_ImpTel_IYes
            Me.dcChkLst_ImpTel_IYes = New DataColumn("ChkLst_ImpTel_IYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpTel_IYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpTel_IYes)
            'dcChkLst_ImpTel_INo
            Me.dcChkLst_ImpTel_INo = New DataColumn("ChkLst_ImpTel_INo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpTel_INo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpTel_INo)
            'dcChkLst_ImpTel_IUnNec
            Me.dcChkLst_ImpTel_IUnNec = New DataColumn("ChkLst_ImpTel_IUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpTel_IUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpTel_IUnNec)
            'dcChkLst_LettSalYes
            Me.dcChkLst_LettSalYes = New DataColumn("ChkLst_LettSalYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettSalYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettSalYes)
            'dcChkLst_LettSalNo
            Me.dcChkLst_LettSalNo = New DataColumn("ChkLst_LettSalNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettSalNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettSalNo)
            'dcChkLst_LettSalUnNec
            Me.dcChkLst_LettSalUnNec = New DataColumn("ChkLst_LettSalUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettSalUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettSalUnNec)
            'dcChkLst_LettAccYes
            Me.dcChkLst_LettAccYes = New DataColumn("ChkLst_LettAccYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettAccYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettAccYes)
            'dcChkLst_LettAccNo
            Me.dcChkLst_LettAccNo = New DataColumn("ChkLst_LettAccNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettAccNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettAccNo)
            'dcChkLst_LettAccUnNec
            Me.dcChkLst_LettAccUnNec = New DataColumn("ChkLst_LettAccUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LettAccUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_LettAccUnNec)
            'dcChkLst_AbLasYes
            Me.dcChkLst_AbLasYes = New DataColumn("ChkLst_AbLasYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AbLasYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_AbLasYes)
            'dcChkLst_AbLasNo
            Me.dcChkLst_AbLasNo = New DataColumn("ChkLst_AbLasNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AbLasNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_AbLasNo)
            'dcChkLst_AbLasUnNec
            Me.dcChkLst_AbLasUnNec = New DataColumn("ChkLst_AbLasUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_AbLasUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_AbLasUnNec)
            'dcDatVarFornTmp
            Me.dcDatVarFornTmp = New DataColumn("DatVarFornTmp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVarFornTmp and OraVarFornTmp come just before their FornTemp checklist triple,
            ' with widths 8 and 6.
            Me.dcDatVarFornTmp.MaxLength = 8
            Columns.Add(Me.dcDatVarFornTmp)
            'dcOraVarFornTmp
            Me.dcOraVarFornTmp = New DataColumn("OraVarFornTmp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarFornTmp.MaxLength = 6
            Columns.Add(Me.dcOraVarFornTmp)
            'dcChkLst_FornTempYes
            Me.dcChkLst_FornTempYes = New DataColumn("ChkLst_FornTempYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornTempYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornTempYes)
            'dcChkLst_FornTempNo
            Me.dcChkLst_FornTempNo = New DataColumn("ChkLst_FornTempNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornTempNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornTempNo)
            'dcChkLst_FornTempUnNec
            Me.dcChkLst_FornTempUnNec = New DataColumn("ChkLst_FornTempUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornTempUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornTempUnNec)
            'dcDatVarFTmp_IRP
            Me.dcDatVarFTmp_IRP = New DataColumn("DatVarFTmp_IRP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVarFTmp_IRP and OraVarFTmp_IRP are the IRAP-side pair for the FTmp checklist
            ' triple that follows.
            Me.dcDatVarFTmp_IRP.MaxLength = 8
            Columns.Add(Me.dcDatVarFTmp_IRP)
            'dcOraVarFTmp_IRP
            Me.dcOraVarFTmp_IRP = New DataColumn("OraVarFTmp_IRP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarFTmp_IRP.MaxLength = 6
            Columns.Add(Me.dcOraVarFTmp_IRP)
            'dcChkLst_FTmp_IRPYes
            Me.dcChkLst_FTmp_IRPYes = New DataColumn("ChkLst_FTmp_IRPYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FTmp_IRPYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_FTmp_IRPYes)
            'dcChkLst_FTmp_IRPNo
            Me.dcChkLst_FTmp_IRPNo = New DataColumn("ChkLst_FTmp_IRPNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FTmp_IRPNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_FTmp_IRPNo)
            'dcChkLst_FTmp_IRPUnNec
            Me.dcChkLst_FTmp_IRPUnNec = New DataColumn("ChkLst_FTmp_IRPUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FTmp_IRPUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_FTmp_IRPUnNec)
            'dcChkLst_FornYes
            Me.dcChkLst_FornYes = New DataColumn("ChkLst_FornYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornYes)
            'dcChkLst_FornNo
            Me.dcChkLst_FornNo = New DataColumn("ChkLst_FornNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornNo)
            'dcChkLst_FornUnNec
            Me.dcChkLst_FornUnNec = New DataColumn("ChkLst_FornUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornUnNec)
            'dcChkLst_FornIRAPYes
            Me.dcChkLst_FornIRAPYes = New DataColumn("ChkLst_FornIRAPYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornIRAPYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornIRAPYes)
            'dcChkLst_FornIRAPNo
            Me.dcChkLst_FornIRAPNo = New DataColumn("ChkLst_FornIRAPNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornIRAPNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornIRAPNo)
            'dcChkLst_FornIRAPUnNec
            Me.dcChkLst_FornIRAPUnNec = New DataColumn("ChkLst_FornIRAPUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_FornIRAPUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_FornIRAPUnNec)
            'dcChkLst_Altro01Cod
            Me.dcChkLst_Altro01Cod = New DataColumn("ChkLst_Altro01Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' There are ten free checklist slots, Altro01 to Altro10. Each has a 3-character code,
            ' a description, and Yes and No columns, but no UnNec. Names carry two-digit numbers,
            ' so building a name from a counter needs the leading zero: slot 3 is
            ' ChkLst_Altro03Cod.
            Me.dcChkLst_Altro01Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro01Cod)
            'dcChkLst_Altro01Dex
            Me.dcChkLst_Altro01Dex = New DataColumn("ChkLst_Altro01Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Each Altro description holds at most 100 characters, the widest text column in this
            ' table.
            Me.dcChkLst_Altro01Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro01Dex)
            'dcChkLst_Altro01Yes
            Me.dcChkLst_Altro01Yes = New DataColumn("ChkLst_Altro01Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro01Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro01Yes)
            'dcChkLst_Altro01No
            Me.dcChkLst_Altro01No = New DataColumn("ChkLst_Altro01No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro01No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro01No)
            'dcChkLst_Altro02Cod
            Me.dcChkLst_Altro02Cod = New DataColumn("ChkLst_Altro02Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro02Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro02Cod)
            'dcChkLst_Altro02Dex
            Me.dcChkLst_Altro02Dex = New DataColumn("ChkLst_Altro02Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro02Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro02Dex)
            'dcChkLst_Altro02Yes
            Me.dcChkLst_Altro02Yes = New DataColumn("ChkLst_Altro02Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro02Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro02Yes)
            'dcChkLst_Altro02No
            Me.dcChkLst_Altro02No = New DataColumn("ChkLst_Altro02No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro02No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro02No)
            'dcChkLst_Altro03Cod
            Me.dcChkLst_Altro03Cod = New DataColumn("ChkLst_Altro03Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro03Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro03Cod)
            'dcChkLst_Altro03Dex
            Me.dcChkLst_Altro03Dex = New DataColumn("ChkLst_Altro03Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro03Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro03Dex)
            'dcChkLst_Altro03Yes
            Me.dcChkLst_Altro03Yes = New DataColumn("ChkLst_Altro03Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro03Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro03Yes)
            'dcChkLst_Altro03No
            Me.dcChkLst_Altro03No = New DataColumn("ChkLst_Altro03No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro03No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro03No)
            'dcChkLst_Altro04Cod
            Me.dcChkLst_Altro04Cod = New DataColumn("ChkLst_Altro04Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro04Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro04Cod)
            'dcChkLst_Altro04Dex
            Me.dcChkLst_Altro04Dex = New DataColumn("ChkLst_Altro04Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro04Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro04Dex)
            'dcChkLst_Altro04Yes
            Me.dcChkLst_Altro04Yes = New DataColumn("ChkLst_Altro04Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro04Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro04Yes)
            'dcChkLst_Altro04No
            Me.dcChkLst_Altro04No = New DataColumn("ChkLst_Altro04No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro04No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro04No)
            'dcChkLst_Altro05Cod
            Me.dcChkLst_Altro05Cod = New DataColumn("ChkLst_Altro05Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro05Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro05Cod)
            'dcChkLst_Altro05Dex
            Me.dcChkLst_Altro05Dex = New DataColumn("ChkLst_Altro05Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro05Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro05Dex)
            'dcChkLst_Altro05Yes
            Me.dcChkLst_Altro05Yes = New DataColumn("ChkLst_Altro05Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro05Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro05Yes)
            'dcChkLst_Altro05No
            Me.dcChkLst_Altro05No = New DataColumn("ChkLst_Altro05No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro05No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro05No)
            'dcChkLst_Altro06Cod
            Me.dcChkLst_Altro06Cod = New DataColumn("ChkLst_Altro06Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro06Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro06Cod)
            'dcChkLst_Altro06Dex
            Me.dcChkLst_Altro06Dex = New DataColumn("ChkLst_Altro06Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro06Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro06Dex)
            'dcChkLst_Altro06Yes
            Me.dcChkLst_Altro06Yes = New DataColumn("ChkLst_Altro06Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro06Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro06Yes)
            'dcChkLst_Altro06No
            Me.dcChkLst_Altro06No = New DataColumn("ChkLst_Altro06No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro06No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro06No)
            'dcChkLst_Altro07Cod
            Me.dcChkLst_Altro07Cod = New DataColumn("ChkLst_Altro07Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro07Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro07Cod)
            'dcChkLst_Altro07Dex
            Me.dcChkLst_Altro07Dex = New DataColumn("ChkLst_Altro07Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro07Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro07Dex)
            'dcChkLst_Altro07Yes
            Me.dcChkLst_Altro07Yes = New DataColumn("ChkLst_Altro07Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro07Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro07Yes)
            'dcChkLst_Altro07No
            Me.dcChkLst_Altro07No = New DataColumn("ChkLst_Altro07No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro07No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro07No)
            'dcChkLst_Altro08Cod
            Me.dcChkLst_Altro08Cod = New DataColumn("ChkLst_Altro08Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro08Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro08Cod)
            'dcChkLst_Altro08Dex
            Me.dcChkLst_Altro08Dex = New DataColumn("ChkLst_Altro08Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro08Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro08Dex)
            'dcChkLst_Altro08Yes
            Me.dcChkLst_Altro08Yes = New DataColumn("ChkLst_Altro08Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro08Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro08Yes)
            'dcChkLst_Altro08No
            Me.dcChkLst_Altro08No = New DataColumn("ChkLst_Altro08No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro08No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro08No)
            'dcChkLst_Altro09Cod
            Me.dcChkLst_Altro09Cod = New DataColumn("ChkLst_Altro09Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro09Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro09Cod)
            'dcChkLst_Altro09Dex
            Me.dcChkLst_Altro09Dex = New DataColumn("ChkLst_Altro09Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro09Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro09Dex)
            'dcChkLst_Altro09Yes
            Me.dcChkLst_Altro09Yes = New DataColumn("ChkLst_Altro09Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro09Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro09Yes)
            'dcChkLst_Altro09No
            Me.dcChkLst_Altro09No = New DataColumn("ChkLst_Altro09No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro09No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro09No)
            'dcChkLst_Altro10Cod
            Me.dcChkLst_Altro10Cod = New DataColumn("ChkLst_Altro10Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro10Cod.MaxLength = 3
            Columns.Add(Me.dcChkLst_Altro10Cod)
            'dcChkLst_Altro10Dex
            Me.dcChkLst_Altro10Dex = New DataColumn("ChkLst_Altro10Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro10Dex.MaxLength = 100
            Columns.Add(Me.dcChkLst_Altro10Dex)
            'dcChkLst_Altro10Yes
            Me.dcChkLst_Altro10Yes = New DataColumn("ChkLst_Altro10Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro10Yes.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro10Yes)
            'dcChkLst_Altro10No
            Me.dcChkLst_Altro10No = New DataColumn("ChkLst_Altro10No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_Altro10No.MaxLength = 1
            Columns.Add(Me.dcChkLst_Altro10No)
            'dcProvConv
            Me.dcProvConv = New DataColumn("ProvConv", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' ProvConv is Int16.
            Columns.Add(Me.dcProvConv)
            'dcDatVarConv
            Me.dcDatVarConv = New DataColumn("DatVarConv", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVarConv and OraVarConv form an 8 and 6 character pair, as do DatVarOmn and
            ' OraVarOmn after them.
            Me.dcDatVarConv.MaxLength = 8
            Columns.Add(Me.dcDatVarConv)
            'dcOraVarConv
            Me.dcOraVarConv = New DataColumn("OraVarConv", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarConv.MaxLength = 6
            Columns.Add(Me.dcOraVarConv)
            'dcDatVarOmn
            Me.dcDatVarOmn = New DataColumn("DatVarOmn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarOmn.MaxLength = 8
            Columns.Add(Me.dcDatVarOmn)
            'dcOraVarOmn
            Me.dcOraVarOmn = New DataColumn("OraVarOmn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarOmn.MaxLength = 6
            Columns.Add(Me.dcOraVarOmn)
            'dcVar_DataF24
            Me.dcVar_DataF24 = New DataColumn("Var_DataF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Var_DataF24 and Var_OraF24 follow the Var_ naming, unlike DatVarF24 and OraVarF24
            ' above. The two pairs are separate columns.
            Me.dcVar_DataF24.MaxLength = 8
            Columns.Add(Me.dcVar_DataF24)
            'dcVar_OraF24
            Me.dcVar_OraF24 = New DataColumn("Var_OraF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraF24.MaxLength = 6
            Columns.Add(Me.dcVar_OraF24)
            'dcNoTrasfDaF24
            Me.dcNoTrasfDaF24 = New DataColumn("NoTrasfDaF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNoTrasfDaF24.MaxLength = 1
            ' NoTrasfDaF24 and TrasfDaF24Avvenuto are separate flags. Nothing in this table keeps
            ' them consistent with each other.
            Columns.Add(Me.dcNoTrasfDaF24)
            'dcTrasfDaF24Avvenuto
            Me.dcTrasfDaF24Avvenuto = New DataColumn("TrasfDaF24Avvenuto", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTrasfDaF24Avvenuto.MaxLength = 1
            Columns.Add(Me.dcTrasfDaF24Avvenuto)
            'dcDatVarTraIva
            Me.dcDatVarTraIva = New DataColumn("DatVarTraIva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVarTraIva, Var_DataImp, Var_DataBil, Var_DataContab, DatVarPaghe and
            ' DatVarTraRH740 each pair with a 6-character time column. Their naming switches
            ' between the DatVar and Var_Data patterns.
            Me.dcDatVarTraIva.MaxLength = 8
            Columns.Add(Me.dcDatVarTraIva)
            'dcOraVarTraIva
            Me.dcOraVarTraIva = New DataColumn("OraVarTraIva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarTraIva.MaxLength = 6
            Columns.Add(Me.dcOraVarTraIva)
            'dcVar_DataImp
            Me.dcVar_DataImp = New DataColumn("Var_DataImp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_DataImp.MaxLength = 8
            Columns.Add(Me.dcVar_DataImp)
            'dcVar_OraImp
            Me.dcVar_OraImp = New DataColumn("Var_OraImp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraImp.MaxLength = 6
            Columns.Add(Me.dcVar_OraImp)
            'dcVar_DataBil
            Me.dcVar_DataBil = New DataColumn("Var_DataBil", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_DataBil.MaxLength = 8
            Columns.Add(Me.dcVar_DataBil)
            'dcVar_OraBil
            Me.dcVar_OraBil = New DataColumn("Var_OraBil", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraBil.MaxLength = 6
            Columns.Add(Me.dcVar_OraBil)
            'dcVar_DataContab
            Me.dcVar_DataContab = New DataColumn("Var_DataContab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_DataContab.MaxLength = 8
            Columns.Add(Me.dcVar_DataContab)
            'dcVar_OraContab
            Me.dcVar_OraContab = New DataColumn("Var_OraContab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraContab.MaxLength = 6
            Columns.Add(Me.dcVar_OraContab)
            'dcDatVarPaghe
            Me.dcDatVarPaghe = New DataColumn("DatVarPaghe", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarPaghe.MaxLength = 8
            Columns.Add(Me.dcDatVarPaghe)
            'dcOraVarPaghe
            Me.dcOraVarPaghe = New DataColumn("OraVarPaghe", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarPaghe.MaxLength = 6
            Columns.Add(Me.dcOraVarPaghe)
            'dcDatVarTraRH740
            Me.dcDatVarTraRH740 = New DataColumn("DatVarTraRH740", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarTraRH740.MaxLength = 8
            Columns.Add(Me.dcDatVarTraRH740)
            'dcOraVarTraRH740
            Me.dcOraVarTraRH740 = New DataColumn("OraVarTraRH740", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarTraRH740.MaxLength = 6
            Columns.Add(Me.dcOraVarTraRH740)
            'dcPeriodoUtDal
            Me.dcPeriodoUtDal = New DataColumn("PeriodoUtDal", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPeriodoUtDal.MaxLength = 6
            ' PeriodoUtDal and PeriodoUtAl hold at most 6 characters each, narrower than the
            ' 8-character date columns.
            Columns.Add(Me.dcPeriodoUtDal)
            'dcPeriodoUtAl
            Me.dcPeriodoUtAl = New DataColumn("PeriodoUtAl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPeriodoUtAl.MaxLength = 6
            Columns.Add(Me.dcPeriodoUtAl)
            'dcConsideraVersato
            Me.dcConsideraVersato = New DataColumn("ConsideraVersato", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' ConsideraVersato is Int16.
            Columns.Add(Me.dcConsideraVersato)
            'dcAssenzaStudiCompF
            Me.dcAssenzaStudiCompF = New DataColumn("AssenzaStudiCompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAssenzaStudiCompF.MaxLength = 1
            ' AssenzaStudiCompF and AssenzaStudiCompG are distinct from NoStudiCompF and
            ' NoStudiCompG, added much further down in the order G, then F.
            Columns.Add(Me.dcAssenzaStudiCompF)
            'dcAssenzaStudiCompG
            Me.dcAssenzaStudiCompG = New DataColumn("AssenzaStudiCompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAssenzaStudiCompG.MaxLength = 1
            Columns.Add(Me.dcAssenzaStudiCompG)
            'dcInvioAltreCom
            Me.dcInvioAltreCom = New DataColumn("InvioAltreCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcInvioAltreCom.MaxLength = 1
            ' InvioAltreCom and RicezAltreCom are the non-IRAP twins of the _IRAP pair added much
            ' higher up.
            Columns.Add(Me.dcInvioAltreCom)
            'dcRicezAltreCom
            Me.dcRicezAltreCom = New DataColumn("RicezAltreCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRicezAltreCom.MaxLength = 1
            Columns.Add(Me.dcRicezAltreCom)
            'dcChkLst_TraImpCalc
            Me.dcChkLst_TraImpCalc = New DataColumn("ChkLst_TraImpCalc", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' ChkLst_TraImpCalc is Int16, unlike the one-character checklist columns around it.
            Columns.Add(Me.dcChkLst_TraImpCalc)
            'dcCodFisInt
            Me.dcCodFisInt = New DataColumn("CodFisInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisInt.MaxLength = 16
            ' CodFisInt holds at most 16 characters.
            Columns.Add(Me.dcCodFisInt)
            'dcCognomeInt
            Me.dcCognomeInt = New DataColumn("CognomeInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognomeInt.MaxLength = 60
            ' CognomeInt holds up to 60 characters and NomeInt up to 20. Longer names are rejected
            ' when set, not shortened.
            Columns.Add(Me.dcCognomeInt)
            'dcNomeInt
            Me.dcNomeInt = New DataColumn("NomeInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeInt.MaxLength = 20
            Columns.Add(Me.dcNomeInt)
            'dcFirmaInt
            Me.dcFirmaInt = New DataColumn("FirmaInt", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' FirmaInt is Int16, not a one-character flag.
            Columns.Add(Me.dcFirmaInt)
            'dcTitoloInt
            Me.dcTitoloInt = New DataColumn("TitoloInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTitoloInt.MaxLength = 8
            ' TitoloInt holds at most 8 characters.
            Columns.Add(Me.dcTitoloInt)
            'dcCodFisInt_IRAP
            Me.dcCodFisInt_IRAP = New DataColumn("CodFisInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisInt_IRAP.MaxLength = 16
            ' The IRAP intermediary columns use the same widths and types as the ones above: 16,
            ' 60 and 20 characters, Int16, then 8 characters.
            Columns.Add(Me.dcCodFisInt_IRAP)
            'dcCognomeInt_IRAP
            Me.dcCognomeInt_IRAP = New DataColumn("CognomeInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCognomeInt_IRAP.MaxLength = 60
            Columns.Add(Me.dcCognomeInt_IRAP)
            'dcNomeInt_IRAP
            Me.dcNomeInt_IRAP = New DataColumn("NomeInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeInt_IRAP.MaxLength = 20
            Columns.Add(Me.dcNomeInt_IRAP)
            'dcFirmaInt_IRAP
            Me.dcFirmaInt_IRAP = New DataColumn("FirmaInt_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcFirmaInt_IRAP)
            'dcTitoloInt_IRAP
            Me.dcTitoloInt_IRAP = New DataColumn("TitoloInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTitoloInt_IRAP.MaxLength = 8
            Columns.Add(Me.dcTitoloInt_IRAP)
            'dcNumS_StartUp
            Me.dcNumS_StartUp = New DataColumn("NumS_StartUp", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumS_StartUp, NumS_ZFU and NumS_ZES are Int16 counts added apart from the other
            ' NumS_ columns.
            Columns.Add(Me.dcNumS_StartUp)
            'dcNumS_ZFU
            Me.dcNumS_ZFU = New DataColumn("NumS_ZFU", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_ZFU)
            'dcNumS_ZES
            Me.dcNumS_ZES = New DataColumn("NumS_ZES", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_ZES)
            'dcImpTelem
            Me.dcImpTelem = New DataColumn("ImpTelem", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcImpTelem.MaxLength = 1
            ' ImpTelem holds a single character.
            Columns.Add(Me.dcImpTelem)
            'dcDichStudiChiusa
            Me.dcDichStudiChiusa = New DataColumn("DichStudiChiusa", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDichStudiChiusa.MaxLength = 1
            ' DichStudiChiusa, DichStudiAnamalia and DichStudiStampata are independent
            ' single-character flags.
            Columns.Add(Me.dcDichStudiChiusa)
            'dcDichStudiAnamalia
            Me.dcDichStudiAnamalia = New DataColumn("DichStudiAnamalia", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDichStudiAnamalia.MaxLength = 1
            Columns.Add(Me.dcDichStudiAnamalia)
            'dcDichStudiStampata
            Me.dcDichStudiStampata = New DataColumn("DichStudiStampata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDichStudiStampata.MaxLength = 1
            Columns.Add(Me.dcDichStudiStampata)
            'dcOld_CompTR
            Me.dcOld_CompTR = New DataColumn("Old_CompTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompTR.MaxLength = 1
            ' Old_CompTR is added here, far from the rest of the Old_Comp columns. Bridator ordinal
            ' does not follow Old_CompH, so look it up by name.
            Columns.Add(Me.dcOld_CompTR)
            'dcCalcolo_FRedditi
            Me.dcCalcolo_FRedditi = New DataColumn("Calcolo_FRedditi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' Calcolo_FRedditi and Calcolo_FIrap are Int16.
            Columns.Add(Me.dcCalcolo_FRedditi)
            'dcCalcolo_FIrap
            Me.dcCalcolo_FIrap = New DataColumn("Calcolo_FIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcCalcolo_FIrap)
            'dcNumOPSezI
            Me.dcNumOPSezI = New DataColumn("NumOPSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumOPSezI is separate from NumOP.
            Columns.Add(Me.dcNumOPSezI)
            'dcStaSoloCol
            Me.dcStaSoloCol = New DataColumn("StaSoloCol", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' StaSoloCol is Int16.
            Columns.Add(Me.dcStaSoloCol)
            'dcDicCompilata
            Me.dcDicCompilata = New DataColumn("DicCompilata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDicCompilata.MaxLength = 1
            ' DicCompilata and DicCompilata_Irap are separate single-character flags.
            Columns.Add(Me.dcDicCompilata)
            'dcDicCompilata_Irap
            Me.dcDicCompilata_Irap = New DataColumn("DicCompilata_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDicCompilata_Irap.MaxLength = 1
            Columns.Add(Me.dcDicCompilata_Irap)
            'dcDatPresDichIntRed
            Me.dcDatPresDichIntRed = New DataColumn("DatPresDichIntRed", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatPresDichIntRed.MaxLength = 8
            ' DatPresDichIntRed holds at most 8 characters.
            Columns.Add(Me.dcDatPresDichIntRed)
            'dcStabOrg
            Me.dcStabOrg = New DataColumn("StabOrg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcStabOrg.MaxLength = 1
            ' StabOrg holds a single character.
            Columns.Add(Me.dcStabOrg)
            'dcNumModSocAgr
            Me.dcNumModSocAgr = New DataColumn("NumModSocAgr", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumModSocAgr is Int16.
            Columns.Add(Me.dcNumModSocAgr)
            'dcNumIns_RH
            Me.dcNumIns_RH = New DataColumn("NumIns_RH", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' NumIns_RH and NumIns_RL are Int64, like the other NumIns columns.
            Columns.Add(Me.dcNumIns_RH)
            'dcNumIns_RL
            Me.dcNumIns_RL = New DataColumn("NumIns_RL", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RL)
            'dcNumIns_RMSezI
            Me.dcNumIns_RMSezI = New DataColumn("NumIns_RMSezI", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' NumIns_RMSezI to NumIns_RMSezVII include VI, which the Int16 NumMSez counts do not.
            Columns.Add(Me.dcNumIns_RMSezI)
            'dcNumIns_RMSezII
            Me.dcNumIns_RMSezII = New DataColumn("NumIns_RMSezII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RMSezII)
            'dcNumIns_RMSezIII
            Me.dcNumIns_RMSezIII = New DataColumn("NumIns_RMSezIII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RMSezIII)
            'dcNumIns_RMSezIV
            Me.dcNumIns_RMSezIV = New DataColumn("NumIns_RMSezIV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RMSezIV)
            'dcNumIns_RMSezV
            Me.dcNumIns_RMSezV = New DataColumn("NumIns_RMSezV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RMSezV)
            'dcNumIns_RMSezVI
            Me.dcNumIns_RMSezVI = New DataColumn("NumIns_RMSezVI", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RMSezVI)
            'dcNumIns_RMSezVII
            Me.dcNumIns_RMSezVII = New DataColumn("NumIns_RMSezVII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumIns_RMSezVII)
            'dcNumX
            Me.dcNumX = New DataColumn("NumX", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumX, NumRighiXSezII and NumRighiXSezIV are Int16 counts.
            Columns.Add(Me.dcNumX)
            'dcNumRighiXSezII
            Me.dcNumRighiXSezII = New DataColumn("NumRighiXSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumRighiXSezII)
            'dcNumRighiXSezIV
            Me.dcNumRighiXSezIV = New DataColumn("NumRighiXSezIV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumRighiXSezIV)
            'dcInfedele
            Me.dcInfedele = New DataColumn("Infedele", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' Infedele and Infedele_Irap are Int16.
            Columns.Add(Me.dcInfedele)
            'dcInfedele_Irap
            Me.dcInfedele_Irap = New DataColumn("Infedele_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcInfedele_Irap)
            'dcCollegamentoStudi
            Me.dcCollegamentoStudi = New DataColumn("CollegamentoStudi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCollegamentoStudi.MaxLength = 1
            ' CollegamentoStudi holds a single character.
            Columns.Add(Me.dcCollegamentoStudi)
            'dcNumRighiRACont
            Me.dcNumRighiRACont = New DataColumn("NumRighiRACont", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumRighiRACont and NumRighiRBCont are Int16.
            Columns.Add(Me.dcNumRighiRACont)
            'dcNumRighiRBCont
            Me.dcNumRighiRBCont = New DataColumn("NumRighiRBCont", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumRighiRBCont)
            'dcStatoMessaggiRedd
            Me.dcStatoMessaggiRedd = New DataColumn("StatoMessaggiRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' StatoMessaggiRedd and StatoMessaggiIrap are Int16. A further run of StatoMessaggi
            ' columns comes much further down.
            Columns.Add(Me.dcStatoMessaggiRedd)
            'dcStatoMessaggiIrap
            Me.dcStatoMessaggiIrap = New DataColumn("StatoMessaggiIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiIrap)
            'dcRichDirCam
            Me.dcRichDirCam = New DataColumn("RichDirCam", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichDirCam.MaxLength = 1
            ' RichDirCam, CompDirCam and Old_DirCam form one set. The old-value column is named
            ' Old_DirCam, without the Comp used by the other Old_ columns.
            Columns.Add(Me.dcRichDirCam)
            'dcCompDirCam
            Me.dcCompDirCam = New DataColumn("CompDirCam", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompDirCam.MaxLength = 1
            Columns.Add(Me.dcCompDirCam)
            'dcOld_DirCam
            Me.dcOld_DirCam = New DataColumn("Old_DirCam", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_DirCam.MaxLength = 1
            Columns.Add(Me.dcOld_DirCam)
            'dcChkLst_LibriContYes
            Me.dcChkLst_LibriContYes = New DataColumn("ChkLst_LibriContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' From LibriCont onward the checklist items have only Yes and No columns, with no
            ' UnNec. Code that treats every item as a triple finds no third column for these.
            Me.dcChkLst_LibriContYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_LibriContYes)
            'dcChkLst_LibriContNo
            Me.dcChkLst_LibriContNo = New DataColumn("ChkLst_LibriContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LibriContNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_LibriContNo)
            'dcChkLst_LibroGiorYes
            Me.dcChkLst_LibroGiorYes = New DataColumn("ChkLst_LibroGiorYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LibroGiorYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_LibroGiorYes)
            'dcChkLst_LibroGiorNo
            Me.dcChkLst_LibroGiorNo = New DataColumn("ChkLst_LibroGiorNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LibroGiorNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_LibroGiorNo)
            'dcChkLst_RegBeniYes
            Me.dcChkLst_RegBeniYes = New DataColumn("ChkLst_RegBeniYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RegBeniYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_RegBeniYes)
            'dcChkLst_RegBeniNo
            Me.dcChkLst_RegBeniNo = New DataColumn("ChkLst_RegBeniNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RegBeniNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_RegBeniNo)
            'dcChkLst_LibroInveYes
            Me.dcChkLst_LibroInveYes = New DataColumn("ChkLst_LibroInveYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LibroInveYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_LibroInveYes)
            'dcChkLst_LibroInveNo
            Me.dcChkLst_LibroInveNo = New DataColumn("ChkLst_LibroInveNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_LibroInveNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_LibroInveNo)
            'dcChkLst_ScritContYes
            Me.dcChkLst_ScritContYes = New DataColumn("ChkLst_ScritContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ScritContYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ScritContYes)
            'dcChkLst_ScritContNo
            Me.dcChkLst_ScritContNo = New DataColumn("ChkLst_ScritContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ScritContNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ScritContNo)
            'dcChkLst_RegScrittYes
            Me.dcChkLst_RegScrittYes = New DataColumn("ChkLst_RegScrittYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RegScrittYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_RegScrittYes)
            'dcChkLst_RegScrittNo
            Me.dcChkLst_RegScrittNo = New DataColumn("ChkLst_RegScrittNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RegScrittNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_RegScrittNo)
            'dcChkLst_DepBilYes
            Me.dcChkLst_DepBilYes = New DataColumn("ChkLst_DepBilYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_DepBilYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_DepBilYes)
            'dcChkLst_DepBilNo
            Me.dcChkLst_DepBilNo = New DataColumn("ChkLst_DepBilNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_DepBilNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_DepBilNo)
            'dcChkLst_UtileRFYes
            Me.dcChkLst_UtileRFYes = New DataColumn("ChkLst_UtileRFYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_UtileRFYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_UtileRFYes)
            'dcChkLst_UtileRFNo
            Me.dcChkLst_UtileRFNo = New DataColumn("ChkLst_UtileRFNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_UtileRFNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_UtileRFNo)
            'dcChkLst_RettFiscFYes
            Me.dcChkLst_RettFiscFYes = New DataColumn("ChkLst_RettFiscFYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RettFiscFYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_RettFiscFYes)
            'dcChkLst_RettFiscFNo
            Me.dcChkLst_RettFiscFNo = New DataColumn("ChkLst_RettFiscFNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RettFiscFNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_RettFiscFNo)
            'dcChkLst_RettFiscGYes
            Me.dcChkLst_RettFiscGYes = New DataColumn("ChkLst_RettFiscGYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RettFiscGYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_RettFiscGYes)
            'dcChkLst_RettFiscGNo
            Me.dcChkLst_RettFiscGNo = New DataColumn("ChkLst_RettFiscGNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RettFiscGNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_RettFiscGNo)
            'dcChkLst_CredEmergYes
            Me.dcChkLst_CredEmergYes = New DataColumn("ChkLst_CredEmergYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CredEmergYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_CredEmergYes)
            'dcChkLst_CredEmergNo
            Me.dcChkLst_CredEmergNo = New DataColumn("ChkLst_CredEmergNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CredEmergNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_CredEmergNo)
            'dcChkLst_CompAnnoYes
            Me.dcChkLst_CompAnnoYes = New DataColumn("ChkLst_CompAnnoYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CompAnnoYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_CompAnnoYes)
            'dcChkLst_CompAnnoNo
            Me.dcChkLst_CompAnnoNo = New DataColumn("ChkLst_CompAnnoNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CompAnnoNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_CompAnnoNo)
            'dcChkLst_ConF24SalYes
            Me.dcChkLst_ConF24SalYes = New DataColumn("ChkLst_ConF24SalYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ConF24SalYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ConF24SalYes)
            'dcChkLst_ConF24SalNo
            Me.dcChkLst_ConF24SalNo = New DataColumn("ChkLst_ConF24SalNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ConF24SalNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ConF24SalNo)
            'dcChkLst_ConF24AccYes
            Me.dcChkLst_ConF24AccYes = New DataColumn("ChkLst_ConF24AccYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ConF24AccYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ConF24AccYes)
            'dcChkLst_ConF24AccNo
            Me.dcChkLst_ConF24AccNo = New DataColumn("ChkLst_ConF24AccNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ConF24AccNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ConF24AccNo)
            'dcChkLst_RitenSubYes
            Me.dcChkLst_RitenSubYes = New DataColumn("ChkLst_RitenSubYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RitenSubYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_RitenSubYes)
            'dcChkLst_RitenSubNo
            Me.dcChkLst_RitenSubNo = New DataColumn("ChkLst_RitenSubNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_RitenSubNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_RitenSubNo)
            'dcChkLst_CreImpIndYes
            Me.dcChkLst_CreImpIndYes = New DataColumn("ChkLst_CreImpIndYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CreImpIndYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_CreImpIndYes)
            'dcChkLst_CreImpIndNo
            Me.dcChkLst_CreImpIndNo = New DataColumn("ChkLst_CreImpIndNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_CreImpIndNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_CreImpIndNo)
            'dcChkLst_PerdPregYes
            Me.dcChkLst_PerdPregYes = New DataColumn("ChkLst_PerdPregYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PerdPregYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_PerdPregYes)
            'dcChkLst_PerdPregNo
            Me.dcChkLst_PerdPregNo = New DataColumn("ChkLst_PerdPregNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_PerdPregNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_PerdPregNo)
            'dcChkLst_UtiPerPreYes
            Me.dcChkLst_UtiPerPreYes = New DataColumn("ChkLst_UtiPerPreYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_UtiPerPreYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_UtiPerPreYes)
            'dcChkLst_UtiPerPreNo
            Me.dcChkLst_UtiPerPreNo = New DataColumn("ChkLst_UtiPerPreNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_UtiPerPreNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_UtiPerPreNo)
            'dcChkLst_ContrPosYes
            Me.dcChkLst_ContrPosYes = New DataColumn("ChkLst_ContrPosYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ContrPosYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ContrPosYes)
            'dcChkLst_ContrPosNo
            Me.dcChkLst_ContrPosNo = New DataColumn("ChkLst_ContrPosNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ContrPosNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ContrPosNo)
            'dcChkLst_VistoConYes
            Me.dcChkLst_VistoConYes = New DataColumn("ChkLst_VistoConYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_VistoConYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_VistoConYes)
            'dcChkLst_VistoConNo
            Me.dcChkLst_VistoConNo = New DataColumn("ChkLst_VistoConNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_VistoConNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_VistoConNo)
            'dcDatChkLst_Redd
            Me.dcDatChkLst_Redd = New DataColumn("DatChkLst_Redd", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatChkLst_Redd.MaxLength = 8
            ' DatChkLst_Redd holds at most 8 characters.
            Columns.Add(Me.dcDatChkLst_Redd)
            'dcChkLstI_LibriContYes
            Me.dcChkLstI_LibriContYes = New DataColumn("ChkLstI_LibriContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The ChkLstI_ columns follow the ChkLst_ Yes/No items above, but the set is not a
            ' one-to-one copy. They add BilIrap, DedIrap and RettFiscI, and have no UtileRF,
            ' RettFiscF, RettFiscG, RitenSub, CreImpInd, PerdPreg or UtiPerPre.
            Me.dcChkLstI_LibriContYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_LibriContYes)
            'dcChkLstI_LibriContNo
            Me.dcChkLstI_LibriContNo = New DataColumn("ChkLstI_LibriContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_LibriContNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_LibriContNo)
            'dcChkLstI_LibroGiorYes
            Me.dcChkLstI_LibroGiorYes = New DataColumn("ChkLstI_LibroGiorYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_LibroGiorYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_LibroGiorYes)
            'dcChkLstI_LibroGiorNo
            Me.dcChkLstI_LibroGiorNo = New DataColumn("ChkLstI_LibroGiorNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_LibroGiorNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_LibroGiorNo)
            'dcChkLstI_RegBeniYes
            Me.dcChkLstI_RegBeniYes = New DataColumn("ChkLstI_RegBeniYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_RegBeniYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_RegBeniYes)
            'dcChkLstI_RegBeniNo
            Me.dcChkLstI_RegBeniNo = New DataColumn("ChkLstI_RegBeniNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_RegBeniNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_RegBeniNo)
            'dcChkLstI_LibroInveYes
            Me.dcChkLstI_LibroInveYes = New DataColumn("ChkLstI_LibroInveYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_LibroInveYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_LibroInveYes)
            'dcChkLstI_LibroInveNo
            Me.dcChkLstI_LibroInveNo = New DataColumn("ChkLstI_LibroInveNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_LibroInveNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_LibroInveNo)
            'dcChkLstI_ScritContYes
            Me.dcChkLstI_ScritContYes = New DataColumn("ChkLstI_ScritContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ScritContYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ScritContYes)
            'dcChkLstI_ScritContNo
            Me.dcChkLstI_ScritContNo = New DataColumn("ChkLstI_ScritContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ScritContNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ScritContNo)
            'dcChkLstI_RegScrittYes
            Me.dcChkLstI_RegScrittYes = New DataColumn("ChkLstI_RegScrittYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_RegScrittYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_RegScrittYes)
            'dcChkLstI_RegScrittNo
            Me.dcChkLstI_RegScrittNo = New DataColumn("ChkLstI_RegScrittNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_RegScrittNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_RegScrittNo)
            'dcChkLstI_DepBilYes
            Me.dcChkLstI_DepBilYes = New DataColumn("ChkLstI_DepBilYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_DepBilYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_DepBilYes)
            'dcChkLstI_DepBilNo
            Me.dcChkLstI_DepBilNo = New DataColumn("ChkLstI_DepBilNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_DepBilNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_DepBilNo)
            'dcChkLstI_BilIrapYes
            Me.dcChkLstI_BilIrapYes = New DataColumn("ChkLstI_BilIrapYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_BilIrapYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_BilIrapYes)
            'dcChkLstI_BilIrapNo
            Me.dcChkLstI_BilIrapNo = New DataColumn("ChkLstI_BilIrapNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_BilIrapNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_BilIrapNo)
            'dcChkLstI_DedIrapYes
            Me.dcChkLstI_DedIrapYes = New DataColumn("ChkLstI_DedIrapYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_DedIrapYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_DedIrapYes)
            'dcChkLstI_DedIrapNo
            Me.dcChkLstI_DedIrapNo = New DataColumn("ChkLstI_DedIrapNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_DedIrapNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_DedIrapNo)
            'dcChkLstI_RettFiscIYes
            Me.dcChkLstI_RettFiscIYes = New DataColumn("ChkLstI_RettFiscIYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_RettFiscIYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_RettFiscIYes)
            'dcChkLstI_RettFiscINo
            Me.dcChkLstI_RettFiscINo = New DataColumn("ChkLstI_RettFiscINo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_RettFiscINo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_RettFiscINo)
            'dcChkLstI_CredEmergYes
            Me.dcChkLstI_CredEmergYes = New DataColumn("ChkLstI_CredEmergYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_CredEmergYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_CredEmergYes)
            'dcChkLstI_CredEmergNo
            Me.dcChkLstI_CredEmergNo = New DataColumn("ChkLstI_CredEmergNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_CredEmergNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_CredEmergNo)
            'dcChkLstI_CompAnnoYes
            Me.dcChkLstI_CompAnnoYes = New DataColumn("ChkLstI_CompAnnoYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_CompAnnoYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_CompAnnoYes)
            'dcChkLstI_CompAnnoNo
            Me.dcChkLstI_CompAnnoNo = New DataColumn("ChkLstI_CompAnnoNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_CompAnnoNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_CompAnnoNo)
            'dcChkLstI_ConF24SalYes
            Me.dcChkLstI_ConF24SalYes = New DataColumn("ChkLstI_ConF24SalYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ConF24SalYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ConF24SalYes)
            'dcChkLstI_ConF24SalNo
            Me.dcChkLstI_ConF24SalNo = New DataColumn("ChkLstI_ConF24SalNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ConF24SalNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ConF24SalNo)
            'dcChkLstI_ConF24AccYes
            Me.dcChkLstI_ConF24AccYes = New DataColumn("ChkLstI_ConF24AccYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ConF24AccYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ConF24AccYes)
            'dcChkLstI_ConF24AccNo
            Me.dcChkLstI_ConF24AccNo = New DataColumn("ChkLstI_ConF24AccNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ConF24AccNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ConF24AccNo)
            'dcChkLstI_ContrPosYes
            Me.dcChkLstI_ContrPosYes = New DataColumn("ChkLstI_ContrPosYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ContrPosYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ContrPosYes)
            'dcChkLstI_ContrPosNo
            Me.dcChkLstI_ContrPosNo = New DataColumn("ChkLstI_ContrPosNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_ContrPosNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_ContrPosNo)
            'dcChkLstI_VistoConYes
            Me.dcChkLstI_VistoConYes = New DataColumn("ChkLstI_VistoConYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_VistoConYes.MaxLength = 1
            Columns.Add(Me.dcChkLstI_VistoConYes)
            'dcChkLstI_VistoConNo
            Me.dcChkLstI_VistoConNo = New DataColumn("ChkLstI_VistoConNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLstI_VistoConNo.MaxLength = 1
            Columns.Add(Me.dcChkLstI_VistoConNo)
            'dcDatChkLst_Irap
            Me.dcDatChkLst_Irap = New DataColumn("DatChkLst_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatChkLst_Irap.MaxLength = 8
            ' DatChkLst_Irap holds at most 8 characters, matching DatChkLst_Redd.
            Columns.Add(Me.dcDatChkLst_Irap)
            'dcNoStudiCompG
            Me.dcNoStudiCompG = New DataColumn("NoStudiCompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNoStudiCompG.MaxLength = 1
            ' NoStudiCompG is added before NoStudiCompF.
            Columns.Add(Me.dcNoStudiCompG)
            'dcNoStudiCompF
            Me.dcNoStudiCompF = New DataColumn("NoStudiCompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNoStudiCompF.MaxLength = 1
            Columns.Add(Me.dcNoStudiCompF)
            'dcOld_CompDI
            Me.dcOld_CompDI = New DataColumn("Old_CompDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompDI.MaxLength = 1
            ' Old_CompDI and Old_CompVO are added here, away from the other Old_Comp columns.
            Columns.Add(Me.dcOld_CompDI)
            'dcOld_CompVO
            Me.dcOld_CompVO = New DataColumn("Old_CompVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOld_CompVO.MaxLength = 1
            Columns.Add(Me.dcOld_CompVO)
            'dcProspVerifica
            Me.dcProspVerifica = New DataColumn("ProspVerifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProspVerifica.MaxLength = 1
            ' ProspVerifica, LasRiep and FromPCH4 are single characters.
            Columns.Add(Me.dcProspVerifica)
            'dcLasRiep
            Me.dcLasRiep = New DataColumn("LasRiep", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLasRiep.MaxLength = 1
            Columns.Add(Me.dcLasRiep)
            'dcFromPCH4
            Me.dcFromPCH4 = New DataColumn("FromPCH4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFromPCH4.MaxLength = 1
            Columns.Add(Me.dcFromPCH4)
            'dcPresTardiva
            Me.dcPresTardiva = New DataColumn("PresTardiva", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' PresTardiva and PresTardiva_Irap are Int16.
            Columns.Add(Me.dcPresTardiva)
            'dcPresTardiva_Irap
            Me.dcPresTardiva_Irap = New DataColumn("PresTardiva_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcPresTardiva_Irap)
            'dcDatVarRXdaF24
            Me.dcDatVarRXdaF24 = New DataColumn("DatVarRXdaF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarRXdaF24.MaxLength = 8
            ' DatVarRXdaF24 and OraVarRXdaF24 form an 8 and 6 character pair.
            Columns.Add(Me.dcDatVarRXdaF24)
            'dcOraVarRXdaF24
            Me.dcOraVarRXdaF24 = New DataColumn("OraVarRXdaF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarRXdaF24.MaxLength = 6
            Columns.Add(Me.dcOraVarRXdaF24)
            'dcNumS_RighiS45
            Me.dcNumS_RighiS45 = New DataColumn("NumS_RighiS45", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumS_RighiS45 is separate from NumS_RighiS45c15, added much further down.
            Columns.Add(Me.dcNumS_RighiS45)
            'dcFlagEsoneroVistoConf
            Me.dcFlagEsoneroVistoConf = New DataColumn("FlagEsoneroVistoConf", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' FlagEsoneroVistoConf is Int16, while EsoneroVistoConf higher up is a one-character
            ' string. They are separate columns of different types, and one value cannot be copied
            ' into the other without conversion.
            Columns.Add(Me.dcFlagEsoneroVistoConf)
            'dcStatoMessaggiIMP
            Me.dcStatoMessaggiIMP = New DataColumn("StatoMessaggiIMP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' Each StatoMessaggi column from here is an Int16 for one section. They all start as
            ' DBNull on a new row.
            Columns.Add(Me.dcStatoMessaggiIMP)
            'dcStatoMessaggiANA
            Me.dcStatoMessaggiANA = New DataColumn("StatoMessaggiANA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiANA)
            'dcStatoMessaggiAC
            Me.dcStatoMessaggiAC = New DataColumn("StatoMessaggiAC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiAC)
            'dcStatoMessaggiSOCNOOP
            Me.dcStatoMessaggiSOCNOOP = New DataColumn("StatoMessaggiSOCNOOP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiSOCNOOP)
            'dcStatoMessaggiRN
            Me.dcStatoMessaggiRN = New DataColumn("StatoMessaggiRN", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRN)
            'dcStatoMessaggiRE
            Me.dcStatoMessaggiRE = New DataColumn("StatoMessaggiRE", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRE)
            'dcStatoMessaggiRF
            Me.dcStatoMessaggiRF = New DataColumn("StatoMessaggiRF", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRF)
            'dcStatoMessaggiRG
            Me.dcStatoMessaggiRG = New DataColumn("StatoMessaggiRG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRG)
            'dcStatoMessaggiRJ
            Me.dcStatoMessaggiRJ = New DataColumn("StatoMessaggiRJ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRJ)
            'dcStatoMessaggiRU
            Me.dcStatoMessaggiRU = New DataColumn("StatoMessaggiRU", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRU)
            'dcStatoMessaggiRQ
            Me.dcStatoMessaggiRQ = New DataColumn("StatoMessaggiRQ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRQ)
            'dcStatoMessaggiRA
            Me.dcStatoMessaggiRA = New DataColumn("StatoMessaggiRA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRA)
            'dcStatoMessaggiRB
            Me.dcStatoMessaggiRB = New DataColumn("StatoMessaggiRB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRB)
            'dcStatoMessaggiRD
            Me.dcStatoMessaggiRD = New DataColumn("StatoMessaggiRD", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRD)
            'dcStatoMessaggiRT
            Me.dcStatoMessaggiRT = New DataColumn("StatoMessaggiRT", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRT)
            'dcStatoMessaggiFC
            Me.dcStatoMessaggiFC = New DataColumn("StatoMessaggiFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiFC)
            'dcStatoMessaggiDI
            Me.dcStatoMessaggiDI = New DataColumn("StatoMessaggiDI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiDI)
            'dcStatoMessaggiEC
            Me.dcStatoMessaggiEC = New DataColumn("StatoMessaggiEC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiEC)
            'dcStatoMessaggiRX
            Me.dcStatoMessaggiRX = New DataColumn("StatoMessaggiRX", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRX)
            'dcStatoMessaggiACC
            Me.dcStatoMessaggiACC = New DataColumn("StatoMessaggiACC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiACC)
            'dcStatoMessaggiDIRCAM
            Me.dcStatoMessaggiDIRCAM = New DataColumn("StatoMessaggiDIRCAM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiDIRCAM)
            'dcStatoMessaggiRH
            Me.dcStatoMessaggiRH = New DataColumn("StatoMessaggiRH", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRH)
            'dcStatoMessaggiIP
            Me.dcStatoMessaggiIP = New DataColumn("StatoMessaggiIP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiIP)
            'dcStatoMessaggiRP
            Me.dcStatoMessaggiRP = New DataColumn("StatoMessaggiRP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRP)
            'dcStatoMessaggiRV
            Me.dcStatoMessaggiRV = New DataColumn("StatoMessaggiRV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRV)
            'dcStatoMessaggiRV2
            Me.dcStatoMessaggiRV2 = New DataColumn("StatoMessaggiRV2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRV2)
            'dcStatoMessaggiTR
            Me.dcStatoMessaggiTR = New DataColumn("StatoMessaggiTR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiTR)
            'dcStatoMessaggiRL
            Me.dcStatoMessaggiRL = New DataColumn("StatoMessaggiRL", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRL)
            'dcStatoMessaggiRM
            Me.dcStatoMessaggiRM = New DataColumn("StatoMessaggiRM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRM)
            'dcStatoMessaggiRW
            Me.dcStatoMessaggiRW = New DataColumn("StatoMessaggiRW", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRW)
            'dcStatoMessaggiROII
            Me.dcStatoMessaggiROII = New DataColumn("StatoMessaggiROII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiROII)
            'dcStatoMessaggiRS
            Me.dcStatoMessaggiRS = New DataColumn("StatoMessaggiRS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiRS)
            'dcStatoMessaggiOP
            Me.dcStatoMessaggiOP = New DataColumn("StatoMessaggiOP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiOP)
            'dcFlagEsoneroVC_IRAP
            Me.dcFlagEsoneroVC_IRAP = New DataColumn("FlagEsoneroVC_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' FlagEsoneroVC_IRAP is Int16 and EsoneroVC_IRAP, added next, is a one-character
            ' string. As with the non-IRAP pair, they are distinct columns of different types.
            Columns.Add(Me.dcFlagEsoneroVC_IRAP)
            'dcEsoneroVC_IRAP
            Me.dcEsoneroVC_IRAP = New DataColumn("EsoneroVC_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEsoneroVC_IRAP.MaxLength = 1
            Columns.Add(Me.dcEsoneroVC_IRAP)
            'dcDatVarImpCaFi
            Me.dcDatVarImpCaFi = New DataColumn("DatVarImpCaFi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarImpCaFi.MaxLength = 8
            ' DatVarImpCaFi and OraVarImpCaFi come with the ImpCaFi checklist triple and the
            ' ImpCasFiscEseguito flag. Nothing here keeps the four in step.
            Columns.Add(Me.dcDatVarImpCaFi)
            'dcOraVarImpCaFi
            Me.dcOraVarImpCaFi = New DataColumn("OraVarImpCaFi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarImpCaFi.MaxLength = 6
            Columns.Add(Me.dcOraVarImpCaFi)
            'dcChkLst_ImpCaFiYes
            Me.dcChkLst_ImpCaFiYes = New DataColumn("ChkLst_ImpCaFiYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpCaFiYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpCaFiYes)
            'dcChkLst_ImpCaFiNo
            Me.dcChkLst_ImpCaFiNo = New DataColumn("ChkLst_ImpCaFiNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpCaFiNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpCaFiNo)
            'dcChkLst_ImpCaFiUnNec
            Me.dcChkLst_ImpCaFiUnNec = New DataColumn("ChkLst_ImpCaFiUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpCaFiUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpCaFiUnNec)
            'dcImpCasFiscEseguito
            Me.dcImpCasFiscEseguito = New DataColumn("ImpCasFiscEseguito", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcImpCasFiscEseguito.MaxLength = 1
            ' ImpCasFiscEseguito holds a single character.
            Columns.Add(Me.dcImpCasFiscEseguito)
            'dcCompIntCorr
            Me.dcCompIntCorr = New DataColumn("CompIntCorr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompIntCorr.MaxLength = 1
            ' CompIntCorr is added before RichIntCorr, the reverse of the Rich-then-Comp order
            ' used elsewhere. There are no Las or Old columns for IntCorr.
            Columns.Add(Me.dcCompIntCorr)
            'dcRichIntCorr
            Me.dcRichIntCorr = New DataColumn("RichIntCorr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichIntCorr.MaxLength = 1
            Columns.Add(Me.dcRichIntCorr)
            'dcStatoMessaggiINTCORR
            Me.dcStatoMessaggiINTCORR = New DataColumn("StatoMessaggiINTCORR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoMessaggiINTCORR)
            'dcDatVarAccRidPrev
            Me.dcDatVarAccRidPrev = New DataColumn("DatVarAccRidPrev", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarAccRidPrev.MaxLength = 8
            ' DatVarAccRidPrev and OraVarAccRidPrev form an 8 and 6 character pair.
            Columns.Add(Me.dcDatVarAccRidPrev)
            'dcOraVarAccRidPrev
            Me.dcOraVarAccRidPrev = New DataColumn("OraVarAccRidPrev", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarAccRidPrev.MaxLength = 6
            Columns.Add(Me.dcOraVarAccRidPrev)
            'dcNumS_RighiS490
            Me.dcNumS_RighiS490 = New DataColumn("NumS_RighiS490", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_RighiS490)
            'dcNumS_PatentBox
            Me.dcNumS_PatentBox = New DataColumn("NumS_PatentBox", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcNumS_PatentBox)
            'dcPresVistoSuperBonus
            Me.dcPresVistoSuperBonus = New DataColumn("PresVistoSuperBonus", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPresVistoSuperBonus.MaxLength = 1
            ' PresVistoSuperBonus holds a single character.
            Columns.Add(Me.dcPresVistoSuperBonus)
            'dcDataAcc
            Me.dcDataAcc = New DataColumn("DataAcc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataAcc.MaxLength = 8
            ' DataAcc and DataAcc_IRAP each hold at most 8 characters.
            Columns.Add(Me.dcDataAcc)
            'dcDataAcc_IRAP
            Me.dcDataAcc_IRAP = New DataColumn("DataAcc_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataAcc_IRAP.MaxLength = 8
            Columns.Add(Me.dcDataAcc_IRAP)
            'dcDatVarImpPDS
            Me.dcDatVarImpPDS = New DataColumn("DatVarImpPDS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarImpPDS.MaxLength = 8
            ' DatVarImpPDS and OraVarImpPDS come with the ImpPDS checklist triple and the
            ' ImpPDSEseguito flag.
            Columns.Add(Me.dcDatVarImpPDS)
            'dcOraVarImpPDS
            Me.dcOraVarImpPDS = New DataColumn("OraVarImpPDS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarImpPDS.MaxLength = 6
            Columns.Add(Me.dcOraVarImpPDS)
            'dcChkLst_ImpPDSYes
            Me.dcChkLst_ImpPDSYes = New DataColumn("ChkLst_ImpPDSYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpPDSYes.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpPDSYes)
            'dcChkLst_ImpPDSNo
            Me.dcChkLst_ImpPDSNo = New DataColumn("ChkLst_ImpPDSNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpPDSNo.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpPDSNo)
            'dcChkLst_ImpPDSUnNec
            Me.dcChkLst_ImpPDSUnNec = New DataColumn("ChkLst_ImpPDSUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_ImpPDSUnNec.MaxLength = 1
            Columns.Add(Me.dcChkLst_ImpPDSUnNec)
            'dcImpPDSEseguito
            Me.dcImpPDSEseguito = New DataColumn("ImpPDSEseguito", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcImpPDSEseguito.MaxLength = 1
            Columns.Add(Me.dcImpPDSEseguito)
            'dcNumS_RighiS45c15
            Me.dcNumS_RighiS45c15 = New DataColumn("NumS_RighiS45c15", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' NumS_RighiS45c15 is Int16 and separate from NumS_RighiS45.
            Columns.Add(Me.dcNumS_RighiS45c15)
            'dcStatoArchModRedd
            Me.dcStatoArchModRedd = New DataColumn("StatoArchModRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            ' StatoArchModRedd, StatoArchImpRedd and StatoArchProsp are Int16.
            Columns.Add(Me.dcStatoArchModRedd)
            'dcStatoArchImpRedd
            Me.dcStatoArchImpRedd = New DataColumn("StatoArchImpRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoArchImpRedd)
            'dcStatoArchProsp
            Me.dcStatoArchProsp = New DataColumn("StatoArchProsp", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(Me.dcStatoArchProsp)
            'dcDatVarArch
            Me.dcDatVarArch = New DataColumn("DatVarArch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarArch.MaxLength = 8
            ' DatVarArch, OraVarArch and SiglaOpArch repeat the 8, 6 and 10 stamp widths.
            Columns.Add(Me.dcDatVarArch)
            'dcOraVarArch
            Me.dcOraVarArch = New DataColumn("OraVarArch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarArch.MaxLength = 6
            Columns.Add(Me.dcOraVarArch)
            'dcSiglaOpArch
            Me.dcSiglaOpArch = New DataColumn("SiglaOpArch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOpArch.MaxLength = 10
            Columns.Add(Me.dcSiglaOpArch)
            'dcPubblica
            Me.dcPubblica = New DataColumn("Pubblica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPubblica.MaxLength = 1
            ' Pubblica and Notifica are single characters.
            Columns.Add(Me.dcPubblica)
            'dcNotifica
            Me.dcNotifica = New DataColumn("Notifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNotifica.MaxLength = 1
            Columns.Add(Me.dcNotifica)
            'dcSys_NumArc
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Sys_NumArc is the third part of the table key and holds at most 3 characters. Unlike
            ' ChiavePadre and ChiaveCustom it carries no "PK" extended property. Anything that
            ' collects key columns by that marker therefore finds two columns, while the
            ' constraint checks three.
            Me.dcSys_NumArc.MaxLength = 3
            Columns.Add(Me.dcSys_NumArc)
            'dcSys_Identity
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' AllowDBNull False together with AutoIncrement means every new row receives a value
            ' here without the caller setting one.
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            ' Seed 1 and step 1 mean the first row added to this table instance gets 1, the next
            ' 2, and so on. The counter belongs to this instance only, so two separate instances
            ' hand out the same numbers. Removing rows does not give their numbers back.
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            ' Sys_Identity is Int32, so bridator largest value is 2147483647. It is not part of the
            ' unique key. A value set by hand that repeats an existing one is not caught by any
            ' constraint in this table.
            Columns.Add(Me.dcSys_Identity)
            'dcSys_NumDic
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_NumDic has no default value and no auto-increment, yet refuses DBNull. A row
            ' added without a value in this column throws NoNullAllowedException, so callers must
            ' set it before Rows.Add.
            Me.dcSys_NumDic.AllowDBNull = False
            ' Sys_NumDic is Int32 and is not part of the unique key, so two rows may share a
            ' value.
            Columns.Add(Me.dcSys_NumDic)

            ' The three columns listed here are what ADO.NET enforces, not the "PK" extended
            ' properties. Passing True makes ChiavePadre, ChiaveCustom and Sys_NumArc the table's
            ' primary key. Each of them then refuses DBNull, and adding a second row with the same
            ' three values throws ConstraintException while EnforceConstraints is on. This line
            ' must stay after all three Columns.Add calls, because a constraint over columns not
            ' yet in the table is rejected. It also throws if the table already has a primary key
            ' or a constraint with this name.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_088", New DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcSys_NumArc}, True))

        End Sub
#End Region

    End Class

End Class

Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Every property in this table is a read-only getter that returns the DataColumn object
        ''' held in bridator dc field. Nothing is built or looked up on access. There is no setter, so
        ''' callers cannot swap a column. DataColumn is a reference type, though, so changing
        ''' Caption, DefaultValue, AllowDBNull, ReadOnly and similar settings through a returned
        ''' column changes that column for the whole table and for anything bound to it. If a
        ''' backing field has not been assigned, bridator getter returns Nothing, and indexing a row with
        ''' that fails.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                ' A column taken from one instance of this table indexes only that instance's
                ' rows. ADO.NET raises an ArgumentException when the column is used on a row of
                ' another table, including a table made with Copy or Clone. VB identifiers ignore
                ' case, so FLAGColumn would clash with any new member named FlagColumn;
                ' FlagEditColumn below is a different column.
                Return Me.dcFLAG
            End Get
        End Property

        ''' <summary>
        ''' DatVarColumn and OraVarColumn return dcDatVar and dcOraVar. These are different fields
        ''' from the Var_Data, Var_Ora, DatVarForn and OraVarForn columns further down. Matching
        ''' columns by a name fragment such as "Var" or "Ora" will mix them up.
        ''' </summary>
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

        Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property PronStaColumn() As System.Data.DataColumn
            Get
                Return Me.dcPronSta
            End Get
        End Property


        Public ReadOnly Property ForzaturaColumn() As System.Data.DataColumn
            Get
                Return Me.dcForzatura
            End Get
        End Property

        Public ReadOnly Property CompIvaColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompIva
            End Get
        End Property

        ''' <summary>
        ''' CompVOColumn returns dcCompVO. Comp_VOColumn, in the Comp group below, returns a
        ''' different field, dcComp_VO. The two names differ only by the underscore, so a
        ''' search-and-replace or a lookup built from a suffix can pick the wrong one.
        ''' </summary>
        Public ReadOnly Property CompVOColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompVO
            End Get
        End Property

        Public ReadOnly Property CompReddColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompRedd
            End Get
        End Property

        Public ReadOnly Property CalcISAColumn() As System.Data.DataColumn
            Get
                Return Me.dcCalcISA
            End Get
        End Property

        Public ReadOnly Property ISAColumn() As System.Data.DataColumn
            Get
                Return Me.dcISA
            End Get
        End Property

        ''' <summary>
        ''' The IRAP counterparts are not named consistently. RettPrimaPresIRAP and
        ''' IntErroriContIRAP append IRAP with no underscore. DatPresDich_IRAP, M750Impegno_IRAP and
        ''' the filing columns use _IRAP. The Var_, DatCtrl_, Data_Sta_ and Forn columns use _Irap.
        ''' Building the partner's name by appending one fixed suffix works for only some pairs.
        ''' </summary>
        Public ReadOnly Property RettPrimaPresColumn() As System.Data.DataColumn
            Get
                Return Me.dcRettPrimaPres
            End Get
        End Property

        Public ReadOnly Property DatPresDichColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatPresDich
            End Get
        End Property

        Public ReadOnly Property RettPrimaPresIRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcRettPrimaPresIRAP
            End Get
        End Property

        Public ReadOnly Property DatPresDich_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatPresDich_IRAP
            End Get
        End Property

        Public ReadOnly Property BarISARHColumn() As System.Data.DataColumn
            Get
                Return Me.dcBarISARH
            End Get
        End Property

        Public ReadOnly Property IntErroriContColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntErroriCont
            End Get
        End Property

        Public ReadOnly Property IntErroriContIRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntErroriContIRAP
            End Get
        End Property

        ''' <summary>
        ''' The Rich group starts with AC, FC and OP, then runs through the letters with extra
        ''' entries TR, Irap, V_2 and an O split into O_I, O_II, O_II_2 and O_II_3. It ends with DI,
        ''' VO, Comp, Acconti and SocNoOp. It has no K and no plain O entry, and S sits between N
        ''' and P rather than in alphabetical place.
        ''' </summary>
        Public ReadOnly Property RichACColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichAC
            End Get
        End Property

        Public ReadOnly Property RichFCColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichFC
            End Get
        End Property

        Public ReadOnly Property RichOPColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichOP
            End Get
        End Property

        Public ReadOnly Property RichAColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichA
            End Get
        End Property

        Public ReadOnly Property RichBColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichB
            End Get
        End Property

        Public ReadOnly Property RichDColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichD
            End Get
        End Property

        Public ReadOnly Property RichEColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichE
            End Get
        End Property


        Public ReadOnly Property RichFColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichF
            End Get
        End Property

        Public ReadOnly Property RichGColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichG
            End Get
        End Property

        Public ReadOnly Property RichTRColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichTR
            End Get
        End Property

        Public ReadOnly Property RichHColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichH
            End Get
        End Property

        Public ReadOnly Property RichIrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichIrap
            End Get
        End Property

        Public ReadOnly Property RichJColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichJ
            End Get
        End Property

        ''' <summary>
        ''' RichO_I, RichO_II, RichO_II_2 and RichO_II_3 are four independent columns. None is
        ''' computed from another by these getters, so each must be read or bound on bridator own.
        ''' </summary>
        Public ReadOnly Property RichO_IColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichO_I
            End Get
        End Property

        Public ReadOnly Property RichO_IIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichO_II
            End Get
        End Property

        Public ReadOnly Property RichO_II_2Column() As System.Data.DataColumn
            Get
                Return Me.dcRichO_II_2
            End Get
        End Property

        Public ReadOnly Property RichO_II_3Column() As System.Data.DataColumn
            Get
                Return Me.dcRichO_II_3
            End Get
        End Property

        Public ReadOnly Property RichLColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichL
            End Get
        End Property

        Public ReadOnly Property RichMColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichM
            End Get
        End Property

        Public ReadOnly Property RichNColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichN
            End Get
        End Property

        Public ReadOnly Property RichSColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichS
            End Get
        End Property

        Public ReadOnly Property RichPColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichP
            End Get
        End Property

        Public ReadOnly Property RichQColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichQ
            End Get
        End Property

        Public ReadOnly Property RichTColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichT
            End Get
        End Property

        Public ReadOnly Property RichUColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichU
            End Get
        End Property

        Public ReadOnly Property RichVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichV
            End Get
        End Property

        Public ReadOnly Property RichV_2Column() As System.Data.DataColumn
            Get
                Return Me.dcRichV_2
            End Get
        End Property

        Public ReadOnly Property RichWColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichW
            End Get
        End Property

        Public ReadOnly Property RichXColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichX
            End Get
        End Property

        Public ReadOnly Property RichDIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichDI
            End Get
        End Property

        Public ReadOnly Property RichVOColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichVO
            End Get
        End Property

        Public ReadOnly Property RichCompColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichComp
            End Get
        End Property

        Public ReadOnly Property RichAccontiColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichAcconti
            End Get
        End Property

        Public ReadOnly Property RichSocNoOpColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichSocNoOp
            End Get
        End Property


        ''' <summary>
        ''' The Comp group follows the Rich suffixes one for one through X and DI. In place of a
        ''' second CompVO it uses Comp_VO, because CompVOColumn already names the column near the
        ''' top. It then has CompComp, CompAcconti and CompSocNoOp, and adds CompEC, which has no
        ''' Rich partner. Code that pairs a Rich column with the Comp column of the same suffix must
        ''' special-case VO and EC.
        ''' </summary>
        Public ReadOnly Property CompACColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompAC
            End Get
        End Property

        Public ReadOnly Property CompFCColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompFC
            End Get
        End Property

        Public ReadOnly Property CompOPColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompOP
            End Get
        End Property

        Public ReadOnly Property CompAColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompA
            End Get
        End Property

        Public ReadOnly Property CompBColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompB
            End Get
        End Property

        Public ReadOnly Property CompDColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompD
            End Get
        End Property

        Public ReadOnly Property CompEColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompE
            End Get
        End Property

        Public ReadOnly Property CompFColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompF
            End Get
        End Property

        Public ReadOnly Property CompGColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompG
            End Get
        End Property


        Public ReadOnly Property CompTRColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompTR
            End Get
        End Property

        Public ReadOnly Property CompHColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompH
            End Get
        End Property

        Public ReadOnly Property CompIrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompIrap
            End Get
        End Property

        Public ReadOnly Property CompJColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompJ
            End Get
        End Property

        Public ReadOnly Property CompO_IColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompO_I
            End Get
        End Property

        Public ReadOnly Property CompO_IIColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompO_II
            End Get
        End Property

        Public ReadOnly Property CompO_II_2Column() As System.Data.DataColumn
            Get
                Return Me.dcCompO_II_2
            End Get
        End Property

        Public ReadOnly Property CompO_II_3Column() As System.Data.DataColumn
            Get
                Return Me.dcCompO_II_3
            End Get
        End Property

        Public ReadOnly Property CompLColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompL
            End Get
        End Property

        Public ReadOnly Property CompMColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompM
            End Get
        End Property

        Public ReadOnly Property CompNColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompN
            End Get
        End Property

        Public ReadOnly Property CompSColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompS
            End Get
        End Property

        Public ReadOnly Property CompPColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompP
            End Get
        End Property

        Public ReadOnly Property CompQColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompQ
            End Get
        End Property

        Public ReadOnly Property CompTColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompT
            End Get
        End Property

        Public ReadOnly Property CompUColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompU
            End Get
        End Property

        Public ReadOnly Property CompVColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompV
            End Get
        End Property

        Public ReadOnly Property CompV_2Column() As System.Data.DataColumn
            Get
                Return Me.dcCompV_2
            End Get
        End Property

        Public ReadOnly Property CompWColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompW
            End Get
        End Property

        Public ReadOnly Property CompXColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompX
            End Get
        End Property

        Public ReadOnly Property CompDIColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompDI
            End Get
        End Property

        ''' <summary>
        ''' Comp_VOColumn returns dcComp_VO, not dcCompVO; see CompVOColumn near the top of the
        ''' table.
        ''' </summary>
        Public ReadOnly Property Comp_VOColumn() As System.Data.DataColumn
            Get
                Return Me.dcComp_VO
            End Get
        End Property

        Public ReadOnly Property CompCompColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompComp
            End Get
        End Property

        Public ReadOnly Property CompAccontiColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompAcconti
            End Get
        End Property

        Public ReadOnly Property CompSocNoOpColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompSocNoOp
            End Get
        End Property

        Public ReadOnly Property CompECColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompEC
            End Get
        End Property

        ''' <summary>
        ''' The Old_Comp group does not mirror the Comp group. It has K and a plain O, which the
        ''' Comp group lacks. It has no TR, no O_I to O_II_3, no DI, no VO and no Acconti entry. S
        ''' comes after X here instead of after N. Code that compares an Old_Comp column with the
        ''' Comp column of the same suffix must allow for a missing partner in either direction.
        ''' </summary>
        Public ReadOnly Property Old_CompACColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompAC
            End Get
        End Property

        Public ReadOnly Property Old_CompFCColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompFC
            End Get
        End Property

        Public ReadOnly Property Old_CompOPColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompOP
            End Get
        End Property

        Public ReadOnly Property Old_CompAColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompA
            End Get
        End Property

        Public ReadOnly Property Old_CompBColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompB
            End Get
        End Property

        Public ReadOnly Property Old_CompDColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompD
            End Get
        End Property

        Public ReadOnly Property Old_CompEColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompE
            End Get
        End Property

        Public ReadOnly Property Old_CompFColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompF
            End Get
        End Property

        Public ReadOnly Property Old_CompGColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompG
            End Get
        End Property


        Public ReadOnly Property Old_CompHColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompH
            End Get
        End Property

        Public ReadOnly Property Old_CompIrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompIrap
            End Get
        End Property

        Public ReadOnly Property Old_CompJColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompJ
            End Get
        End Property

        ''' <summary>
        ''' Old_CompK and Old_CompO have no like-named Comp column among these properties. A lookup
        ''' that builds "Comp" plus the same suffix finds nothing for them.
        ''' </summary>
        Public ReadOnly Property Old_CompKColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompK
            End Get
        End Property

        Public ReadOnly Property Old_CompLColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompL
            End Get
        End Property

        Public ReadOnly Property Old_CompMColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompM
            End Get
        End Property


        Public ReadOnly Property Old_CompNColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompN
            End Get
        End Property

        Public ReadOnly Property Old_CompOColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompO
            End Get
        End Property

        Public ReadOnly Property Old_CompPColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompP
            End Get
        End Property

        Public ReadOnly Property Old_CompQColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompQ
            End Get
        End Property

        Public ReadOnly Property Old_CompTColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompT
            End Get
        End Property

        Public ReadOnly Property Old_CompUColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompU
            End Get
        End Property

        Public ReadOnly Property Old_CompVColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompV
            End Get
        End Property

        Public ReadOnly Property Old_CompV_2Column() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompV_2
            End Get
        End Property


        Public ReadOnly Property Old_CompWColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompW
            End Get
        End Property

        Public ReadOnly Property Old_CompXColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompX
            End Get
        End Property

        Public ReadOnly Property Old_CompSColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompS
            End Get
        End Property


        Public ReadOnly Property Old_CompCompColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompComp
            End Get
        End Property

        Public ReadOnly Property Old_CompECColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompEC
            End Get
        End Property

        Public ReadOnly Property Old_CompSocNoOpColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompSocNoOp
            End Get
        End Property

        ''' <summary>
        ''' The _F group covers only A, B, D, E, F, FC, OP, G, TR, H, J, L, M, N, O, P, Q, S, T, U,
        ''' V, X and DI. FC and OP come after F here, not first. There is a CompO_F, although the
        ''' Comp group splits O into O_I to O_II_3. There is no AC, Irap, W, V_2, VO, Comp, Acconti,
        ''' SocNoOp or EC entry with the _F suffix.
        ''' </summary>
        Public ReadOnly Property CompA_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompA_F
            End Get
        End Property

        Public ReadOnly Property CompB_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompB_F
            End Get
        End Property

        Public ReadOnly Property CompD_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompD_F
            End Get
        End Property

        Public ReadOnly Property CompE_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompE_F
            End Get
        End Property

        Public ReadOnly Property CompF_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompF_F
            End Get
        End Property

        Public ReadOnly Property CompFC_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompFC_F
            End Get
        End Property

        Public ReadOnly Property CompOP_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompOP_F
            End Get
        End Property

        Public ReadOnly Property CompG_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompG_F
            End Get
        End Property


        Public ReadOnly Property CompTR_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompTR_F
            End Get
        End Property

        Public ReadOnly Property CompH_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompH_F
            End Get
        End Property

        Public ReadOnly Property CompJ_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompJ_F
            End Get
        End Property

        Public ReadOnly Property CompL_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompL_F
            End Get
        End Property

        Public ReadOnly Property CompM_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompM_F
            End Get
        End Property

        Public ReadOnly Property CompN_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompN_F
            End Get
        End Property

        ''' <summary>
        ''' CompO_FColumn has no CompO partner among the Comp columns; the Comp group only has the
        ''' O_I to O_II_3 split.
        ''' </summary>
        Public ReadOnly Property CompO_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompO_F
            End Get
        End Property

        Public ReadOnly Property CompP_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompP_F
            End Get
        End Property

        Public ReadOnly Property CompQ_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompQ_F
            End Get
        End Property

        Public ReadOnly Property CompS_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompS_F
            End Get
        End Property

        Public ReadOnly Property CompT_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompT_F
            End Get
        End Property

        Public ReadOnly Property CompU_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompU_F
            End Get
        End Property

        Public ReadOnly Property CompV_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompV_F
            End Get
        End Property

        Public ReadOnly Property CompX_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompX_F
            End Get
        End Property

        Public ReadOnly Property CompDI_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompDI_F
            End Get
        End Property

        Public ReadOnly Property SituazPartColumn() As System.Data.DataColumn
            Get
                Return Me.dcSituazPart
            End Get
        End Property

        Public ReadOnly Property NumIntSTSColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumIntSTS
            End Get
        End Property

        Public ReadOnly Property TipoStampaColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoStampa
            End Get
        End Property

        Public ReadOnly Property DisplayStColumn() As System.Data.DataColumn
            Get
                Return Me.dcDisplaySt
            End Get
        End Property

        Public ReadOnly Property M750ImpegnoColumn() As System.Data.DataColumn
            Get
                Return Me.dcM750Impegno
            End Get
        End Property

        Public ReadOnly Property M750Impegno_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcM750Impegno_IRAP
            End Get
        End Property
        ''' <summary>
        ''' NumBase opens the Num group, matching LasBase in the Las group; neither the Rich nor the
        ''' Comp group has a Base entry. Beside the single-letter columns, the Num group has Sez,
        ''' numbered and lettered variants, and each one is a column of bridator own. NumM, for instance,
        ''' is not derived here from NumMSezI to NumMSezVII.
        ''' </summary>
        Public ReadOnly Property NumBaseColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumBase
            End Get
        End Property

        Public ReadOnly Property NumAColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumA
            End Get
        End Property

        Public ReadOnly Property NumBColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumB
            End Get
        End Property

        Public ReadOnly Property NumDColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumD
            End Get
        End Property

        Public ReadOnly Property NumEColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumE
            End Get
        End Property

        Public ReadOnly Property NumFColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumF
            End Get
        End Property

        Public ReadOnly Property NumGColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumG
            End Get
        End Property


        Public ReadOnly Property NumTRColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumTR
            End Get
        End Property

        Public ReadOnly Property NumHColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumH
            End Get
        End Property

        Public ReadOnly Property NumHSezIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumHSezI
            End Get
        End Property

        Public ReadOnly Property NumJColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumJ
            End Get
        End Property

        Public ReadOnly Property NumJSezIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumJSezI
            End Get
        End Property

        Public ReadOnly Property NumLColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumL
            End Get
        End Property

        Public ReadOnly Property NumL1Column() As System.Data.DataColumn
            Get
                Return Me.dcNumL1
            End Get
        End Property

        Public ReadOnly Property NumL2Column() As System.Data.DataColumn
            Get
                Return Me.dcNumL2
            End Get
        End Property

        Public ReadOnly Property NumMColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumM
            End Get
        End Property

        Public ReadOnly Property NumMSezIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumMSezI
            End Get
        End Property

        Public ReadOnly Property NumMSezIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumMSezII
            End Get
        End Property

        Public ReadOnly Property NumMSezIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumMSezIII
            End Get
        End Property

        Public ReadOnly Property NumMSezIVColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumMSezIV
            End Get
        End Property

        Public ReadOnly Property NumMSezVColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumMSezV
            End Get
        End Property

        ''' <summary>
        ''' The M subsections jump from NumMSezV to NumMSezVII, and there is no NumMSezVI. A loop
        ''' that generates the Sez names in sequence will ask for a column that does not exist.
        ''' </summary>
        Public ReadOnly Property NumMSezVIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumMSezVII
            End Get
        End Property


        Public ReadOnly Property NumOColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumO
            End Get
        End Property

        Public ReadOnly Property NumOSezIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumOSezI
            End Get
        End Property

        Public ReadOnly Property NumOSezIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumOSezII
            End Get
        End Property

        Public ReadOnly Property NumPColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumP
            End Get
        End Property

        Public ReadOnly Property NumQColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumQ
            End Get
        End Property

        Public ReadOnly Property NumQSezIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumQSezIII
            End Get
        End Property

        Public ReadOnly Property NumQSezVIBColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumQSezVIB
            End Get
        End Property

        Public ReadOnly Property NumQSezXIXColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumQSezXIX
            End Get
        End Property

        Public ReadOnly Property NumSColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumS
            End Get
        End Property

        ''' <summary>
        ''' NumS_F, NumS_G and NumS_N return dcNumS_F, dcNumS_G and dcNumS_N, not dcNumF or dcNumG.
        ''' A name built as "NumS" plus a suffix and one built as "Num" plus the same suffix land on
        ''' different columns.
        ''' </summary>
        Public ReadOnly Property NumS_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumS_F
            End Get
        End Property

        Public ReadOnly Property NumS_GColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumS_G
            End Get
        End Property

        Public ReadOnly Property NumS_NColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumS_N
            End Get
        End Property

        ''' <summary>
        ''' The NumS_Righi columns are interleaved with Filler01 and are separate fields.
        ''' NumS_RighiS401 and NumS_RighiS402 are not a split of NumS_RighiS41.
        ''' </summary>
        Public ReadOnly Property NumS_RighiS41Column() As System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiS41
            End Get
        End Property

        Public ReadOnly Property Filler01Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller01
            End Get
        End Property

        Public ReadOnly Property NumS_RighiRAIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiRAI
            End Get
        End Property

        Public ReadOnly Property NumS_RighiS401Column() As System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiS401
            End Get
        End Property

        Public ReadOnly Property NumS_RighiS402Column() As System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiS402
            End Get
        End Property


        Public ReadOnly Property NumTColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumT
            End Get
        End Property

        Public ReadOnly Property NumTSezIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumTSezIII
            End Get
        End Property

        Public ReadOnly Property NumTSezPartColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumTSezPart
            End Get
        End Property

        Public ReadOnly Property NumTSezVIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumTSezVIII
            End Get
        End Property


        Public ReadOnly Property NumUColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumU
            End Get
        End Property

        Public ReadOnly Property NumUSezIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumUSezI
            End Get
        End Property

        Public ReadOnly Property NumUSezIIIAColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIA
            End Get
        End Property

        Public ReadOnly Property NumUSezIIIBColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIB
            End Get
        End Property

        ''' <summary>
        ''' The IIIC subsection of U appears only as _3, _4 and _5. There is no plain NumUSezIIIC
        ''' and no _1 or _2 variant.
        ''' </summary>
        Public ReadOnly Property NumUSezIIIC_3Column() As System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIC_3
            End Get
        End Property


        Public ReadOnly Property NumUSezIIIC_4Column() As System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIC_4
            End Get
        End Property


        Public ReadOnly Property NumUSezIIIC_5Column() As System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIC_5
            End Get
        End Property


        Public ReadOnly Property NumVColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumV
            End Get
        End Property

        Public ReadOnly Property NumVSezIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumVSezI
            End Get
        End Property

        Public ReadOnly Property NumVSezIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumVSezII
            End Get
        End Property

        ''' <summary>
        ''' NumW_I is declared before NumW and is backed by bridator own field, dcNumW_I.
        ''' </summary>
        Public ReadOnly Property NumW_IColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumW_I
            End Get
        End Property

        Public ReadOnly Property NumWColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumW
            End Get
        End Property

        ''' <summary>
        ''' In the Num and Las groups AC, FC, OP and DI come last, while the Rich and Comp groups
        ''' put AC, FC and OP first. Anything that walks two groups side by side should match by
        ''' suffix, not by position.
        ''' </summary>
        Public ReadOnly Property NumACColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumAC
            End Get
        End Property

        Public ReadOnly Property NumFCColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumFC
            End Get
        End Property

        Public ReadOnly Property NumOPColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumOP
            End Get
        End Property

        Public ReadOnly Property NumDIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumDI
            End Get
        End Property

        ''' <summary>
        ''' The Las group has K and a plain O, like Old_Comp, but also TR, DI and VO. It has no Irap
        ''' and no V_2 entry. As in the Num group, AC, FC and OP come at the end.
        ''' </summary>
        Public ReadOnly Property LasBaseColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasBase
            End Get
        End Property

        Public ReadOnly Property LasAColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasA
            End Get
        End Property

        Public ReadOnly Property LasBColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasB
            End Get
        End Property

        Public ReadOnly Property LasDColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasD
            End Get
        End Property

        Public ReadOnly Property LasEColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasE
            End Get
        End Property


        Public ReadOnly Property LasFColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasF
            End Get
        End Property


        Public ReadOnly Property LasGColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasG
            End Get
        End Property


        Public ReadOnly Property LasTRColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasTR
            End Get
        End Property

        Public ReadOnly Property LasHColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasH
            End Get
        End Property

        Public ReadOnly Property LasJColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasJ
            End Get
        End Property

        Public ReadOnly Property LasKColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasK
            End Get
        End Property

        Public ReadOnly Property LasLColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasL
            End Get
        End Property

        Public ReadOnly Property LasMColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasM
            End Get
        End Property


        Public ReadOnly Property LasNColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasN
            End Get
        End Property


        Public ReadOnly Property LasOColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasO
            End Get
        End Property


        Public ReadOnly Property LasPColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasP
            End Get
        End Property


        Public ReadOnly Property LasQColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasQ
            End Get
        End Property


        Public ReadOnly Property LasSColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasS
            End Get
        End Property


        Public ReadOnly Property LasTColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasT
            End Get
        End Property


        Public ReadOnly Property LasUColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasU
            End Get
        End Property


        Public ReadOnly Property LasVColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasV
            End Get
        End Property


        Public ReadOnly Property LasWColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasW
            End Get
        End Property


        Public ReadOnly Property LasXColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasX
            End Get
        End Property


        Public ReadOnly Property LasDIColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasDI
            End Get
        End Property


        Public ReadOnly Property LasVOColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasVO
            End Get
        End Property


        Public ReadOnly Property LasACColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasAC
            End Get
        End Property


        Public ReadOnly Property LasFCColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasFC
            End Get
        End Property

        Public ReadOnly Property LasOPColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasOP
            End Get
        End Property

        ''' <summary>
        ''' The filing columns that follow come in two sets. VistoConf, DatPresenta, NumProtTel1,
        ''' NumProtTel2, TipoPres, InvioAvviso and RicezAvviso each have an _IRAP partner further
        ''' down. EsoneroVistoConf, CerTrib, ScritContab and Annotazioni have none.
        ''' </summary>
        Public ReadOnly Property VistoConfColumn() As System.Data.DataColumn
            Get
                Return Me.dcVistoConf
            End Get
        End Property

        Public ReadOnly Property EsoneroVistoConfColumn() As System.Data.DataColumn
            Get
                Return Me.dcEsoneroVistoConf
            End Get
        End Property

        ''' <summary>
        ''' DatPresentaColumn returns dcDatPresenta. This is a different field from dcDatPresDich,
        ''' exposed near the top, and the same holds for their _IRAP versions.
        ''' </summary>
        Public ReadOnly Property DatPresentaColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatPresenta
            End Get
        End Property

        ''' <summary>
        ''' NumProtTel1 and NumProtTel2 are two separate columns. Neither getter combines or splits
        ''' the other.
        ''' </summary>
        Public ReadOnly Property NumProtTel1Column() As System.Data.DataColumn
            Get
                Return Me.dcNumProtTel1
            End Get
        End Property

        Public ReadOnly Property NumProtTel2Column() As System.Data.DataColumn
            Get
                Return Me.dcNumProtTel2
            End Get
        End Property

        Public ReadOnly Property TipoPresColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoPres
            End Get
        End Property

        Public ReadOnly Property CerTribColumn() As System.Data.DataColumn
            Get
                Return Me.dcCerTrib
            End Get
        End Property

        Public ReadOnly Property ScritContabColumn() As System.Data.DataColumn
            Get
                Return Me.dcScritContab
            End Get
        End Property

        Public ReadOnly Property InvioAvvisoColumn() As System.Data.DataColumn
            Get
                Return Me.dcInvioAvviso
            End Get
        End Property

        Public ReadOnly Property RicezAvvisoColumn() As System.Data.DataColumn
            Get
                Return Me.dcRicezAvviso
            End Get
        End Property

        Public ReadOnly Property AnnotazioniColumn() As System.Data.DataColumn
            Get
                Return Me.dcAnnotazioni
            End Get
        End Property

        ''' <summary>
        ''' VistoConf_IRAP starts the _IRAP filing set. Besides the partners of the columns above,
        ''' it adds InvioAltreCom_IRAP, RicezAltreCom_IRAP and Scartata_IRAP, which have no
        ''' un-suffixed partner.
        ''' </summary>
        Public ReadOnly Property VistoConf_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcVistoConf_IRAP
            End Get
        End Property

        Public ReadOnly Property DatPresenta_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatPresenta_IRAP
            End Get
        End Property

        Public ReadOnly Property NumProtTel1_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumProtTel1_IRAP
            End Get
        End Property

        Public ReadOnly Property NumProtTel2_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumProtTel2_IRAP
            End Get
        End Property

        Public ReadOnly Property TipoPres_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoPres_IRAP
            End Get
        End Property

        Public ReadOnly Property InvioAvviso_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcInvioAvviso_IRAP
            End Get
        End Property

        Public ReadOnly Property RicezAvviso_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcRicezAvviso_IRAP
            End Get
        End Property

        ''' <summary>
        ''' InvioAltreCom_IRAP, RicezAltreCom_IRAP and Scartata_IRAP exist only with the _IRAP
        ''' suffix. Stripping the suffix to find a partner column yields no match.
        ''' </summary>
        Public ReadOnly Property InvioAltreCom_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcInvioAltreCom_IRAP
            End Get
        End Property

        Public ReadOnly Property RicezAltreCom_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcRicezAltreCom_IRAP
            End Get
        End Property

        Public ReadOnly Property Scartata_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcScartata_IRAP
            End Get
        End Property


        ''' <summary>
        ''' Data, Ora and SiglaOp values are kept in parallel sets of three separate columns:
        ''' Var_Data, Var_Ora and Var_SiglaOp, then the _Studi and _Red variants. Nothing in these
        ''' getters ties the three together, so writing one column leaves the other two untouched.
        ''' </summary>
        Public ReadOnly Property Var_DataColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Data
            End Get
        End Property

        Public ReadOnly Property Var_OraColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Ora
            End Get
        End Property

        Public ReadOnly Property Var_SiglaOpColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp
            End Get
        End Property

        Public ReadOnly Property Var_Data_StudiColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Data_Studi
            End Get
        End Property

        Public ReadOnly Property Var_Ora_StudiColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Ora_Studi
            End Get
        End Property

        Public ReadOnly Property Var_SiglaOp_StudiColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp_Studi
            End Get
        End Property

        Public ReadOnly Property Var_Data_RedColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Data_Red
            End Get
        End Property

        Public ReadOnly Property Var_Ora_RedColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Ora_Red
            End Get
        End Property

        Public ReadOnly Property Var_SiglaOp_RedColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp_Red
            End Get
        End Property

        ''' <summary>
        ''' DatCtrl, OraCtrl and SiglaOpCtrl form another such set. Unlike the Var_ columns, they
        ''' put the qualifier at the end (Ctrl) and use Dat rather than Data.
        ''' </summary>
        Public ReadOnly Property DatCtrlColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatCtrl
            End Get
        End Property

        Public ReadOnly Property OraCtrlColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraCtrl
            End Get
        End Property

        Public ReadOnly Property SiglaOpCtrlColumn() As System.Data.DataColumn
            Get
                Return Me.dcSiglaOpCtrl
            End Get
        End Property

        ''' <summary>
        ''' Data_Sta, Ora_Sta and SiglaOp_Sta use yet another pattern, with the qualifier after an
        ''' underscore. A name derived from the Ctrl set by swapping Ctrl for Sta does not match
        ''' them.
        ''' </summary>
        Public ReadOnly Property Data_StaColumn() As System.Data.DataColumn
            Get
                Return Me.dcData_Sta
            End Get
        End Property

        Public ReadOnly Property Ora_StaColumn() As System.Data.DataColumn
            Get
                Return Me.dcOra_Sta
            End Get
        End Property

        Public ReadOnly Property SiglaOp_StaColumn() As System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sta
            End Get
        End Property

        ''' <summary>
        ''' DatVarForn and OraVarForn are followed by SiglaOp_Sca, and there is no SiglaOpForn
        ''' column. The _Irap set below repeats this naming with SiglaOp_Sca_Irap.
        ''' </summary>
        Public ReadOnly Property DatVarFornColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatVarForn
            End Get
        End Property

        Public ReadOnly Property OraVarFornColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVarForn
            End Get
        End Property

        Public ReadOnly Property SiglaOp_ScaColumn() As System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sca
            End Get
        End Property

        ''' <summary>
        ''' These use _Irap where the filing set above uses _IRAP. VB identifiers ignore case, so a
        ''' new property named Var_Data_IRAPColumn would collide with Var_Data_IrapColumn at compile
        ''' time.
        ''' </summary>
        Public ReadOnly Property Var_Data_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Data_Irap
            End Get
        End Property

        Public ReadOnly Property Var_Ora_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Ora_Irap
            End Get
        End Property

        Public ReadOnly Property Var_SiglaOp_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp_Irap
            End Get
        End Property

        Public ReadOnly Property DatCtrl_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatCtrl_Irap
            End Get
        End Property

        Public ReadOnly Property OraCtrl_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraCtrl_Irap
            End Get
        End Property

        Public ReadOnly Property SiglaOpCtrl_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcSiglaOpCtrl_Irap
            End Get
        End Property

        Public ReadOnly Property Data_Sta_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcData_Sta_Irap
            End Get
        End Property

        Public ReadOnly Property Ora_Sta_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcOra_Sta_Irap
            End Get
        End Property

        Public ReadOnly Property SiglaOp_Sta_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sta_Irap
            End Get
        End Property

        ''' <summary>
        ''' DatVarForn_Irap and OraVarForn_Irap pair with SiglaOp_Sca_Irap, matching the un-suffixed
        ''' DatVarForn, OraVarForn and SiglaOp_Sca set.
        ''' </summary>
        Public ReadOnly Property DatVarForn_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatVarForn_Irap
            End Get
        End Property

        Public ReadOnly Property OraVarForn_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVarForn_Irap
            End Get
        End Property

        Public ReadOnly Property SiglaOp_Sca_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sca_Irap
            End Get
        End Property

        Public ReadOnly Property CompTerColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompTer
            End Get
        End Property

        Public ReadOnly Property CompFabColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompFab
            End Get
        End Property

        Public ReadOnly Property MessaggiColumn() As System.Data.DataColumn
            Get
                Return Me.dcMessaggi
            End Get
        End Property

        Public ReadOnly Property EseguiMesColumn() As System.Data.DataColumn
            Get
                Return Me.dcEseguiMes
            End Get
        End Property
    End Class
End Class

Partial Public Class dsAnagrafica750
    Inherits DataSetBase

    Partial Public Class _750_088DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

#Region "Colonne della Tabella"
        ''' <summary>
        ''' Each accessor here is read-only and returns a DataColumn, not a cell value. Pass it to a
        ''' DataRow indexer, as in row(table.GestF24Column), to read or write that cell. Indexing by
        ''' the column object skips the lookup by name and keeps working if the column's name
        ''' changes. With no setter, the property itself cannot be used to swap in another column.
        ''' </summary>
        Public ReadOnly Property GestF24Column() As DataColumn
            Get
                Return Me.dcGestF24
            End Get
        End Property

        Public ReadOnly Property DaCalcolareColumn() As DataColumn
            Get
                Return Me.dcDaCalcolare
            End Get
        End Property

        ''' <summary>
        ''' The NumS_ and NumIns_ columns hold counts of filled-in schedules. A second group of
        ''' counters sits near the end of this region, so any change to how counters are handled has
        ''' to cover both places.
        ''' </summary>
        Public ReadOnly Property NumS_F_CFCColumn() As DataColumn
            Get
                Return Me.dcNumS_F_CFC
            End Get
        End Property

        Public ReadOnly Property NumS_G_CFCColumn() As DataColumn
            Get
                Return Me.dcNumS_G_CFC
            End Get
        End Property

        Public ReadOnly Property NumIns_TerColumn() As DataColumn
            Get
                Return Me.dcNumIns_Ter
            End Get
        End Property

        Public ReadOnly Property NumIns_FabColumn() As DataColumn
            Get
                Return Me.dcNumIns_Fab
            End Get
        End Property

        Public ReadOnly Property NumIns_RO_IColumn() As DataColumn
            Get
                Return Me.dcNumIns_RO_I
            End Get
        End Property

        Public ReadOnly Property NumIns_RO_IIColumn() As DataColumn
            Get
                Return Me.dcNumIns_RO_II
            End Get
        End Property

        Public ReadOnly Property NumIns_RPColumn() As DataColumn
            Get
                Return Me.dcNumIns_RP
            End Get
        End Property

        Public ReadOnly Property NumIns_RV_IColumn() As DataColumn
            Get
                Return Me.dcNumIns_RV_I
            End Get
        End Property

        Public ReadOnly Property NumIns_RWColumn() As DataColumn
            Get
                Return Me.dcNumIns_RW
            End Get
        End Property

        ''' <summary>
        ''' DicErrRedditi and DicErrStudi are distinct from the DichStudi columns near the end of
        ''' the region, which use a different prefix.
        ''' </summary>
        Public ReadOnly Property DicErrRedditiColumn() As DataColumn
            Get
                Return Me.dcDicErrRedditi
            End Get
        End Property

        Public ReadOnly Property DicErrStudiColumn() As DataColumn
            Get
                Return Me.dcDicErrStudi
            End Get
        End Property

        ''' <summary>
        ''' Each change date is stored with bridator time in a separate column, as DatVar and OraVar
        ''' pairs. Read and write both together, so that a row never carries the date of one change
        ''' with the time of another.
        ''' </summary>
        Public ReadOnly Property DatVarRERFRGColumn() As DataColumn
            Get
                Return Me.dcDatVarRERFRG
            End Get
        End Property

        Public ReadOnly Property OraVarRERFRGColumn() As DataColumn
            Get
                Return Me.dcOraVarRERFRG
            End Get
        End Property

        Public ReadOnly Property DatVarGerColumn() As DataColumn
            Get
                Return Me.dcDatVarGer
            End Get
        End Property

        Public ReadOnly Property OraVarGerColumn() As DataColumn
            Get
                Return Me.dcOraVarGer
            End Get
        End Property

        Public ReadOnly Property LasStaUniColumn() As DataColumn
            Get
                Return Me.dcLasStaUni
            End Get
        End Property

        Public ReadOnly Property Ricalcola750Column() As DataColumn
            Get
                Return Me.dcRicalcola750
            End Get
        End Property

        ''' <summary>
        ''' Forzatura_Irap and SituazPart_IRAP open the IRAP options, which continue through the
        ''' Num_Irap counters.
        ''' </summary>
        Public ReadOnly Property Forzatura_IrapColumn() As DataColumn
            Get
                Return Me.dcForzatura_Irap
            End Get
        End Property

        Public ReadOnly Property SituazPart_IRAPColumn() As DataColumn
            Get
                Return Me.dcSituazPart_IRAP
            End Get
        End Property

        Public ReadOnly Property CompIP_FColumn() As DataColumn
            Get
                Return Me.dcCompIP_F
            End Get
        End Property

        Public ReadOnly Property CompIR_FColumn() As DataColumn
            Get
                Return Me.dcCompIR_F
            End Get
        End Property

        Public ReadOnly Property CompIS_FColumn() As DataColumn
            Get
                Return Me.dcCompIS_F
            End Get
        End Property

        ''' <summary>
        ''' The Base, IP, IR and IS suffixes here match those of the CompIP_F, CompIR_F and CompIS_F
        ''' columns above. Each suffix is bridator own column.
        ''' </summary>
        Public ReadOnly Property LasIrapBaseColumn() As DataColumn
            Get
                Return Me.dcLasIrapBase
            End Get
        End Property

        Public ReadOnly Property LasIrapIPColumn() As DataColumn
            Get
                Return Me.dcLasIrapIP
            End Get
        End Property

        Public ReadOnly Property LasIrapIRColumn() As DataColumn
            Get
                Return Me.dcLasIrapIR
            End Get
        End Property

        Public ReadOnly Property LasIrapISColumn() As DataColumn
            Get
                Return Me.dcLasIrapIS
            End Get
        End Property

        ''' <summary>
        ''' Num_Irap, Num_Irap_SezV, Num_IrapIR and Num_IrapIS are four separate counters. There is
        ''' no IP counter here, unlike the LasIrap and CompI*_F sets above.
        ''' </summary>
        Public ReadOnly Property Num_IrapColumn() As DataColumn
            Get
                Return Me.dcNum_Irap
            End Get
        End Property


        Public ReadOnly Property Num_Irap_SezVColumn() As DataColumn
            Get
                Return Me.dcNum_Irap_SezV
            End Get
        End Property


        Public ReadOnly Property Num_IrapIRColumn() As DataColumn
            Get
                Return Me.dcNum_IrapIR
            End Get
        End Property


        Public ReadOnly Property Num_IrapISColumn() As DataColumn
            Get
                Return Me.dcNum_IrapIS
            End Get
        End Property


        Public ReadOnly Property BlackOutColumn() As DataColumn
            Get
                Return Me.dcBlackOut
            End Get
        End Property


        ''' <summary>
        ''' DatVarF24 and OraVarF24 are a separate pair from Var_DataF24 and Var_OraF24 further
        ''' down. A write meant for one pair leaves the other untouched.
        ''' </summary>
        Public ReadOnly Property DatVarF24Column() As DataColumn
            Get
                Return Me.dcDatVarF24
            End Get
        End Property


        Public ReadOnly Property OraVarF24Column() As DataColumn
            Get
                Return Me.dcOraVarF24
            End Get
        End Property


        ''' <summary>
        ''' Each checklist item has three columns, Yes, No and UnNec, one per state. Nothing in
        ''' these accessors ties the three together, so any rule that only one state is set has to
        ''' be kept by the code that writes them.
        ''' </summary>
        Public ReadOnly Property ChkLst_LettYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_DocYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_DocYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_DocNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_DocNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_DocUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_DocUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_ConvYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_ConvYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_ConvNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_ConvNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_ConvUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_ConvUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_AnagYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_AnagYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_AnagNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_AnagNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_AnagUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_AnagUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_RappYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_RappYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_RappNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_RappNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_RappUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_RappUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_AmmYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_AmmYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_AmmNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_AmmNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_AmmUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_AmmUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_SociYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_SociYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_SociNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_SociNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_SociUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_SociUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_PartYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_PartYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_PartNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_PartNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_PartUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_PartUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraDaF24YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraDaF24Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraDaF24NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraDaF24No
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraDaF24UnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraDaF24UnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_GetImmoYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_GetImmoYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_GetImmoNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_GetImmoNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_GetImmoUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_GetImmoUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraIvaYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraIvaYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraIvaNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraIvaNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraIvaUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraIvaUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraImpYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraImpYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraImpNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraImpNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraImpUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraImpUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraBilYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraBilYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraBilNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraBilNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraBilUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraBilUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraContYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraContYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraContNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraContNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraContUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraContUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_PagheYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_PagheYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_PagheNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_PagheNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_PagheUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_PagheUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_QuaRFRGYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_QuaRFRGYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_QuaRFRGNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_QuaRFRGNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_QuaRFRGUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_QuaRFRGUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_ISAYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_ISAYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_ISANoColumn() As DataColumn
            Get
                Return Me.dcChkLst_ISANo
            End Get
        End Property


        Public ReadOnly Property ChkLst_ISAUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_ISAUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_AnomYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_AnomYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_AnomNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_AnomNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_AnomUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_AnomUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_CompYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_CompYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_CompNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_CompNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_CompUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_CompUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraInF24YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraInF24Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraInF24NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraInF24No
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraInF24UnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraInF24UnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_QuaVerYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_QuaVerYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_QuaVerNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_QuaVerNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_QuaVerUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_QuaVerUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraRH740YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraRH740Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraRH740NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraRH740No
            End Get
        End Property


        Public ReadOnly Property ChkLst_TraRH740UnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraRH740UnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_StRipUtYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_StRipUtYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_StRipUtNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_StRipUtNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_StRipUtUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_StRipUtUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_ImpTelYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_ImpTelYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_ImpTelNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_ImpTelNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_ImpTelUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_ImpTelUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_ImpTel_IYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_ImpTel_IYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_ImpTel_INoColumn() As DataColumn
            Get
                Return Me.dcChkLst_ImpTel_INo
            End Get
        End Property


        Public ReadOnly Property ChkLst_ImpTel_IUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_ImpTel_IUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettSalYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettSalYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettSalNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettSalNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettSalUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettSalUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettAccYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettAccYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettAccNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettAccNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_LettAccUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_LettAccUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_AbLasYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_AbLasYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_AbLasNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_AbLasNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_AbLasUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_AbLasUnNec
            End Get
        End Property


        ''' <summary>
        ''' Here the date and time pair comes before bridator checklist triple, unlike the earlier
        ''' checklist items, which have no pair of their own in this run.
        ''' </summary>
        Public ReadOnly Property DatVarFornTmpColumn() As DataColumn
            Get
                Return Me.dcDatVarFornTmp
            End Get
        End Property


        Public ReadOnly Property OraVarFornTmpColumn() As DataColumn
            Get
                Return Me.dcOraVarFornTmp
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornTempYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornTempYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornTempNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornTempNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornTempUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornTempUnNec
            End Get
        End Property


        ''' <summary>
        ''' Like FornTmp above, FTmp_IRP has bridator own date and time pair followed by a Yes, No and
        ''' UnNec triple. The three columns of the triple are independent of the pair.
        ''' </summary>
        Public ReadOnly Property DatVarFTmp_IRPColumn() As DataColumn
            Get
                Return Me.dcDatVarFTmp_IRP
            End Get
        End Property


        Public ReadOnly Property OraVarFTmp_IRPColumn() As DataColumn
            Get
                Return Me.dcOraVarFTmp_IRP
            End Get
        End Property


        Public ReadOnly Property ChkLst_FTmp_IRPYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_FTmp_IRPYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_FTmp_IRPNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_FTmp_IRPNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_FTmp_IRPUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_FTmp_IRPUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornUnNec
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornIRAPYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornIRAPYes
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornIRAPNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornIRAPNo
            End Get
        End Property


        Public ReadOnly Property ChkLst_FornIRAPUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_FornIRAPUnNec
            End Get
        End Property


        ''' <summary>
        ''' The ten Altro items break the checklist pattern: each has a Cod and a Dex column plus
        ''' only Yes and No, with no UnNec column. Code that walks every checklist item cannot
        ''' assume three states for these ten.
        ''' </summary>
        Public ReadOnly Property ChkLst_Altro01CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro01Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro01DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro01Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro01YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro01Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro01NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro01No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro02CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro02Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro02DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro02Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro02YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro02Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro02NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro02No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro03CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro03Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro03DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro03Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro03YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro03Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro03NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro03No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro04CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro04Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro04DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro04Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro04YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro04Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro04NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro04No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro05CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro05Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro05DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro05Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro05YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro05Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro05NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro05No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro06CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro06Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro06DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro06Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro06YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro06Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro06NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro06No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro07CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro07Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro07DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro07Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro07YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro07Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro07NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro07No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro08CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro08Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro08DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro08Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro08YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro08Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro08NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro08No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro09CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro09Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro09DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro09Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro09YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro09Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro09NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro09No
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro10CodColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro10Cod
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro10DexColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro10Dex
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro10YesColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro10Yes
            End Get
        End Property


        Public ReadOnly Property ChkLst_Altro10NoColumn() As DataColumn
            Get
                Return Me.dcChkLst_Altro10No
            End Get
        End Property


        Public ReadOnly Property ProvConvColumn() As DataColumn
            Get
                Return Me.dcProvConv
            End Get
        End Property


        ''' <summary>
        ''' Another date and time pair, kept in two columns like the others, for the Conv item whose
        ''' checklist triple is further up.
        ''' </summary>
        Public ReadOnly Property DatVarConvColumn() As DataColumn
            Get
                Return Me.dcDatVarConv
            End Get
        End Property


        Public ReadOnly Property OraVarConvColumn() As DataColumn
            Get
                Return Me.dcOraVarConv
            End Get
        End Property


        Public ReadOnly Property DatVarOmnColumn() As DataColumn
            Get
                Return Me.dcDatVarOmn
            End Get
        End Property


        Public ReadOnly Property OraVarOmnColumn() As DataColumn
            Get
                Return Me.dcOraVarOmn
            End Get
        End Property


        ''' <summary>
        ''' Var_DataF24 and Var_OraF24 are columns of their own, distinct from DatVarF24 and
        ''' OraVarF24 above despite the near-identical names. Pick the column by the exact property,
        ''' not by the meaning the name suggests.
        ''' </summary>
        Public ReadOnly Property Var_DataF24Column() As DataColumn
            Get
                Return Me.dcVar_DataF24
            End Get
        End Property


        Public ReadOnly Property Var_OraF24Column() As DataColumn
            Get
                Return Me.dcVar_OraF24
            End Get
        End Property


        ''' <summary>
        ''' NoTrasfDaF24 and TrasfDaF24Avvenuto are independent columns. Nothing here links them, so
        ''' a row can carry any combination of the two, and code that sets one has to decide what to
        ''' do with the other.
        ''' </summary>
        Public ReadOnly Property NoTrasfDaF24Column() As DataColumn
            Get
                Return Me.dcNoTrasfDaF24
            End Get
        End Property


        Public ReadOnly Property TrasfDaF24AvvenutoColumn() As DataColumn
            Get
                Return Me.dcTrasfDaF24Avvenuto
            End Get
        End Property


        ''' <summary>
        ''' The date and time pairs from here to OraVarTraRH740 use two naming styles, DatVar/OraVar
        ''' and Var_Data/Var_Ora. Each pair is still two independent columns.
        ''' </summary>
        Public ReadOnly Property DatVarTraIvaColumn() As DataColumn
            Get
                Return Me.dcDatVarTraIva
            End Get
        End Property


        Public ReadOnly Property OraVarTraIvaColumn() As DataColumn
            Get
                Return Me.dcOraVarTraIva
            End Get
        End Property


        Public ReadOnly Property Var_DataImpColumn() As DataColumn
            Get
                Return Me.dcVar_DataImp
            End Get
        End Property


        Public ReadOnly Property Var_OraImpColumn() As DataColumn
            Get
                Return Me.dcVar_OraImp
            End Get
        End Property


        Public ReadOnly Property Var_DataBilColumn() As DataColumn
            Get
                Return Me.dcVar_DataBil
            End Get
        End Property


        Public ReadOnly Property Var_OraBilColumn() As DataColumn
            Get
                Return Me.dcVar_OraBil
            End Get
        End Property


        Public ReadOnly Property Var_DataContabColumn() As DataColumn
            Get
                Return Me.dcVar_DataContab
            End Get
        End Property


        Public ReadOnly Property Var_OraContabColumn() As DataColumn
            Get
                Return Me.dcVar_OraContab
            End Get
        End Property


        Public ReadOnly Property DatVarPagheColumn() As DataColumn
            Get
                Return Me.dcDatVarPaghe
            End Get
        End Property


        Public ReadOnly Property OraVarPagheColumn() As DataColumn
            Get
                Return Me.dcOraVarPaghe
            End Get
        End Property


        Public ReadOnly Property DatVarTraRH740Column() As DataColumn
            Get
                Return Me.dcDatVarTraRH740
            End Get
        End Property


        Public ReadOnly Property OraVarTraRH740Column() As DataColumn
            Get
                Return Me.dcOraVarTraRH740
            End Get
        End Property


        ''' <summary>
        ''' The period bounds are two separate columns. No order between PeriodoUtDal and
        ''' PeriodoUtAl is enforced here, so code that reads them as a range has to handle a start
        ''' later than the end.
        ''' </summary>
        Public ReadOnly Property PeriodoUtDalColumn() As DataColumn
            Get
                Return Me.dcPeriodoUtDal
            End Get
        End Property


        Public ReadOnly Property PeriodoUtAlColumn() As DataColumn
            Get
                Return Me.dcPeriodoUtAl
            End Get
        End Property


        Public ReadOnly Property ConsideraVersatoColumn() As DataColumn
            Get
                Return Me.dcConsideraVersato
            End Get
        End Property


        ''' <summary>
        ''' AssenzaStudiCompF and AssenzaStudiCompG are two columns, mirroring the F and G split of
        ''' NumS_F_CFC and NumS_G_CFC.
        ''' </summary>
        Public ReadOnly Property AssenzaStudiCompFColumn() As DataColumn
            Get
                Return Me.dcAssenzaStudiCompF
            End Get
        End Property


        Public ReadOnly Property AssenzaStudiCompGColumn() As DataColumn
            Get
                Return Me.dcAssenzaStudiCompG
            End Get
        End Property


        ''' <summary>
        ''' InvioAltreCom and RicezAltreCom are independent columns, so each can be set without the
        ''' other.
        ''' </summary>
        Public ReadOnly Property InvioAltreComColumn() As DataColumn
            Get
                Return Me.dcInvioAltreCom
            End Get
        End Property


        Public ReadOnly Property RicezAltreComColumn() As DataColumn
            Get
                Return Me.dcRicezAltreCom
            End Get
        End Property


        ''' <summary>
        ''' ChkLst_TraImpCalc is a single column despite bridator ChkLst_ prefix. It has no Yes, No or
        ''' UnNec siblings, so name-based grouping of checklist columns has to leave it out.
        ''' </summary>
        Public ReadOnly Property ChkLst_TraImpCalcColumn() As DataColumn
            Get
                Return Me.dcChkLst_TraImpCalc
            End Get
        End Property


        ''' <summary>
        ''' Intermediary details come in two parallel sets of five columns: this plain set, and the
        ''' _IRAP set below with the same five field names. Code written for one set maps field by
        ''' field onto the other.
        ''' </summary>
        Public ReadOnly Property CodFisIntColumn() As DataColumn
            Get
                Return Me.dcCodFisInt
            End Get
        End Property


        Public ReadOnly Property CognomeIntColumn() As DataColumn
            Get
                Return Me.dcCognomeInt
            End Get
        End Property


        Public ReadOnly Property NomeIntColumn() As DataColumn
            Get
                Return Me.dcNomeInt
            End Get
        End Property


        Public ReadOnly Property FirmaIntColumn() As DataColumn
            Get
                Return Me.dcFirmaInt
            End Get
        End Property


        Public ReadOnly Property TitoloIntColumn() As DataColumn
            Get
                Return Me.dcTitoloInt
            End Get
        End Property


        ''' <summary>
        ''' The IRAP counterpart of the five intermediary columns above. The two sets are separate
        ''' columns, so filling one never fills the other.
        ''' </summary>
        Public ReadOnly Property CodFisInt_IRAPColumn() As DataColumn
            Get
                Return Me.dcCodFisInt_IRAP
            End Get
        End Property


        Public ReadOnly Property CognomeInt_IRAPColumn() As DataColumn
            Get
                Return Me.dcCognomeInt_IRAP
            End Get
        End Property


        Public ReadOnly Property NomeInt_IRAPColumn() As DataColumn
            Get
                Return Me.dcNomeInt_IRAP
            End Get
        End Property


        Public ReadOnly Property FirmaInt_IRAPColumn() As DataColumn
            Get
                Return Me.dcFirmaInt_IRAP
            End Get
        End Property


        Public ReadOnly Property TitoloInt_IRAPColumn() As DataColumn
            Get
                Return Me.dcTitoloInt_IRAP
            End Get
        End Property


        ''' <summary>
        ''' Second group of schedule counters, apart from the NumS_ and NumIns_ columns near the top
        ''' of the region.
        ''' </summary>
        Public ReadOnly Property NumS_StartUpColumn() As DataColumn
            Get
                Return Me.dcNumS_StartUp
            End Get
        End Property


        Public ReadOnly Property NumS_ZFUColumn() As DataColumn
            Get
                Return Me.dcNumS_ZFU
            End Get
        End Property


        Public ReadOnly Property NumS_ZESColumn() As DataColumn
            Get
                Return Me.dcNumS_ZES
            End Get
        End Property


        Public ReadOnly Property ImpTelemColumn() As DataColumn
            Get
                Return Me.dcImpTelem
            End Get
        End Property


        ''' <summary>
        ''' The three DichStudi columns are independent of each other. Nothing here makes one depend
        ''' on another.
        ''' </summary>
        Public ReadOnly Property DichStudiChiusaColumn() As DataColumn
            Get
                Return Me.dcDichStudiChiusa
            End Get
        End Property


        Public ReadOnly Property DichStudiAnamaliaColumn() As DataColumn
            Get
                Return Me.dcDichStudiAnamalia
            End Get
        End Property


        Public ReadOnly Property DichStudiStampataColumn() As DataColumn
            Get
                Return Me.dcDichStudiStampata
            End Get
        End Property


        Public ReadOnly Property Old_CompTRColumn() As DataColumn
            Get
                Return Me.dcOld_CompTR
            End Get
        End Property


        ''' <summary>
        ''' Calcolo_FRedditi and Calcolo_FIrap are two separate columns. Nothing here links them to
        ''' DaCalcolare or Ricalcola750.
        ''' </summary>
        Public ReadOnly Property Calcolo_FRedditiColumn() As DataColumn
            Get
                Return Me.dcCalcolo_FRedditi
            End Get
        End Property


        Public ReadOnly Property Calcolo_FIrapColumn() As DataColumn
            Get
                Return Me.dcCalcolo_FIrap
            End Get
        End Property


        Public ReadOnly Property NumOPSezIColumn() As DataColumn
            Get
                Return Me.dcNumOPSezI
            End Get
        End Property


        Public ReadOnly Property StaSoloColColumn() As DataColumn
            Get
                Return Me.dcStaSoloCol
            End Get
        End Property


        ''' <summary>
        ''' DicCompilata and DicCompilata_Irap are separate columns, so each return's state is kept
        ''' on bridator own.
        ''' </summary>
        Public ReadOnly Property DicCompilataColumn() As DataColumn
            Get
                Return Me.dcDicCompilata
            End Get
        End Property


        Public ReadOnly Property DicCompilata_IrapColumn() As DataColumn
            Get
                Return Me.dcDicCompilata_Irap
            End Get
        End Property


        Public ReadOnly Property DatPresDichIntRedColumn() As DataColumn
            Get
                Return Me.dcDatPresDichIntRed
            End Get
        End Property


        Public ReadOnly Property StabOrgColumn() As DataColumn
            Get
                Return Me.dcStabOrg
            End Get
        End Property


        Public ReadOnly Property NumModSocAgrColumn() As DataColumn
            Get
                Return Me.dcNumModSocAgr
            End Get
        End Property


        Public ReadOnly Property NumIns_RHColumn() As DataColumn
            Get
                Return Me.dcNumIns_RH
            End Get
        End Property


        Public ReadOnly Property NumIns_RLColumn() As DataColumn
            Get
                Return Me.dcNumIns_RL
            End Get
        End Property


        Public ReadOnly Property NumIns_RMSezIColumn() As DataColumn
            Get
                Return Me.dcNumIns_RMSezI
            End Get
        End Property


        Public ReadOnly Property NumIns_RMSezIIColumn() As DataColumn
            Get
                Return Me.dcNumIns_RMSezII
            End Get
        End Property


        Public ReadOnly Property NumIns_RMSezIIIColumn() As DataColumn
            Get
                Return Me.dcNumIns_RMSezIII
            End Get
        End Property


        Public ReadOnly Property NumIns_RMSezIVColumn() As DataColumn
            Get
                Return Me.dcNumIns_RMSezIV
            End Get
        End Property


        Public ReadOnly Property NumIns_RMSezVColumn() As DataColumn
            Get
                Return Me.dcNumIns_RMSezV
            End Get
        End Property


        Public ReadOnly Property NumIns_RMSezVIColumn() As DataColumn
            Get
                Return Me.dcNumIns_RMSezVI
            End Get
        End Property


        Public ReadOnly Property NumIns_RMSezVIIColumn() As DataColumn
            Get
                Return Me.dcNumIns_RMSezVII
            End Get
        End Property

#End Region

    End Class

End Class

Partial Public Class dsAnagrafica750
  Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _750_088DataTable
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
    Implements System.Collections.IEnumerable

#Region " Properties "
    ''' <summary>
    ''' Each property returns the column object itself, not a value. Use it to index a row or to
    ''' build expressions. A column belongs to one table instance, and indexing a row of another
    ''' table with it throws ArgumentException.
    ''' </summary>
    Public ReadOnly Property NumXColumn() As DataColumn
      Get
        Return Me.dcNumX
      End Get
    End Property

    Public ReadOnly Property NumRighiXSezIIColumn() As DataColumn
      Get
        Return Me.dcNumRighiXSezII
      End Get
    End Property

    Public ReadOnly Property NumRighiXSezIVColumn() As DataColumn
      Get
        Return Me.dcNumRighiXSezIV
      End Get
    End Property

    Public ReadOnly Property InfedeleColumn() As DataColumn
      Get
        Return Me.dcInfedele
      End Get
    End Property

    Public ReadOnly Property Infedele_IrapColumn() As DataColumn
      Get
        Return Me.dcInfedele_Irap
      End Get
    End Property

    Public ReadOnly Property CollegamentoStudiColumn() As DataColumn
      Get
        Return Me.dcCollegamentoStudi
      End Get
    End Property

    Public ReadOnly Property NumRighiRAContColumn() As DataColumn
      Get
        Return Me.dcNumRighiRACont
      End Get
    End Property

    Public ReadOnly Property NumRighiRBContColumn() As DataColumn
      Get
        Return Me.dcNumRighiRBCont
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiReddColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRedd
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiIrapColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiIrap
      End Get
    End Property

    Public ReadOnly Property RichDirCamColumn() As DataColumn
      Get
        Return Me.dcRichDirCam
      End Get
    End Property

    Public ReadOnly Property CompDirCamColumn() As DataColumn
      Get
        Return Me.dcCompDirCam
      End Get
    End Property

    Public ReadOnly Property Old_DirCamColumn() As DataColumn
      Get
        Return Me.dcOld_DirCam
      End Get
    End Property

    ''' <summary>
    ''' Each checklist item has a separate Yes column and No column. Keep the two paired when adding
    ''' or removing an item.
    ''' </summary>
    Public ReadOnly Property ChkLst_LibriContYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_LibriContYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_LibriContNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_LibriContNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_LibroGiorYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_LibroGiorYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_LibroGiorNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_LibroGiorNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_RegBeniYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_RegBeniYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_RegBeniNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_RegBeniNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_LibroInveYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_LibroInveYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_LibroInveNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_LibroInveNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_ScritContYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_ScritContYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_ScritContNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_ScritContNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_RegScrittYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_RegScrittYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_RegScrittNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_RegScrittNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_DepBilYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_DepBilYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_DepBilNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_DepBilNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_UtileRFYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_UtileRFYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_UtileRFNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_UtileRFNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_RettFiscFYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_RettFiscFYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_RettFiscFNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_RettFiscFNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_RettFiscGYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_RettFiscGYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_RettFiscGNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_RettFiscGNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_CredEmergYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_CredEmergYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_CredEmergNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_CredEmergNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_CompAnnoYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_CompAnnoYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_CompAnnoNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_CompAnnoNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_ConF24SalYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_ConF24SalYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_ConF24SalNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_ConF24SalNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_ConF24AccYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_ConF24AccYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_ConF24AccNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_ConF24AccNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_RitenSubYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_RitenSubYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_RitenSubNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_RitenSubNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_CreImpIndYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_CreImpIndYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_CreImpIndNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_CreImpIndNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_PerdPregYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_PerdPregYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_PerdPregNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_PerdPregNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_UtiPerPreYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_UtiPerPreYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_UtiPerPreNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_UtiPerPreNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_ContrPosYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_ContrPosYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_ContrPosNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_ContrPosNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_VistoConYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_VistoConYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_VistoConNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_VistoConNo
      End Get
    End Property

    Public ReadOnly Property DatChkLst_ReddColumn() As DataColumn
      Get
        Return Me.dcDatChkLst_Redd
      End Get
    End Property

    ''' <summary>
    ''' The ChkLstI columns repeat the ChkLst Yes/No pairing as a second, separate checklist, with
    ''' bridator own date column below.
    ''' </summary>
    Public ReadOnly Property ChkLstI_LibriContYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_LibriContYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_LibriContNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_LibriContNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_LibroGiorYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_LibroGiorYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_LibroGiorNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_LibroGiorNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_RegBeniYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_RegBeniYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_RegBeniNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_RegBeniNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_LibroInveYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_LibroInveYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_LibroInveNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_LibroInveNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ScritContYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ScritContYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ScritContNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ScritContNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_RegScrittYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_RegScrittYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_RegScrittNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_RegScrittNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_DepBilYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_DepBilYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_DepBilNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_DepBilNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_BilIrapYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_BilIrapYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_BilIrapNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_BilIrapNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_DedIrapYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_DedIrapYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_DedIrapNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_DedIrapNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_RettFiscIYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_RettFiscIYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_RettFiscINoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_RettFiscINo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_CredEmergYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_CredEmergYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_CredEmergNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_CredEmergNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_CompAnnoYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_CompAnnoYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_CompAnnoNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_CompAnnoNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ConF24SalYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ConF24SalYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ConF24SalNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ConF24SalNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ConF24AccYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ConF24AccYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ConF24AccNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ConF24AccNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ContrPosYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ContrPosYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_ContrPosNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_ContrPosNo
      End Get
    End Property

    Public ReadOnly Property ChkLstI_VistoConYesColumn() As DataColumn
      Get
        Return Me.dcChkLstI_VistoConYes
      End Get
    End Property

    Public ReadOnly Property ChkLstI_VistoConNoColumn() As DataColumn
      Get
        Return Me.dcChkLstI_VistoConNo
      End Get
    End Property

    Public ReadOnly Property DatChkLst_IrapColumn() As DataColumn
      Get
        Return Me.dcDatChkLst_Irap
      End Get
    End Property

    Public ReadOnly Property NoStudiCompGColumn() As DataColumn
      Get
        Return Me.dcNoStudiCompG
      End Get
    End Property

    Public ReadOnly Property NoStudiCompFColumn() As DataColumn
      Get
        Return Me.dcNoStudiCompF
      End Get
    End Property

    Public ReadOnly Property Old_CompDIColumn() As DataColumn
      Get
        Return Me.dcOld_CompDI
      End Get
    End Property

    Public ReadOnly Property Old_CompVOColumn() As DataColumn
      Get
        Return Me.dcOld_CompVO
      End Get
    End Property

    Public ReadOnly Property ProspVerificaColumn() As DataColumn
      Get
        Return Me.dcProspVerifica
      End Get
    End Property

    Public ReadOnly Property LasRiepColumn() As DataColumn
      Get
        Return Me.dcLasRiep
      End Get
    End Property

    Public ReadOnly Property FromPCH4Column() As DataColumn
      Get
        Return Me.dcFromPCH4
      End Get
    End Property

    Public ReadOnly Property PresTardivaColumn() As DataColumn
      Get
        Return Me.dcPresTardiva
      End Get
    End Property

    Public ReadOnly Property PresTardiva_IrapColumn() As DataColumn
      Get
        Return Me.dcPresTardiva_Irap
      End Get
    End Property

    Public ReadOnly Property DatVarRXdaF24Column() As DataColumn
      Get
        Return Me.dcDatVarRXdaF24
      End Get
    End Property

    Public ReadOnly Property OraVarRXdaF24Column() As DataColumn
      Get
        Return Me.dcOraVarRXdaF24
      End Get
    End Property

    Public ReadOnly Property NumS_RighiS45Column() As DataColumn
      Get
        Return Me.dcNumS_RighiS45
      End Get
    End Property

    Public ReadOnly Property FlagEsoneroVistoConfColumn() As DataColumn
      Get
        Return Me.dcFlagEsoneroVistoConf
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiIMPColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiIMP
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiANAColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiANA
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiACColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiAC
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiSOCNOOPColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiSOCNOOP
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRNColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRN
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiREColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRE
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRFColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRF
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRGColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRG
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRJColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRJ
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRUColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRU
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRQColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRQ
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRAColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRA
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRBColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRB
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRDColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRD
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRTColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRT
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiFCColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiFC
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiDIColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiDI
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiECColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiEC
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRXColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRX
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiACCColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiACC
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiDIRCAMColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiDIRCAM
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRHColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRH
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiIPColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiIP
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRPColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRP
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRVColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRV
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRV2Column() As DataColumn
      Get
        Return Me.dcStatoMessaggiRV2
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiTRColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiTR
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRLColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRL
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRMColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRM
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRWColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRW
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiROIIColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiROII
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiRSColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiRS
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiOPColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiOP
      End Get
    End Property

    Public ReadOnly Property FlagEsoneroVC_IRAPColumn() As DataColumn
      Get
        Return Me.dcFlagEsoneroVC_IRAP
      End Get
    End Property

    Public ReadOnly Property EsoneroVC_IRAPColumn() As DataColumn
      Get
        Return Me.dcEsoneroVC_IRAP
      End Get
    End Property

    Public ReadOnly Property DatVarImpCaFiColumn() As DataColumn
      Get
        Return Me.dcDatVarImpCaFi
      End Get
    End Property

    Public ReadOnly Property OraVarImpCaFiColumn() As DataColumn
      Get
        Return Me.dcOraVarImpCaFi
      End Get
    End Property

    ''' <summary>
    ''' This item has a third column, UnNec, besides Yes and No.
    ''' </summary>
    Public ReadOnly Property ChkLst_ImpCaFiYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_ImpCaFiYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_ImpCaFiNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_ImpCaFiNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_ImpCaFiUnNecColumn() As DataColumn
      Get
        Return Me.dcChkLst_ImpCaFiUnNec
      End Get
    End Property

    Public ReadOnly Property ImpCasFiscEseguitoColumn() As DataColumn
      Get
        Return Me.dcImpCasFiscEseguito
      End Get
    End Property

    Public ReadOnly Property CompIntCorrColumn() As DataColumn
      Get
        Return Me.dcCompIntCorr
      End Get
    End Property

    Public ReadOnly Property RichIntCorrColumn() As DataColumn
      Get
        Return Me.dcRichIntCorr
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiINTCORRColumn() As DataColumn
      Get
        Return Me.dcStatoMessaggiINTCORR
      End Get
    End Property

    Public ReadOnly Property DatVarAccRidPrevColumn() As DataColumn
      Get
        Return Me.dcDatVarAccRidPrev
      End Get
    End Property

    Public ReadOnly Property OraVarAccRidPrevColumn() As DataColumn
      Get
        Return Me.dcOraVarAccRidPrev
      End Get
    End Property

    Public ReadOnly Property NumS_RighiS490Column() As DataColumn
      Get
        Return Me.dcNumS_RighiS490
      End Get
    End Property

    Public ReadOnly Property NumS_PatentBoxColumn() As DataColumn
      Get
        Return Me.dcNumS_PatentBox
      End Get
    End Property

    Public ReadOnly Property PresVistoSuperBonusColumn() As DataColumn
      Get
        Return Me.dcPresVistoSuperBonus
      End Get
    End Property

    Public ReadOnly Property DataAccColumn() As DataColumn
      Get
        Return Me.dcDataAcc
      End Get
    End Property

    Public ReadOnly Property DataAcc_IRAPColumn() As DataColumn
      Get
        Return Me.dcDataAcc_IRAP
      End Get
    End Property

    Public ReadOnly Property DatVarImpPDSColumn() As DataColumn
      Get
        Return Me.dcDatVarImpPDS
      End Get
    End Property

    Public ReadOnly Property OraVarImpPDSColumn() As DataColumn
      Get
        Return Me.dcOraVarImpPDS
      End Get
    End Property

    ''' <summary>
    ''' Like ImpCaFi, this item has three columns: Yes, No and UnNec.
    ''' </summary>
    Public ReadOnly Property ChkLst_ImpPDSYesColumn() As DataColumn
      Get
        Return Me.dcChkLst_ImpPDSYes
      End Get
    End Property

    Public ReadOnly Property ChkLst_ImpPDSNoColumn() As DataColumn
      Get
        Return Me.dcChkLst_ImpPDSNo
      End Get
    End Property

    Public ReadOnly Property ChkLst_ImpPDSUnNecColumn() As DataColumn
      Get
        Return Me.dcChkLst_ImpPDSUnNec
      End Get
    End Property

    Public ReadOnly Property ImpPDSEseguitoColumn() As DataColumn
      Get
        Return Me.dcImpPDSEseguito
      End Get
    End Property

    Public ReadOnly Property NumS_RighiS45c15Column() As DataColumn
      Get
        Return Me.dcNumS_RighiS45c15
      End Get
    End Property

    Public ReadOnly Property StatoArchModReddColumn() As DataColumn
      Get
        Return Me.dcStatoArchModRedd
      End Get
    End Property

    Public ReadOnly Property StatoArchImpReddColumn() As DataColumn
      Get
        Return Me.dcStatoArchImpRedd
      End Get
    End Property

    Public ReadOnly Property StatoArchProspColumn() As DataColumn
      Get
        Return Me.dcStatoArchProsp
      End Get
    End Property

    Public ReadOnly Property DatVarArchColumn() As DataColumn
      Get
        Return Me.dcDatVarArch
      End Get
    End Property

    Public ReadOnly Property OraVarArchColumn() As DataColumn
      Get
        Return Me.dcOraVarArch
      End Get
    End Property

    Public ReadOnly Property SiglaOpArchColumn() As DataColumn
      Get
        Return Me.dcSiglaOpArch
      End Get
    End Property

    Public ReadOnly Property PubblicaColumn() As DataColumn
      Get
        Return Me.dcPubblica
      End Get
    End Property

    Public ReadOnly Property NotificaColumn() As DataColumn
      Get
        Return Me.dcNotifica
      End Get
    End Property

    Public ReadOnly Property Sys_NumArcColumn() As DataColumn
      Get
        Return Me.dcSys_NumArc
      End Get
    End Property

    Public ReadOnly Property Sys_IdentityColumn() As DataColumn
      Get
        Return Me.dcSys_Identity
      End Get
    End Property

    Public ReadOnly Property Sys_NumDicColumn() As DataColumn
      Get
        Return Me.dcSys_NumDic
      End Get
    End Property

    Public ReadOnly Property Count() As Integer
      Get
        ' Rows.Count includes rows marked Deleted that have not been accepted yet, so it can be
        ' larger than the number of live rows. Reading the fields of such a row throws
        ' DeletedRowInaccessibleException.
        Return Me.Rows.Count
      End Get
    End Property

    Public Default ReadOnly Property Item(ByVal index As Integer) As _750_088Row
      Get
        ' The index is the position in Rows, from 0 to Count - 1, and values outside that range
        ' throw. The cast cannot fail because every row of this table is built by
        ' NewRowFromBuilder. A row returned here may still be one marked Deleted.
        Return CType(Me.Rows(index), _750_088Row)
      End Get
    End Property
#End Region

    Public Overrides Function Clone() As DataTable
      ' The cast holds because DataTable.Clone builds the copy from the runtime type of this
      ' table.
      Dim cln As _750_088DataTable = CType(MyBase.Clone, _750_088DataTable)
      ' MyBase.Clone copies the schema into a new instance of this type but none of the rows.
      ' InitVars runs on that copy so bridator column properties refer to the copy's own columns and
      ' not to this table's. The copy is only returned after this call.
      Call cln.InitVars()
      Return cln
    End Function

    Public Function New_750_088Row() As _750_088Row
      ' NewRow returns a detached row filled with the column defaults. The row is not in Rows, is
      ' not counted and cannot be found until it is passed to Add_750_088Row.
      Return CType(Me.NewRow, _750_088Row)
    End Function

    Public Sub Remove_750_088Row(ByVal row As _750_088Row)
      ' Rows.Remove takes the row out at once, which is the same as Delete followed by
      ' AcceptChanges. No pending delete is left for a later update to send to the store. Use
      ' Delete on the row when the removal has to reach the store. This throws if the row is not
      ' in this table.
      Me.Rows.Remove(row)
    End Sub

    Public Sub Add_750_088Row(ByVal row As _750_088Row)
      ' Rows.Add throws if the row already belongs to a table. It also throws if the row's primary
      ' key values are missing or duplicate those of a row already present (ConstraintException).
      ' The row must come from New_750_088Row on this table.
      Me.Rows.Add(row)
    End Sub

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
      ' Rows are handed out as Object in their order in Rows, including any rows marked Deleted.
      ' Callers cast each one to _750_088Row.
      Return Me.Rows.GetEnumerator
    End Function

    Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
      ' DataTable creates every row through this override, whether by NewRow, loading or
      ' importing. That is what lets the casts in Item, FindByKey and New_750_088Row succeed.
      Return New _750_088Row(builder)
    End Function

    Protected Overrides Function GetRowType() As System.Type
      ' DataTable uses this type when it builds row arrays, so Select and GetErrors return arrays
      ' of _750_088Row.
      Return GetType(_750_088Row)
    End Function

    Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_088Row
      ' Rows.Find matches the three values, in this order, against the table's primary key
      ' columns. It throws MissingPrimaryKeyException when the table has no primary key, and
      ' ArgumentException when the key has a different number of columns. When no row matches it
      ' returns Nothing, and the cast passes Nothing through, so callers must check for it. Text
      ' is compared according to the table's CaseSensitive setting.
      Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_088Row)
    End Function

  End Class 'EndClass _750_088DataTable

  '************************************************************
  '*        EndClass _750_088DataTable
  '************************************************************

  <System.Diagnostics.DebuggerStepThrough()> _
  Partial Public Class _750_088Row
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

    Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
      MyBase.New(rb)
      ' The builder has already tied the row to bridator table before this line runs, even while the
      ' row is detached. The cast keeps a typed reference that the properties below use to reach
      ' their columns. The constructor is Friend, so rows are made only through the table.
      dt750_088 = CType(Table, _750_088DataTable)
    End Sub

#Region " Properties "
    Public Property FLAG() As String
      Get
        Return GetFieldString(Me(dt750_088.FLAGColumn), dt750_088.FLAGColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(dt750_088.FLAGColumn), Value, dt750_088.FLAGColumn.ColumnName)
      End Set
    End Property

    Public Property DatVar() As String
      Get
        Return GetFieldString(Me(dt750_088.DatVarColumn), dt750_088.DatVarColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(dt750_088.DatVarColumn), Value, dt750_088.DatVarColumn.ColumnName)
      End Set
    End Property

    Public Property OraVar() As String
      Get
        Return GetFieldString(Me(dt750_088.OraVarColumn), dt750_088.OraVarColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(dt750_088.OraVarColumn), Value, dt750_088.OraVarColumn.ColumnName)
      End Set
    End Property

    Public Property FlagEdit() As String
      Get
        Return GetFieldString(Me(dt750_088.FlagEditColumn), dt750_088.FlagEditColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(dt750_088.FlagEditColumn), Value, dt750_088.FlagEditColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' If this column is one of the primary key columns searched by FindByKey, changing it on a row
    ''' already in the table changes the key the row is found by. A value that makes bridator key equal
    ''' to another row's throws.
    ''' </summary>
    Public Property ChiavePadre() As String
      Get
        Return GetFieldString(Me(dt750_088.ChiavePadreColumn), dt750_088.ChiavePadreColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(dt750_088.ChiavePadreColumn), Value, dt750_088.ChiavePadreColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' The same rule applies here as for ChiavePadre: if this is a key column, a change that
    ''' duplicates another row's key throws while the row is in the table.
    ''' </summary>
    Public Property ChiaveCustom() As String
      Get
        Return GetFieldString(Me(dt750_088.ChiaveCustomColumn), dt750_088.ChiaveCustomColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(dt750_088.ChiaveCustomColumn), Value, dt750_088.ChiaveCustomColumn.ColumnName)
      End Set
    End Property

    Public Property PronSta() As String
      Get
        Return GetFieldString(Me(dt750_088.PronStaColumn), dt750_088.PronStaColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(dt750_088.PronStaColumn), Value, dt750_088.PronStaColumn.ColumnName)
      End Set
    End Property

#End Region
  End Class 'EndClass _750_088Row
End Class

Partial Public Class dsAnagrafica750
    Inherits DataSetBase

    Partial Public Class _750_088Row
        Inherits DataRowBase


#Region " Primary Keys "


#End Region

#Region " Properties "

        ''' <summary>
        '''Numero di riferimento (Hnumsez)
        ''' </summary>
        Public Property NumHSezI() As Short
            Get
                ' Indexing the row with the DataColumn object avoids a name lookup on each access.
                ' The same column must be used for the lookup, for the indexer and for the name
                ' passed on the next line. Otherwise the accessor reads one column while reporting
                ' another column's name.
                Dim __ci As System.Data.DataColumn = dt750_088.NumHSezIColumn
                ' The raw cell is handed to GetFieldShort unchanged, and it may hold DBNull. Any
                ' conversion or default for an empty cell comes from the base class, not from this
                ' property.
                Return GetFieldShort(Me(__ci), dt750_088.NumHSezIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Values are limited to the Short range, -32768 to 32767. A caller assigning an
                ' Integer such as 40000 fails while converting to Value, before SetField runs.
                ' Under Option Strict On that is a compile error; otherwise it is an
                ' OverflowException at run time.
                Dim __ci As System.Data.DataColumn = dt750_088.NumHSezIColumn
                ' The row is updated only if SetField takes bridator first argument ByRef. Visual Basic
                ' then passes the indexed cell as a temporary and writes it back through Me(__ci)
                ' after the call returns. Putting the cell into a local variable first, or passing
                ' a value read earlier, would drop that write-back without any error.
                SetField(Me(__ci), Value, dt750_088.NumHSezIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Jnumsez)
        ''' </summary>
        Public Property NumJ() As Short
            Get
                ' Every property in this region follows the same pattern, with the getter and the
                ' setter naming one and the same column. If they pointed at different columns, a
                ' written value would read back from somewhere else. When adding or renaming a
                ' property, all six column references in it have to change together.
                Dim __ci As System.Data.DataColumn = dt750_088.NumJColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumJColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The column is looked up again in the setter instead of being kept in a field.
                ' Getter and setter therefore hold no state between calls, and each access uses
                ' the column object the table exposes at that moment.
                Dim __ci As System.Data.DataColumn = dt750_088.NumJColumn
                SetField(Me(__ci), Value, dt750_088.NumJColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Jnumsezi)
        ''' </summary>
        Public Property NumJSezI() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumJSezIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumJSezIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumJSezIColumn
                SetField(Me(__ci), Value, dt750_088.NumJSezIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Lnumsez)
        ''' </summary>
        Public Property NumL() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumLColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumLColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumLColumn
                SetField(Me(__ci), Value, dt750_088.NumLColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (L1numsez)
        ''' </summary>
        Public Property NumL1() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumL1Column
                Return GetFieldShort(Me(__ci), dt750_088.NumL1Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumL1Column
                SetField(Me(__ci), Value, dt750_088.NumL1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (L2numsez)
        ''' </summary>
        Public Property NumL2() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumL2Column
                Return GetFieldShort(Me(__ci), dt750_088.NumL2Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumL2Column
                SetField(Me(__ci), Value, dt750_088.NumL2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Mnumsez)
        ''' </summary>
        Public Property NumM() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumMColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumMColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumMColumn
                SetField(Me(__ci), Value, dt750_088.NumMColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione I
        ''' </summary>
        Public Property NumMSezI() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumMSezIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIColumn
                SetField(Me(__ci), Value, dt750_088.NumMSezIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Rigo RW (Mnumsez)
        ''' </summary>
        Public Property NumMSezII() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumMSezIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIIColumn
                SetField(Me(__ci), Value, dt750_088.NumMSezIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione III (Mnumsez)
        ''' </summary>
        Public Property NumMSezIII() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIIIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumMSezIIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIIIColumn
                SetField(Me(__ci), Value, dt750_088.NumMSezIIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione IV (Mnumsez)
        ''' </summary>
        Public Property NumMSezIV() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIVColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumMSezIVColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezIVColumn
                SetField(Me(__ci), Value, dt750_088.NumMSezIVColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione V (Mnumsez)
        ''' </summary>
        Public Property NumMSezV() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezVColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumMSezVColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezVColumn
                SetField(Me(__ci), Value, dt750_088.NumMSezVColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione VII (Mnumsez)
        ''' </summary>
        Public Property NumMSezVII() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezVIIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumMSezVIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumMSezVIIColumn
                SetField(Me(__ci), Value, dt750_088.NumMSezVIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Onumsez)
        ''' </summary>
        Public Property NumO() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumOColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumOColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumOColumn
                SetField(Me(__ci), Value, dt750_088.NumOColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Onumsezi)
        ''' </summary>
        Public Property NumOSezI() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumOSezIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumOSezIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumOSezIColumn
                SetField(Me(__ci), Value, dt750_088.NumOSezIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Onumsezii)
        ''' </summary>
        Public Property NumOSezII() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumOSezIIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumOSezIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumOSezIIColumn
                SetField(Me(__ci), Value, dt750_088.NumOSezIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Pnumsez)
        ''' </summary>
        Public Property NumP() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumPColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumPColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumPColumn
                SetField(Me(__ci), Value, dt750_088.NumPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Qnumsez)
        ''' </summary>
        Public Property NumQ() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumQColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumQColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumQColumn
                SetField(Me(__ci), Value, dt750_088.NumQColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione III (Qnumsez)
        ''' </summary>
        Public Property NumQSezIII() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumQSezIIIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumQSezIIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumQSezIIIColumn
                SetField(Me(__ci), Value, dt750_088.NumQSezIIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione VI o VI-B (Qnumsez)
        ''' </summary>
        Public Property NumQSezVIB() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumQSezVIBColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumQSezVIBColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumQSezVIBColumn
                SetField(Me(__ci), Value, dt750_088.NumQSezVIBColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezioni XIX (Qnumsez)
        ''' </summary>
        Public Property NumQSezXIX() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumQSezXIXColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumQSezXIXColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumQSezXIXColumn
                SetField(Me(__ci), Value, dt750_088.NumQSezXIXColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Snumsez)
        ''' </summary>
        Public Property NumS() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumSColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumSColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumSColumn
                SetField(Me(__ci), Value, dt750_088.NumSColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione I (Sesnu_F)
        ''' </summary>
        Public Property NumS_F() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_FColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumS_FColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_FColumn
                SetField(Me(__ci), Value, dt750_088.NumS_FColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione II (Sesnu_G)
        ''' </summary>
        Public Property NumS_G() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_GColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumS_GColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_GColumn
                SetField(Me(__ci), Value, dt750_088.NumS_GColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Rigo RT (Sesnu_N)
        ''' </summary>
        Public Property NumS_N() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_NColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumS_NColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_NColumn
                SetField(Me(__ci), Value, dt750_088.NumS_NColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Rigo S41
        ''' </summary>
        Public Property NumS_RighiS41() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiS41Column
                Return GetFieldShort(Me(__ci), dt750_088.NumS_RighiS41Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiS41Column
                SetField(Me(__ci), Value, dt750_088.NumS_RighiS41Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Filler
        ''' </summary>
        Public Property Filler01() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.Filler01Column
                Return GetFieldShort(Me(__ci), dt750_088.Filler01Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.Filler01Column
                SetField(Me(__ci), Value, dt750_088.Filler01Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Rigo RAI
        ''' </summary>
        Public Property NumS_RighiRAI() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiRAIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumS_RighiRAIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiRAIColumn
                SetField(Me(__ci), Value, dt750_088.NumS_RighiRAIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (S4start-01)
        ''' </summary>
        Public Property NumS_RighiS401() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiS401Column
                Return GetFieldShort(Me(__ci), dt750_088.NumS_RighiS401Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiS401Column
                SetField(Me(__ci), Value, dt750_088.NumS_RighiS401Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (S4start-02)
        ''' </summary>
        Public Property NumS_RighiS402() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiS402Column
                Return GetFieldShort(Me(__ci), dt750_088.NumS_RighiS402Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumS_RighiS402Column
                SetField(Me(__ci), Value, dt750_088.NumS_RighiS402Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Tnumsez)
        ''' </summary>
        Public Property NumT() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumTColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumTColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumTColumn
                SetField(Me(__ci), Value, dt750_088.NumTColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione III (Tnumsez)
        ''' </summary>
        Public Property NumTSezIII() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumTSezIIIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumTSezIIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumTSezIIIColumn
                SetField(Me(__ci), Value, dt750_088.NumTSezIIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione Particolari Esclusioni (Tnumsez)
        ''' </summary>
        Public Property NumTSezPart() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumTSezPartColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumTSezPartColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumTSezPartColumn
                SetField(Me(__ci), Value, dt750_088.NumTSezPartColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione VIII (Tnumsez)
        ''' </summary>
        Public Property NumTSezVIII() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumTSezVIIIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumTSezVIIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumTSezVIIIColumn
                SetField(Me(__ci), Value, dt750_088.NumTSezVIIIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Numero di riferimento (Unumsez)
        ''' </summary>
        Public Property NumU() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumUColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumUColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumUColumn
                SetField(Me(__ci), Value, dt750_088.NumUColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione I (Unumsez)
        ''' </summary>
        Public Property NumUSezI() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumUSezIColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumUSezIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumUSezIColumn
                SetField(Me(__ci), Value, dt750_088.NumUSezIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        '''Sezione IIIA (Unumsez)
        ''' </summary>
        Public Property NumUSezIIIA() As Short
            Get
                Dim __ci As System.Data.DataColumn = dt750_088.NumUSezIIIAColumn
                Return GetFieldShort(Me(__ci), dt750_088.NumUSezIIIAColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Dim __ci As System.Data.DataColumn = dt750_088.NumUSezIIIAColumn
                SetField(Me(__ci), Value, dt750_088.NumUSezIIIAColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class

End Class

Partial Public Class dsAnagrafica750
    Inherits DataSetBase

    Partial Public Class _750_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' Every property follows one pattern. It looks up the cell by column object, not by name,
        ''' and passes the column's own ColumnName to the shared helper. Because the name comes from
        ''' the schema rather than a literal, renaming a column needs no edit here. A property only
        ''' works if the table defines the matching column.
        ''' </summary>
        Public Property ChkLst_LettSalNo() As String
            Get
                ' All values go through the string helper, even the ones that hold dates and
                ' times. Option Strict On means a caller cannot assign a number or a date without
                ' an explicit conversion.
                Return GetFieldString(Me(Me.dt750_088.ChkLst_LettSalNoColumn), Me.dt750_088.ChkLst_LettSalNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The cell, the new value and the column name all go to the shared setter, so any
                ' handling of Nothing or of an unchanged value is the same for every column of
                ' this row.
                SetField(Me(Me.dt750_088.ChkLst_LettSalNoColumn), value, Me.dt750_088.ChkLst_LettSalNoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Yes, no and not-needed are separate string columns for each checklist item. Nothing in
        ''' this row keeps them mutually exclusive. Setting one answer leaves the others as they
        ''' were, so a caller that wants a single answer has to clear the other columns itself.
        ''' </summary>
        Public Property ChkLst_LettSalUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_LettSalUnNecColumn), Me.dt750_088.ChkLst_LettSalUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_LettSalUnNecColumn), value, Me.dt750_088.ChkLst_LettSalUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_LettAccYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_LettAccYesColumn), Me.dt750_088.ChkLst_LettAccYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_LettAccYesColumn), value, Me.dt750_088.ChkLst_LettAccYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_LettAccNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_LettAccNoColumn), Me.dt750_088.ChkLst_LettAccNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_LettAccNoColumn), value, Me.dt750_088.ChkLst_LettAccNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_LettAccUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_LettAccUnNecColumn), Me.dt750_088.ChkLst_LettAccUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_LettAccUnNecColumn), value, Me.dt750_088.ChkLst_LettAccUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AbLasYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AbLasYesColumn), Me.dt750_088.ChkLst_AbLasYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AbLasYesColumn), value, Me.dt750_088.ChkLst_AbLasYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AbLasNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AbLasNoColumn), Me.dt750_088.ChkLst_AbLasNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AbLasNoColumn), value, Me.dt750_088.ChkLst_AbLasNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_AbLasUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_AbLasUnNecColumn), Me.dt750_088.ChkLst_AbLasUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_AbLasUnNecColumn), value, Me.dt750_088.ChkLst_AbLasUnNecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The change date is a plain string. This row does not parse or validate it, so any text
        ''' is stored as given. Ordering or comparing these values is textual, not chronological,
        ''' unless the stored format makes the two agree.
        ''' </summary>
        Public Property DatVarFornTmp() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.DatVarFornTmpColumn), Me.dt750_088.DatVarFornTmpColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.DatVarFornTmpColumn), value, Me.dt750_088.DatVarFornTmpColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The change time is kept in bridator own column and written independently of the date above.
        ''' Either one can change without the other, so a matching pair is the caller's
        ''' responsibility.
        ''' </summary>
        Public Property OraVarFornTmp() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.OraVarFornTmpColumn), Me.dt750_088.OraVarFornTmpColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.OraVarFornTmpColumn), value, Me.dt750_088.OraVarFornTmpColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the same three-answer layout as the letters and work permits, here for the
        ''' temporary supplier item whose change date and time are just above.
        ''' </summary>
        Public Property ChkLst_FornTempYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornTempYesColumn), Me.dt750_088.ChkLst_FornTempYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornTempYesColumn), value, Me.dt750_088.ChkLst_FornTempYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FornTempNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornTempNoColumn), Me.dt750_088.ChkLst_FornTempNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornTempNoColumn), value, Me.dt750_088.ChkLst_FornTempNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FornTempUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornTempUnNecColumn), Me.dt750_088.ChkLst_FornTempUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornTempUnNecColumn), value, Me.dt750_088.ChkLst_FornTempUnNecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a second date and time pair, belonging to the IRP item that follows. The same
        ''' string rules apply, and it is independent of the pair above, so updating one pair never
        ''' touches the other.
        ''' </summary>
        Public Property DatVarFTmp_IRP() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.DatVarFTmp_IRPColumn), Me.dt750_088.DatVarFTmp_IRPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.DatVarFTmp_IRPColumn), value, Me.dt750_088.DatVarFTmp_IRPColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarFTmp_IRP() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.OraVarFTmp_IRPColumn), Me.dt750_088.OraVarFTmp_IRPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.OraVarFTmp_IRPColumn), value, Me.dt750_088.OraVarFTmp_IRPColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FTmp_IRPYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FTmp_IRPYesColumn), Me.dt750_088.ChkLst_FTmp_IRPYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FTmp_IRPYesColumn), value, Me.dt750_088.ChkLst_FTmp_IRPYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FTmp_IRPNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FTmp_IRPNoColumn), Me.dt750_088.ChkLst_FTmp_IRPNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FTmp_IRPNoColumn), value, Me.dt750_088.ChkLst_FTmp_IRPNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FTmp_IRPUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn), Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn), value, Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The supplier items repeat the yes, no and not-needed triple with no date columns of
        ''' their own in this row.
        ''' </summary>
        Public Property ChkLst_FornYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornYesColumn), Me.dt750_088.ChkLst_FornYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornYesColumn), value, Me.dt750_088.ChkLst_FornYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FornNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornNoColumn), Me.dt750_088.ChkLst_FornNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornNoColumn), value, Me.dt750_088.ChkLst_FornNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FornUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornUnNecColumn), Me.dt750_088.ChkLst_FornUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornUnNecColumn), value, Me.dt750_088.ChkLst_FornUnNecColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FornIRAPYes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornIRAPYesColumn), Me.dt750_088.ChkLst_FornIRAPYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornIRAPYesColumn), value, Me.dt750_088.ChkLst_FornIRAPYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FornIRAPNo() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornIRAPNoColumn), Me.dt750_088.ChkLst_FornIRAPNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornIRAPNoColumn), value, Me.dt750_088.ChkLst_FornIRAPNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_FornIRAPUnNec() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_FornIRAPUnNecColumn), Me.dt750_088.ChkLst_FornIRAPUnNecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_FornIRAPUnNecColumn), value, Me.dt750_088.ChkLst_FornIRAPUnNecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each free "other" item carries a code and a description next to bridator answers. The first
        ''' two items have yes and no columns but no not-needed column, so this row cannot mark an
        ''' "other" item as not needed.
        ''' </summary>
        Public Property ChkLst_Altro01Cod() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro01CodColumn), Me.dt750_088.ChkLst_Altro01CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro01CodColumn), value, Me.dt750_088.ChkLst_Altro01CodColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The description is stored independently of the code. Nothing here checks that the two
        ''' belong together or that the code is unique among the "other" items.
        ''' </summary>
        Public Property ChkLst_Altro01Dex() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro01DexColumn), Me.dt750_088.ChkLst_Altro01DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro01DexColumn), value, Me.dt750_088.ChkLst_Altro01DexColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro01Yes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro01YesColumn), Me.dt750_088.ChkLst_Altro01YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro01YesColumn), value, Me.dt750_088.ChkLst_Altro01YesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro01No() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro01NoColumn), Me.dt750_088.ChkLst_Altro01NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro01NoColumn), value, Me.dt750_088.ChkLst_Altro01NoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The second "other" item uses the same layout as the first, with separate columns. Moving
        ''' an entry from one slot to the other means copying each of bridator columns.
        ''' </summary>
        Public Property ChkLst_Altro02Cod() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro02CodColumn), Me.dt750_088.ChkLst_Altro02CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro02CodColumn), value, Me.dt750_088.ChkLst_Altro02CodColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro02Dex() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro02DexColumn), Me.dt750_088.ChkLst_Altro02DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro02DexColumn), value, Me.dt750_088.ChkLst_Altro02DexColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro02Yes() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro02YesColumn), Me.dt750_088.ChkLst_Altro02YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro02YesColumn), value, Me.dt750_088.ChkLst_Altro02YesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro02No() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro02NoColumn), Me.dt750_088.ChkLst_Altro02NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro02NoColumn), value, Me.dt750_088.ChkLst_Altro02NoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro03Cod() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro03CodColumn), Me.dt750_088.ChkLst_Altro03CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro03CodColumn), value, Me.dt750_088.ChkLst_Altro03CodColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_Altro03Dex() As String
            Get
                Return GetFieldString(Me(Me.dt750_088.ChkLst_Altro03DexColumn), Me.dt750_088.ChkLst_Altro03DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dt750_088.ChkLst_Altro03DexColumn), value, Me.dt750_088.ChkLst_Altro03DexColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Items 03 to 10 follow the same accessor pattern: the column object and bridator name go
        ''' to the base GetFieldString/SetField. Yes/No are held as strings with no check in this
        ''' class, so any text passes straight through to SetField.
        ''' </summary>
        Public Property ChkLst_Altro03Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro03YesColumn), Me.dt750_088.ChkLst_Altro03YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro03YesColumn), value, Me.dt750_088.ChkLst_Altro03YesColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The No column is separate from Yes and is stored independently. Nothing here stops both,
        ''' or neither, from holding a value.
        ''' </summary>
        Public Property ChkLst_Altro03No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro03NoColumn), Me.dt750_088.ChkLst_Altro03NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro03NoColumn), value, Me.dt750_088.ChkLst_Altro03NoColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Cod and Dex for an item are independent columns. Setting one never clears or checks the
        ''' other.
        ''' </summary>
        Public Property ChkLst_Altro04Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro04CodColumn), Me.dt750_088.ChkLst_Altro04CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro04CodColumn), value, Me.dt750_088.ChkLst_Altro04CodColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro04Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro04DexColumn), Me.dt750_088.ChkLst_Altro04DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro04DexColumn), value, Me.dt750_088.ChkLst_Altro04DexColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro04Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro04YesColumn), Me.dt750_088.ChkLst_Altro04YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro04YesColumn), value, Me.dt750_088.ChkLst_Altro04YesColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro04No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro04NoColumn), Me.dt750_088.ChkLst_Altro04NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro04NoColumn), value, Me.dt750_088.ChkLst_Altro04NoColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro05Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro05CodColumn), Me.dt750_088.ChkLst_Altro05CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro05CodColumn), value, Me.dt750_088.ChkLst_Altro05CodColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro05Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro05DexColumn), Me.dt750_088.ChkLst_Altro05DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro05DexColumn), value, Me.dt750_088.ChkLst_Altro05DexColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro05Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro05YesColumn), Me.dt750_088.ChkLst_Altro05YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro05YesColumn), value, Me.dt750_088.ChkLst_Altro05YesColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro05No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro05NoColumn), Me.dt750_088.ChkLst_Altro05NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro05NoColumn), value, Me.dt750_088.ChkLst_Altro05NoColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro06Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro06CodColumn), Me.dt750_088.ChkLst_Altro06CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro06CodColumn), value, Me.dt750_088.ChkLst_Altro06CodColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro06Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro06DexColumn), Me.dt750_088.ChkLst_Altro06DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro06DexColumn), value, Me.dt750_088.ChkLst_Altro06DexColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro06Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro06YesColumn), Me.dt750_088.ChkLst_Altro06YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro06YesColumn), value, Me.dt750_088.ChkLst_Altro06YesColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro06No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro06NoColumn), Me.dt750_088.ChkLst_Altro06NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro06NoColumn), value, Me.dt750_088.ChkLst_Altro06NoColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro07Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro07CodColumn), Me.dt750_088.ChkLst_Altro07CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro07CodColumn), value, Me.dt750_088.ChkLst_Altro07CodColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro07Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro07DexColumn), Me.dt750_088.ChkLst_Altro07DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro07DexColumn), value, Me.dt750_088.ChkLst_Altro07DexColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro07Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro07YesColumn), Me.dt750_088.ChkLst_Altro07YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro07YesColumn), value, Me.dt750_088.ChkLst_Altro07YesColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro07No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro07NoColumn), Me.dt750_088.ChkLst_Altro07NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro07NoColumn), value, Me.dt750_088.ChkLst_Altro07NoColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro08Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro08CodColumn), Me.dt750_088.ChkLst_Altro08CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro08CodColumn), value, Me.dt750_088.ChkLst_Altro08CodColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro08Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro08DexColumn), Me.dt750_088.ChkLst_Altro08DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro08DexColumn), value, Me.dt750_088.ChkLst_Altro08DexColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro08Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro08YesColumn), Me.dt750_088.ChkLst_Altro08YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro08YesColumn), value, Me.dt750_088.ChkLst_Altro08YesColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro08No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro08NoColumn), Me.dt750_088.ChkLst_Altro08NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro08NoColumn), value, Me.dt750_088.ChkLst_Altro08NoColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro09Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro09CodColumn), Me.dt750_088.ChkLst_Altro09CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro09CodColumn), value, Me.dt750_088.ChkLst_Altro09CodColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro09Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro09DexColumn), Me.dt750_088.ChkLst_Altro09DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro09DexColumn), value, Me.dt750_088.ChkLst_Altro09DexColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro09Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro09YesColumn), Me.dt750_088.ChkLst_Altro09YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro09YesColumn), value, Me.dt750_088.ChkLst_Altro09YesColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro09No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro09NoColumn), Me.dt750_088.ChkLst_Altro09NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro09NoColumn), value, Me.dt750_088.ChkLst_Altro09NoColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro10Cod() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro10CodColumn), Me.dt750_088.ChkLst_Altro10CodColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro10CodColumn), value, Me.dt750_088.ChkLst_Altro10CodColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro10Dex() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro10DexColumn), Me.dt750_088.ChkLst_Altro10DexColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro10DexColumn), value, Me.dt750_088.ChkLst_Altro10DexColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro10Yes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro10YesColumn), Me.dt750_088.ChkLst_Altro10YesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro10YesColumn), value, Me.dt750_088.ChkLst_Altro10YesColumn.ColumnName)
            End Set
        End Property


        Public Property ChkLst_Altro10No() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_Altro10NoColumn), Me.dt750_088.ChkLst_Altro10NoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.ChkLst_Altro10NoColumn), value, Me.dt750_088.ChkLst_Altro10NoColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' This is the only validated property of this row type. The other setters accept any
        ''' value.
        ''' </summary>
        Public Property ProvConv() As Short
            Get
                ' The read goes through GetFieldShort rather than GetFieldString, because the
                ' column is numeric.
                Return MyBase.GetFieldShort(Me(Me.dt750_088.ProvConvColumn), Me.dt750_088.ProvConvColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This is a substring test on the decimal text, not a parse. 0 gives "0" and 1
                ' gives "1", both found. 10 gives "10", -1 gives "-1" and 2 gives "2", none found
                ' in "0|1". A Short's text never contains "|", so exactly 0 and 1 pass. Adding
                ' another allowed value means extending this string with care: "0|1|12" would also
                ' let 2 through.
                If Not (("0|1").Contains(value.ToString)) Then
                    ' A rejected value shows a modal message box naming the value, the column and
                    ' the table. No exception is raised, so the caller cannot tell from the call
                    ' itself that the assignment was refused.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ProvConv della tabella 750_088", value.ToString))
                    ' Leaving here skips SetField, so the row keeps bridator previous ProvConv
                    ' value unchanged.
                    Exit Property
                End If
                ' Only 0 or 1 reach this point.
                MyBase.SetField(Me(Me.dt750_088.ProvConvColumn), value, Me.dt750_088.ProvConvColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The change date is held as a string. No format or range is checked here, so whatever
        ''' text is assigned is written as it is.
        ''' </summary>
        Public Property DatVarConv() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarConvColumn), Me.dt750_088.DatVarConvColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.DatVarConvColumn), value, Me.dt750_088.DatVarConvColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The change time is a separate string from the date. The two are set independently, and
        ''' nothing here keeps them consistent with each other.
        ''' </summary>
        Public Property OraVarConv() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarConvColumn), Me.dt750_088.OraVarConvColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.OraVarConvColumn), value, Me.dt750_088.OraVarConvColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' This date is independent of DatVarConv and OraVarConv. No time column is paired with it
        ''' here, and it is not validated.
        ''' </summary>
        Public Property DatVarOmn() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarOmnColumn), Me.dt750_088.DatVarOmnColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_088.DatVarOmnColumn), value, Me.dt750_088.DatVarOmnColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
#Region " Accesso ai campi "
        ''' <summary>
        ''' Row counts are Short, so they hold at most 32767. Unlike the misstatement flags,
        ''' they get no range check here, so negative values are stored as given.
        ''' </summary>
        Public Property NumRighiXSezIV() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_088.NumRighiXSezIVColumn), Me.dt750_088.NumRighiXSezIVColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me.Item(Me.dt750_088.NumRighiXSezIVColumn), value, Me.dt750_088.NumRighiXSezIVColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The getter applies no range check and returns whatever the column holds. Only the
        ''' setter enforces 0 to 3.
        ''' </summary>
        Public Property Infedele() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_088.InfedeleColumn), Me.dt750_088.InfedeleColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This is a substring search on the pipe-separated list, not a split. It still
                ' admits only 0, 1, 2 and 3, because a Short's text never contains a pipe, and
                ' any other number gives text that does not appear as one piece in the list.
                ' For example, 12 gives "12" while the list has "1|2", and -1 gives "-1".
                If Not "0|1|2|3".Contains(value.ToString()) Then
                    ' MsgBox shows a modal box and blocks the calling thread until the user
                    ' closes it. The text names the column so the user can tell which of the
                    ' two flags rejected the value.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Infedele della tabella 750_088", value.ToString()))
                    ' Exit Property leaves the stored value unchanged and raises no error. A
                    ' caller that assigns 5 sees no failure and reads back the earlier value
                    ' afterwards.
                    Exit Property
                End If
                ' Only 0 to 3 get here, so this property never writes any other value. A write
                ' made directly to the row item bypasses the check, because the check lives
                ' only in this setter.
                Me.SetField(Of Short)(Me.Item(Me.dt750_088.InfedeleColumn), value, Me.dt750_088.InfedeleColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' As with Infedele, the getter returns the stored value without checking it against 0
        ''' to 3.
        ''' </summary>
        Public Property Infedele_Irap() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_088.Infedele_IrapColumn), Me.dt750_088.Infedele_IrapColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This uses the same substring rule as Infedele, so only 0 to 3 pass. Any
                ' other value is reported and dropped, and the column keeps bridator previous
                ' content.
                If Not "0|1|2|3".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Infedele_Irap della tabella 750_088", value.ToString()))
                    Exit Property
                End If
                Me.SetField(Of Short)(Me.Item(Me.dt750_088.Infedele_IrapColumn), value, Me.dt750_088.Infedele_IrapColumn.ColumnName)
            End Set
        End Property
        Public Property CollegamentoStudi() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.CollegamentoStudiColumn), Me.dt750_088.CollegamentoStudiColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.CollegamentoStudiColumn), value, Me.dt750_088.CollegamentoStudiColumn.ColumnName)
            End Set
        End Property
        Public Property NumRighiRACont() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_088.NumRighiRAContColumn), Me.dt750_088.NumRighiRAContColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me.Item(Me.dt750_088.NumRighiRAContColumn), value, Me.dt750_088.NumRighiRAContColumn.ColumnName)
            End Set
        End Property
        Public Property NumRighiRBCont() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_088.NumRighiRBContColumn), Me.dt750_088.NumRighiRBContColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me.Item(Me.dt750_088.NumRighiRBContColumn), value, Me.dt750_088.NumRighiRBContColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Message states are stored without the 0 to 3 check used by the misstatement flags,
        ''' so any Short is accepted.
        ''' </summary>
        Public Property StatoMessaggiRedd() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_088.StatoMessaggiReddColumn), Me.dt750_088.StatoMessaggiReddColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me.Item(Me.dt750_088.StatoMessaggiReddColumn), value, Me.dt750_088.StatoMessaggiReddColumn.ColumnName)
            End Set
        End Property
        Public Property StatoMessaggiIrap() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_088.StatoMessaggiIrapColumn), Me.dt750_088.StatoMessaggiIrapColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me.Item(Me.dt750_088.StatoMessaggiIrapColumn), value, Me.dt750_088.StatoMessaggiIrapColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Directory paths are stored as plain strings. Nothing here checks that a path exists
        ''' or is well formed.
        ''' </summary>
        Public Property RichDirCam() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.RichDirCamColumn), Me.dt750_088.RichDirCamColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.RichDirCamColumn), value, Me.dt750_088.RichDirCamColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This goes to bridator own column, separate from RichDirCam and Old_DirCam. Writing one of
        ''' the three never updates the others.
        ''' </summary>
        Public Property CompDirCam() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.CompDirCamColumn), Me.dt750_088.CompDirCamColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.CompDirCamColumn), value, Me.dt750_088.CompDirCamColumn.ColumnName)
            End Set
        End Property
        Public Property Old_DirCam() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.Old_DirCamColumn), Me.dt750_088.Old_DirCamColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.Old_DirCamColumn), value, Me.dt750_088.Old_DirCamColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Each checklist answer is split into a Yes column and a No column, both held as
        ''' strings. Each setter writes only bridator own column, so setting one side never clears
        ''' the other. Keeping a pair consistent is up to the caller.
        ''' </summary>
        Public Property ChkLst_LibriContYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_LibriContYesColumn), Me.dt750_088.ChkLst_LibriContYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_LibriContYesColumn), value, Me.dt750_088.ChkLst_LibriContYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_LibriContNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_LibriContNoColumn), Me.dt750_088.ChkLst_LibriContNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_LibriContNoColumn), value, Me.dt750_088.ChkLst_LibriContNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_LibroGiorYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_LibroGiorYesColumn), Me.dt750_088.ChkLst_LibroGiorYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_LibroGiorYesColumn), value, Me.dt750_088.ChkLst_LibroGiorYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_LibroGiorNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_LibroGiorNoColumn), Me.dt750_088.ChkLst_LibroGiorNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_LibroGiorNoColumn), value, Me.dt750_088.ChkLst_LibroGiorNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RegBeniYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RegBeniYesColumn), Me.dt750_088.ChkLst_RegBeniYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RegBeniYesColumn), value, Me.dt750_088.ChkLst_RegBeniYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RegBeniNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RegBeniNoColumn), Me.dt750_088.ChkLst_RegBeniNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RegBeniNoColumn), value, Me.dt750_088.ChkLst_RegBeniNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_LibroInveYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_LibroInveYesColumn), Me.dt750_088.ChkLst_LibroInveYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_LibroInveYesColumn), value, Me.dt750_088.ChkLst_LibroInveYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_LibroInveNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_LibroInveNoColumn), Me.dt750_088.ChkLst_LibroInveNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_LibroInveNoColumn), value, Me.dt750_088.ChkLst_LibroInveNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_ScritContYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_ScritContYesColumn), Me.dt750_088.ChkLst_ScritContYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_ScritContYesColumn), value, Me.dt750_088.ChkLst_ScritContYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_ScritContNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_ScritContNoColumn), Me.dt750_088.ChkLst_ScritContNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_ScritContNoColumn), value, Me.dt750_088.ChkLst_ScritContNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RegScrittYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RegScrittYesColumn), Me.dt750_088.ChkLst_RegScrittYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RegScrittYesColumn), value, Me.dt750_088.ChkLst_RegScrittYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RegScrittNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RegScrittNoColumn), Me.dt750_088.ChkLst_RegScrittNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RegScrittNoColumn), value, Me.dt750_088.ChkLst_RegScrittNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_DepBilYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_DepBilYesColumn), Me.dt750_088.ChkLst_DepBilYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_DepBilYesColumn), value, Me.dt750_088.ChkLst_DepBilYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_DepBilNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_DepBilNoColumn), Me.dt750_088.ChkLst_DepBilNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_DepBilNoColumn), value, Me.dt750_088.ChkLst_DepBilNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_UtileRFYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_UtileRFYesColumn), Me.dt750_088.ChkLst_UtileRFYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_UtileRFYesColumn), value, Me.dt750_088.ChkLst_UtileRFYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_UtileRFNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_UtileRFNoColumn), Me.dt750_088.ChkLst_UtileRFNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_UtileRFNoColumn), value, Me.dt750_088.ChkLst_UtileRFNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RettFiscFYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RettFiscFYesColumn), Me.dt750_088.ChkLst_RettFiscFYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RettFiscFYesColumn), value, Me.dt750_088.ChkLst_RettFiscFYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RettFiscFNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RettFiscFNoColumn), Me.dt750_088.ChkLst_RettFiscFNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RettFiscFNoColumn), value, Me.dt750_088.ChkLst_RettFiscFNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RettFiscGYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RettFiscGYesColumn), Me.dt750_088.ChkLst_RettFiscGYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RettFiscGYesColumn), value, Me.dt750_088.ChkLst_RettFiscGYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RettFiscGNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_RettFiscGNoColumn), Me.dt750_088.ChkLst_RettFiscGNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_RettFiscGNoColumn), value, Me.dt750_088.ChkLst_RettFiscGNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_CredEmergYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_CredEmergYesColumn), Me.dt750_088.ChkLst_CredEmergYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_CredEmergYesColumn), value, Me.dt750_088.ChkLst_CredEmergYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_CredEmergNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_CredEmergNoColumn), Me.dt750_088.ChkLst_CredEmergNoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_CredEmergNoColumn), value, Me.dt750_088.ChkLst_CredEmergNoColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_CompAnnoYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_088.ChkLst_CompAnnoYesColumn), Me.dt750_088.ChkLst_CompAnnoYesColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me.Item(Me.dt750_088.ChkLst_CompAnnoYesColumn), value, Me.dt750_088.ChkLst_CompAnnoYesColumn.ColumnName)
            End Set
        End Property
#End Region
    End Class


End Class

Partial Public Class dsAnagrafica750
  Inherits DataSetBase
  Partial Public Class _750_088Row
    Inherits DataRowBase
    ''' <summary>
    ''' Each checklist question has separate Yes and No columns. No setter here touches the partner
    ''' column, so setting one side leaves the other as it was. Callers that need exactly one answer
    ''' must clear the opposite column themselves.
    ''' </summary>
    Public Property ChkLstI_BilIrapNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_BilIrapNoColumn), .dt750_088.ChkLstI_BilIrapNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_BilIrapNoColumn), value, .dt750_088.ChkLstI_BilIrapNoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_DedIrapYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_DedIrapYesColumn), .dt750_088.ChkLstI_DedIrapYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_DedIrapYesColumn), value, .dt750_088.ChkLstI_DedIrapYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_DedIrapNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_DedIrapNoColumn), .dt750_088.ChkLstI_DedIrapNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_DedIrapNoColumn), value, .dt750_088.ChkLstI_DedIrapNoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_RettFiscIYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_RettFiscIYesColumn), .dt750_088.ChkLstI_RettFiscIYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_RettFiscIYesColumn), value, .dt750_088.ChkLstI_RettFiscIYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_RettFiscINo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_RettFiscINoColumn), .dt750_088.ChkLstI_RettFiscINoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_RettFiscINoColumn), value, .dt750_088.ChkLstI_RettFiscINoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_CredEmergYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_CredEmergYesColumn), .dt750_088.ChkLstI_CredEmergYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_CredEmergYesColumn), value, .dt750_088.ChkLstI_CredEmergYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_CredEmergNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_CredEmergNoColumn), .dt750_088.ChkLstI_CredEmergNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_CredEmergNoColumn), value, .dt750_088.ChkLstI_CredEmergNoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_CompAnnoYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_CompAnnoYesColumn), .dt750_088.ChkLstI_CompAnnoYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_CompAnnoYesColumn), value, .dt750_088.ChkLstI_CompAnnoYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_CompAnnoNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_CompAnnoNoColumn), .dt750_088.ChkLstI_CompAnnoNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_CompAnnoNoColumn), value, .dt750_088.ChkLstI_CompAnnoNoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_ConF24SalYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_ConF24SalYesColumn), .dt750_088.ChkLstI_ConF24SalYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_ConF24SalYesColumn), value, .dt750_088.ChkLstI_ConF24SalYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_ConF24SalNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_ConF24SalNoColumn), .dt750_088.ChkLstI_ConF24SalNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_ConF24SalNoColumn), value, .dt750_088.ChkLstI_ConF24SalNoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_ConF24AccYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_ConF24AccYesColumn), .dt750_088.ChkLstI_ConF24AccYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_ConF24AccYesColumn), value, .dt750_088.ChkLstI_ConF24AccYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_ConF24AccNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_ConF24AccNoColumn), .dt750_088.ChkLstI_ConF24AccNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_ConF24AccNoColumn), value, .dt750_088.ChkLstI_ConF24AccNoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_ContrPosYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_ContrPosYesColumn), .dt750_088.ChkLstI_ContrPosYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_ContrPosYesColumn), value, .dt750_088.ChkLstI_ContrPosYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_ContrPosNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_ContrPosNoColumn), .dt750_088.ChkLstI_ContrPosNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_ContrPosNoColumn), value, .dt750_088.ChkLstI_ContrPosNoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_VistoConYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_VistoConYesColumn), .dt750_088.ChkLstI_VistoConYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_VistoConYesColumn), value, .dt750_088.ChkLstI_VistoConYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_VistoConNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_VistoConNoColumn), .dt750_088.ChkLstI_VistoConNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_VistoConNoColumn), value, .dt750_088.ChkLstI_VistoConNoColumn.ColumnName)
        End With
      End Set
    End Property
    ''' <summary>
    ''' Stored as a String, so no date format is checked at this layer.
    ''' </summary>
    Public Property DatChkLst_Irap() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.DatChkLst_IrapColumn), .dt750_088.DatChkLst_IrapColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.DatChkLst_IrapColumn), value, .dt750_088.DatChkLst_IrapColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property NoStudiCompG() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.NoStudiCompGColumn), .dt750_088.NoStudiCompGColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.NoStudiCompGColumn), value, .dt750_088.NoStudiCompGColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property NoStudiCompF() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.NoStudiCompFColumn), .dt750_088.NoStudiCompFColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.NoStudiCompFColumn), value, .dt750_088.NoStudiCompFColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property Old_CompDI() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.Old_CompDIColumn), .dt750_088.Old_CompDIColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.Old_CompDIColumn), value, .dt750_088.Old_CompDIColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property Old_CompVO() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.Old_CompVOColumn), .dt750_088.Old_CompVOColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.Old_CompVOColumn), value, .dt750_088.Old_CompVOColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ProspVerifica() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ProspVerificaColumn), .dt750_088.ProspVerificaColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ProspVerificaColumn), value, .dt750_088.ProspVerificaColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property LasRiep() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.LasRiepColumn), .dt750_088.LasRiepColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.LasRiepColumn), value, .dt750_088.LasRiepColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property FromPCH4() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.FromPCH4Column), .dt750_088.FromPCH4Column.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.FromPCH4Column), value, .dt750_088.FromPCH4Column.ColumnName)
        End With
      End Set
    End Property
    Public Property PresTardiva() As Short
      Get
        With Me
          Return .GetFieldShort(.Item(.dt750_088.PresTardivaColumn), .dt750_088.PresTardivaColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As Short)
        ' This is a substring test against the pipe-separated list. A Short renders only as digits
        ' with an optional minus sign, and the pipes separate single digits, so exactly 0, 1 and 2
        ' pass. For example, 12 and -1 are not substrings of "0|1|2" and are rejected. The same
        ' literal appears in PresTardiva_Irap, so changing the allowed values means editing both.
        If "0|1|2".Contains(value.ToString()) = False Then
          ' A rejected value raises a modal message box instead of an exception, so the call
          ' blocks until the user dismisses it.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna PresTardiva della tabella 750_088", value.ToString))
          ' Returning here leaves the stored value unchanged and gives the caller no error. The
          ' only way to detect a rejection is to read the property back.
          Return
        End If
        With Me
          .SetField(.Item(.dt750_088.PresTardivaColumn), value, .dt750_088.PresTardivaColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property PresTardiva_Irap() As Short
      Get
        With Me
          Return .GetFieldShort(.Item(.dt750_088.PresTardiva_IrapColumn), .dt750_088.PresTardiva_IrapColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As Short)
        ' Same 0, 1, 2 rule as PresTardiva, but with bridator own literal, so the two lists must be
        ' kept in step by hand.
        If "0|1|2".Contains(value.ToString()) = False Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna PresTardiva_Irap della tabella 750_088", value.ToString))
          Return
        End If
        With Me
          .SetField(.Item(.dt750_088.PresTardiva_IrapColumn), value, .dt750_088.PresTardiva_IrapColumn.ColumnName)
        End With
      End Set
    End Property
    ''' <summary>
    ''' The date and time of this variation are held in two separate String columns, this one and
    ''' OraVarRXdaF24 below, with no format check. Code that orders or compares variations has to
    ''' read both.
    ''' </summary>
    Public Property DatVarRXdaF24() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.DatVarRXdaF24Column), .dt750_088.DatVarRXdaF24Column.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.DatVarRXdaF24Column), value, .dt750_088.DatVarRXdaF24Column.ColumnName)
        End With
      End Set
    End Property
    Public Property OraVarRXdaF24() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.OraVarRXdaF24Column), .dt750_088.OraVarRXdaF24Column.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.OraVarRXdaF24Column), value, .dt750_088.OraVarRXdaF24Column.ColumnName)
        End With
      End Set
    End Property
    ''' <summary>
    ''' Unlike PresTardiva, this property and the Short properties below accept any Short value,
    ''' including negatives and zero. No range is enforced here.
    ''' </summary>
    Public Property NumS_RighiS45() As Short
      Get
        With Me
          Return .GetFieldShort(.Item(.dt750_088.NumS_RighiS45Column), .dt750_088.NumS_RighiS45Column.ColumnName)
        End With
      End Get
      Set(ByVal value As Short)
        With Me
          .SetField(.Item(.dt750_088.NumS_RighiS45Column), value, .dt750_088.NumS_RighiS45Column.ColumnName)
        End With
      End Set
    End Property
    Public Property FlagEsoneroVistoConf() As Short
      Get
        With Me
          Return .GetFieldShort(.Item(.dt750_088.FlagEsoneroVistoConfColumn), .dt750_088.FlagEsoneroVistoConfColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As Short)
        With Me
          .SetField(.Item(.dt750_088.FlagEsoneroVistoConfColumn), value, .dt750_088.FlagEsoneroVistoConfColumn.ColumnName)
        End With
      End Set
    End Property
    ''' <summary>
    ''' The three StatoMessaggi columns are independent Shorts. Nothing here ties IMP, ANA and AC
    ''' together or limits their values, so any consistency between them is up to the callers.
    ''' </summary>
    Public Property StatoMessaggiIMP() As Short
      Get
        With Me
          Return .GetFieldShort(.Item(.dt750_088.StatoMessaggiIMPColumn), .dt750_088.StatoMessaggiIMPColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As Short)
        With Me
          .SetField(.Item(.dt750_088.StatoMessaggiIMPColumn), value, .dt750_088.StatoMessaggiIMPColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property StatoMessaggiANA() As Short
      Get
        With Me
          Return .GetFieldShort(.Item(.dt750_088.StatoMessaggiANAColumn), .dt750_088.StatoMessaggiANAColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As Short)
        With Me
          .SetField(.Item(.dt750_088.StatoMessaggiANAColumn), value, .dt750_088.StatoMessaggiANAColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property StatoMessaggiAC() As Short
      Get
        With Me
          Return .GetFieldShort(.Item(.dt750_088.StatoMessaggiACColumn), .dt750_088.StatoMessaggiACColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As Short)
        With Me
          .SetField(.Item(.dt750_088.StatoMessaggiACColumn), value, .dt750_088.StatoMessaggiACColumn.ColumnName)
        End With
      End Set
    End Property
  End Class
End Class
