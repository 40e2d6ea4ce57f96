Option Explicit On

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
