Option Strict Off
Option Explicit On

Imports System
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Public Partial Class _BIL_301DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Private Sub InitClass()
            Me.dcFLAG = New System.Data.DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New System.Data.DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New System.Data.DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcKeyDic = New System.Data.DataColumn("KeyDic", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyDic.MaxLength = 4
            Me.dcKeyDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcKeyDic)
            Me.dcKeyRagSoc = New System.Data.DataColumn("KeyRagSoc", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyRagSoc.MaxLength = 40
            Me.dcKeyRagSoc.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcKeyRagSoc)
            Me.dcKeyCodFis = New System.Data.DataColumn("KeyCodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyCodFis.MaxLength = 17
            Me.dcKeyCodFis.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcKeyCodFis)
            Me.dcTipoSoc = New System.Data.DataColumn("TipoSoc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcTipoSoc.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcTipoSoc)
            Me.dcParIva = New System.Data.DataColumn("ParIva", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcParIva.MaxLength = 11
            MyBase.Columns.Add(Me.dcParIva)
            Me.dcCodFis = New System.Data.DataColumn("CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFis.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFis)
            Me.dcSubIns = New System.Data.DataColumn("SubIns", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSubIns.MaxLength = 1
            MyBase.Columns.Add(Me.dcSubIns)
            Me.dcDenom1 = New System.Data.DataColumn("Denom1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDenom1.MaxLength = 60
            MyBase.Columns.Add(Me.dcDenom1)
            Me.dcFiller01 = New System.Data.DataColumn("Filler01", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller01.MaxLength = 60
            MyBase.Columns.Add(Me.dcFiller01)
            Me.dcReddIrap = New System.Data.DataColumn("ReddIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcReddIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcReddIrap)
            Me.dcTipoDich = New System.Data.DataColumn("TipoDich", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDich.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcTipoDich)
            Me.dcTipoDichIrap = New System.Data.DataColumn("TipoDichIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDichIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcTipoDichIrap)
            Me.dcTipoDichCNM = New System.Data.DataColumn("TipoDichCNM", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDichCNM.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcTipoDichCNM)
            Me.dcTipoDichSemp770 = New System.Data.DataColumn("TipoDichSemp770", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDichSemp770.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcTipoDichSemp770)
            Me.dcCorrIntParz770 = New System.Data.DataColumn("CorrIntParz770", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCorrIntParz770.MaxLength = 1
            Me.dcCorrIntParz770.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcCorrIntParz770)
            Me.dcImpDal = New System.Data.DataColumn("ImpDal", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcImpDal.MaxLength = 8
            Me.dcImpDal.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcImpDal)
            Me.dcImpAl = New System.Data.DataColumn("ImpAl", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcImpAl.MaxLength = 8
            Me.dcImpAl.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcImpAl)
            Me.dcSimulazione = New System.Data.DataColumn("Simulazione", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSimulazione.MaxLength = 1
            Me.dcSimulazione.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcSimulazione)
            Me.dcPrgTipoDichCNM = New System.Data.DataColumn("PrgTipoDichCNM", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcPrgTipoDichCNM.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcPrgTipoDichCNM)
            Me.dcPrgTipoDichIrap = New System.Data.DataColumn("PrgTipoDichIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcPrgTipoDichIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcPrgTipoDichIrap)
            Me.dcPrgTipoDichRed = New System.Data.DataColumn("PrgTipoDichRed", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcPrgTipoDichRed.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcPrgTipoDichRed)
            Me.dcDatVarOmn = New System.Data.DataColumn("DatVarOmn", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarOmn.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatVarOmn)
            Me.dcOraVarOmn = New System.Data.DataColumn("OraVarOmn", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarOmn.MaxLength = 6
            MyBase.Columns.Add(Me.dcOraVarOmn)
            Me.dcCodAnag = New System.Data.DataColumn("CodAnag", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnag.MaxLength = 12
            Me.dcCodAnag.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcCodAnag)
            Me.dcNoGestAnag = New System.Data.DataColumn("NoGestAnag", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNoGestAnag.MaxLength = 1
            MyBase.Columns.Add(Me.dcNoGestAnag)
            Me.dcCodComLeg = New System.Data.DataColumn("CodComLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComLeg.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComLeg)
            Me.dcComLeg = New System.Data.DataColumn("ComLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComLeg.MaxLength = 28
            MyBase.Columns.Add(Me.dcComLeg)
            Me.dcProLeg = New System.Data.DataColumn("ProLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProLeg.MaxLength = 2
            MyBase.Columns.Add(Me.dcProLeg)
            Me.dcIndLeg = New System.Data.DataColumn("IndLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndLeg.MaxLength = 40
            MyBase.Columns.Add(Me.dcIndLeg)
            Me.dcCapLeg = New System.Data.DataColumn("CapLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapLeg.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapLeg)
            Me.dcPreTel = New System.Data.DataColumn("PreTel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPreTel.MaxLength = 4
            MyBase.Columns.Add(Me.dcPreTel)
            Me.dcNumTel = New System.Data.DataColumn("NumTel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNumTel.MaxLength = 8
            MyBase.Columns.Add(Me.dcNumTel)
            Me.dcCodPro1 = New System.Data.DataColumn("CodPro1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodPro1.MaxLength = 2
            MyBase.Columns.Add(Me.dcCodPro1)
            Me.dcDesPro1 = New System.Data.DataColumn("DesPro1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesPro1.MaxLength = 20
            MyBase.Columns.Add(Me.dcDesPro1)
            Me.dcNumRea1 = New System.Data.DataColumn("NumRea1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNumRea1.MaxLength = 7
            MyBase.Columns.Add(Me.dcNumRea1)
            Me.dcCapSocEuro = New System.Data.DataColumn("CapSocEuro", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCapSocEuro)
            Me.dcNumAzioni = New System.Data.DataColumn("NumAzioni", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcNumAzioni)
            Me.dcSotCapitale = New System.Data.DataColumn("SotCapitale", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSotCapitale.MaxLength = 8
            MyBase.Columns.Add(Me.dcSotCapitale)
            Me.dcCapVersEuro = New System.Data.DataColumn("CapVersEuro", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCapVersEuro)
            Me.dcComCamCom = New System.Data.DataColumn("ComCamCom", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComCamCom.MaxLength = 32
            MyBase.Columns.Add(Me.dcComCamCom)
            Me.dcNomeTrib = New System.Data.DataColumn("NomeTrib", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeTrib.MaxLength = 28
            MyBase.Columns.Add(Me.dcNomeTrib)
            Me.dcQuotaBorsa = New System.Data.DataColumn("QuotaBorsa", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcQuotaBorsa.MaxLength = 1
            MyBase.Columns.Add(Me.dcQuotaBorsa)
            Me.dcAlboCooperativo = New System.Data.DataColumn("AlboCooperativo", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcAlboCooperativo.MaxLength = 10
            MyBase.Columns.Add(Me.dcAlboCooperativo)
            Me.dcSocDir = New System.Data.DataColumn("SocDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSocDir.MaxLength = 40
            MyBase.Columns.Add(Me.dcSocDir)
            Me.dcCodiceAtti = New System.Data.DataColumn("CodiceAtti", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodiceAtti.MaxLength = 6
            MyBase.Columns.Add(Me.dcCodiceAtti)
            Me.dcDescrAtt = New System.Data.DataColumn("DescrAtt", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDescrAtt.MaxLength = 60
            MyBase.Columns.Add(Me.dcDescrAtt)
            Me.dcDenomCapo = New System.Data.DataColumn("DenomCapo", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDenomCapo.MaxLength = 60
            MyBase.Columns.Add(Me.dcDenomCapo)
            Me.dcCodEst = New System.Data.DataColumn("CodEst", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodEst.MaxLength = 3
            MyBase.Columns.Add(Me.dcCodEst)
            Me.dcEstero = New System.Data.DataColumn("Estero", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEstero.MaxLength = 40
            MyBase.Columns.Add(Me.dcEstero)
            Me.dcIndicazioneXBRL = New System.Data.DataColumn("IndicazioneXBRL", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIndicazioneXBRL)
            Me.dcSocLiquida = New System.Data.DataColumn("SocLiquida", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSocLiquida.MaxLength = 1
            MyBase.Columns.Add(Me.dcSocLiquida)
            Me.dcSocUnico = New System.Data.DataColumn("SocUnico", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSocUnico.MaxLength = 1
            MyBase.Columns.Add(Me.dcSocUnico)
            Me.dcFiller02 = New System.Data.DataColumn("Filler02", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller02.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller02)
            Me.dcFiller03 = New System.Data.DataColumn("Filler03", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller03.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller03)
            Me.dcFiller04 = New System.Data.DataColumn("Filler04", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller04.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller04)
            Me.dcFiller05 = New System.Data.DataColumn("Filler05", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller05.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller05)
            Me.dcFiller06 = New System.Data.DataColumn("Filler06", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller06.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller06)
            Me.dcFiller07 = New System.Data.DataColumn("Filler07", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller07.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller07)
            Me.dcFiller08 = New System.Data.DataColumn("Filler08", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller08.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller08)
            Me.dcFiller09 = New System.Data.DataColumn("Filler09", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller09.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller09)
            Me.dcFiller10 = New System.Data.DataColumn("Filler10", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller10.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller10)
            Me.dcFiller11 = New System.Data.DataColumn("Filler11", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller11.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller11)
            Me.dcFiller12 = New System.Data.DataColumn("Filler12", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller12.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller12)
            Me.dcFiller13 = New System.Data.DataColumn("Filler13", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFiller13)
            Me.dcFiller14 = New System.Data.DataColumn("Filler14", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFiller14)
            Me.dcEMail = New System.Data.DataColumn("EMail", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMail.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMail)
            Me.dcNonInviareMail = New System.Data.DataColumn("NonInviareMail", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNonInviareMail.MaxLength = 1
            MyBase.Columns.Add(Me.dcNonInviareMail)
            Me.dcTipoAmm = New System.Data.DataColumn("TipoAmm", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoAmm)
            Me.dcDatVarAmm = New System.Data.DataColumn("DatVarAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarAmm.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatVarAmm)
            Me.dcOraVarAmm = New System.Data.DataColumn("OraVarAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarAmm.MaxLength = 6
            MyBase.Columns.Add(Me.dcOraVarAmm)
            Me.dcCognAmm = New System.Data.DataColumn("CognAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmm.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmm)
            Me.dcNomeAmm = New System.Data.DataColumn("NomeAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmm.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmm)
            Me.dcCodAnaAmm = New System.Data.DataColumn("CodAnaAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmm.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmm)
            Me.dcCognLiq = New System.Data.DataColumn("CognLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognLiq.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognLiq)
            Me.dcNomeLiq = New System.Data.DataColumn("NomeLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeLiq.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeLiq)
            Me.dcCodAnaLiq = New System.Data.DataColumn("CodAnaLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaLiq.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaLiq)
            Me.dcCognPres = New System.Data.DataColumn("CognPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPres.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPres)
            Me.dcNomePres = New System.Data.DataColumn("NomePres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePres.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePres)
            Me.dcFirmaDocPDFPres = New System.Data.DataColumn("FirmaDocPDFPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDFPres.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDFPres)
            Me.dcCodAnaPres = New System.Data.DataColumn("CodAnaPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaPres.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaPres)
            Me.dcCognAmmiDel = New System.Data.DataColumn("CognAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiDel.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiDel)
            Me.dcNomeAmmiDel = New System.Data.DataColumn("NomeAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiDel.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiDel)
            Me.dcFirmaDocPDFAmmiDel = New System.Data.DataColumn("FirmaDocPDFAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDFAmmiDel.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDFAmmiDel)
            Me.dcCodAnaAmmiDel = New System.Data.DataColumn("CodAnaAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiDel.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiDel)
            Me.dcCognAmmiDis = New System.Data.DataColumn("CognAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiDis.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiDis)
            Me.dcNomeAmmiDis = New System.Data.DataColumn("NomeAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiDis.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiDis)
            Me.dcCodAnaAmmiDis = New System.Data.DataColumn("CodAnaAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiDis.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiDis)
            Me.dcCognAmmiCon1 = New System.Data.DataColumn("CognAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiCon1.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiCon1)
            Me.dcNomeAmmiCon1 = New System.Data.DataColumn("NomeAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiCon1.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiCon1)
            Me.dcFirmaDocPDF01 = New System.Data.DataColumn("FirmaDocPDF01", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDF01.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDF01)
            Me.dcCodAnaAmmiCon1 = New System.Data.DataColumn("CodAnaAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiCon1.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiCon1)
            Me.dcCognAmmiCon2 = New System.Data.DataColumn("CognAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiCon2.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiCon2)
            Me.dcNomeAmmiCon2 = New System.Data.DataColumn("NomeAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiCon2.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiCon2)
            Me.dcFirmaDocPDF02 = New System.Data.DataColumn("FirmaDocPDF02", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDF02.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDF02)
            Me.dcCodAnaAmmiCon2 = New System.Data.DataColumn("CodAnaAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiCon2.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiCon2)
            Me.dcCognAmmiCon3 = New System.Data.DataColumn("CognAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiCon3.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiCon3)
            Me.dcNomeAmmiCon3 = New System.Data.DataColumn("NomeAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiCon3.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiCon3)
            Me.dcFirmaDocPDF03 = New System.Data.DataColumn("FirmaDocPDF03", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDF03.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDF03)
            Me.dcCodAnaAmmiCon3 = New System.Data.DataColumn("CodAnaAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiCon3.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiCon3)
            Me.dcCognAmmiCon4 = New System.Data.DataColumn("CognAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiCon4.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiCon4)
            Me.dcNomeAmmiCon4 = New System.Data.DataColumn("NomeAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiCon4.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiCon4)
            Me.dcFirmaDocPDF04 = New System.Data.DataColumn("FirmaDocPDF04", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDF04.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDF04)
            Me.dcCodAnaAmmiCon4 = New System.Data.DataColumn("CodAnaAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiCon4.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiCon4)
            Me.dcCognAmmiCon5 = New System.Data.DataColumn("CognAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiCon5.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiCon5)
            Me.dcNomeAmmiCon5 = New System.Data.DataColumn("NomeAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiCon5.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiCon5)
            Me.dcFirmaDocPDF05 = New System.Data.DataColumn("FirmaDocPDF05", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDF05.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDF05)
            Me.dcCodAnaAmmiCon5 = New System.Data.DataColumn("CodAnaAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiCon5.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiCon5)
            Me.dcCognPresDual = New System.Data.DataColumn("CognPresDual", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPresDual.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPresDual)
            Me.dcNomePresDual = New System.Data.DataColumn("NomePresDual", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePresDual.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePresDual)
            Me.dcCodAnaPresDual = New System.Data.DataColumn("CodAnaPresDual", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaPresDual.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaPresDual)
            Me.dcCognColl = New System.Data.DataColumn("CognColl", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColl.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColl)
            Me.dcNomeColl = New System.Data.DataColumn("NomeColl", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColl.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColl)
            Me.dcCodAnaColl = New System.Data.DataColumn("CodAnaColl", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColl.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColl)
            Me.dcCognPresComi = New System.Data.DataColumn("CognPresComi", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPresComi.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPresComi)
            Me.dcNomePresComi = New System.Data.DataColumn("NomePresComi", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePresComi.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePresComi)
            Me.dcCodAnaPresComi = New System.Data.DataColumn("CodAnaPresComi", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaPresComi.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaPresComi)
            Me.dcCognPresCons = New System.Data.DataColumn("CognPresCons", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPresCons.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPresCons)
            Me.dcNomePresCons = New System.Data.DataColumn("NomePresCons", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePresCons.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePresCons)
            Me.dcCodAnaPresCons = New System.Data.DataColumn("CodAnaPresCons", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaPresCons.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaPresCons)
            Me.dcRevisoCognome = New System.Data.DataColumn("RevisoCognome", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcRevisoCognome.MaxLength = 20
            MyBase.Columns.Add(Me.dcRevisoCognome)
            Me.dcRevisoNome = New System.Data.DataColumn("RevisoNome", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcRevisoNome.MaxLength = 20
            MyBase.Columns.Add(Me.dcRevisoNome)
            Me.dcCodAnaRev = New System.Data.DataColumn("CodAnaRev", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaRev.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaRev)
            Me.dcSegreCognome = New System.Data.DataColumn("SegreCognome", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSegreCognome.MaxLength = 20
            MyBase.Columns.Add(Me.dcSegreCognome)
            Me.dcSegreNome = New System.Data.DataColumn("SegreNome", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSegreNome.MaxLength = 20
            MyBase.Columns.Add(Me.dcSegreNome)
            Me.dcModalita = New System.Data.DataColumn("Modalita", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcModalita)
            Me.dcCodUfficio = New System.Data.DataColumn("CodUfficio", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodUfficio.MaxLength = 3
            MyBase.Columns.Add(Me.dcCodUfficio)
            Me.dcSubCodUfficio = New System.Data.DataColumn("SubCodUfficio", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSubCodUfficio.MaxLength = 1
            MyBase.Columns.Add(Me.dcSubCodUfficio)
            Me.dcDesUfficio = New System.Data.DataColumn("DesUfficio", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesUfficio.MaxLength = 60
            MyBase.Columns.Add(Me.dcDesUfficio)
            Me.dcCodPro2 = New System.Data.DataColumn("CodPro2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodPro2.MaxLength = 2
            MyBase.Columns.Add(Me.dcCodPro2)
            Me.dcDesPro2 = New System.Data.DataColumn("DesPro2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesPro2.MaxLength = 20
            MyBase.Columns.Add(Me.dcDesPro2)
            Me.dcNumRea2 = New System.Data.DataColumn("NumRea2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNumRea2.MaxLength = 7
            MyBase.Columns.Add(Me.dcNumRea2)
            Me.dcAutorizzazione = New System.Data.DataColumn("Autorizzazione", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcAutorizzazione.MaxLength = 80
            MyBase.Columns.Add(Me.dcAutorizzazione)
            Me.dcDataSottAll = New System.Data.DataColumn("DataSottAll", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDataSottAll.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataSottAll)
            Me.dcCodComSottAll = New System.Data.DataColumn("CodComSottAll", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComSottAll.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComSottAll)
            Me.dcComSottAll = New System.Data.DataColumn("ComSottAll", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComSottAll.MaxLength = 28
            MyBase.Columns.Add(Me.dcComSottAll)
            Me.dcDataRegVerb = New System.Data.DataColumn("DataRegVerb", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDataRegVerb.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataRegVerb)
            Me.dcNumRegVerb = New System.Data.DataColumn("NumRegVerb", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNumRegVerb.MaxLength = 15
            MyBase.Columns.Add(Me.dcNumRegVerb)
            Me.dcCodicePratica = New System.Data.DataColumn("CodicePratica", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodicePratica.MaxLength = 8
            MyBase.Columns.Add(Me.dcCodicePratica)
            Me.dcPagineNI = New System.Data.DataColumn("PagineNI", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcPagineNI)
            Me.dcCognPresDir = New System.Data.DataColumn("CognPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPresDir.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPresDir)
            Me.dcNomePresDir = New System.Data.DataColumn("NomePresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePresDir.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePresDir)
            Me.dcProfCognome = New System.Data.DataColumn("ProfCognome", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfCognome.MaxLength = 60
            MyBase.Columns.Add(Me.dcProfCognome)
            Me.dcProfNome = New System.Data.DataColumn("ProfNome", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfNome.MaxLength = 20
            MyBase.Columns.Add(Me.dcProfNome)
            Me.dcProfCF = New System.Data.DataColumn("ProfCF", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfCF.MaxLength = 16
            MyBase.Columns.Add(Me.dcProfCF)
            Me.dcProfQualifica = New System.Data.DataColumn("ProfQualifica", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcProfQualifica)
            Me.dcNumeroAlbo = New System.Data.DataColumn("NumeroAlbo", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNumeroAlbo.MaxLength = 10
            MyBase.Columns.Add(Me.dcNumeroAlbo)
            Me.dcSiglaProvincia = New System.Data.DataColumn("SiglaProvincia", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaProvincia.MaxLength = 2
            MyBase.Columns.Add(Me.dcSiglaProvincia)
            Me.dcDesProvincia = New System.Data.DataColumn("DesProvincia", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesProvincia.MaxLength = 20
            MyBase.Columns.Add(Me.dcDesProvincia)
            Me.dcCognPresDel = New System.Data.DataColumn("CognPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPresDel.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPresDel)
            Me.dcNomePresDel = New System.Data.DataColumn("NomePresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePresDel.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePresDel)
            Me.dcConformitaDesNI = New System.Data.DataColumn("ConformitaDesNI", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcConformitaDesNI.MaxLength = 60
            MyBase.Columns.Add(Me.dcConformitaDesNI)
            Me.dcDichConfCod = New System.Data.DataColumn("DichConfCod", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDichConfCod.MaxLength = 1
            MyBase.Columns.Add(Me.dcDichConfCod)
            Me.dcDichConfNPag = New System.Data.DataColumn("DichConfNPag", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDichConfNPag.MaxLength = 1
            MyBase.Columns.Add(Me.dcDichConfNPag)
            Me.dcConformitaDesVA = New System.Data.DataColumn("ConformitaDesVA", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcConformitaDesVA.MaxLength = 60
            MyBase.Columns.Add(Me.dcConformitaDesVA)
            Me.dcConformitaDesAA = New System.Data.DataColumn("ConformitaDesAA", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcConformitaDesAA.MaxLength = 60
            MyBase.Columns.Add(Me.dcConformitaDesAA)
            Me.dcConformitaDesAI = New System.Data.DataColumn("ConformitaDesAI", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcConformitaDesAI.MaxLength = 60
            MyBase.Columns.Add(Me.dcConformitaDesAI)
            Me.dcConformitaDesXX = New System.Data.DataColumn("ConformitaDesXX", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcConformitaDesXX.MaxLength = 60
            MyBase.Columns.Add(Me.dcConformitaDesXX)
            Me.dcDenGruppoSoc = New System.Data.DataColumn("DenGruppoSoc", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDenGruppoSoc.MaxLength = 60
            MyBase.Columns.Add(Me.dcDenGruppoSoc)
            Me.dcFiller15 = New System.Data.DataColumn("Filler15", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller15.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller15)
            Me.dcFiller16 = New System.Data.DataColumn("Filler16", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller16.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller16)
            Me.dcFiller17 = New System.Data.DataColumn("Filler17", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller17.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller17)
            Me.dcFiller18 = New System.Data.DataColumn("Filler18", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller18.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller18)
            Me.dcFiller19 = New System.Data.DataColumn("Filler19", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller19.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller19)
            Me.dcFiller20 = New System.Data.DataColumn("Filler20", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller20.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller20)
            Me.dcFiller21 = New System.Data.DataColumn("Filler21", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFiller21)
            Me.dcEscludi_NI = New System.Data.DataColumn("Escludi_NI", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEscludi_NI.MaxLength = 1
            MyBase.Columns.Add(Me.dcEscludi_NI)
            Me.dcEscludi_VA = New System.Data.DataColumn("Escludi_VA", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEscludi_VA.MaxLength = 1
            MyBase.Columns.Add(Me.dcEscludi_VA)
            Me.dcEscludi_VP = New System.Data.DataColumn("Escludi_VP", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEscludi_VP.MaxLength = 1
            MyBase.Columns.Add(Me.dcEscludi_VP)
            Me.dcEscludi_AA = New System.Data.DataColumn("Escludi_AA", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEscludi_AA.MaxLength = 1
            MyBase.Columns.Add(Me.dcEscludi_AA)
            Me.dcEscludi_AI = New System.Data.DataColumn("Escludi_AI", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEscludi_AI.MaxLength = 1
            MyBase.Columns.Add(Me.dcEscludi_AI)
            Me.dcDataApproBil = New System.Data.DataColumn("DataApproBil", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDataApproBil.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataApproBil)
            Me.dcQualifica = New System.Data.DataColumn("Qualifica", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcQualifica.MaxLength = 50
            MyBase.Columns.Add(Me.dcQualifica)
            Me.dcFiller22 = New System.Data.DataColumn("Filler22", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller22.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller22)
            Me.dcCodiceValuta = New System.Data.DataColumn("CodiceValuta", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodiceValuta.MaxLength = 3
            MyBase.Columns.Add(Me.dcCodiceValuta)
            Me.dcCognColleLiqui1 = New System.Data.DataColumn("CognColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColleLiqui1.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColleLiqui1)
            Me.dcNomeColleLiqui1 = New System.Data.DataColumn("NomeColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColleLiqui1.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColleLiqui1)
            Me.dcCodAnaColleLiqui1 = New System.Data.DataColumn("CodAnaColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColleLiqui1.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColleLiqui1)
            Me.dcCognColleLiqui2 = New System.Data.DataColumn("CognColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColleLiqui2.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColleLiqui2)
            Me.dcNomeColleLiqui2 = New System.Data.DataColumn("NomeColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColleLiqui2.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColleLiqui2)
            Me.dcCodAnaColleLiqui2 = New System.Data.DataColumn("CodAnaColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColleLiqui2.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColleLiqui2)
            Me.dcCognColleLiqui3 = New System.Data.DataColumn("CognColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColleLiqui3.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColleLiqui3)
            Me.dcNomeColleLiqui3 = New System.Data.DataColumn("NomeColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColleLiqui3.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColleLiqui3)
            Me.dcCodAnaColleLiqui3 = New System.Data.DataColumn("CodAnaColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColleLiqui3.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColleLiqui3)
            Me.dcCognColleLiqui4 = New System.Data.DataColumn("CognColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColleLiqui4.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColleLiqui4)
            Me.dcNomeColleLiqui4 = New System.Data.DataColumn("NomeColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColleLiqui4.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColleLiqui4)
            Me.dcCodAnaColleLiqui4 = New System.Data.DataColumn("CodAnaColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColleLiqui4.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColleLiqui4)
            Me.dcCognColleLiqui5 = New System.Data.DataColumn("CognColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColleLiqui5.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColleLiqui5)
            Me.dcNomeColleLiqui5 = New System.Data.DataColumn("NomeColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColleLiqui5.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColleLiqui5)
            Me.dcCodAnaColleLiqui5 = New System.Data.DataColumn("CodAnaColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColleLiqui5.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColleLiqui5)
            Me.dcAziendaDiProva = New System.Data.DataColumn("AziendaDiProva", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcAziendaDiProva.MaxLength = 1
            MyBase.Columns.Add(Me.dcAziendaDiProva)
            Me.dcFirmaPDFLiqui01 = New System.Data.DataColumn("FirmaPDFLiqui01", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaPDFLiqui01.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaPDFLiqui01)
            Me.dcFirmaPDFLiqui02 = New System.Data.DataColumn("FirmaPDFLiqui02", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaPDFLiqui02.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaPDFLiqui02)
            Me.dcFirmaPDFLiqui03 = New System.Data.DataColumn("FirmaPDFLiqui03", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaPDFLiqui03.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaPDFLiqui03)
            Me.dcFirmaPDFLiqui04 = New System.Data.DataColumn("FirmaPDFLiqui04", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaPDFLiqui04.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaPDFLiqui04)
            Me.dcFirmaPDFLiqui05 = New System.Data.DataColumn("FirmaPDFLiqui05", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaPDFLiqui05.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaPDFLiqui05)
            Me.dcDichConfVANPag = New System.Data.DataColumn("DichConfVANPag", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDichConfVANPag.MaxLength = 1
            MyBase.Columns.Add(Me.dcDichConfVANPag)
            Me.dcDichConfXXNPag = New System.Data.DataColumn("DichConfXXNPag", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDichConfXXNPag.MaxLength = 1
            MyBase.Columns.Add(Me.dcDichConfXXNPag)
            Me.dcDichConfAANPag = New System.Data.DataColumn("DichConfAANPag", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDichConfAANPag.MaxLength = 1
            MyBase.Columns.Add(Me.dcDichConfAANPag)
            Me.dcVar_Data = New System.Data.DataColumn("Var_Data", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Data.MaxLength = 8
            MyBase.Columns.Add(Me.dcVar_Data)
            Me.dcVar_Ora = New System.Data.DataColumn("Var_Ora", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Ora.MaxLength = 6
            MyBase.Columns.Add(Me.dcVar_Ora)
            Me.dcVar_SiglaOp = New System.Data.DataColumn("Var_SiglaOp", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOp.MaxLength = 10
            MyBase.Columns.Add(Me.dcVar_SiglaOp)
            Me.dcID_Posizione = New System.Data.DataColumn("ID_Posizione", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcID_Posizione)
            Me.dcProfCodAnaInt = New System.Data.DataColumn("ProfCodAnaInt", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfCodAnaInt.MaxLength = 12
            MyBase.Columns.Add(Me.dcProfCodAnaInt)
            Me.dcDatNasAmm = New System.Data.DataColumn("DatNasAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmm.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmm)
            Me.dcCodComAmm = New System.Data.DataColumn("CodComAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmm.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmm)
            Me.dcComAmm = New System.Data.DataColumn("ComAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmm.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmm)
            Me.dcDatNasLiq = New System.Data.DataColumn("DatNasLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasLiq.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasLiq)
            Me.dcCodComLiq = New System.Data.DataColumn("CodComLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComLiq.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComLiq)
            Me.dcComLiq = New System.Data.DataColumn("ComLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComLiq.MaxLength = 28
            MyBase.Columns.Add(Me.dcComLiq)
            Me.dcDatNasColleLiqui1 = New System.Data.DataColumn("DatNasColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasColleLiqui1.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasColleLiqui1)
            Me.dcCodComColleLiqui1 = New System.Data.DataColumn("CodComColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComColleLiqui1.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComColleLiqui1)
            Me.dcComColleLiqui1 = New System.Data.DataColumn("ComColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComColleLiqui1.MaxLength = 28
            MyBase.Columns.Add(Me.dcComColleLiqui1)
            Me.dcDatNasColleLiqui2 = New System.Data.DataColumn("DatNasColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasColleLiqui2.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasColleLiqui2)
            Me.dcCodComColleLiqui2 = New System.Data.DataColumn("CodComColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComColleLiqui2.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComColleLiqui2)
            Me.dcComColleLiqui2 = New System.Data.DataColumn("ComColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComColleLiqui2.MaxLength = 28
            MyBase.Columns.Add(Me.dcComColleLiqui2)
            Me.dcDatNasColleLiqui3 = New System.Data.DataColumn("DatNasColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasColleLiqui3.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasColleLiqui3)
            Me.dcCodComColleLiqui3 = New System.Data.DataColumn("CodComColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComColleLiqui3.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComColleLiqui3)
            Me.dcComColleLiqui3 = New System.Data.DataColumn("ComColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComColleLiqui3.MaxLength = 28
            MyBase.Columns.Add(Me.dcComColleLiqui3)
            Me.dcDatNasColleLiqui4 = New System.Data.DataColumn("DatNasColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasColleLiqui4.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasColleLiqui4)
            Me.dcCodComColleLiqui4 = New System.Data.DataColumn("CodComColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComColleLiqui4.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComColleLiqui4)
            Me.dcComColleLiqui4 = New System.Data.DataColumn("ComColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComColleLiqui4.MaxLength = 28
            MyBase.Columns.Add(Me.dcComColleLiqui4)
            Me.dcDatNasColleLiqui5 = New System.Data.DataColumn("DatNasColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasColleLiqui5.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasColleLiqui5)
            Me.dcCodComColleLiqui5 = New System.Data.DataColumn("CodComColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComColleLiqui5.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComColleLiqui5)
            Me.dcComColleLiqui5 = New System.Data.DataColumn("ComColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComColleLiqui5.MaxLength = 28
            MyBase.Columns.Add(Me.dcComColleLiqui5)
            Me.dcDatNasPre = New System.Data.DataColumn("DatNasPre", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasPre.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasPre)
            Me.dcCodComPres = New System.Data.DataColumn("CodComPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComPres.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComPres)
            Me.dcComPres = New System.Data.DataColumn("ComPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComPres.MaxLength = 28
            MyBase.Columns.Add(Me.dcComPres)
            Me.dcDatNasAmmDel = New System.Data.DataColumn("DatNasAmmDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmDel.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmDel)
            Me.dcCodComAmmDel = New System.Data.DataColumn("CodComAmmDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmDel.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmDel)
            Me.dcComAmmDel = New System.Data.DataColumn("ComAmmDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmDel.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmDel)
            Me.dcDatNasAmmiDis = New System.Data.DataColumn("DatNasAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiDis.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiDis)
            Me.dcCodComAmmiDis = New System.Data.DataColumn("CodComAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiDis.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiDis)
            Me.dcComAmmiDis = New System.Data.DataColumn("ComAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiDis.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiDis)
            Me.dcDatNasAmmiCon1 = New System.Data.DataColumn("DatNasAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiCon1.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiCon1)
            Me.dcCodComAmmiCon1 = New System.Data.DataColumn("CodComAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiCon1.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiCon1)
            Me.dcComAmmiCon1 = New System.Data.DataColumn("ComAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiCon1.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiCon1)
            Me.dcDatNasAmmiCon2 = New System.Data.DataColumn("DatNasAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiCon2.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiCon2)
            Me.dcCodComAmmiCon2 = New System.Data.DataColumn("CodComAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiCon2.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiCon2)
            Me.dcComAmmiCon2 = New System.Data.DataColumn("ComAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiCon2.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiCon2)
            Me.dcDatNasAmmiCon3 = New System.Data.DataColumn("DatNasAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiCon3.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiCon3)
            Me.dcCodComAmmiCon3 = New System.Data.DataColumn("CodComAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiCon3.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiCon3)
            Me.dcComAmmiCon3 = New System.Data.DataColumn("ComAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiCon3.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiCon3)
            Me.dcDatNasAmmiCon4 = New System.Data.DataColumn("DatNasAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiCon4.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiCon4)
            Me.dcCodComAmmiCon4 = New System.Data.DataColumn("CodComAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiCon4.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiCon4)
            Me.dcComAmmiCon4 = New System.Data.DataColumn("ComAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiCon4.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiCon4)
            Me.dcDatNasAmmiCon5 = New System.Data.DataColumn("DatNasAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiCon5.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiCon5)
            Me.dcCodComAmmiCon5 = New System.Data.DataColumn("CodComAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiCon5.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiCon5)
            Me.dcComAmmiCon5 = New System.Data.DataColumn("ComAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiCon5.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiCon5)
            Me.dcDatNasPresDir = New System.Data.DataColumn("DatNasPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasPresDir.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasPresDir)
            Me.dcCodComPresDir = New System.Data.DataColumn("CodComPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComPresDir.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComPresDir)
            Me.dcComPresDir = New System.Data.DataColumn("ComPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComPresDir.MaxLength = 28
            MyBase.Columns.Add(Me.dcComPresDir)
            Me.dcDatNasPresDual = New System.Data.DataColumn("DatNasPresDual", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasPresDual.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasPresDual)
            Me.dcCodComPresDual = New System.Data.DataColumn("CodComPresDual", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComPresDual.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComPresDual)
            Me.dcComPresDual = New System.Data.DataColumn("ComPresDual", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComPresDual.MaxLength = 28
            MyBase.Columns.Add(Me.dcComPresDual)
            Me.dcProfCodComFis = New System.Data.DataColumn("ProfCodComFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfCodComFis.MaxLength = 4
            MyBase.Columns.Add(Me.dcProfCodComFis)
            Me.dcProfComFis = New System.Data.DataColumn("ProfComFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfComFis.MaxLength = 28
            MyBase.Columns.Add(Me.dcProfComFis)
            Me.dcProfProFis = New System.Data.DataColumn("ProfProFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfProFis.MaxLength = 2
            MyBase.Columns.Add(Me.dcProfProFis)
            Me.dcProfIndFis = New System.Data.DataColumn("ProfIndFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfIndFis.MaxLength = 30
            MyBase.Columns.Add(Me.dcProfIndFis)
            Me.dcProfCapFis = New System.Data.DataColumn("ProfCapFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfCapFis.MaxLength = 5
            MyBase.Columns.Add(Me.dcProfCapFis)
            Me.dcProfPreTel = New System.Data.DataColumn("ProfPreTel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfPreTel.MaxLength = 4
            MyBase.Columns.Add(Me.dcProfPreTel)
            Me.dcProfNumTel = New System.Data.DataColumn("ProfNumTel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfNumTel.MaxLength = 8
            MyBase.Columns.Add(Me.dcProfNumTel)
            Me.dcProfEMail = New System.Data.DataColumn("ProfEMail", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfEMail.MaxLength = 50
            MyBase.Columns.Add(Me.dcProfEMail)
            Me.dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 19
            MyBase.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)
            Me.dcTelefono = New System.Data.DataColumn("Telefono", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefono.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefono)
            Me.dcProfTelefono = New System.Data.DataColumn("ProfTelefono", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfTelefono.MaxLength = 12
            MyBase.Columns.Add(Me.dcProfTelefono)
            Me.dcCodFisAmm = New System.Data.DataColumn("CodFisAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmm.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmm)
            Me.dcCodComResAmm = New System.Data.DataColumn("CodComResAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmm.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmm)
            Me.dcComResAmm = New System.Data.DataColumn("ComResAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmm.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmm)
            Me.dcPrResAmm = New System.Data.DataColumn("PrResAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmm.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmm)
            Me.dcCapResAmm = New System.Data.DataColumn("CapResAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmm.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmm)
            Me.dcIndResAmm = New System.Data.DataColumn("IndResAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmm.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmm)
            Me.dcTelefonoAmm = New System.Data.DataColumn("TelefonoAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmm.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmm)
            Me.dcEMailAmm = New System.Data.DataColumn("EMailAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmm.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmm)
            Me.dcCodFisLiq = New System.Data.DataColumn("CodFisLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisLiq.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisLiq)
            Me.dcCodComResLiq = New System.Data.DataColumn("CodComResLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResLiq.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResLiq)
            Me.dcComResLiq = New System.Data.DataColumn("ComResLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResLiq.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResLiq)
            Me.dcPrResLiq = New System.Data.DataColumn("PrResLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResLiq.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResLiq)
            Me.dcCapResLiq = New System.Data.DataColumn("CapResLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResLiq.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResLiq)
            Me.dcIndResLiq = New System.Data.DataColumn("IndResLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResLiq.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResLiq)
            Me.dcTelefonoLiq = New System.Data.DataColumn("TelefonoLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoLiq.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoLiq)
            Me.dcEMailLiq = New System.Data.DataColumn("EMailLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailLiq.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailLiq)
            Me.dcCodFisColleLiqui1 = New System.Data.DataColumn("CodFisColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisColleLiqui1.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisColleLiqui1)
            Me.dcCodComResColleLiqui1 = New System.Data.DataColumn("CodComResColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResColleLiqui1.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResColleLiqui1)
            Me.dcComResColleLiqui1 = New System.Data.DataColumn("ComResColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResColleLiqui1.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResColleLiqui1)
            Me.dcPrResColleLiqui1 = New System.Data.DataColumn("PrResColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResColleLiqui1.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResColleLiqui1)
            Me.dcCapResColleLiqui1 = New System.Data.DataColumn("CapResColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResColleLiqui1.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResColleLiqui1)
            Me.dcIndResColleLiqui1 = New System.Data.DataColumn("IndResColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResColleLiqui1.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResColleLiqui1)
            Me.dcTelefonoColleLiqui1 = New System.Data.DataColumn("TelefonoColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoColleLiqui1.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoColleLiqui1)
            Me.dcEMailColleLiqui1 = New System.Data.DataColumn("EMailColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailColleLiqui1.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailColleLiqui1)
            Me.dcCodFisColleLiqui2 = New System.Data.DataColumn("CodFisColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisColleLiqui2.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisColleLiqui2)
            Me.dcCodComResColleLiqui2 = New System.Data.DataColumn("CodComResColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResColleLiqui2.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResColleLiqui2)
            Me.dcComResColleLiqui2 = New System.Data.DataColumn("ComResColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResColleLiqui2.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResColleLiqui2)
            Me.dcPrResColleLiqui2 = New System.Data.DataColumn("PrResColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResColleLiqui2.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResColleLiqui2)
            Me.dcCapResColleLiqui2 = New System.Data.DataColumn("CapResColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResColleLiqui2.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResColleLiqui2)
            Me.dcIndResColleLiqui2 = New System.Data.DataColumn("IndResColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResColleLiqui2.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResColleLiqui2)
            Me.dcTelefonoColleLiqui2 = New System.Data.DataColumn("TelefonoColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoColleLiqui2.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoColleLiqui2)
            Me.dcEMailColleLiqui2 = New System.Data.DataColumn("EMailColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailColleLiqui2.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailColleLiqui2)
            Me.dcCodFisColleLiqui3 = New System.Data.DataColumn("CodFisColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisColleLiqui3.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisColleLiqui3)
            Me.dcCodComResColleLiqui3 = New System.Data.DataColumn("CodComResColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResColleLiqui3.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResColleLiqui3)
            Me.dcComResColleLiqui3 = New System.Data.DataColumn("ComResColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResColleLiqui3.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResColleLiqui3)
            Me.dcPrResColleLiqui3 = New System.Data.DataColumn("PrResColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResColleLiqui3.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResColleLiqui3)
            Me.dcCapResColleLiqui3 = New System.Data.DataColumn("CapResColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResColleLiqui3.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResColleLiqui3)
            Me.dcIndResColleLiqui3 = New System.Data.DataColumn("IndResColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResColleLiqui3.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResColleLiqui3)
            Me.dcTelefonoColleLiqui3 = New System.Data.DataColumn("TelefonoColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoColleLiqui3.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoColleLiqui3)
            Me.dcEMailColleLiqui3 = New System.Data.DataColumn("EMailColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailColleLiqui3.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailColleLiqui3)
            Me.dcCodFisColleLiqui4 = New System.Data.DataColumn("CodFisColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisColleLiqui4.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisColleLiqui4)
            Me.dcCodComResColleLiqui4 = New System.Data.DataColumn("CodComResColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResColleLiqui4.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResColleLiqui4)
            Me.dcComResColleLiqui4 = New System.Data.DataColumn("ComResColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResColleLiqui4.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResColleLiqui4)
            Me.dcPrResColleLiqui4 = New System.Data.DataColumn("PrResColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResColleLiqui4.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResColleLiqui4)
            Me.dcCapResColleLiqui4 = New System.Data.DataColumn("CapResColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResColleLiqui4.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResColleLiqui4)
            Me.dcIndResColleLiqui4 = New System.Data.DataColumn("IndResColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResColleLiqui4.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResColleLiqui4)
            Me.dcTelefonoColleLiqui4 = New System.Data.DataColumn("TelefonoColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoColleLiqui4.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoColleLiqui4)
            Me.dcEMailColleLiqui4 = New System.Data.DataColumn("EMailColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailColleLiqui4.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailColleLiqui4)
            Me.dcCodFisColleLiqui5 = New System.Data.DataColumn("CodFisColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisColleLiqui5.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisColleLiqui5)
            Me.dcCodComResColleLiqui5 = New System.Data.DataColumn("CodComResColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResColleLiqui5.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResColleLiqui5)
            Me.dcComResColleLiqui5 = New System.Data.DataColumn("ComResColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResColleLiqui5.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResColleLiqui5)
            Me.dcPrResColleLiqui5 = New System.Data.DataColumn("PrResColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResColleLiqui5.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResColleLiqui5)
            Me.dcCapResColleLiqui5 = New System.Data.DataColumn("CapResColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResColleLiqui5.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResColleLiqui5)
            Me.dcIndResColleLiqui5 = New System.Data.DataColumn("IndResColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResColleLiqui5.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResColleLiqui5)
            Me.dcTelefonoColleLiqui5 = New System.Data.DataColumn("TelefonoColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoColleLiqui5.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoColleLiqui5)
            Me.dcEMailColleLiqui5 = New System.Data.DataColumn("EMailColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailColleLiqui5.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailColleLiqui5)
            Me.dcCodFisPres = New System.Data.DataColumn("CodFisPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisPres.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisPres)
            Me.dcCodComResPres = New System.Data.DataColumn("CodComResPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResPres.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResPres)
            Me.dcComResPres = New System.Data.DataColumn("ComResPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResPres.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResPres)
            Me.dcPrResPres = New System.Data.DataColumn("PrResPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResPres.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResPres)
            Me.dcCapResPres = New System.Data.DataColumn("CapResPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResPres.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResPres)
            Me.dcIndResPres = New System.Data.DataColumn("IndResPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResPres.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResPres)
            Me.dcTelefonoPres = New System.Data.DataColumn("TelefonoPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoPres.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoPres)
            Me.dcEMailPres = New System.Data.DataColumn("EMailPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailPres.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailPres)
            Me.dcCodFisAmmiDel = New System.Data.DataColumn("CodFisAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiDel.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiDel)
            Me.dcCodComResAmmiDel = New System.Data.DataColumn("CodComResAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiDel.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiDel)
            Me.dcComResAmmiDel = New System.Data.DataColumn("ComResAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiDel.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiDel)
            Me.dcPrResAmmiDel = New System.Data.DataColumn("PrResAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiDel.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiDel)
            Me.dcCapResAmmiDel = New System.Data.DataColumn("CapResAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiDel.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiDel)
            Me.dcIndResAmmiDel = New System.Data.DataColumn("IndResAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiDel.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiDel)
            Me.dcTelefonoAmmiDel = New System.Data.DataColumn("TelefonoAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiDel.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiDel)
            Me.dcEMailAmmiDel = New System.Data.DataColumn("EMailAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiDel.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiDel)
            Me.dcCodFisAmmiDis = New System.Data.DataColumn("CodFisAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiDis.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiDis)
            Me.dcCodComResAmmiDis = New System.Data.DataColumn("CodComResAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiDis.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiDis)
            Me.dcComResAmmiDis = New System.Data.DataColumn("ComResAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiDis.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiDis)
            Me.dcPrResAmmiDis = New System.Data.DataColumn("PrResAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiDis.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiDis)
            Me.dcCapResAmmiDis = New System.Data.DataColumn("CapResAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiDis.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiDis)
            Me.dcIndResAmmiDis = New System.Data.DataColumn("IndResAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiDis.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiDis)
            Me.dcTelefonoAmmiDis = New System.Data.DataColumn("TelefonoAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiDis.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiDis)
            Me.dcEMailAmmiDis = New System.Data.DataColumn("EMailAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiDis.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiDis)
            Me.dcCodFisAmmiCon1 = New System.Data.DataColumn("CodFisAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiCon1.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiCon1)
            Me.dcCodComResAmmiCon1 = New System.Data.DataColumn("CodComResAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiCon1.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiCon1)
            Me.dcComResAmmiCon1 = New System.Data.DataColumn("ComResAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiCon1.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiCon1)
            Me.dcPrResAmmiCon1 = New System.Data.DataColumn("PrResAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiCon1.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiCon1)
            Me.dcCapResAmmiCon1 = New System.Data.DataColumn("CapResAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiCon1.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiCon1)
            Me.dcIndResAmmiCon1 = New System.Data.DataColumn("IndResAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiCon1.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiCon1)
            Me.dcTelefonoAmmiCon1 = New System.Data.DataColumn("TelefonoAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiCon1.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiCon1)
            Me.dcEMailAmmiCon1 = New System.Data.DataColumn("EMailAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiCon1.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiCon1)
            Me.dcCodFisAmmiCon2 = New System.Data.DataColumn("CodFisAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiCon2.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiCon2)
            Me.dcCodComResAmmiCon2 = New System.Data.DataColumn("CodComResAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiCon2.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiCon2)
            Me.dcComResAmmiCon2 = New System.Data.DataColumn("ComResAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiCon2.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiCon2)
            Me.dcPrResAmmiCon2 = New System.Data.DataColumn("PrResAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiCon2.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiCon2)
            Me.dcCapResAmmiCon2 = New System.Data.DataColumn("CapResAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiCon2.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiCon2)
            Me.dcIndResAmmiCon2 = New System.Data.DataColumn("IndResAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiCon2.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiCon2)
            Me.dcTelefonoAmmiCon2 = New System.Data.DataColumn("TelefonoAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiCon2.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiCon2)
            Me.dcEMailAmmiCon2 = New System.Data.DataColumn("EMailAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiCon2.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiCon2)
            Me.dcCodFisAmmiCon3 = New System.Data.DataColumn("CodFisAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiCon3.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiCon3)
            Me.dcCodComResAmmiCon3 = New System.Data.DataColumn("CodComResAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiCon3.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiCon3)
            Me.dcComResAmmiCon3 = New System.Data.DataColumn("ComResAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiCon3.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiCon3)
            Me.dcPrResAmmiCon3 = New System.Data.DataColumn("PrResAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiCon3.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiCon3)
            Me.dcCapResAmmiCon3 = New System.Data.DataColumn("CapResAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiCon3.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiCon3)
            Me.dcIndResAmmiCon3 = New System.Data.DataColumn("IndResAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiCon3.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiCon3)
            Me.dcTelefonoAmmiCon3 = New System.Data.DataColumn("TelefonoAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiCon3.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiCon3)
            Me.dcEMailAmmiCon3 = New System.Data.DataColumn("EMailAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiCon3.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiCon3)
            Me.dcCodFisAmmiCon4 = New System.Data.DataColumn("CodFisAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiCon4.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiCon4)
            Me.dcCodComResAmmiCon4 = New System.Data.DataColumn("CodComResAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiCon4.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiCon4)
            Me.dcComResAmmiCon4 = New System.Data.DataColumn("ComResAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiCon4.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiCon4)
            Me.dcPrResAmmiCon4 = New System.Data.DataColumn("PrResAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiCon4.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiCon4)
            Me.dcCapResAmmiCon4 = New System.Data.DataColumn("CapResAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiCon4.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiCon4)
            Me.dcIndResAmmiCon4 = New System.Data.DataColumn("IndResAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiCon4.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiCon4)
            Me.dcTelefonoAmmiCon4 = New System.Data.DataColumn("TelefonoAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiCon4.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiCon4)
            Me.dcEMailAmmiCon4 = New System.Data.DataColumn("EMailAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiCon4.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiCon4)
            Me.dcCodFisAmmiCon5 = New System.Data.DataColumn("CodFisAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiCon5.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiCon5)
            Me.dcCodComResAmmiCon5 = New System.Data.DataColumn("CodComResAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiCon5.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiCon5)
            Me.dcComResAmmiCon5 = New System.Data.DataColumn("ComResAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiCon5.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiCon5)
            Me.dcPrResAmmiCon5 = New System.Data.DataColumn("PrResAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiCon5.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiCon5)
            Me.dcCapResAmmiCon5 = New System.Data.DataColumn("CapResAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiCon5.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiCon5)
            Me.dcIndResAmmiCon5 = New System.Data.DataColumn("IndResAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiCon5.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiCon5)
            Me.dcTelefonoAmmiCon5 = New System.Data.DataColumn("TelefonoAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiCon5.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiCon5)
            Me.dcEMailAmmiCon5 = New System.Data.DataColumn("EMailAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiCon5.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiCon5)
            Me.dcCodFisPresDir = New System.Data.DataColumn("CodFisPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisPresDir.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisPresDir)
            Me.dcCodComResPresDir = New System.Data.DataColumn("CodComResPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResPresDir.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResPresDir)
            Me.dcComResPresDir = New System.Data.DataColumn("ComResPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResPresDir.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResPresDir)
            Me.dcPrResPresDir = New System.Data.DataColumn("PrResPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResPresDir.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResPresDir)
            Me.dcCapResPresDir = New System.Data.DataColumn("CapResPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResPresDir.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResPresDir)
            Me.dcIndResPresDir = New System.Data.DataColumn("IndResPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResPresDir.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResPresDir)
            Me.dcTelefonoPresDir = New System.Data.DataColumn("TelefonoPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoPresDir.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoPresDir)
            Me.dcEMailPresDir = New System.Data.DataColumn("EMailPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailPresDir.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailPresDir)
            Me.dcCodFisPresDel = New System.Data.DataColumn("CodFisPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisPresDel.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisPresDel)
            Me.dcCodComResPresDel = New System.Data.DataColumn("CodComResPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResPresDel.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResPresDel)
            Me.dcComResPresDel = New System.Data.DataColumn("ComResPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResPresDel.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResPresDel)
            Me.dcPrResPresDel = New System.Data.DataColumn("PrResPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResPresDel.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResPresDel)
            Me.dcCapResPresDel = New System.Data.DataColumn("CapResPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResPresDel.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResPresDel)
            Me.dcIndResPresDel = New System.Data.DataColumn("IndResPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResPresDel.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResPresDel)
            Me.dcTelefonoPresDel = New System.Data.DataColumn("TelefonoPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoPresDel.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoPresDel)
            Me.dcEMailPresDel = New System.Data.DataColumn("EMailPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailPresDel.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailPresDel)
            Me.dcInsManProf = New System.Data.DataColumn("InsManProf", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcInsManProf)
            Me.dcDataUltimoPeriodo = New System.Data.DataColumn("DataUltimoPeriodo", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDataUltimoPeriodo.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataUltimoPeriodo)

            MyBase.Constraints.Add(New System.Data.UniqueConstraint("UqcBIL_301", New System.Data.DataColumn() {Me.dcKeyDic, Me.dcSys_NumArc}, True))

        End Sub

    End Class

End Class
