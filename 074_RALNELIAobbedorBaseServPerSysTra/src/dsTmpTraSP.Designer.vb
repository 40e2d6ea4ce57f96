Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Data

Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X801AnagraDataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Private Sub InitClass()
            Me.dcX801_DB7502024TCO = New Global.System.Data.DataColumn("X801_DB7502024TCO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_DB7502024TCO.ExtendedProperties.Add("ExtTipoCampoOrg", 0)
            Me.dcX801_DB7502024TCO.ExtendedProperties.Add("ExtLenCampoOrg", 0)
            Me.dcX801_DB7502024TCO.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_DB7502024TCO.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_DB7502024TCO.ExtendedProperties.Add("ExtDescrizioneOrg", "ANAGRAFICA SP (Contabilita')")
            MyBase.Columns.Add(Me.dcX801_DB7502024TCO)
            Me.dcX801_FLAG = New Global.System.Data.DataColumn("X801_FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_FLAG.MaxLength = 1
            Me.dcX801_FLAG.ExtendedProperties.Add("ExtTipoCampoOrg", 1)
            Me.dcX801_FLAG.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_FLAG.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_FLAG.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_FLAG.ExtendedProperties.Add("ExtDescrizioneOrg", "Identificatore Record")
            MyBase.Columns.Add(Me.dcX801_FLAG)
            Me.dcX801_Chiave = New Global.System.Data.DataColumn("X801_Chiave", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_Chiave.MaxLength = 2
            Me.dcX801_Chiave.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_Chiave.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX801_Chiave.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_Chiave.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_Chiave.ExtendedProperties.Add("ExtDescrizioneOrg", "KEY")
            MyBase.Columns.Add(Me.dcX801_Chiave)
            Me.dcX801_CodFis = New Global.System.Data.DataColumn("X801_CodFis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_CodFis.MaxLength = 11
            Me.dcX801_CodFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_CodFis.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            Me.dcX801_CodFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_CodFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_CodFis.ExtendedProperties.Add("ExtDescrizioneOrg", "CODICE FISCALE (CHIAVE)")
            MyBase.Columns.Add(Me.dcX801_CodFis)
            Me.dcX801_SubIns = New Global.System.Data.DataColumn("X801_SubIns", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_SubIns.MaxLength = 1
            Me.dcX801_SubIns.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_SubIns.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_SubIns.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_SubIns.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_SubIns.ExtendedProperties.Add("ExtDescrizioneOrg", "SUBCODICE INSERIMENTO (CHIAVE)")
            MyBase.Columns.Add(Me.dcX801_SubIns)
            Me.dcX801_IniPer = New Global.System.Data.DataColumn("X801_IniPer", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_IniPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_IniPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX801_IniPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_IniPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_IniPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA INIZIO ESERCIZIO (CHIAVE)")
            MyBase.Columns.Add(Me.dcX801_IniPer)
            Me.dcX801_FinPer = New Global.System.Data.DataColumn("X801_FinPer", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_FinPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_FinPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX801_FinPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_FinPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_FinPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA FINE ESERCIZIO (CHIAVE)")
            MyBase.Columns.Add(Me.dcX801_FinPer)
            Me.dcX801_Simulazione = New Global.System.Data.DataColumn("X801_Simulazione", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_Simulazione.DefaultValue = False
            Me.dcX801_Simulazione.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_Simulazione.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_Simulazione.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_Simulazione.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_Simulazione.ExtendedProperties.Add("ExtDescrizioneOrg", "BARRARE CON X SE SIMULAZIONE (CHIAVE)")
            MyBase.Columns.Add(Me.dcX801_Simulazione)
            Me.dcX801_TipoDich = New Global.System.Data.DataColumn("X801_TipoDich", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_TipoDich.MaxLength = 1
            Me.dcX801_TipoDich.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_TipoDich.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_TipoDich.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_TipoDich.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_TipoDich.ExtendedProperties.Add("ExtDescrizioneOrg", "TIPO DICHIARAZIONE (CHIAVE)")
            MyBase.Columns.Add(Me.dcX801_TipoDich)
            Me.dcX801_CodAnaEvol = New Global.System.Data.DataColumn("X801_CodAnaEvol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_CodAnaEvol.MaxLength = 12
            Me.dcX801_CodAnaEvol.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_CodAnaEvol.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX801_CodAnaEvol.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_CodAnaEvol.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_CodAnaEvol.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER (UTILIZZATO SOLO PER TRASF.")
            MyBase.Columns.Add(Me.dcX801_CodAnaEvol)
            Me.dcX801_Denom1 = New Global.System.Data.DataColumn("X801_Denom1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_Denom1.MaxLength = 60
            Me.dcX801_Denom1.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_Denom1.ExtendedProperties.Add("ExtLenCampoOrg", 60)
            Me.dcX801_Denom1.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_Denom1.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_Denom1.ExtendedProperties.Add("ExtDescrizioneOrg", "Denominazione rigo 1")
            MyBase.Columns.Add(Me.dcX801_Denom1)
            Me.dcX801_Denom2 = New Global.System.Data.DataColumn("X801_Denom2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_Denom2.MaxLength = 60
            Me.dcX801_Denom2.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_Denom2.ExtendedProperties.Add("ExtLenCampoOrg", 60)
            Me.dcX801_Denom2.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_Denom2.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_Denom2.ExtendedProperties.Add("ExtDescrizioneOrg", "Denominazione rigo 2")
            MyBase.Columns.Add(Me.dcX801_Denom2)
            Me.dcX801_Filler01 = New Global.System.Data.DataColumn("X801_Filler01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_Filler01.MaxLength = 4
            Me.dcX801_Filler01.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_Filler01.ExtendedProperties.Add("ExtLenCampoOrg", 4)
            Me.dcX801_Filler01.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_Filler01.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_Filler01.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX801_Filler01)
            Me.dcX801_Filler02 = New Global.System.Data.DataColumn("X801_Filler02", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_Filler02.MaxLength = 10
            Me.dcX801_Filler02.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_Filler02.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX801_Filler02.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_Filler02.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_Filler02.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX801_Filler02)
            Me.dcX801_Filler03 = New Global.System.Data.DataColumn("X801_Filler03", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_Filler03.MaxLength = 4
            Me.dcX801_Filler03.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_Filler03.ExtendedProperties.Add("ExtLenCampoOrg", 4)
            Me.dcX801_Filler03.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_Filler03.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_Filler03.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX801_Filler03)
            Me.dcX801_Filler04 = New Global.System.Data.DataColumn("X801_Filler04", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_Filler04.MaxLength = 10
            Me.dcX801_Filler04.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_Filler04.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX801_Filler04.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_Filler04.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_Filler04.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX801_Filler04)
            Me.dcX801_ParIva = New Global.System.Data.DataColumn("X801_ParIva", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_ParIva.MaxLength = 11
            Me.dcX801_ParIva.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_ParIva.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            Me.dcX801_ParIva.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_ParIva.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_ParIva.ExtendedProperties.Add("ExtDescrizioneOrg", "Partita Iva")
            MyBase.Columns.Add(Me.dcX801_ParIva)
            Me.dcX801_EMail = New Global.System.Data.DataColumn("X801_EMail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_EMail.MaxLength = 50
            Me.dcX801_EMail.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_EMail.ExtendedProperties.Add("ExtLenCampoOrg", 50)
            Me.dcX801_EMail.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_EMail.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_EMail.ExtendedProperties.Add("ExtDescrizioneOrg", "E-mail (posta elettronica)")
            MyBase.Columns.Add(Me.dcX801_EMail)
            Me.dcX801_MMLeg = New Global.System.Data.DataColumn("X801_MMLeg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_MMLeg.MaxLength = 2
            Me.dcX801_MMLeg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_MMLeg.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX801_MMLeg.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_MMLeg.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_MMLeg.ExtendedProperties.Add("ExtDescrizioneOrg", "Mese variazione sede legale")
            MyBase.Columns.Add(Me.dcX801_MMLeg)
            Me.dcX801_AALeg = New Global.System.Data.DataColumn("X801_AALeg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_AALeg.MaxLength = 4
            Me.dcX801_AALeg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_AALeg.ExtendedProperties.Add("ExtLenCampoOrg", 4)
            Me.dcX801_AALeg.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_AALeg.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_AALeg.ExtendedProperties.Add("ExtDescrizioneOrg", "Anno variazione sede legale")
            MyBase.Columns.Add(Me.dcX801_AALeg)
            Me.dcX801_CodComLeg = New Global.System.Data.DataColumn("X801_CodComLeg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_CodComLeg.MaxLength = 4
            Me.dcX801_CodComLeg.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_CodComLeg.ExtendedProperties.Add("ExtLenCampoOrg", 4)
            Me.dcX801_CodComLeg.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_CodComLeg.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_CodComLeg.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice Istat del Comune (FACOLTATIVO)")
            MyBase.Columns.Add(Me.dcX801_CodComLeg)
            Me.dcX801_ComLeg = New Global.System.Data.DataColumn("X801_ComLeg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_ComLeg.MaxLength = 28
            Me.dcX801_ComLeg.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_ComLeg.ExtendedProperties.Add("ExtLenCampoOrg", 28)
            Me.dcX801_ComLeg.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_ComLeg.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_ComLeg.ExtendedProperties.Add("ExtDescrizioneOrg", "Comune")
            MyBase.Columns.Add(Me.dcX801_ComLeg)
            Me.dcX801_ProLeg = New Global.System.Data.DataColumn("X801_ProLeg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_ProLeg.MaxLength = 2
            Me.dcX801_ProLeg.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_ProLeg.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX801_ProLeg.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_ProLeg.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_ProLeg.ExtendedProperties.Add("ExtDescrizioneOrg", "Provincia")
            MyBase.Columns.Add(Me.dcX801_ProLeg)
            Me.dcX801_CapLeg = New Global.System.Data.DataColumn("X801_CapLeg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_CapLeg.MaxLength = 5
            Me.dcX801_CapLeg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_CapLeg.ExtendedProperties.Add("ExtLenCampoOrg", 5)
            Me.dcX801_CapLeg.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_CapLeg.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_CapLeg.ExtendedProperties.Add("ExtDescrizioneOrg", "C.a.p.")
            MyBase.Columns.Add(Me.dcX801_CapLeg)
            Me.dcX801_IndLeg = New Global.System.Data.DataColumn("X801_IndLeg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_IndLeg.MaxLength = 30
            Me.dcX801_IndLeg.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_IndLeg.ExtendedProperties.Add("ExtLenCampoOrg", 30)
            Me.dcX801_IndLeg.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_IndLeg.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_IndLeg.ExtendedProperties.Add("ExtDescrizioneOrg", "Indirizzo")
            MyBase.Columns.Add(Me.dcX801_IndLeg)
            Me.dcX801_MMFis = New Global.System.Data.DataColumn("X801_MMFis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_MMFis.MaxLength = 2
            Me.dcX801_MMFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_MMFis.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX801_MMFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_MMFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_MMFis.ExtendedProperties.Add("ExtDescrizioneOrg", "Mese variazione domicilio fiscale")
            MyBase.Columns.Add(Me.dcX801_MMFis)
            Me.dcX801_AAFis = New Global.System.Data.DataColumn("X801_AAFis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_AAFis.MaxLength = 4
            Me.dcX801_AAFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_AAFis.ExtendedProperties.Add("ExtLenCampoOrg", 4)
            Me.dcX801_AAFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_AAFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_AAFis.ExtendedProperties.Add("ExtDescrizioneOrg", "Anno variazione domicilio fiscale")
            MyBase.Columns.Add(Me.dcX801_AAFis)
            Me.dcX801_CodComFis = New Global.System.Data.DataColumn("X801_CodComFis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_CodComFis.MaxLength = 4
            Me.dcX801_CodComFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_CodComFis.ExtendedProperties.Add("ExtLenCampoOrg", 4)
            Me.dcX801_CodComFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_CodComFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_CodComFis.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice Istat del Comune (FACOLTATIVO)")
            MyBase.Columns.Add(Me.dcX801_CodComFis)
            Me.dcX801_ComFis = New Global.System.Data.DataColumn("X801_ComFis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_ComFis.MaxLength = 28
            Me.dcX801_ComFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_ComFis.ExtendedProperties.Add("ExtLenCampoOrg", 28)
            Me.dcX801_ComFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_ComFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_ComFis.ExtendedProperties.Add("ExtDescrizioneOrg", "Comune")
            MyBase.Columns.Add(Me.dcX801_ComFis)
            Me.dcX801_ProFis = New Global.System.Data.DataColumn("X801_ProFis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_ProFis.MaxLength = 2
            Me.dcX801_ProFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_ProFis.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX801_ProFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_ProFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_ProFis.ExtendedProperties.Add("ExtDescrizioneOrg", "Provincia")
            MyBase.Columns.Add(Me.dcX801_ProFis)
            Me.dcX801_CapFis = New Global.System.Data.DataColumn("X801_CapFis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_CapFis.MaxLength = 5
            Me.dcX801_CapFis.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_CapFis.ExtendedProperties.Add("ExtLenCampoOrg", 5)
            Me.dcX801_CapFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_CapFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_CapFis.ExtendedProperties.Add("ExtDescrizioneOrg", "C.a.p.")
            MyBase.Columns.Add(Me.dcX801_CapFis)
            Me.dcX801_IndFis = New Global.System.Data.DataColumn("X801_IndFis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_IndFis.MaxLength = 30
            Me.dcX801_IndFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_IndFis.ExtendedProperties.Add("ExtLenCampoOrg", 30)
            Me.dcX801_IndFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_IndFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_IndFis.ExtendedProperties.Add("ExtDescrizioneOrg", "Indirizzo")
            MyBase.Columns.Add(Me.dcX801_IndFis)
            Me.dcX801_CodReg_Irap = New Global.System.Data.DataColumn("X801_CodReg_Irap", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_CodReg_Irap.MaxLength = 2
            Me.dcX801_CodReg_Irap.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_CodReg_Irap.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX801_CodReg_Irap.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_CodReg_Irap.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_CodReg_Irap.ExtendedProperties.Add("ExtDescrizioneOrg", "Regione o provincia autonoma")
            MyBase.Columns.Add(Me.dcX801_CodReg_Irap)
            Me.dcX801_StatoPost = New Global.System.Data.DataColumn("X801_StatoPost", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_StatoPost.MaxLength = 1
            Me.dcX801_StatoPost.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_StatoPost.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_StatoPost.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_StatoPost.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_StatoPost.ExtendedProperties.Add("ExtDescrizioneOrg", "Stato(alla data di pres. della dich.)")
            MyBase.Columns.Add(Me.dcX801_StatoPost)
            Me.dcX801_Stato = New Global.System.Data.DataColumn("X801_Stato", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_Stato.MaxLength = 1
            Me.dcX801_Stato.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_Stato.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_Stato.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_Stato.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_Stato.ExtendedProperties.Add("ExtDescrizioneOrg", "Stato(alla data di chiusura dell'es.)")
            MyBase.Columns.Add(Me.dcX801_Stato)
            Me.dcX801_Natura = New Global.System.Data.DataColumn("X801_Natura", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_Natura.MaxLength = 2
            Me.dcX801_Natura.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_Natura.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX801_Natura.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_Natura.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_Natura.ExtendedProperties.Add("ExtDescrizioneOrg", "Natura giuridica")
            MyBase.Columns.Add(Me.dcX801_Natura)
            Me.dcX801_Situaz = New Global.System.Data.DataColumn("X801_Situaz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_Situaz.MaxLength = 1
            Me.dcX801_Situaz.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_Situaz.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_Situaz.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_Situaz.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_Situaz.ExtendedProperties.Add("ExtDescrizioneOrg", "Situazione")
            MyBase.Columns.Add(Me.dcX801_Situaz)
            Me.dcX801_FiscFus = New Global.System.Data.DataColumn("X801_FiscFus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_FiscFus.MaxLength = 11
            Me.dcX801_FiscFus.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_FiscFus.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            Me.dcX801_FiscFus.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_FiscFus.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_FiscFus.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice fiscale in caso di fusione")
            MyBase.Columns.Add(Me.dcX801_FiscFus)
            Me.dcX801_DatEffGiu = New Global.System.Data.DataColumn("X801_DatEffGiu", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_DatEffGiu.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_DatEffGiu.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX801_DatEffGiu.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_DatEffGiu.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_DatEffGiu.ExtendedProperties.Add("ExtDescrizioneOrg", "Data di efficacia giuridica")
            MyBase.Columns.Add(Me.dcX801_DatEffGiu)
            Me.dcX801_EveNat = New Global.System.Data.DataColumn("X801_EveNat", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_EveNat.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_EveNat.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX801_EveNat.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_EveNat.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_EveNat.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice eventi eccezionali")
            MyBase.Columns.Add(Me.dcX801_EveNat)
            Me.dcX801_GrandiContr = New Global.System.Data.DataColumn("X801_GrandiContr", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_GrandiContr.DefaultValue = False
            Me.dcX801_GrandiContr.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_GrandiContr.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_GrandiContr.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_GrandiContr.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_GrandiContr.ExtendedProperties.Add("ExtDescrizioneOrg", "Barratura Grandi contribuenti (X)")
            MyBase.Columns.Add(Me.dcX801_GrandiContr)
            Me.dcX801_CanoneRAI = New Global.System.Data.DataColumn("X801_CanoneRAI", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_CanoneRAI.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_CanoneRAI.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_CanoneRAI.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_CanoneRAI.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_CanoneRAI.ExtendedProperties.Add("ExtDescrizioneOrg", "Canone RAI 0/1/2/3")
            MyBase.Columns.Add(Me.dcX801_CanoneRAI)
            Me.dcX801_RipCodif = New Global.System.Data.DataColumn("X801_RipCodif", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_RipCodif.DefaultValue = False
            Me.dcX801_RipCodif.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_RipCodif.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_RipCodif.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_RipCodif.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_RipCodif.ExtendedProperties.Add("ExtDescrizioneOrg", "Barrare con X per rip. Descrizione")
            MyBase.Columns.Add(Me.dcX801_RipCodif)
            Me.dcX801_Codif = New Global.System.Data.DataColumn("X801_Codif", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_Codif.MaxLength = 6
            Me.dcX801_Codif.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_Codif.ExtendedProperties.Add("ExtLenCampoOrg", 6)
            Me.dcX801_Codif.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_Codif.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_Codif.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice attivita'")
            MyBase.Columns.Add(Me.dcX801_Codif)
            Me.dcX801_DesAt = New Global.System.Data.DataColumn("X801_DesAt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_DesAt.MaxLength = 46
            Me.dcX801_DesAt.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_DesAt.ExtendedProperties.Add("ExtLenCampoOrg", 46)
            Me.dcX801_DesAt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_DesAt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_DesAt.ExtendedProperties.Add("ExtDescrizioneOrg", "Descrizione attivita'")
            MyBase.Columns.Add(Me.dcX801_DesAt)
            Me.dcX801_CodFisR = New Global.System.Data.DataColumn("X801_CodFisR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_CodFisR.MaxLength = 16
            Me.dcX801_CodFisR.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_CodFisR.ExtendedProperties.Add("ExtLenCampoOrg", 16)
            Me.dcX801_CodFisR.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_CodFisR.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_CodFisR.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice Fiscale")
            MyBase.Columns.Add(Me.dcX801_CodFisR)
            Me.dcX801_CognomeR = New Global.System.Data.DataColumn("X801_CognomeR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_CognomeR.MaxLength = 20
            Me.dcX801_CognomeR.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_CognomeR.ExtendedProperties.Add("ExtLenCampoOrg", 20)
            Me.dcX801_CognomeR.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_CognomeR.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_CognomeR.ExtendedProperties.Add("ExtDescrizioneOrg", "Cognome o denominazione")
            MyBase.Columns.Add(Me.dcX801_CognomeR)
            Me.dcX801_NomeR = New Global.System.Data.DataColumn("X801_NomeR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_NomeR.MaxLength = 20
            Me.dcX801_NomeR.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_NomeR.ExtendedProperties.Add("ExtLenCampoOrg", 20)
            Me.dcX801_NomeR.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_NomeR.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_NomeR.ExtendedProperties.Add("ExtDescrizioneOrg", "Nome")
            MyBase.Columns.Add(Me.dcX801_NomeR)
            Me.dcX801_SessoR = New Global.System.Data.DataColumn("X801_SessoR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_SessoR.MaxLength = 1
            Me.dcX801_SessoR.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_SessoR.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_SessoR.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_SessoR.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_SessoR.ExtendedProperties.Add("ExtDescrizioneOrg", "Sesso (M/F)")
            MyBase.Columns.Add(Me.dcX801_SessoR)
            Me.dcX801_DatNasR = New Global.System.Data.DataColumn("X801_DatNasR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_DatNasR.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_DatNasR.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX801_DatNasR.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_DatNasR.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_DatNasR.ExtendedProperties.Add("ExtDescrizioneOrg", "Data nascita (GGMMAAAA)")
            MyBase.Columns.Add(Me.dcX801_DatNasR)
            Me.dcX801_CodComNasR = New Global.System.Data.DataColumn("X801_CodComNasR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_CodComNasR.MaxLength = 4
            Me.dcX801_CodComNasR.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_CodComNasR.ExtendedProperties.Add("ExtLenCampoOrg", 4)
            Me.dcX801_CodComNasR.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_CodComNasR.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_CodComNasR.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice Istat del Comune (FACOLTATIVO)")
            MyBase.Columns.Add(Me.dcX801_CodComNasR)
            Me.dcX801_ComNasR = New Global.System.Data.DataColumn("X801_ComNasR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_ComNasR.MaxLength = 28
            Me.dcX801_ComNasR.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_ComNasR.ExtendedProperties.Add("ExtLenCampoOrg", 28)
            Me.dcX801_ComNasR.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_ComNasR.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_ComNasR.ExtendedProperties.Add("ExtDescrizioneOrg", "Comune di nascita")
            MyBase.Columns.Add(Me.dcX801_ComNasR)
            Me.dcX801_ProNasR = New Global.System.Data.DataColumn("X801_ProNasR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_ProNasR.MaxLength = 2
            Me.dcX801_ProNasR.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_ProNasR.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX801_ProNasR.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_ProNasR.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_ProNasR.ExtendedProperties.Add("ExtDescrizioneOrg", "Provincia")
            MyBase.Columns.Add(Me.dcX801_ProNasR)
            Me.dcX801_CodCarR = New Global.System.Data.DataColumn("X801_CodCarR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_CodCarR.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_CodCarR.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX801_CodCarR.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_CodCarR.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_CodCarR.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice carica (1.2.3.5.6.7.8.9)")
            MyBase.Columns.Add(Me.dcX801_CodCarR)
            Me.dcX801_DatCarR = New Global.System.Data.DataColumn("X801_DatCarR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_DatCarR.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_DatCarR.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX801_DatCarR.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_DatCarR.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_DatCarR.ExtendedProperties.Add("ExtDescrizioneOrg", "Data carica (GGMMAAAA)")
            MyBase.Columns.Add(Me.dcX801_DatCarR)
            Me.dcX801_VarResR = New Global.System.Data.DataColumn("X801_VarResR", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_VarResR.DefaultValue = False
            Me.dcX801_VarResR.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_VarResR.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_VarResR.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_VarResR.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_VarResR.ExtendedProperties.Add("ExtDescrizioneOrg", "Barr. con X per aggiornare dati")
            MyBase.Columns.Add(Me.dcX801_VarResR)
            Me.dcX801_Filler05 = New Global.System.Data.DataColumn("X801_Filler05", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_Filler05.MaxLength = 4
            Me.dcX801_Filler05.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_Filler05.ExtendedProperties.Add("ExtLenCampoOrg", 4)
            Me.dcX801_Filler05.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_Filler05.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_Filler05.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX801_Filler05)
            Me.dcX801_Filler06 = New Global.System.Data.DataColumn("X801_Filler06", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_Filler06.MaxLength = 10
            Me.dcX801_Filler06.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_Filler06.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX801_Filler06.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_Filler06.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_Filler06.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX801_Filler06)
            Me.dcX801_CodFisSocDic_IRAP = New Global.System.Data.DataColumn("X801_CodFisSocDic_IRAP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_CodFisSocDic_IRAP.MaxLength = 11
            Me.dcX801_CodFisSocDic_IRAP.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_CodFisSocDic_IRAP.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            Me.dcX801_CodFisSocDic_IRAP.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_CodFisSocDic_IRAP.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_CodFisSocDic_IRAP.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice fiscale societa' dichiarante")
            MyBase.Columns.Add(Me.dcX801_CodFisSocDic_IRAP)
            Me.dcX801_RipDatiIrap = New Global.System.Data.DataColumn("X801_RipDatiIrap", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_RipDatiIrap.DefaultValue = False
            Me.dcX801_RipDatiIrap.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_RipDatiIrap.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_RipDatiIrap.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_RipDatiIrap.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_RipDatiIrap.ExtendedProperties.Add("ExtDescrizioneOrg", "Barr. con X per riportare dati proc.")
            MyBase.Columns.Add(Me.dcX801_RipDatiIrap)
            Me.dcX801_DatIniProc_IRAP = New Global.System.Data.DataColumn("X801_DatIniProc_IRAP", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_DatIniProc_IRAP.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_DatIniProc_IRAP.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX801_DatIniProc_IRAP.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_DatIniProc_IRAP.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_DatIniProc_IRAP.ExtendedProperties.Add("ExtDescrizioneOrg", "Data inizio procedura")
            MyBase.Columns.Add(Me.dcX801_DatIniProc_IRAP)
            Me.dcX801_DatFinProc_IRAP = New Global.System.Data.DataColumn("X801_DatFinProc_IRAP", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_DatFinProc_IRAP.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_DatFinProc_IRAP.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX801_DatFinProc_IRAP.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_DatFinProc_IRAP.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_DatFinProc_IRAP.ExtendedProperties.Add("ExtDescrizioneOrg", "Data fine procedura")
            MyBase.Columns.Add(Me.dcX801_DatFinProc_IRAP)
            Me.dcX801_NoTerm_IRAP = New Global.System.Data.DataColumn("X801_NoTerm_IRAP", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_NoTerm_IRAP.DefaultValue = False
            Me.dcX801_NoTerm_IRAP.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_NoTerm_IRAP.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_NoTerm_IRAP.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_NoTerm_IRAP.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_NoTerm_IRAP.ExtendedProperties.Add("ExtDescrizioneOrg", "Procedura non ancora terminata (X)")
            MyBase.Columns.Add(Me.dcX801_NoTerm_IRAP)
            Me.dcX801_IntErroriCont = New Global.System.Data.DataColumn("X801_IntErroriCont", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_IntErroriCont.DefaultValue = False
            Me.dcX801_IntErroriCont.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_IntErroriCont.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_IntErroriCont.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_IntErroriCont.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_IntErroriCont.ExtendedProperties.Add("ExtDescrizioneOrg", "Barratura integ. errori contabili")
            MyBase.Columns.Add(Me.dcX801_IntErroriCont)
            Me.dcX801_IntErroriContIRAP = New Global.System.Data.DataColumn("X801_IntErroriContIRAP", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_IntErroriContIRAP.DefaultValue = False
            Me.dcX801_IntErroriContIRAP.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX801_IntErroriContIRAP.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX801_IntErroriContIRAP.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_IntErroriContIRAP.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_IntErroriContIRAP.ExtendedProperties.Add("ExtDescrizioneOrg", "Barratura integ. errori contabili IRAP")
            MyBase.Columns.Add(Me.dcX801_IntErroriContIRAP)
            Me.dcX801_TelefonoS = New Global.System.Data.DataColumn("X801_TelefonoS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_TelefonoS.MaxLength = 14
            Me.dcX801_TelefonoS.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_TelefonoS.ExtendedProperties.Add("ExtLenCampoOrg", 14)
            Me.dcX801_TelefonoS.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_TelefonoS.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_TelefonoS.ExtendedProperties.Add("ExtDescrizioneOrg", "Numero telefonico")
            MyBase.Columns.Add(Me.dcX801_TelefonoS)
            Me.dcX801_Fax = New Global.System.Data.DataColumn("X801_Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_Fax.MaxLength = 14
            Me.dcX801_Fax.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_Fax.ExtendedProperties.Add("ExtLenCampoOrg", 14)
            Me.dcX801_Fax.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_Fax.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_Fax.ExtendedProperties.Add("ExtDescrizioneOrg", "Numero fax")
            MyBase.Columns.Add(Me.dcX801_Fax)
            Me.dcX801_TelefonoR = New Global.System.Data.DataColumn("X801_TelefonoR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX801_TelefonoR.MaxLength = 14
            Me.dcX801_TelefonoR.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX801_TelefonoR.ExtendedProperties.Add("ExtLenCampoOrg", 14)
            Me.dcX801_TelefonoR.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX801_TelefonoR.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX801_TelefonoR.ExtendedProperties.Add("ExtDescrizioneOrg", "Numero telefonico o cellulare")
            MyBase.Columns.Add(Me.dcX801_TelefonoR)
        End Sub
        
    End Class
    
End Class

' ---- dsTmpTraSP.2.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X801AnagraRow
        Inherits Global.System.Data.DataRow
        
        Private dtX801Anagra As X801AnagraDataTable
        
        Public Property X801_ComLeg() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_ComLegColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_ComLegColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_ComLegColumn) = Left(value, 28)
                End If
            End Set
        End Property
        
        Public Property X801_ProLeg() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_ProLegColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_ProLegColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_ProLegColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X801_CapLeg() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CapLegColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CapLegColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CapLegColumn) = Left(value, 5)
                End If
            End Set
        End Property
        
        Public Property X801_IndLeg() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_IndLegColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_IndLegColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_IndLegColumn) = Left(value, 30)
                End If
            End Set
        End Property
        
        Public Property X801_MMFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_MMFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_MMFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_MMFisColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X801_AAFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_AAFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_AAFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_AAFisColumn) = Left(value, 4)
                End If
            End Set
        End Property
        
        Public Property X801_CodComFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CodComFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CodComFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CodComFisColumn) = Left(value, 4)
                End If
            End Set
        End Property
        
        Public Property X801_ComFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_ComFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_ComFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_ComFisColumn) = Left(value, 28)
                End If
            End Set
        End Property
        
        Public Property X801_ProFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_ProFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_ProFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_ProFisColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X801_CapFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CapFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CapFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CapFisColumn) = Left(value, 5)
                End If
            End Set
        End Property
        
        Public Property X801_IndFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_IndFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_IndFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_IndFisColumn) = Left(value, 30)
                End If
            End Set
        End Property
        
        Public Property X801_CodReg_Irap() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CodReg_IrapColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CodReg_IrapColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CodReg_IrapColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X801_StatoPost() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_StatoPostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_StatoPostColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_StatoPostColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X801_Stato() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_StatoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_StatoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_StatoColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X801_Natura() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_NaturaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_NaturaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_NaturaColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X801_Situaz() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_SituazColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_SituazColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_SituazColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X801_FiscFus() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_FiscFusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_FiscFusColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_FiscFusColumn) = Left(value, 11)
                End If
            End Set
        End Property
        
        Public Property X801_DatEffGiu() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_DatEffGiuColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(CType(0,Long))
                End Try
            End Get
            Set
                If (value = New Date(CType(0,Long))) Then
                    Me(Me.dtX801Anagra.X801_DatEffGiuColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_DatEffGiuColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_EveNat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_EveNatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX801Anagra.X801_EveNatColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_EveNatColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_GrandiContr() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_GrandiContrColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX801Anagra.X801_GrandiContrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_GrandiContrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_CanoneRAI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CanoneRAIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX801Anagra.X801_CanoneRAIColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CanoneRAIColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_RipCodif() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_RipCodifColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX801Anagra.X801_RipCodifColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_RipCodifColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_Codif() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CodifColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CodifColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CodifColumn) = Left(value, 6)
                End If
            End Set
        End Property
        
        Public Property X801_DesAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_DesAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_DesAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_DesAtColumn) = Left(value, 46)
                End If
            End Set
        End Property
        
        Public Property X801_CodFisR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CodFisRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CodFisRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CodFisRColumn) = Left(value, 16)
                End If
            End Set
        End Property
        
        Public Property X801_CognomeR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CognomeRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CognomeRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CognomeRColumn) = Left(value, 20)
                End If
            End Set
        End Property
        
        Public Property X801_NomeR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_NomeRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_NomeRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_NomeRColumn) = Left(value, 20)
                End If
            End Set
        End Property
        
        Public Property X801_SessoR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_SessoRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_SessoRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_SessoRColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X801_DatNasR() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_DatNasRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(CType(0,Long))
                End Try
            End Get
            Set
                If (value = New Date(CType(0,Long))) Then
                    Me(Me.dtX801Anagra.X801_DatNasRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_DatNasRColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_CodComNasR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CodComNasRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CodComNasRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CodComNasRColumn) = Left(value, 4)
                End If
            End Set
        End Property
        
        Public Property X801_ComNasR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_ComNasRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_ComNasRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_ComNasRColumn) = Left(value, 28)
                End If
            End Set
        End Property
        
        Public Property X801_ProNasR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_ProNasRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_ProNasRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_ProNasRColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X801_CodCarR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CodCarRColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX801Anagra.X801_CodCarRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CodCarRColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.3.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits DataSetBase
    
    Partial Public Class X801AnagraRow
        Inherits Global.System.Data.DataRow
        
        Public Property X801_DatCarR() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_DatCarRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (Date.Compare(value,New Date(0))=0) Then
                    Me(Me.dtX801Anagra.X801_DatCarRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_DatCarRColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_VarResR() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_VarResRColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX801Anagra.X801_VarResRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_VarResRColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_Filler05() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_Filler05Column),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_Filler05Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_Filler05Column) = Left(value,4)
                End If
            End Set
        End Property
        
        Public Property X801_Filler06() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_Filler06Column),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_Filler06Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_Filler06Column) = Left(value,10)
                End If
            End Set
        End Property
        
        Public Property X801_CodFisSocDic_IRAP() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CodFisSocDic_IRAPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CodFisSocDic_IRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CodFisSocDic_IRAPColumn) = Left(value,11)
                End If
            End Set
        End Property
        
        Public Property X801_RipDatiIrap() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_RipDatiIrapColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX801Anagra.X801_RipDatiIrapColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_RipDatiIrapColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_DatIniProc_IRAP() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_DatIniProc_IRAPColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (Date.Compare(value,New Date(0))=0) Then
                    Me(Me.dtX801Anagra.X801_DatIniProc_IRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_DatIniProc_IRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_DatFinProc_IRAP() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_DatFinProc_IRAPColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (Date.Compare(value,New Date(0))=0) Then
                    Me(Me.dtX801Anagra.X801_DatFinProc_IRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_DatFinProc_IRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_NoTerm_IRAP() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_NoTerm_IRAPColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX801Anagra.X801_NoTerm_IRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_NoTerm_IRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_IntErroriCont() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_IntErroriContColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX801Anagra.X801_IntErroriContColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_IntErroriContColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_IntErroriContIRAP() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_IntErroriContIRAPColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX801Anagra.X801_IntErroriContIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_IntErroriContIRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_TelefonoS() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_TelefonoSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_TelefonoSColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_TelefonoSColumn) = Left(value,14)
                End If
            End Set
        End Property
        
        Public Property X801_Fax() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_FaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_FaxColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_FaxColumn) = Left(value,14)
                End If
            End Set
        End Property
        
        Public Property X801_TelefonoR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_TelefonoRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_TelefonoRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_TelefonoRColumn) = Left(value,14)
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.4.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X802RFDataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Friend Overloads Sub InitVars()
            Me.dcX802_DB7502024TCO = MyBase.Columns("X802_DB7502024TCO")
            Me.dcX802_FLAG = MyBase.Columns("X802_FLAG")
            Me.dcX802_Chiave = MyBase.Columns("X802_Chiave")
            Me.dcX802_CodFis = MyBase.Columns("X802_CodFis")
            Me.dcX802_SubIns = MyBase.Columns("X802_SubIns")
            Me.dcX802_IniPer = MyBase.Columns("X802_IniPer")
            Me.dcX802_FinPer = MyBase.Columns("X802_FinPer")
            Me.dcX802_Simulazione = MyBase.Columns("X802_Simulazione")
            Me.dcX802_TipoDich = MyBase.Columns("X802_TipoDich")
            Me.dcX802_RipCodif = MyBase.Columns("X802_RipCodif")
            Me.dcX802_F1DesAt = MyBase.Columns("X802_F1DesAt")
            Me.dcX802_F1Codif = MyBase.Columns("X802_F1Codif")
            Me.dcX802_TraStudi = MyBase.Columns("X802_TraStudi")
            Me.dcX802_CausaEsclStudi = MyBase.Columns("X802_CausaEsclStudi")
            Me.dcX802_VarAttF = MyBase.Columns("X802_VarAttF")
            Me.dcX802_CodCom = MyBase.Columns("X802_CodCom")
            Me.dcX802_ComAt = MyBase.Columns("X802_ComAt")
            Me.dcX802_ProAt = MyBase.Columns("X802_ProAt")
            Me.dcX802_IndAt = MyBase.Columns("X802_IndAt")
            Me.dcX802_CapAt = MyBase.Columns("X802_CapAt")
            Me.dcX802_BarArt = MyBase.Columns("X802_BarArt")
            Me.dcX802_RitPrecC1 = MyBase.Columns("X802_RitPrecC1")
            Me.dcX802_RitProvC1 = MyBase.Columns("X802_RitProvC1")
            Me.dcX802_RitAttC1 = MyBase.Columns("X802_RitAttC1")
            Me.dcX802_RitBonifici = MyBase.Columns("X802_RitBonifici")
            Me.dcX802_AV_CreFondC1 = MyBase.Columns("X802_AV_CreFondC1")
            Me.dcX802_AV_CreAltriC1 = MyBase.Columns("X802_AV_CreAltriC1")
            Me.dcX802_F4F5 = MyBase.Columns("X802_F4F5")
            Me.dcX802_RedDetAltro = MyBase.Columns("X802_RedDetAltro")
            Me.dcX802_CorrIVA = MyBase.Columns("X802_CorrIVA")
            Me.dcX802_SpeImmobili = MyBase.Columns("X802_SpeImmobili")
            Me.dcX802_RicAltro = MyBase.Columns("X802_RicAltro")
            Me.dcX802_Rim92_92b_93_94 = MyBase.Columns("X802_Rim92_92b_93_94")
            Me.dcX802_AltriInt = MyBase.Columns("X802_AltriInt")
            Me.dcX802_TotOnPas = MyBase.Columns("X802_TotOnPas")
            Me.dcX802_TotRicComp = MyBase.Columns("X802_TotRicComp")
            Me.dcX802_TotRicNoTas = MyBase.Columns("X802_TotRicNoTas")
            Me.dcX802_ImpIndedTOT = MyBase.Columns("X802_ImpIndedTOT")
            Me.dcX802_OneriAltro = MyBase.Columns("X802_OneriAltro")
            Me.dcX802_OneriInded = MyBase.Columns("X802_OneriInded")
            Me.dcX802_SpeseArt164 = MyBase.Columns("X802_SpeseArt164")
            Me.dcX802_AltreMinusv = MyBase.Columns("X802_AltreMinusv")
            Me.dcX802_MinusvNeg = MyBase.Columns("X802_MinusvNeg")
            Me.dcX802_MinusvEsenti = MyBase.Columns("X802_MinusvEsenti")
            Me.dcX802_AmmNoDedBeniMat = MyBase.Columns("X802_AmmNoDedBeniMat")
            Me.dcX802_BeniInf516Euro = MyBase.Columns("X802_BeniInf516Euro")
            Me.dcX802_AmmNoDedBeniNoMat = MyBase.Columns("X802_AmmNoDedBeniNoMat")
            Me.dcX802_AmmNoDed104 = MyBase.Columns("X802_AmmNoDed104")
            Me.dcX802_AltriAmmoInded = MyBase.Columns("X802_AltriAmmoInded")
            Me.dcX802_CostiInd = MyBase.Columns("X802_CostiInd")
            Me.dcX802_AltreSpese = MyBase.Columns("X802_AltreSpese")
            Me.dcX802_AltreSpSost = MyBase.Columns("X802_AltreSpSost")
            Me.dcX802_SpeRappInded = MyBase.Columns("X802_SpeRappInded")
            Me.dcX802_SpeRappDed100 = MyBase.Columns("X802_SpeRappDed100")
            Me.dcX802_SpeDedParziale = MyBase.Columns("X802_SpeDedParziale")
            Me.dcX802_Filler01 = MyBase.Columns("X802_Filler01")
            Me.dcX802_SpeAlb = MyBase.Columns("X802_SpeAlb")
            Me.dcX802_Art105_c1 = MyBase.Columns("X802_Art105_c1")
            Me.dcX802_AltriAccSval = MyBase.Columns("X802_AltriAccSval")
            Me.dcX802_SpEccQuotaDed = MyBase.Columns("X802_SpEccQuotaDed")
            Me.dcX802_DiffCambiAum = MyBase.Columns("X802_DiffCambiAum")
            Me.dcX802_P_Rimanenza = MyBase.Columns("X802_P_Rimanenza")
            Me.dcX802_P_Opere = MyBase.Columns("X802_P_Opere")
            Me.dcX802_P_SedeMan = MyBase.Columns("X802_P_SedeMan")
            Me.dcX802_VarDivAum = MyBase.Columns("X802_VarDivAum")
            Me.dcX802_QuoLeaseBk_03 = MyBase.Columns("X802_QuoLeaseBk_03")
            Me.dcX802_QuoPlusvCess = MyBase.Columns("X802_QuoPlusvCess")
            Me.dcX802_AltriEsPrec = MyBase.Columns("X802_AltriEsPrec")
            Me.dcX802_SpeTrasfContab = MyBase.Columns("X802_SpeTrasfContab")
            Me.dcX802_VarAumVal01 = MyBase.Columns("X802_VarAumVal01")
            Me.dcX802_VarAumVal03 = MyBase.Columns("X802_VarAumVal03")
            Me.dcX802_VarAumVal04 = MyBase.Columns("X802_VarAumVal04")
            Me.dcX802_VarAumVal05 = MyBase.Columns("X802_VarAumVal05")
            Me.dcX802_VarAumVal06 = MyBase.Columns("X802_VarAumVal06")
            Me.dcX802_VarAumVal07 = MyBase.Columns("X802_VarAumVal07")
            Me.dcX802_VarAumVal08 = MyBase.Columns("X802_VarAumVal08")
            Me.dcX802_VarAumVal10 = MyBase.Columns("X802_VarAumVal10")
            Me.dcX802_VarAumVal11 = MyBase.Columns("X802_VarAumVal11")
            Me.dcX802_VarAumVal13 = MyBase.Columns("X802_VarAumVal13")
            Me.dcX802_VarAumVal14 = MyBase.Columns("X802_VarAumVal14")
            Me.dcX802_VarAumVal15 = MyBase.Columns("X802_VarAumVal15")
            Me.dcX802_VarAumVal16 = MyBase.Columns("X802_VarAumVal16")
            Me.dcX802_VarAumVal17 = MyBase.Columns("X802_VarAumVal17")
            Me.dcX802_VarAumVal18 = MyBase.Columns("X802_VarAumVal18")
            Me.dcX802_VarAumVal24 = MyBase.Columns("X802_VarAumVal24")
            Me.dcX802_VarAumVal25 = MyBase.Columns("X802_VarAumVal25")
            Me.dcX802_VarAumVal29 = MyBase.Columns("X802_VarAumVal29")
            Me.dcX802_VarAumVal30 = MyBase.Columns("X802_VarAumVal30")
            Me.dcX802_VarAumVal31 = MyBase.Columns("X802_VarAumVal31")
            Me.dcX802_VarAumVal32 = MyBase.Columns("X802_VarAumVal32")
            Me.dcX802_VarAumVal33 = MyBase.Columns("X802_VarAumVal33")
            Me.dcX802_VarAumVal34 = MyBase.Columns("X802_VarAumVal34")
            Me.dcX802_VarAumVal35 = MyBase.Columns("X802_VarAumVal35")
            Me.dcX802_TraVal39 = MyBase.Columns("X802_TraVal39")
            Me.dcX802_VarAumVal39 = MyBase.Columns("X802_VarAumVal39")
            Me.dcX802_VarAumVal42 = MyBase.Columns("X802_VarAumVal42")
            Me.dcX802_VarAumVal43 = MyBase.Columns("X802_VarAumVal43")
            Me.dcX802_VarAumVal44 = MyBase.Columns("X802_VarAumVal44")
            Me.dcX802_Filler02 = MyBase.Columns("X802_Filler02")
            Me.dcX802_VarAumVal56 = MyBase.Columns("X802_VarAumVal56")
            Me.dcX802_VarAumVal57 = MyBase.Columns("X802_VarAumVal57")
            Me.dcX802_VarAumVal58 = MyBase.Columns("X802_VarAumVal58")
            Me.dcX802_VarAumVal59 = MyBase.Columns("X802_VarAumVal59")
            Me.dcX802_UtiPar = MyBase.Columns("X802_UtiPar")
            Me.dcX802_ProvImmNoStrum = MyBase.Columns("X802_ProvImmNoStrum")
            Me.dcX802_Util95c6 = MyBase.Columns("X802_Util95c6")
            Me.dcX802_AltreSpeseDim = MyBase.Columns("X802_AltreSpeseDim")
            Me.dcX802_ProvNoCompAltro = MyBase.Columns("X802_ProvNoCompAltro")
            Me.dcX802_DiffCambiDim = MyBase.Columns("X802_DiffCambiDim")
            Me.dcX802_PlusvPartEs_DivSucc = MyBase.Columns("X802_PlusvPartEs_DivSucc")
            Me.dcX802_PlusvPartEs_BlackLis = MyBase.Columns("X802_PlusvPartEs_BlackLis")
            Me.dcX802_DivIncassati = MyBase.Columns("X802_DivIncassati")
            Me.dcX802_DivEsclusi_DivSucc = MyBase.Columns("X802_DivEsclusi_DivSucc")
            Me.dcX802_DivInc_BlackList = MyBase.Columns("X802_DivInc_BlackList")
            Me.dcX802_DivEscl_BlackList = MyBase.Columns("X802_DivEscl_BlackList")
            Me.dcX802_BonusCapEsente = MyBase.Columns("X802_BonusCapEsente")
            Me.dcX802_PatentBox_c2 = MyBase.Columns("X802_PatentBox_c2")
            Me.dcX802_Filler03 = MyBase.Columns("X802_Filler03")
            Me.dcX802_Filler04 = MyBase.Columns("X802_Filler04")
            Me.dcX802_EsNaviPescaC5 = MyBase.Columns("X802_EsNaviPescaC5")
            Me.dcX802_RimanenzaSC_SP = MyBase.Columns("X802_RimanenzaSC_SP")
            Me.dcX802_CompNegSC_SP = MyBase.Columns("X802_CompNegSC_SP")
            Me.dcX802_RimanOp_SP_ENC = MyBase.Columns("X802_RimanOp_SP_ENC")
            Me.dcX802_C08C1093 = MyBase.Columns("X802_C08C1093")
            Me.dcX802_C08C1094 = MyBase.Columns("X802_C08C1094")
            Me.dcX802_RicAgriturismo_SP = MyBase.Columns("X802_RicAgriturismo_SP")
            Me.dcX802_BILANCI_Ric85 = MyBase.Columns("X802_BILANCI_Ric85")
            Me.dcX802_ImuVersata = MyBase.Columns("X802_ImuVersata")
            Me.dcX802_DedForfAut = MyBase.Columns("X802_DedForfAut")
            Me.dcX802_DedAutoRegione = MyBase.Columns("X802_DedAutoRegione")
            Me.dcX802_VarDivSucc99 = MyBase.Columns("X802_VarDivSucc99")
            Me.dcX802_ImpIndirEsPrec = MyBase.Columns("X802_ImpIndirEsPrec")
            Me.dcX802_CostiEsPrec = MyBase.Columns("X802_CostiEsPrec")
            Me.dcX802_QuoLeaseBk_04 = MyBase.Columns("X802_QuoLeaseBk_04")
            Me.dcX802_VarDimVal01 = MyBase.Columns("X802_VarDimVal01")
            Me.dcX802_VarDimVal02 = MyBase.Columns("X802_VarDimVal02")
            Me.dcX802_VarDimVal03 = MyBase.Columns("X802_VarDimVal03")
            Me.dcX802_VarDimVal04 = MyBase.Columns("X802_VarDimVal04")
            Me.dcX802_VarDimVal05 = MyBase.Columns("X802_VarDimVal05")
            Me.dcX802_VarDimVal12 = MyBase.Columns("X802_VarDimVal12")
            Me.dcX802_VarDimVal14 = MyBase.Columns("X802_VarDimVal14")
            Me.dcX802_VarDimVal15 = MyBase.Columns("X802_VarDimVal15")
            Me.dcX802_VarDimVal16 = MyBase.Columns("X802_VarDimVal16")
            Me.dcX802_VarDimVal17 = MyBase.Columns("X802_VarDimVal17")
            Me.dcX802_Filler05 = MyBase.Columns("X802_Filler05")
            Me.dcX802_VarDimVal24 = MyBase.Columns("X802_VarDimVal24")
            Me.dcX802_VarDimVal30 = MyBase.Columns("X802_VarDimVal30")
            Me.dcX802_VarDimVal31 = MyBase.Columns("X802_VarDimVal31")
            Me.dcX802_VarDimVal32 = MyBase.Columns("X802_VarDimVal32")
            Me.dcX802_VarDimVal33 = MyBase.Columns("X802_VarDimVal33")
            Me.dcX802_VarDimVal34 = MyBase.Columns("X802_VarDimVal34")
            Me.dcX802_VarDimVal40 = MyBase.Columns("X802_VarDimVal40")
            Me.dcX802_VarDimVal42 = MyBase.Columns("X802_VarDimVal42")
            Me.dcX802_VarDimVal50 = MyBase.Columns("X802_VarDimVal50")
            Me.dcX802_Filler06 = MyBase.Columns("X802_Filler06")
            Me.dcX802_VarDimVal52 = MyBase.Columns("X802_VarDimVal52")
            Me.dcX802_VarDimVal55 = MyBase.Columns("X802_VarDimVal55")
            Me.dcX802_VarDimVal56 = MyBase.Columns("X802_VarDimVal56")
            Me.dcX802_VarDimVal57 = MyBase.Columns("X802_VarDimVal57")
            Me.dcX802_VarDimVal58 = MyBase.Columns("X802_VarDimVal58")
            Me.dcX802_VarDimVal59 = MyBase.Columns("X802_VarDimVal59")
            Me.dcX802_VarDimVal60 = MyBase.Columns("X802_VarDimVal60")
            Me.dcX802_VarDimVal61 = MyBase.Columns("X802_VarDimVal61")
            Me.dcX802_VarDimVal62 = MyBase.Columns("X802_VarDimVal62")
            Me.dcX802_VarDimVal63 = MyBase.Columns("X802_VarDimVal63")
            Me.dcX802_VarDimVal64 = MyBase.Columns("X802_VarDimVal64")
            Me.dcX802_Filler24 = MyBase.Columns("X802_Filler24")
            Me.dcX802_Filler26 = MyBase.Columns("X802_Filler26")
            Me.dcX802_Filler07 = MyBase.Columns("X802_Filler07")
            Me.dcX802_Filler08 = MyBase.Columns("X802_Filler08")
            Me.dcX802_Filler09 = MyBase.Columns("X802_Filler09")
            Me.dcX802_ReddPart_TOT = MyBase.Columns("X802_ReddPart_TOT")
            Me.dcX802_PerdPart_TOT = MyBase.Columns("X802_PerdPart_TOT")
            Me.dcX802_ProvEse_c1 = MyBase.Columns("X802_ProvEse_c1")
            Me.dcX802_S24_c1Num = MyBase.Columns("X802_S24_c1Num")
            Me.dcX802_S24_c2Imp = MyBase.Columns("X802_S24_c2Imp")
            Me.dcX802_S24_c3Num = MyBase.Columns("X802_S24_c3Num")
            Me.dcX802_S24_c4Imp = MyBase.Columns("X802_S24_c4Imp")
            Me.dcX802_S25_c1Num = MyBase.Columns("X802_S25_c1Num")
            Me.dcX802_S25_c2Imp = MyBase.Columns("X802_S25_c2Imp")
            Me.dcX802_S25_c3Num = MyBase.Columns("X802_S25_c3Num")
            Me.dcX802_S25_c4Imp = MyBase.Columns("X802_S25_c4Imp")
            Me.dcX802_SpNewCostEsPrec = MyBase.Columns("X802_SpNewCostEsPrec")
            Me.dcX802_SpNewCostEsCorr = MyBase.Columns("X802_SpNewCostEsCorr")
            Me.dcX802_S42_c4PossDoc = MyBase.Columns("X802_S42_c4PossDoc")
            Me.dcX802_S42_c5CompPos = MyBase.Columns("X802_S42_c5CompPos")
            Me.dcX802_S42_c6CompNeg = MyBase.Columns("X802_S42_c6CompNeg")
            Me.dcX802_RipSvalEsPrec = MyBase.Columns("X802_RipSvalEsPrec")
            Me.dcX802_CR_AmmCompC1 = MyBase.Columns("X802_CR_AmmCompC1")
            Me.dcX802_CR_SvalC1 = MyBase.Columns("X802_CR_SvalC1")
            Me.dcX802_CR_RivCreC1 = MyBase.Columns("X802_CR_RivCreC1")
            Me.dcX802_CR_RisFinC1 = MyBase.Columns("X802_CR_RisFinC1")
            Me.dcX802_CR_ValoreC1 = MyBase.Columns("X802_CR_ValoreC1")
            Me.dcX802_CR_AmmCompC2 = MyBase.Columns("X802_CR_AmmCompC2")
            Me.dcX802_CR_SvalC2 = MyBase.Columns("X802_CR_SvalC2")
            Me.dcX802_CR_RisFinC2 = MyBase.Columns("X802_CR_RisFinC2")
            Me.dcX802_CR_ValoreC2 = MyBase.Columns("X802_CR_ValoreC2")
            Me.dcX802_PerditaCrediti_Bil = MyBase.Columns("X802_PerditaCrediti_Bil")
            Me.dcX802_UtilFondo_Bil = MyBase.Columns("X802_UtilFondo_Bil")
            Me.dcX802_PerdNoRil_Bil = MyBase.Columns("X802_PerdNoRil_Bil")
            Me.dcX802_PerditaCrediti_Fis = MyBase.Columns("X802_PerditaCrediti_Fis")
            Me.dcX802_PerdNoRil_Fis = MyBase.Columns("X802_PerdNoRil_Fis")
            Me.dcX802_S54_c1Immobili = MyBase.Columns("X802_S54_c1Immobili")
            Me.dcX802_S54_c2Immobili = MyBase.Columns("X802_S54_c2Immobili")
            Me.dcX802_S55_c1AttiImmat = MyBase.Columns("X802_S55_c1AttiImmat")
            Me.dcX802_S55_c2AttiImmat = MyBase.Columns("X802_S55_c2AttiImmat")
            Me.dcX802_S56_c1AltreAtt = MyBase.Columns("X802_S56_c1AltreAtt")
            Me.dcX802_S56_c2AltreAtt = MyBase.Columns("X802_S56_c2AltreAtt")
            Me.dcX802_S57_c1Partec = MyBase.Columns("X802_S57_c1Partec")
            Me.dcX802_S57_c2Partec = MyBase.Columns("X802_S57_c2Partec")
            Me.dcX802_S58_c1AltreAttFin = MyBase.Columns("X802_S58_c1AltreAttFin")
            Me.dcX802_S58_c2AltreAttFin = MyBase.Columns("X802_S58_c2AltreAttFin")
            Me.dcX802_S59_c1ImpDiff = MyBase.Columns("X802_S59_c1ImpDiff")
            Me.dcX802_S59_c2ImpDiff = MyBase.Columns("X802_S59_c2ImpDiff")
            Me.dcX802_S60_c1InvImm = MyBase.Columns("X802_S60_c1InvImm")
            Me.dcX802_S60_c2InvImm = MyBase.Columns("X802_S60_c2InvImm")
            Me.dcX802_S61_c1Rim = MyBase.Columns("X802_S61_c1Rim")
            Me.dcX802_S61_c2Rim = MyBase.Columns("X802_S61_c2Rim")
            Me.dcX802_S62_c1Crediti = MyBase.Columns("X802_S62_c1Crediti")
            Me.dcX802_S62_c2Crediti = MyBase.Columns("X802_S62_c2Crediti")
            Me.dcX802_S63_c1AttFin = MyBase.Columns("X802_S63_c1AttFin")
            Me.dcX802_S63_c2AttFin = MyBase.Columns("X802_S63_c2AttFin")
            Me.dcX802_S64_c1FondiLiq = MyBase.Columns("X802_S64_c1FondiLiq")
            Me.dcX802_S64_c2FondiLiq = MyBase.Columns("X802_S64_c2FondiLiq")
            Me.dcX802_S65_c1LavCorso = MyBase.Columns("X802_S65_c1LavCorso")
            Me.dcX802_S65_c2LavCorso = MyBase.Columns("X802_S65_c2LavCorso")
            Me.dcX802_S66_c1CapSociale = MyBase.Columns("X802_S66_c1CapSociale")
            Me.dcX802_S66_c2CapSociale = MyBase.Columns("X802_S66_c2CapSociale")
            Me.dcX802_S66_c3CapSociale = MyBase.Columns("X802_S66_c3CapSociale")
            Me.dcX802_S66_c4CapSociale = MyBase.Columns("X802_S66_c4CapSociale")
            Me.dcX802_S67_c1Riserve = MyBase.Columns("X802_S67_c1Riserve")
            Me.dcX802_S67_c2Riserve = MyBase.Columns("X802_S67_c2Riserve")
            Me.dcX802_S68_c1UtiliEsPrec = MyBase.Columns("X802_S68_c1UtiliEsPrec")
            Me.dcX802_S68_c2UtiliEsPrec = MyBase.Columns("X802_S68_c2UtiliEsPrec")
            Me.dcX802_S69_c1UtiliEs = MyBase.Columns("X802_S69_c1UtiliEs")
            Me.dcX802_S69_c2UtiliEs = MyBase.Columns("X802_S69_c2UtiliEs")
            Me.dcX802_S70_c1FinObblig = MyBase.Columns("X802_S70_c1FinObblig")
            Me.dcX802_S70_c2FinObblig = MyBase.Columns("X802_S70_c2FinObblig")
            Me.dcX802_S71_c1Banche = MyBase.Columns("X802_S71_c1Banche")
            Me.dcX802_S71_c2Banche = MyBase.Columns("X802_S71_c2Banche")
            Me.dcX802_S72_c1AltrePass = MyBase.Columns("X802_S72_c1AltrePass")
            Me.dcX802_S72_c2AltrePass = MyBase.Columns("X802_S72_c2AltrePass")
            Me.dcX802_S73_c1ImpDiff = MyBase.Columns("X802_S73_c1ImpDiff")
            Me.dcX802_S73_c2ImpDiff = MyBase.Columns("X802_S73_c2ImpDiff")
            Me.dcX802_S74_c1Fondi = MyBase.Columns("X802_S74_c1Fondi")
            Me.dcX802_S74_c2Fondi = MyBase.Columns("X802_S74_c2Fondi")
            Me.dcX802_S74_c3Fondi = MyBase.Columns("X802_S74_c3Fondi")
            Me.dcX802_S74_c4Fondi = MyBase.Columns("X802_S74_c4Fondi")
            Me.dcX802_S75_c1Debiti = MyBase.Columns("X802_S75_c1Debiti")
            Me.dcX802_S75_c2Debiti = MyBase.Columns("X802_S75_c2Debiti")
            Me.dcX802_S76_c1Finanz = MyBase.Columns("X802_S76_c1Finanz")
            Me.dcX802_S76_c2Finanz = MyBase.Columns("X802_S76_c2Finanz")
            Me.dcX802_S77_c1Anticipi = MyBase.Columns("X802_S77_c1Anticipi")
            Me.dcX802_S77_c2Anticipi = MyBase.Columns("X802_S77_c2Anticipi")
            Me.dcX802_S78_c1Passivita = MyBase.Columns("X802_S78_c1Passivita")
            Me.dcX802_S78_c2Passivita = MyBase.Columns("X802_S78_c2Passivita")
            Me.dcX802_S79Ricavi = MyBase.Columns("X802_S79Ricavi")
            Me.dcX802_S80AltriRic = MyBase.Columns("X802_S80AltriRic")
            Me.dcX802_S81VarRimanenze = MyBase.Columns("X802_S81VarRimanenze")
            Me.dcX802_S82MateriePrime = MyBase.Columns("X802_S82MateriePrime")
            Me.dcX802_S83CostiDip = MyBase.Columns("X802_S83CostiDip")
            Me.dcX802_S84SvalAmm = MyBase.Columns("X802_S84SvalAmm")
            Me.dcX802_S85AltriCosti = MyBase.Columns("X802_S85AltriCosti")
            Me.dcX802_S86CostiTot = MyBase.Columns("X802_S86CostiTot")
            Me.dcX802_S88RicaviDest = MyBase.Columns("X802_S88RicaviDest")
            Me.dcX802_S89CostiDest = MyBase.Columns("X802_S89CostiDest")
            Me.dcX802_S91AltriRicDest = MyBase.Columns("X802_S91AltriRicDest")
            Me.dcX802_S92CostiDistrib = MyBase.Columns("X802_S92CostiDistrib")
            Me.dcX802_S93CostiAmm = MyBase.Columns("X802_S93CostiAmm")
            Me.dcX802_S94AltriCostiOp = MyBase.Columns("X802_S94AltriCostiOp")
            Me.dcX802_S97ImmImmat = MyBase.Columns("X802_S97ImmImmat")
            Me.dcX802_S98_c1FdoAmmort = MyBase.Columns("X802_S98_c1FdoAmmort")
            Me.dcX802_S98_c2ImmMat = MyBase.Columns("X802_S98_c2ImmMat")
            Me.dcX802_S99ImmFin = MyBase.Columns("X802_S99ImmFin")
            Me.dcX802_S100Rimanenze = MyBase.Columns("X802_S100Rimanenze")
            Me.dcX802_S101CrClienti = MyBase.Columns("X802_S101CrClienti")
            Me.dcX802_S102AltriCred = MyBase.Columns("X802_S102AltriCred")
            Me.dcX802_S103AttFinNoImm = MyBase.Columns("X802_S103AttFinNoImm")
            Me.dcX802_S104DispLiq = MyBase.Columns("X802_S104DispLiq")
            Me.dcX802_S105RatRiscAtt = MyBase.Columns("X802_S105RatRiscAtt")
            Me.dcX802_S107PN = MyBase.Columns("X802_S107PN")
            Me.dcX802_S108FdoRisc = MyBase.Columns("X802_S108FdoRisc")
            Me.dcX802_S109TFR = MyBase.Columns("X802_S109TFR")
            Me.dcX802_S110DebEntro12 = MyBase.Columns("X802_S110DebEntro12")
            Me.dcX802_S111DebOltre12 = MyBase.Columns("X802_S111DebOltre12")
            Me.dcX802_S112DebFor = MyBase.Columns("X802_S112DebFor")
            Me.dcX802_S113AltriDeb = MyBase.Columns("X802_S113AltriDeb")
            Me.dcX802_S114RatRiscPass = MyBase.Columns("X802_S114RatRiscPass")
            Me.dcX802_S116Ric = MyBase.Columns("X802_S116Ric")
            Me.dcX802_S117_c1CostiDip = MyBase.Columns("X802_S117_c1CostiDip")
            Me.dcX802_S117_c2Costi = MyBase.Columns("X802_S117_c2Costi")
            Me.dcX802_S118_c2Minusv = MyBase.Columns("X802_S118_c2Minusv")
            Me.dcX802_S119_c2Minusv = MyBase.Columns("X802_S119_c2Minusv")
            Me.dcX802_S119_c4Minusv = MyBase.Columns("X802_S119_c4Minusv")
            Me.dcX802_S119_c5Dividendi = MyBase.Columns("X802_S119_c5Dividendi")
            Me.dcX802_TraVariazione = MyBase.Columns("X802_TraVariazione")
            Me.dcX802_S120VarCritVal = MyBase.Columns("X802_S120VarCritVal")
            Me.dcX802_TotaleErog = MyBase.Columns("X802_TotaleErog")
            Me.dcX802_ErogLibLettA = MyBase.Columns("X802_ErogLibLettA")
            Me.dcX802_ErogLibLettB = MyBase.Columns("X802_ErogLibLettB")
            Me.dcX802_ErogLibLettD = MyBase.Columns("X802_ErogLibLettD")
            Me.dcX802_ErogLibLettG = MyBase.Columns("X802_ErogLibLettG")
            Me.dcX802_ErogLibLettH = MyBase.Columns("X802_ErogLibLettH")
            Me.dcX802_ErogLibLettO = MyBase.Columns("X802_ErogLibLettO")
            Me.dcX802_ErogLibLettO_ter = MyBase.Columns("X802_ErogLibLettO_ter")
            Me.dcX802_ErogLibLettDed = MyBase.Columns("X802_ErogLibLettDed")
            Me.dcX802_Ricavi = MyBase.Columns("X802_Ricavi")
            Me.dcX802_RicaviLettF = MyBase.Columns("X802_RicaviLettF")
            Me.dcX802_AltriProvRic = MyBase.Columns("X802_AltriProvRic")
            Me.dcX802_IncrLavInt = MyBase.Columns("X802_IncrLavInt")
            Me.dcX802_AltriCompPosImp = MyBase.Columns("X802_AltriCompPosImp")
            Me.dcX802_Filler10 = MyBase.Columns("X802_Filler10")
            Me.dcX802_Filler11 = MyBase.Columns("X802_Filler11")
            Me.dcX802_EsIniOpere = MyBase.Columns("X802_EsIniOpere")
            Me.dcX802_Filler12 = MyBase.Columns("X802_Filler12")
            Me.dcX802_RimFinOpere = MyBase.Columns("X802_RimFinOpere")
            Me.dcX802_RicAggioFisso = MyBase.Columns("X802_RicAggioFisso")
            Me.dcX802_EsIniAggFisso = MyBase.Columns("X802_EsIniAggFisso")
            Me.dcX802_RimFinAggFisso = MyBase.Columns("X802_RimFinAggFisso")
            Me.dcX802_CostiAggFisso = MyBase.Columns("X802_CostiAggFisso")
            Me.dcX802_BeniDistrAggio = MyBase.Columns("X802_BeniDistrAggio")
            Me.dcX802_EsIniMerci_Tot = MyBase.Columns("X802_EsIniMerci_Tot")
            Me.dcX802_RimFinMerci_Tot = MyBase.Columns("X802_RimFinMerci_Tot")
            Me.dcX802_CostiMatPrime = MyBase.Columns("X802_CostiMatPrime")
            Me.dcX802_CostiProdServ = MyBase.Columns("X802_CostiProdServ")
            Me.dcX802_Filler13 = MyBase.Columns("X802_Filler13")
            Me.dcX802_ContrAmmSoci = MyBase.Columns("X802_ContrAmmSoci")
            Me.dcX802_AltriCostiServ = MyBase.Columns("X802_AltriCostiServ")
            Me.dcX802_LeasingBeniMob = MyBase.Columns("X802_LeasingBeniMob")
            Me.dcX802_GodBMobNoFin = MyBase.Columns("X802_GodBMobNoFin")
            Me.dcX802_CanoniB_Strum = MyBase.Columns("X802_CanoniB_Strum")
            Me.dcX802_Filler14 = MyBase.Columns("X802_Filler14")
            Me.dcX802_AltriCostiGodBeni = MyBase.Columns("X802_AltriCostiGodBeni")
            Me.dcX802_AltreSpProfEst = MyBase.Columns("X802_AltreSpProfEst")
            Me.dcX802_Filler15 = MyBase.Columns("X802_Filler15")
            Me.dcX802_AltreSpCoCoCo = MyBase.Columns("X802_AltreSpCoCoCo")
            Me.dcX802_AltreSpLavDip = MyBase.Columns("X802_AltreSpLavDip")
            Me.dcX802_AmmBeniStrum = MyBase.Columns("X802_AmmBeniStrum")
            Me.dcX802_SpBeni516Euro = MyBase.Columns("X802_SpBeni516Euro")
            Me.dcX802_AltreQuoteAmm = MyBase.Columns("X802_AltreQuoteAmm")
            Me.dcX802_Accantonamenti = MyBase.Columns("X802_Accantonamenti")
            Me.dcX802_Filler16 = MyBase.Columns("X802_Filler16")
            Me.dcX802_AssSoloLavoro = MyBase.Columns("X802_AssSoloLavoro")
            Me.dcX802_Trasferimenti = MyBase.Columns("X802_Trasferimenti")
            Me.dcX802_MinusvalenzeF23 = MyBase.Columns("X802_MinusvalenzeF23")
            Me.dcX802_AccTFRFondi = MyBase.Columns("X802_AccTFRFondi")
            Me.dcX802_ImpIndirEsCorr = MyBase.Columns("X802_ImpIndirEsCorr")
            Me.dcX802_ErogLibDaContab = MyBase.Columns("X802_ErogLibDaContab")
            Me.dcX802_CostiEsCorr = MyBase.Columns("X802_CostiEsCorr")
            Me.dcX802_AltriCompNeg = MyBase.Columns("X802_AltriCompNeg")
            Me.dcX802_Ind_RicAltro = MyBase.Columns("X802_Ind_RicAltro")
            Me.dcX802_Ind_RicRemTit = MyBase.Columns("X802_Ind_RicRemTit")
            Me.dcX802_AltroGestFin = MyBase.Columns("X802_AltroGestFin")
            Me.dcX802_Filler17 = MyBase.Columns("X802_Filler17")
            Me.dcX802_Filler18 = MyBase.Columns("X802_Filler18")
            Me.dcX802_AltriIntOneriFin = MyBase.Columns("X802_AltriIntOneriFin")
            Me.dcX802_Filler19 = MyBase.Columns("X802_Filler19")
            Me.dcX802_BeniLocFin = MyBase.Columns("X802_BeniLocFin")
            Me.dcX802_AltriBeniStrum = MyBase.Columns("X802_AltriBeniStrum")
            Me.dcX802_EsenteIva = MyBase.Columns("X802_EsenteIva")
            Me.dcX802_VolAff = MyBase.Columns("X802_VolAff")
            Me.dcX802_F32_StudiB = MyBase.Columns("X802_F32_StudiB")
            Me.dcX802_AltreOp = MyBase.Columns("X802_AltreOp")
            Me.dcX802_Iva = MyBase.Columns("X802_Iva")
            Me.dcX802_SplitPayment = MyBase.Columns("X802_SplitPayment")
            Me.dcX802_IvaDiCuiAnniPrec = MyBase.Columns("X802_IvaDiCuiAnniPrec")
            Me.dcX802_IvaDiCuiAnnoCorr = MyBase.Columns("X802_IvaDiCuiAnnoCorr")
            Me.dcX802_IvaIntrattenimento = MyBase.Columns("X802_IvaIntrattenimento")
            Me.dcX802_F35_StudiC = MyBase.Columns("X802_F35_StudiC")
            Me.dcX802_AltraIva = MyBase.Columns("X802_AltraIva")
            Me.dcX802_Filler20 = MyBase.Columns("X802_Filler20")
            Me.dcX802_Filler21 = MyBase.Columns("X802_Filler21")
            Me.dcX802_EsenteDoc = MyBase.Columns("X802_EsenteDoc")
            Me.dcX802_EsenteNaviInt = MyBase.Columns("X802_EsenteNaviInt")
            Me.dcX802_EsenteNaviIntPlus = MyBase.Columns("X802_EsenteNaviIntPlus")
            Me.dcX802_RicEnoturismo_SP = MyBase.Columns("X802_RicEnoturismo_SP")
            Me.dcX802_VarDimVal79 = MyBase.Columns("X802_VarDimVal79")
            Me.dcX802_VarDimVal80 = MyBase.Columns("X802_VarDimVal80")
            Me.dcX802_RicVendPrest = MyBase.Columns("X802_RicVendPrest")
            Me.dcX802_AltriRicProv = MyBase.Columns("X802_AltriRicProv")
            Me.dcX802_VarDimVal75 = MyBase.Columns("X802_VarDimVal75")
            Me.dcX802_VarDimVal76 = MyBase.Columns("X802_VarDimVal76")
            Me.dcX802_VarDimVal81 = MyBase.Columns("X802_VarDimVal81")
            Me.dcX802_Filler22 = MyBase.Columns("X802_Filler22")
            Me.dcX802_Filler23 = MyBase.Columns("X802_Filler23")
            Me.dcX802_FlagCassa = MyBase.Columns("X802_FlagCassa")
            Me.dcX802_CompPosZ901 = MyBase.Columns("X802_CompPosZ901")
            Me.dcX802_CompPosZ902 = MyBase.Columns("X802_CompPosZ902")
            Me.dcX802_CompPosZ903 = MyBase.Columns("X802_CompPosZ903")
            Me.dcX802_CompPosZ904 = MyBase.Columns("X802_CompPosZ904")
            Me.dcX802_VarAumVal67 = MyBase.Columns("X802_VarAumVal67")
            Me.dcX802_VarAumVal69 = MyBase.Columns("X802_VarAumVal69")
            Me.dcX802_VarDimVal86 = MyBase.Columns("X802_VarDimVal86")
            Me.dcX802_VarDimVal89 = MyBase.Columns("X802_VarDimVal89")
            Me.dcX802_VarAumVal41 = MyBase.Columns("X802_VarAumVal41")
            Me.dcX802_VarAumVal51 = MyBase.Columns("X802_VarAumVal51")
            Me.dcX802_VarAumVal70 = MyBase.Columns("X802_VarAumVal70")
            Me.dcX802_VarAumVal71 = MyBase.Columns("X802_VarAumVal71")
            Me.dcX802_VarDimVal51 = MyBase.Columns("X802_VarDimVal51")
            Me.dcX802_VarDimVal91 = MyBase.Columns("X802_VarDimVal91")
            Me.dcX802_VarDimVal92 = MyBase.Columns("X802_VarDimVal92")
            Me.dcX802_VarDimVal93 = MyBase.Columns("X802_VarDimVal93")
            Me.dcX802_VarDimVal94 = MyBase.Columns("X802_VarDimVal94")
            Me.dcX802_VarDimVal97 = MyBase.Columns("X802_VarDimVal97")
        End Sub
        
    End Class
    
End Class

' ---- dsTmpTraSP.5.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X802RFDataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property X802_DB7502024TCOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DB7502024TCO
            End Get
        End Property
        
        Public ReadOnly Property X802_FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_FLAG
            End Get
        End Property
        
        Public ReadOnly Property X802_ChiaveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Chiave
            End Get
        End Property
        
        Public ReadOnly Property X802_CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CodFis
            End Get
        End Property
        
        Public ReadOnly Property X802_SubInsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SubIns
            End Get
        End Property
        
        Public ReadOnly Property X802_IniPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_IniPer
            End Get
        End Property
        
        Public ReadOnly Property X802_FinPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_FinPer
            End Get
        End Property
        
        Public ReadOnly Property X802_SimulazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Simulazione
            End Get
        End Property
        
        Public ReadOnly Property X802_TipoDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_TipoDich
            End Get
        End Property
        
        Public ReadOnly Property X802_RipCodifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RipCodif
            End Get
        End Property
        
        Public ReadOnly Property X802_F1DesAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_F1DesAt
            End Get
        End Property
        
        Public ReadOnly Property X802_F1CodifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_F1Codif
            End Get
        End Property
        
        Public ReadOnly Property X802_TraStudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_TraStudi
            End Get
        End Property
        
        Public ReadOnly Property X802_CausaEsclStudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CausaEsclStudi
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAttFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAttF
            End Get
        End Property
        
        Public ReadOnly Property X802_CodComColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CodCom
            End Get
        End Property
        
        Public ReadOnly Property X802_ComAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ComAt
            End Get
        End Property
        
        Public ReadOnly Property X802_ProAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ProAt
            End Get
        End Property
        
        Public ReadOnly Property X802_IndAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_IndAt
            End Get
        End Property
        
        Public ReadOnly Property X802_CapAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CapAt
            End Get
        End Property
        
        Public ReadOnly Property X802_BarArtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_BarArt
            End Get
        End Property
        
        Public ReadOnly Property X802_RitPrecC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RitPrecC1
            End Get
        End Property
        
        Public ReadOnly Property X802_RitProvC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RitProvC1
            End Get
        End Property
        
        Public ReadOnly Property X802_RitAttC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RitAttC1
            End Get
        End Property
        
        Public ReadOnly Property X802_RitBonificiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RitBonifici
            End Get
        End Property
        
        Public ReadOnly Property X802_AV_CreFondC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AV_CreFondC1
            End Get
        End Property
        
        Public ReadOnly Property X802_AV_CreAltriC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AV_CreAltriC1
            End Get
        End Property
        
        Public ReadOnly Property X802_F4F5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_F4F5
            End Get
        End Property
        
        Public ReadOnly Property X802_RedDetAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RedDetAltro
            End Get
        End Property
        
        Public ReadOnly Property X802_CorrIVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CorrIVA
            End Get
        End Property
        
        Public ReadOnly Property X802_SpeImmobiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpeImmobili
            End Get
        End Property
        
        Public ReadOnly Property X802_RicAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RicAltro
            End Get
        End Property
        
        Public ReadOnly Property X802_Rim92_92b_93_94Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Rim92_92b_93_94
            End Get
        End Property
        
        Public ReadOnly Property X802_AltriIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltriInt
            End Get
        End Property
        
        Public ReadOnly Property X802_TotOnPasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_TotOnPas
            End Get
        End Property
        
        Public ReadOnly Property X802_TotRicCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_TotRicComp
            End Get
        End Property
        
        Public ReadOnly Property X802_TotRicNoTasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_TotRicNoTas
            End Get
        End Property
        
        Public ReadOnly Property X802_ImpIndedTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ImpIndedTOT
            End Get
        End Property
        
        Public ReadOnly Property X802_OneriAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_OneriAltro
            End Get
        End Property
        
        Public ReadOnly Property X802_OneriIndedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_OneriInded
            End Get
        End Property
        
        Public ReadOnly Property X802_SpeseArt164Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpeseArt164
            End Get
        End Property
        
        Public ReadOnly Property X802_AltreMinusvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltreMinusv
            End Get
        End Property
        
        Public ReadOnly Property X802_MinusvNegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_MinusvNeg
            End Get
        End Property
        
        Public ReadOnly Property X802_MinusvEsentiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_MinusvEsenti
            End Get
        End Property
        
        Public ReadOnly Property X802_AmmNoDedBeniMatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AmmNoDedBeniMat
            End Get
        End Property
        
        Public ReadOnly Property X802_BeniInf516EuroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_BeniInf516Euro
            End Get
        End Property
        
        Public ReadOnly Property X802_AmmNoDedBeniNoMatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AmmNoDedBeniNoMat
            End Get
        End Property
        
        Public ReadOnly Property X802_AmmNoDed104Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AmmNoDed104
            End Get
        End Property
        
        Public ReadOnly Property X802_AltriAmmoIndedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltriAmmoInded
            End Get
        End Property
        
        Public ReadOnly Property X802_CostiIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CostiInd
            End Get
        End Property
        
        Public ReadOnly Property X802_AltreSpeseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltreSpese
            End Get
        End Property
        
        Public ReadOnly Property X802_AltreSpSostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltreSpSost
            End Get
        End Property
        
        Public ReadOnly Property X802_SpeRappIndedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpeRappInded
            End Get
        End Property
        
        Public ReadOnly Property X802_SpeRappDed100Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpeRappDed100
            End Get
        End Property
        
        Public ReadOnly Property X802_SpeDedParzialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpeDedParziale
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler01
            End Get
        End Property
        
        Public ReadOnly Property X802_SpeAlbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpeAlb
            End Get
        End Property
        
        Public ReadOnly Property X802_Art105_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Art105_c1
            End Get
        End Property
        
        Public ReadOnly Property X802_AltriAccSvalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltriAccSval
            End Get
        End Property
        
        Public ReadOnly Property X802_SpEccQuotaDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpEccQuotaDed
            End Get
        End Property
        
        Public ReadOnly Property X802_DiffCambiAumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DiffCambiAum
            End Get
        End Property
        
        Public ReadOnly Property X802_P_RimanenzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_P_Rimanenza
            End Get
        End Property
        
        Public ReadOnly Property X802_P_OpereColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_P_Opere
            End Get
        End Property
        
        Public ReadOnly Property X802_P_SedeManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_P_SedeMan
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDivAumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDivAum
            End Get
        End Property
        
        Public ReadOnly Property X802_QuoLeaseBk_03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_QuoLeaseBk_03
            End Get
        End Property
        
        Public ReadOnly Property X802_QuoPlusvCessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_QuoPlusvCess
            End Get
        End Property
        
        Public ReadOnly Property X802_AltriEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltriEsPrec
            End Get
        End Property
        
        Public ReadOnly Property X802_SpeTrasfContabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpeTrasfContab
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal01
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal03
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal04
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal05
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal06
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal07
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal08
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal10
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal11
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal13
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal14
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal15
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal16
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal17
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal18
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal24
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal25Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal25
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal29
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal30
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal31Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal31
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal32Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal32
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal33Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal33
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal34Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal34
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal35Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal35
            End Get
        End Property
        
        Public ReadOnly Property X802_TraVal39Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_TraVal39
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal39Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal39
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal42Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal42
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal43Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal43
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal44Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal44
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler02
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal56Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal56
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal57Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal57
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal58Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal58
            End Get
        End Property
        
        Public ReadOnly Property X802_VarAumVal59Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarAumVal59
            End Get
        End Property
        
        Public ReadOnly Property X802_UtiParColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_UtiPar
            End Get
        End Property
        
        Public ReadOnly Property X802_ProvImmNoStrumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ProvImmNoStrum
            End Get
        End Property
        
        Public ReadOnly Property X802_Util95c6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Util95c6
            End Get
        End Property
        
        Public ReadOnly Property X802_AltreSpeseDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_AltreSpeseDim
            End Get
        End Property
        
        Public ReadOnly Property X802_ProvNoCompAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ProvNoCompAltro
            End Get
        End Property
        
        Public ReadOnly Property X802_DiffCambiDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DiffCambiDim
            End Get
        End Property
        
        Public ReadOnly Property X802_PlusvPartEs_DivSuccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PlusvPartEs_DivSucc
            End Get
        End Property
        
        Public ReadOnly Property X802_PlusvPartEs_BlackLisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PlusvPartEs_BlackLis
            End Get
        End Property
        
        Public ReadOnly Property X802_DivIncassatiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DivIncassati
            End Get
        End Property
        
        Public ReadOnly Property X802_DivEsclusi_DivSuccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DivEsclusi_DivSucc
            End Get
        End Property
        
        Public ReadOnly Property X802_DivInc_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DivInc_BlackList
            End Get
        End Property
        
        Public ReadOnly Property X802_DivEscl_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DivEscl_BlackList
            End Get
        End Property
        
        Public ReadOnly Property X802_BonusCapEsenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_BonusCapEsente
            End Get
        End Property
        
        Public ReadOnly Property X802_PatentBox_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PatentBox_c2
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler03
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler04
            End Get
        End Property
        
        Public ReadOnly Property X802_EsNaviPescaC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_EsNaviPescaC5
            End Get
        End Property
        
        Public ReadOnly Property X802_RimanenzaSC_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RimanenzaSC_SP
            End Get
        End Property
        
        Public ReadOnly Property X802_CompNegSC_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CompNegSC_SP
            End Get
        End Property
        
        Public ReadOnly Property X802_RimanOp_SP_ENCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RimanOp_SP_ENC
            End Get
        End Property
        
        Public ReadOnly Property X802_C08C1093Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_C08C1093
            End Get
        End Property
        
        Public ReadOnly Property X802_C08C1094Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_C08C1094
            End Get
        End Property
        
        Public ReadOnly Property X802_RicAgriturismo_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RicAgriturismo_SP
            End Get
        End Property
        
        Public ReadOnly Property X802_BILANCI_Ric85Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_BILANCI_Ric85
            End Get
        End Property
        
        Public ReadOnly Property X802_ImuVersataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ImuVersata
            End Get
        End Property
        
        Public ReadOnly Property X802_DedForfAutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DedForfAut
            End Get
        End Property
        
        Public ReadOnly Property X802_DedAutoRegioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_DedAutoRegione
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDivSucc99Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDivSucc99
            End Get
        End Property
        
        Public ReadOnly Property X802_ImpIndirEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ImpIndirEsPrec
            End Get
        End Property
        
        Public ReadOnly Property X802_CostiEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CostiEsPrec
            End Get
        End Property
        
        Public ReadOnly Property X802_QuoLeaseBk_04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_QuoLeaseBk_04
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal01
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal02
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal03
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal04
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal05
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal12
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal14
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal15
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal16
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal17
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler05
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal24
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal30
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal31Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal31
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal32Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal32
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal33Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal33
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal34Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal34
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal40Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal40
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal42Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal42
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal50Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal50
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler06
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal52Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal52
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal55Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal55
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal56Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal56
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal57Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal57
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal58Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal58
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal59Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal59
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal60Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal60
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal61Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal61
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal62Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal62
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal63Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal63
            End Get
        End Property
        
        Public ReadOnly Property X802_VarDimVal64Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_VarDimVal64
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler24
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler26Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler26
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler07
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler08
            End Get
        End Property
        
        Public ReadOnly Property X802_Filler09Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_Filler09
            End Get
        End Property
        
        Public ReadOnly Property X802_ReddPart_TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ReddPart_TOT
            End Get
        End Property
        
        Public ReadOnly Property X802_PerdPart_TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PerdPart_TOT
            End Get
        End Property
        
        Public ReadOnly Property X802_ProvEse_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_ProvEse_c1
            End Get
        End Property
        
        Public ReadOnly Property X802_S24_c1NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S24_c1Num
            End Get
        End Property
        
        Public ReadOnly Property X802_S24_c2ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S24_c2Imp
            End Get
        End Property
        
        Public ReadOnly Property X802_S24_c3NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S24_c3Num
            End Get
        End Property
        
        Public ReadOnly Property X802_S24_c4ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S24_c4Imp
            End Get
        End Property
        
        Public ReadOnly Property X802_S25_c1NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S25_c1Num
            End Get
        End Property
        
        Public ReadOnly Property X802_S25_c2ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S25_c2Imp
            End Get
        End Property
        
        Public ReadOnly Property X802_S25_c3NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S25_c3Num
            End Get
        End Property
        
        Public ReadOnly Property X802_S25_c4ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S25_c4Imp
            End Get
        End Property
        
        Public ReadOnly Property X802_SpNewCostEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpNewCostEsPrec
            End Get
        End Property
        
        Public ReadOnly Property X802_SpNewCostEsCorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_SpNewCostEsCorr
            End Get
        End Property
        
        Public ReadOnly Property X802_S42_c4PossDocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S42_c4PossDoc
            End Get
        End Property
        
        Public ReadOnly Property X802_S42_c5CompPosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S42_c5CompPos
            End Get
        End Property
        
        Public ReadOnly Property X802_S42_c6CompNegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S42_c6CompNeg
            End Get
        End Property
        
        Public ReadOnly Property X802_RipSvalEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_RipSvalEsPrec
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_AmmCompC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_AmmCompC1
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_SvalC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_SvalC1
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_RivCreC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_RivCreC1
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_RisFinC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_RisFinC1
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_ValoreC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_ValoreC1
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_AmmCompC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_AmmCompC2
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_SvalC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_SvalC2
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_RisFinC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_RisFinC2
            End Get
        End Property
        
        Public ReadOnly Property X802_CR_ValoreC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_CR_ValoreC2
            End Get
        End Property
        
        Public ReadOnly Property X802_PerditaCrediti_BilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PerditaCrediti_Bil
            End Get
        End Property
        
        Public ReadOnly Property X802_UtilFondo_BilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_UtilFondo_Bil
            End Get
        End Property
        
        Public ReadOnly Property X802_PerdNoRil_BilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PerdNoRil_Bil
            End Get
        End Property
        
        Public ReadOnly Property X802_PerditaCrediti_FisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PerditaCrediti_Fis
            End Get
        End Property
        
        Public ReadOnly Property X802_PerdNoRil_FisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_PerdNoRil_Fis
            End Get
        End Property
        
        Public ReadOnly Property X802_S54_c1ImmobiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S54_c1Immobili
            End Get
        End Property
        
        Public ReadOnly Property X802_S54_c2ImmobiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S54_c2Immobili
            End Get
        End Property
        
        Public ReadOnly Property X802_S55_c1AttiImmatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S55_c1AttiImmat
            End Get
        End Property
        
        Public ReadOnly Property X802_S55_c2AttiImmatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S55_c2AttiImmat
            End Get
        End Property
        
        Public ReadOnly Property X802_S56_c1AltreAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S56_c1AltreAtt
            End Get
        End Property
        
        Public ReadOnly Property X802_S56_c2AltreAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S56_c2AltreAtt
            End Get
        End Property
        
        Public ReadOnly Property X802_S57_c1PartecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S57_c1Partec
            End Get
        End Property
        
        Public ReadOnly Property X802_S57_c2PartecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S57_c2Partec
            End Get
        End Property
        
        Public ReadOnly Property X802_S58_c1AltreAttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S58_c1AltreAttFin
            End Get
        End Property
        
        Public ReadOnly Property X802_S58_c2AltreAttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S58_c2AltreAttFin
            End Get
        End Property
        
        Public ReadOnly Property X802_S59_c1ImpDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S59_c1ImpDiff
            End Get
        End Property
        
        Public ReadOnly Property X802_S59_c2ImpDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S59_c2ImpDiff
            End Get
        End Property
        
        Public ReadOnly Property X802_S60_c1InvImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S60_c1InvImm
            End Get
        End Property
        
        Public ReadOnly Property X802_S60_c2InvImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S60_c2InvImm
            End Get
        End Property
        
        Public ReadOnly Property X802_S61_c1RimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S61_c1Rim
            End Get
        End Property
        
        Public ReadOnly Property X802_S61_c2RimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S61_c2Rim
            End Get
        End Property
        
        Public ReadOnly Property X802_S62_c1CreditiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S62_c1Crediti
            End Get
        End Property
        
        Public ReadOnly Property X802_S62_c2CreditiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S62_c2Crediti
            End Get
        End Property
        
        Public ReadOnly Property X802_S63_c1AttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S63_c1AttFin
            End Get
        End Property
        
        Public ReadOnly Property X802_S63_c2AttFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S63_c2AttFin
            End Get
        End Property
        
        Public ReadOnly Property X802_S64_c1FondiLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S64_c1FondiLiq
            End Get
        End Property
        
        Public ReadOnly Property X802_S64_c2FondiLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S64_c2FondiLiq
            End Get
        End Property
        
        Public ReadOnly Property X802_S65_c1LavCorsoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S65_c1LavCorso
            End Get
        End Property
        
        Public ReadOnly Property X802_S65_c2LavCorsoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S65_c2LavCorso
            End Get
        End Property
        
        Public ReadOnly Property X802_S66_c1CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S66_c1CapSociale
            End Get
        End Property
        
        Public ReadOnly Property X802_S66_c2CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S66_c2CapSociale
            End Get
        End Property
        
        Public ReadOnly Property X802_S66_c3CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S66_c3CapSociale
            End Get
        End Property
        
        Public ReadOnly Property X802_S66_c4CapSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S66_c4CapSociale
            End Get
        End Property
        
        Public ReadOnly Property X802_S67_c1RiserveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S67_c1Riserve
            End Get
        End Property
        
        Public ReadOnly Property X802_S67_c2RiserveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S67_c2Riserve
            End Get
        End Property
        
        Public ReadOnly Property X802_S68_c1UtiliEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S68_c1UtiliEsPrec
            End Get
        End Property
        
        Public ReadOnly Property X802_S68_c2UtiliEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S68_c2UtiliEsPrec
            End Get
        End Property
        
        Public ReadOnly Property X802_S69_c1UtiliEsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S69_c1UtiliEs
            End Get
        End Property
        
        Public ReadOnly Property X802_S69_c2UtiliEsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S69_c2UtiliEs
            End Get
        End Property
        
        Public ReadOnly Property X802_S70_c1FinObbligColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S70_c1FinObblig
            End Get
        End Property
        
        Public ReadOnly Property X802_S70_c2FinObbligColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX802_S70_c2FinObblig
            End Get
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.6.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X802RFRow
        Inherits System.Data.DataRow
        
        Private dtX802RF As X802RFDataTable
        
        Public Property X802_FinPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_FinPerColumn),Date)
                Catch e As System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX802RF.X802_FinPerColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_FinPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Simulazione() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_SimulazioneColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX802RF.X802_SimulazioneColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_SimulazioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_TipoDich() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_TipoDichColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_TipoDichColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_TipoDichColumn) = Left(value,1)
                End If
            End Set
        End Property
        
        Public Property X802_RipCodif() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RipCodifColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX802RF.X802_RipCodifColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RipCodifColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_F1DesAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_F1DesAtColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_F1DesAtColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_F1DesAtColumn) = Left(value,46)
                End If
            End Set
        End Property
        
        Public Property X802_F1Codif() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_F1CodifColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_F1CodifColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_F1CodifColumn) = Left(value,6)
                End If
            End Set
        End Property
        
        Public Property X802_TraStudi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_TraStudiColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX802RF.X802_TraStudiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_TraStudiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CausaEsclStudi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CausaEsclStudiColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CausaEsclStudiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CausaEsclStudiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarAttF() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarAttFColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX802RF.X802_VarAttFColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAttFColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CodCom() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CodComColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_CodComColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CodComColumn) = Left(value,4)
                End If
            End Set
        End Property
        
        Public Property X802_ComAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ComAtColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_ComAtColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ComAtColumn) = Left(value,28)
                End If
            End Set
        End Property
        
        Public Property X802_ProAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ProAtColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_ProAtColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ProAtColumn) = Left(value,2)
                End If
            End Set
        End Property
        
        Public Property X802_IndAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_IndAtColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_IndAtColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_IndAtColumn) = Left(value,30)
                End If
            End Set
        End Property
        
        Public Property X802_CapAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CapAtColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_CapAtColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CapAtColumn) = Left(value,5)
                End If
            End Set
        End Property
        
        Public Property X802_BarArt() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_BarArtColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX802RF.X802_BarArtColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_BarArtColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_RitPrecC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RitPrecC1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RitPrecC1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RitPrecC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_RitProvC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RitProvC1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RitProvC1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RitProvC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_RitAttC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RitAttC1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RitAttC1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RitAttC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_RitBonifici() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RitBonificiColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RitBonificiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RitBonificiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AV_CreFondC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AV_CreFondC1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AV_CreFondC1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AV_CreFondC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_AV_CreAltriC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AV_CreAltriC1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AV_CreAltriC1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AV_CreAltriC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_F4F5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_F4F5Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_F4F5Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_F4F5Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_RedDetAltro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RedDetAltroColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RedDetAltroColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RedDetAltroColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CorrIVA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CorrIVAColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CorrIVAColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CorrIVAColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_SpeImmobili() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_SpeImmobiliColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_SpeImmobiliColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_SpeImmobiliColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_RicAltro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RicAltroColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RicAltroColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RicAltroColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Rim92_92b_93_94() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Rim92_92b_93_94Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Rim92_92b_93_94Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Rim92_92b_93_94Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriInt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriIntColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltriIntColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriIntColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_TotOnPas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_TotOnPasColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_TotOnPasColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_TotOnPasColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_TotRicComp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_TotRicCompColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_TotRicCompColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_TotRicCompColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_TotRicNoTas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_TotRicNoTasColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_TotRicNoTasColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_TotRicNoTasColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ImpIndedTOT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ImpIndedTOTColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_ImpIndedTOTColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ImpIndedTOTColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_OneriAltro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_OneriAltroColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_OneriAltroColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_OneriAltroColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_OneriInded() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_OneriIndedColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_OneriIndedColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_OneriIndedColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.7.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X802RFRow
        Inherits Global.System.Data.DataRow
        
        Public Property X802_PlusvPartEs_DivSucc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_PlusvPartEs_DivSuccColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_PlusvPartEs_DivSuccColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_PlusvPartEs_DivSuccColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_PlusvPartEs_BlackLis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_PlusvPartEs_BlackLisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_PlusvPartEs_BlackLisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_PlusvPartEs_BlackLisColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_DivIncassati() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_DivIncassatiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_DivIncassatiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_DivIncassatiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_DivEsclusi_DivSucc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_DivEsclusi_DivSuccColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_DivEsclusi_DivSuccColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_DivEsclusi_DivSuccColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_DivInc_BlackList() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_DivInc_BlackListColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_DivInc_BlackListColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_DivInc_BlackListColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_DivEscl_BlackList() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_DivEscl_BlackListColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_DivEscl_BlackListColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_DivEscl_BlackListColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_BonusCapEsente() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_BonusCapEsenteColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_BonusCapEsenteColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_BonusCapEsenteColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_PatentBox_c2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_PatentBox_c2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_PatentBox_c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_PatentBox_c2Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler03() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler03Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler03Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler03Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler04Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler04Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_EsNaviPescaC5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_EsNaviPescaC5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_EsNaviPescaC5Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_EsNaviPescaC5Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_RimanenzaSC_SP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RimanenzaSC_SPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RimanenzaSC_SPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RimanenzaSC_SPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CompNegSC_SP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CompNegSC_SPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CompNegSC_SPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CompNegSC_SPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_RimanOp_SP_ENC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RimanOp_SP_ENCColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RimanOp_SP_ENCColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RimanOp_SP_ENCColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_C08C1093() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_C08C1093Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_C08C1093Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_C08C1093Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_C08C1094() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_C08C1094Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_C08C1094Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_C08C1094Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_RicAgriturismo_SP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RicAgriturismo_SPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RicAgriturismo_SPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RicAgriturismo_SPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_BILANCI_Ric85() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_BILANCI_Ric85Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_BILANCI_Ric85Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_BILANCI_Ric85Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_ImuVersata() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ImuVersataColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_ImuVersataColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ImuVersataColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_DedForfAut() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_DedForfAutColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_DedForfAutColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_DedForfAutColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_DedAutoRegione() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_DedAutoRegioneColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_DedAutoRegioneColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_DedAutoRegioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDivSucc99() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDivSucc99Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDivSucc99Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDivSucc99Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_ImpIndirEsPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ImpIndirEsPrecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_ImpIndirEsPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ImpIndirEsPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CostiEsPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CostiEsPrecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CostiEsPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CostiEsPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_QuoLeaseBk_04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_QuoLeaseBk_04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_QuoLeaseBk_04Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_QuoLeaseBk_04Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal01Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal01Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal02() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal02Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal02Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal02Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal03() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal03Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal03Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal03Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal04Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal04Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal05() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal05Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal05Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal05Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal12Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal12Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal14() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal14Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal14Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal14Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal15() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal15Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal15Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal15Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal16() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal16Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal16Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal16Column) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.8.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X802RFRow
        Inherits Global.System.Data.DataRow
        
        Public Property X802_S25_c1Num() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S25_c1NumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_S25_c1NumColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S25_c1NumColumn) = Left(value, 3)
                End If
            End Set
        End Property
        
        Public Property X802_S25_c2Imp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S25_c2ImpColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S25_c2ImpColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S25_c2ImpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S25_c3Num() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S25_c3NumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_S25_c3NumColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S25_c3NumColumn) = Left(value, 3)
                End If
            End Set
        End Property
        
        Public Property X802_S25_c4Imp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S25_c4ImpColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S25_c4ImpColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S25_c4ImpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_SpNewCostEsPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_SpNewCostEsPrecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_SpNewCostEsPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_SpNewCostEsPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_SpNewCostEsCorr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_SpNewCostEsCorrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_SpNewCostEsCorrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_SpNewCostEsCorrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S42_c4PossDoc() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S42_c4PossDocColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX802RF.X802_S42_c4PossDocColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S42_c4PossDocColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S42_c5CompPos() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S42_c5CompPosColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S42_c5CompPosColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S42_c5CompPosColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S42_c6CompNeg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S42_c6CompNegColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S42_c6CompNegColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S42_c6CompNegColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_RipSvalEsPrec() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RipSvalEsPrecColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX802RF.X802_RipSvalEsPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RipSvalEsPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_AmmCompC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_AmmCompC1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_AmmCompC1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_AmmCompC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_SvalC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_SvalC1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_SvalC1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_SvalC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_RivCreC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_RivCreC1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_RivCreC1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_RivCreC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_RisFinC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_RisFinC1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_RisFinC1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_RisFinC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_ValoreC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_ValoreC1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_ValoreC1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_ValoreC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_AmmCompC2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_AmmCompC2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_AmmCompC2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_AmmCompC2Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_SvalC2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_SvalC2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_SvalC2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_SvalC2Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_RisFinC2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_RisFinC2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_RisFinC2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_RisFinC2Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_ValoreC2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_ValoreC2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_ValoreC2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_ValoreC2Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_PerditaCrediti_Bil() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_PerditaCrediti_BilColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_PerditaCrediti_BilColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_PerditaCrediti_BilColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_UtilFondo_Bil() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_UtilFondo_BilColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_UtilFondo_BilColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_UtilFondo_BilColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_PerdNoRil_Bil() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_PerdNoRil_BilColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_PerdNoRil_BilColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_PerdNoRil_BilColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_PerditaCrediti_Fis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_PerditaCrediti_FisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_PerditaCrediti_FisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_PerditaCrediti_FisColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_PerdNoRil_Fis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_PerdNoRil_FisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_PerdNoRil_FisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_PerdNoRil_FisColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S54_c1Immobili() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S54_c1ImmobiliColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S54_c1ImmobiliColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S54_c1ImmobiliColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S54_c2Immobili() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S54_c2ImmobiliColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S54_c2ImmobiliColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S54_c2ImmobiliColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S55_c1AttiImmat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S55_c1AttiImmatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S55_c1AttiImmatColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S55_c1AttiImmatColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S55_c2AttiImmat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S55_c2AttiImmatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S55_c2AttiImmatColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S55_c2AttiImmatColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S56_c1AltreAtt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S56_c1AltreAttColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S56_c1AltreAttColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S56_c1AltreAttColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S56_c2AltreAtt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S56_c2AltreAttColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S56_c2AltreAttColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S56_c2AltreAttColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S57_c1Partec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S57_c1PartecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S57_c1PartecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S57_c1PartecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S57_c2Partec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S57_c2PartecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S57_c2PartecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S57_c2PartecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S58_c1AltreAttFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S58_c1AltreAttFinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S58_c1AltreAttFinColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S58_c1AltreAttFinColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.9.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class X802RFRow
        Inherits Global.System.Data.DataRow
        
        Public Property X802_S74_c1Fondi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S74_c1FondiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S74_c1FondiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S74_c1FondiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S74_c2Fondi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S74_c2FondiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S74_c2FondiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S74_c2FondiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S74_c3Fondi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S74_c3FondiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S74_c3FondiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S74_c3FondiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S74_c4Fondi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S74_c4FondiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S74_c4FondiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S74_c4FondiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S75_c1Debiti() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S75_c1DebitiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S75_c1DebitiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S75_c1DebitiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S75_c2Debiti() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S75_c2DebitiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S75_c2DebitiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S75_c2DebitiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S76_c1Finanz() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S76_c1FinanzColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S76_c1FinanzColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S76_c1FinanzColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S76_c2Finanz() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S76_c2FinanzColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S76_c2FinanzColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S76_c2FinanzColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S77_c1Anticipi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S77_c1AnticipiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S77_c1AnticipiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S77_c1AnticipiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S77_c2Anticipi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S77_c2AnticipiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S77_c2AnticipiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S77_c2AnticipiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S78_c1Passivita() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S78_c1PassivitaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S78_c1PassivitaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S78_c1PassivitaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S78_c2Passivita() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S78_c2PassivitaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S78_c2PassivitaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S78_c2PassivitaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S79Ricavi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S79RicaviColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S79RicaviColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S79RicaviColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S80AltriRic() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S80AltriRicColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S80AltriRicColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S80AltriRicColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S81VarRimanenze() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S81VarRimanenzeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S81VarRimanenzeColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S81VarRimanenzeColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S82MateriePrime() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S82MateriePrimeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S82MateriePrimeColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S82MateriePrimeColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S83CostiDip() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S83CostiDipColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S83CostiDipColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S83CostiDipColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S84SvalAmm() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S84SvalAmmColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S84SvalAmmColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S84SvalAmmColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S85AltriCosti() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S85AltriCostiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S85AltriCostiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S85AltriCostiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S86CostiTot() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S86CostiTotColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S86CostiTotColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S86CostiTotColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S88RicaviDest() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S88RicaviDestColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S88RicaviDestColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S88RicaviDestColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S89CostiDest() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S89CostiDestColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S89CostiDestColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S89CostiDestColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S91AltriRicDest() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S91AltriRicDestColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S91AltriRicDestColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S91AltriRicDestColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S92CostiDistrib() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S92CostiDistribColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S92CostiDistribColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S92CostiDistribColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S93CostiAmm() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S93CostiAmmColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S93CostiAmmColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S93CostiAmmColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S94AltriCostiOp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S94AltriCostiOpColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S94AltriCostiOpColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S94AltriCostiOpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S97ImmImmat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S97ImmImmatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S97ImmImmatColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S97ImmImmatColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S98_c1FdoAmmort() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S98_c1FdoAmmortColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S98_c1FdoAmmortColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S98_c1FdoAmmortColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S98_c2ImmMat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S98_c2ImmMatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S98_c2ImmMatColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S98_c2ImmMatColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S99ImmFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S99ImmFinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S99ImmFinColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S99ImmFinColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S100Rimanenze() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S100RimanenzeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S100RimanenzeColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S100RimanenzeColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S101CrClienti() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S101CrClientiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S101CrClientiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S101CrClientiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S102AltriCred() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S102AltriCredColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S102AltriCredColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S102AltriCredColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S103AttFinNoImm() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S103AttFinNoImmColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S103AttFinNoImmColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S103AttFinNoImmColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.10.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X802RFRow
        Inherits Global.System.Data.DataRow
        
        Public Property X802_S104DispLiq() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S104DispLiqColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S104DispLiqColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S104DispLiqColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S105RatRiscAtt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S105RatRiscAttColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S105RatRiscAttColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S105RatRiscAttColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S107PN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S107PNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S107PNColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S107PNColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S108FdoRisc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S108FdoRiscColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S108FdoRiscColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S108FdoRiscColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S109TFR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S109TFRColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S109TFRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S109TFRColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S110DebEntro12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S110DebEntro12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S110DebEntro12Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S110DebEntro12Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_S111DebOltre12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S111DebOltre12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S111DebOltre12Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S111DebOltre12Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_S112DebFor() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S112DebForColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S112DebForColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S112DebForColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S113AltriDeb() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S113AltriDebColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S113AltriDebColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S113AltriDebColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S114RatRiscPass() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S114RatRiscPassColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S114RatRiscPassColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S114RatRiscPassColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S116Ric() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S116RicColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S116RicColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S116RicColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S117_c1CostiDip() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S117_c1CostiDipColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S117_c1CostiDipColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S117_c1CostiDipColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S117_c2Costi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S117_c2CostiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S117_c2CostiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S117_c2CostiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S118_c2Minusv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S118_c2MinusvColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S118_c2MinusvColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S118_c2MinusvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S119_c2Minusv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S119_c2MinusvColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S119_c2MinusvColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S119_c2MinusvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S119_c4Minusv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S119_c4MinusvColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S119_c4MinusvColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S119_c4MinusvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S119_c5Dividendi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S119_c5DividendiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S119_c5DividendiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S119_c5DividendiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_TraVariazione() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_TraVariazioneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Boolean)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Boolean)) Then
                    Me(Me.dtX802RF.X802_TraVariazioneColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_TraVariazioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S120VarCritVal() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S120VarCritValColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Boolean)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Boolean)) Then
                    Me(Me.dtX802RF.X802_S120VarCritValColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S120VarCritValColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_TotaleErog() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_TotaleErogColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_TotaleErogColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_TotaleErogColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettAColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettAColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettBColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettBColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettDColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettDColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettG() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettGColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettGColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettGColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettH() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettHColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettHColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettHColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettOColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettOColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettO_ter() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettO_terColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettO_terColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettO_terColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettDedColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettDedColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Ricavi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RicaviColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_RicaviColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RicaviColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_RicaviLettF() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RicaviLettFColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_RicaviLettFColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RicaviLettFColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriProvRic() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriProvRicColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_AltriProvRicColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriProvRicColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_IncrLavInt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_IncrLavIntColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_IncrLavIntColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_IncrLavIntColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriCompPosImp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriCompPosImpColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_AltriCompPosImpColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriCompPosImpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_Filler10Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler10Column) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.11.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X802RFRow
        Inherits Global.System.Data.DataRow
        
        Public Property X802_ImpIndirEsCorr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ImpIndirEsCorrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_ImpIndirEsCorrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ImpIndirEsCorrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibDaContab() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibDaContabColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_ErogLibDaContabColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibDaContabColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CostiEsCorr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CostiEsCorrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CostiEsCorrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CostiEsCorrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriCompNeg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriCompNegColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltriCompNegColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriCompNegColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Ind_RicAltro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Ind_RicAltroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Ind_RicAltroColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Ind_RicAltroColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Ind_RicRemTit() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Ind_RicRemTitColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Ind_RicRemTitColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Ind_RicRemTitColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltroGestFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltroGestFinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltroGestFinColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltroGestFinColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler17() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler17Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler17Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler17Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler18() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler18Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler18Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler18Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriIntOneriFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriIntOneriFinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltriIntOneriFinColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriIntOneriFinColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler19() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler19Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler19Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler19Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_BeniLocFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_BeniLocFinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_BeniLocFinColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_BeniLocFinColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriBeniStrum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriBeniStrumColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltriBeniStrumColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriBeniStrumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_EsenteIva() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_EsenteIvaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(false,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX802RF.X802_EsenteIvaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_EsenteIvaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_VolAff() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VolAffColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VolAffColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VolAffColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_F32_StudiB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_F32_StudiBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_F32_StudiBColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_F32_StudiBColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltreOp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltreOpColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltreOpColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltreOpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Iva() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_IvaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_IvaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_IvaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_SplitPayment() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_SplitPaymentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_SplitPaymentColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_SplitPaymentColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_IvaDiCuiAnniPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_IvaDiCuiAnniPrecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_IvaDiCuiAnniPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_IvaDiCuiAnniPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_IvaDiCuiAnnoCorr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_IvaDiCuiAnnoCorrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_IvaDiCuiAnnoCorrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_IvaDiCuiAnnoCorrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_IvaIntrattenimento() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_IvaIntrattenimentoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_IvaIntrattenimentoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_IvaIntrattenimentoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_F35_StudiC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_F35_StudiCColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_F35_StudiCColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_F35_StudiCColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltraIva() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltraIvaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltraIvaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltraIvaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler20() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler20Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler20Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler20Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler21() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler21Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler21Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler21Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_EsenteDoc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_EsenteDocColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_EsenteDocColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_EsenteDocColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_EsenteNaviInt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_EsenteNaviIntColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_EsenteNaviIntColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_EsenteNaviIntColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_EsenteNaviIntPlus() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_EsenteNaviIntPlusColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_EsenteNaviIntPlusColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_EsenteNaviIntPlusColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_RicEnoturismo_SP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RicEnoturismo_SPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RicEnoturismo_SPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RicEnoturismo_SPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal79() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal79Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal79Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal79Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal80() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal80Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal80Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal80Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_RicVendPrest() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RicVendPrestColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RicVendPrestColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RicVendPrestColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriRicProv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriRicProvColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltriRicProvColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriRicProvColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dstmpTraSP.12.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class X803RGDataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Private dcX803_DB7502024TCO As Global.System.Data.DataColumn
        
        Private dcX803_FLAG As Global.System.Data.DataColumn
        
        Private dcX803_Chiave As Global.System.Data.DataColumn
        
        Private dcX803_CodFis As Global.System.Data.DataColumn
        
        Private dcX803_SubIns As Global.System.Data.DataColumn
        
        Private dcX803_IniPer As Global.System.Data.DataColumn
        
        Private dcX803_FinPer As Global.System.Data.DataColumn
        
        Private dcX803_Simulazione As Global.System.Data.DataColumn
        
        Private dcX803_TipoDich As Global.System.Data.DataColumn
        
        Private dcX803_RipCodif As Global.System.Data.DataColumn
        
        Private dcX803_G1DesAt As Global.System.Data.DataColumn
        
        Private dcX803_G1Codif As Global.System.Data.DataColumn
        
        Private dcX803_TraStudi As Global.System.Data.DataColumn
        
        Private dcX803_CausaEsclStudi As Global.System.Data.DataColumn
        
        Private dcX803_VarAttG As Global.System.Data.DataColumn
        
        Private dcX803_CodCom As Global.System.Data.DataColumn
        
        Private dcX803_ComAt As Global.System.Data.DataColumn
        
        Private dcX803_ProAt As Global.System.Data.DataColumn
        
        Private dcX803_IndAt As Global.System.Data.DataColumn
        
        Private dcX803_CapAt As Global.System.Data.DataColumn
        
        Private dcX803_BarArt As Global.System.Data.DataColumn
        
        Private dcX803_RitPrec As Global.System.Data.DataColumn
        
        Private dcX803_RitProv As Global.System.Data.DataColumn
        
        Private dcX803_RitAtt As Global.System.Data.DataColumn
        
        Private dcX803_RitBonifici As Global.System.Data.DataColumn
        
        Private dcX803_AV_CreFondC1 As Global.System.Data.DataColumn
        
        Private dcX803_AV_CreAltriC1 As Global.System.Data.DataColumn
        
        Private dcX803_RicArt85_c2 As Global.System.Data.DataColumn
        
        Private dcX803_RicArt85_c1094 As Global.System.Data.DataColumn
        
        Private dcX803_RicArt85_c1 As Global.System.Data.DataColumn
        
        Private dcX803_RicArt85_Agrit As Global.System.Data.DataColumn
        
        Private dcX803_RicArt85_DedForf As Global.System.Data.DataColumn
        
        Private dcX803_RicaviRinno As Global.System.Data.DataColumn
        
        Private dcX803_RicArt85_FlagDed As Global.System.Data.DataColumn
        
        Private dcX803_RicaviAggio As Global.System.Data.DataColumn
        
        Private dcX803_AltriRicavi As Global.System.Data.DataColumn
        
        Private dcX803_PlusvCessPartecip As Global.System.Data.DataColumn
        
        Private dcX803_AltriRicArt85c1 As Global.System.Data.DataColumn
        
        Private dcX803_RicAltro As Global.System.Data.DataColumn
        
        Private dcX803_PlusvRamoAz_c1 As Global.System.Data.DataColumn
        
        Private dcX803_IncrLavInterni As Global.System.Data.DataColumn
        
        Private dcX803_UtPerdLeaseBack As Global.System.Data.DataColumn
        
        Private dcX803_PlusvPartImp As Global.System.Data.DataColumn
        
        Private dcX803_AltriCompPos As Global.System.Data.DataColumn
        
        Private dcX803_VarAumVal01 As Global.System.Data.DataColumn
        
        Private dcX803_VarAumVal04 As Global.System.Data.DataColumn
        
        Private dcX803_VarAumVal06 As Global.System.Data.DataColumn
        
        Private dcX803_RedditoDaTrust As Global.System.Data.DataColumn
        
        Private dcX803_RecRetiImprese As Global.System.Data.DataColumn
        
        Private dcX803_TraPlusv As Global.System.Data.DataColumn
        
        Private dcX803_PlusvResidenzaEstero As Global.System.Data.DataColumn
        
        Private dcX803_VarAumVal12 As Global.System.Data.DataColumn
        
        Private dcX803_VarAumVal13 As Global.System.Data.DataColumn
        
        Private dcX803_VarAumVal14 As Global.System.Data.DataColumn
        
        Private dcX803_VarAumVal15 As Global.System.Data.DataColumn
        
        Private dcX803_Filler14 As Global.System.Data.DataColumn
        
        Private dcX803_Filler17 As Global.System.Data.DataColumn
        
        Private dcX803_VarAumVal21 As Global.System.Data.DataColumn
        
        Private dcX803_EsistInizialiArt92 As Global.System.Data.DataColumn
        
        Private dcX803_EsistInizialiArt93 As Global.System.Data.DataColumn
        
        Private dcX803_EsistInizialiArt94 As Global.System.Data.DataColumn
        
        Private dcX803_CostiMatPrime As Global.System.Data.DataColumn
        
        Private dcX803_CostiAggFisso As Global.System.Data.DataColumn
        
        Private dcX803_CostiAggDistr As Global.System.Data.DataColumn
        
        Private dcX803_CostiDistr As Global.System.Data.DataColumn
        
        Private dcX803_CompNoAff As Global.System.Data.DataColumn
        
        Private dcX803_CompNoAffNoAmm As Global.System.Data.DataColumn
        
        Private dcX803_FondiPrev As Global.System.Data.DataColumn
        
        Private dcX803_CostiAmmSociSP As Global.System.Data.DataColumn
        
        Private dcX803_AltreSpLavDip As Global.System.Data.DataColumn
        
        Private dcX803_SpeTrasCorr As Global.System.Data.DataColumn
        
        Private dcX803_G15DiCuiProf As Global.System.Data.DataColumn
        
        Private dcX803_Filler01 As Global.System.Data.DataColumn
        
        Private dcX803_G15CoCoCo As Global.System.Data.DataColumn
        
        Private dcX803_UtiliAssociati As Global.System.Data.DataColumn
        
        Private dcX803_QuoteAmmortamento As Global.System.Data.DataColumn
        
        Private dcX803_AmmBeniMobili As Global.System.Data.DataColumn
        
        Private dcX803_BeniNoSupEuro516 As Global.System.Data.DataColumn
        
        Private dcX803_CanoniLocFinanziaria As Global.System.Data.DataColumn
        
        Private dcX803_NumAutoMoto As Global.System.Data.DataColumn
        
        Private dcX803_DedForfAut As Global.System.Data.DataColumn
        
        Private dcX803_DedAutoRegione As Global.System.Data.DataColumn
        
        Private dcX803_CostiGodiTerzi As Global.System.Data.DataColumn
        
        Private dcX803_CanoniImmobili As Global.System.Data.DataColumn
        
        Private dcX803_BeniLocNoFin As Global.System.Data.DataColumn
        
        Private dcX803_Filler02 As Global.System.Data.DataColumn
        
        Private dcX803_MinusvOrd As Global.System.Data.DataColumn
        
        Private dcX803_MinusvCessPart As Global.System.Data.DataColumn
        
        Private dcX803_AltreSpPiuEsDed As Global.System.Data.DataColumn
        
        Private dcX803_SpeRappDed100 As Global.System.Data.DataColumn
        
        Private dcX803_SpeDedParziale As Global.System.Data.DataColumn
        
        Private dcX803_Filler03 As Global.System.Data.DataColumn
        
        Private dcX803_SpeAlb As Global.System.Data.DataColumn
        
        Private dcX803_AltreSpDedRicavi As Global.System.Data.DataColumn
        
        Private dcX803_SpManutDedEs As Global.System.Data.DataColumn
        
        Private dcX803_ManFabImmob As Global.System.Data.DataColumn
        
        Private dcX803_SpAcqServizi As Global.System.Data.DataColumn
        
        Private dcX803_AltriCostiServ As Global.System.Data.DataColumn
        
        Private dcX803_CostiGodBeniTerzi As Global.System.Data.DataColumn
        
        Private dcX803_ContributiSoloLav As Global.System.Data.DataColumn
        
        Private dcX803_RimbSpeseAmm As Global.System.Data.DataColumn
        
        Private dcX803_AmmCostiPlur As Global.System.Data.DataColumn
        
        Private dcX803_AccOneriDiv As Global.System.Data.DataColumn
        
        Private dcX803_UtiPerdCambiDed As Global.System.Data.DataColumn
        
        Private dcX803_PerdCreditiDed As Global.System.Data.DataColumn
        
        Private dcX803_RivGiornaliCanc As Global.System.Data.DataColumn
        
        Private dcX803_SpPromozionali As Global.System.Data.DataColumn
        
        Private dcX803_CompNegTrasf As Global.System.Data.DataColumn
        
        Private dcX803_MinConvProd As Global.System.Data.DataColumn
        
        Private dcX803_ImposteTasse As Global.System.Data.DataColumn
        
        Private dcX803_OneriDivGest As Global.System.Data.DataColumn
        
        Private dcX803_AltriCompNeg As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal02 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal04 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal06 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal12 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal20 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal22 As Global.System.Data.DataColumn
        
        Private dcX803_ImuDed As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal26 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal27 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal28 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal29 As Global.System.Data.DataColumn
        
        Private dcX803_Filler15 As Global.System.Data.DataColumn
        
        Private dcX803_Filler16 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal34 As Global.System.Data.DataColumn
        
        Private dcX803_Filler18 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal36 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal37 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal38 As Global.System.Data.DataColumn
        
        Private dcX803_BonusCap As Global.System.Data.DataColumn
        
        Private dcX803_PatentBox_c2 As Global.System.Data.DataColumn
        
        Private dcX803_Filler04 As Global.System.Data.DataColumn
        
        Private dcX803_Filler05 As Global.System.Data.DataColumn
        
        Private dcX803_EsNaviPescaC3 As Global.System.Data.DataColumn
        
        Private dcX803_ReddPart_TOT As Global.System.Data.DataColumn
        
        Private dcX803_PerdPart_TOT As Global.System.Data.DataColumn
        
        Private dcX803_ProvEse_c1 As Global.System.Data.DataColumn
        
        Private dcX803_InsusRimanenze As Global.System.Data.DataColumn
        
        Private dcX803_RimFinaliArt92 As Global.System.Data.DataColumn
        
        Private dcX803_RimFinaliArt93 As Global.System.Data.DataColumn
        
        Private dcX803_RimFinaliArt94 As Global.System.Data.DataColumn
        
        Private dcX803_RimFinAggi As Global.System.Data.DataColumn
        
        Private dcX803_Filler06 As Global.System.Data.DataColumn
        
        Private dcX803_S24_c1Num As Global.System.Data.DataColumn
        
        Private dcX803_S24_c2Imp As Global.System.Data.DataColumn
        
        Private dcX803_S24_c3Num As Global.System.Data.DataColumn
        
        Private dcX803_S24_c4Imp As Global.System.Data.DataColumn
        
        Private dcX803_S25_c1Num As Global.System.Data.DataColumn
        
        Private dcX803_S25_c2Imp As Global.System.Data.DataColumn
        
        Private dcX803_S25_c3Num As Global.System.Data.DataColumn
        
        Private dcX803_S25_c4Imp As Global.System.Data.DataColumn
        
        Private dcX803_SpNewCostEsPrec As Global.System.Data.DataColumn
        
        Private dcX803_SpNewCostEsCorr As Global.System.Data.DataColumn
        
        Private dcX803_S118_c2Minusv As Global.System.Data.DataColumn
        
        Private dcX803_S119_c2Minusv As Global.System.Data.DataColumn
        
        Private dcX803_S119_c4Minusv As Global.System.Data.DataColumn
        
        Private dcX803_S119_c5Dividendi As Global.System.Data.DataColumn
        
        Private dcX803_TraVariazione As Global.System.Data.DataColumn
        
        Private dcX803_S120VarCritVal As Global.System.Data.DataColumn
        
        Private dcX803_TotaleErog As Global.System.Data.DataColumn
        
        Private dcX803_ErogLibLettA As Global.System.Data.DataColumn
        
        Private dcX803_ErogLibLettB As Global.System.Data.DataColumn
        
        Private dcX803_ErogLibLettD As Global.System.Data.DataColumn
        
        Private dcX803_ErogLibLettG As Global.System.Data.DataColumn
        
        Private dcX803_ErogLibLettH As Global.System.Data.DataColumn
        
        Private dcX803_ErogLibLettO As Global.System.Data.DataColumn
        
        Private dcX803_ErogLibLettO_ter As Global.System.Data.DataColumn
        
        Private dcX803_ErogLibLettDed As Global.System.Data.DataColumn
        
        Private dcX803_Filler07 As Global.System.Data.DataColumn
        
        Private dcX803_Filler08 As Global.System.Data.DataColumn
        
        Private dcX803_EsIniOpere As Global.System.Data.DataColumn
        
        Private dcX803_EsistenzeIniAggi As Global.System.Data.DataColumn
        
        Private dcX803_EsIniMerci_Tot As Global.System.Data.DataColumn
        
        Private dcX803_Filler09 As Global.System.Data.DataColumn
        
        Private dcX803_BeniLocFin As Global.System.Data.DataColumn
        
        Private dcX803_AltriBeniStrum As Global.System.Data.DataColumn
        
        Private dcX803_EsenteIva As Global.System.Data.DataColumn
        
        Private dcX803_VolAff As Global.System.Data.DataColumn
        
        Private dcX803_F32_StudiB As Global.System.Data.DataColumn
        
        Private dcX803_AltreOp As Global.System.Data.DataColumn
        
        Private dcX803_Iva As Global.System.Data.DataColumn
        
        Private dcX803_SplitPayment As Global.System.Data.DataColumn
        
        Private dcX803_IvaDiCuiAnniPrec As Global.System.Data.DataColumn
        
        Private dcX803_IvaDiCuiAnnoCorr As Global.System.Data.DataColumn
        
        Private dcX803_IvaIntrattenimento As Global.System.Data.DataColumn
        
        Private dcX803_F35_StudiC As Global.System.Data.DataColumn
        
        Private dcX803_AltraIva As Global.System.Data.DataColumn
        
        Private dcX803_FlagCassa As Global.System.Data.DataColumn
        
        Private dcX803_FlagComp As Global.System.Data.DataColumn
        
        Private dcX803_CompPosZ901 As Global.System.Data.DataColumn
        
        Private dcX803_CompPosZ902 As Global.System.Data.DataColumn
        
        Private dcX803_CompPosZ903 As Global.System.Data.DataColumn
        
        Private dcX803_CompPosZ904 As Global.System.Data.DataColumn
        
        Private dcX803_Filler10 As Global.System.Data.DataColumn
        
        Private dcX803_RicArt85_Enotu As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal42 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal43 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal44 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal45 As Global.System.Data.DataColumn
        
        Private dcX803_EsenteDoc As Global.System.Data.DataColumn
        
        Private dcX803_EsenteNaviInt As Global.System.Data.DataColumn
        
        Private dcX803_EsenteNaviIntPlus As Global.System.Data.DataColumn
        
        Private dcX803_RicVendPrest As Global.System.Data.DataColumn
        
        Private dcX803_AltriRicProv As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal47 As Global.System.Data.DataColumn
        
        Private dcX803_Filler11 As Global.System.Data.DataColumn
        
        Private dcX803_Filler12 As Global.System.Data.DataColumn
        
        Private dcX803_Filler13 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal49 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal50 As Global.System.Data.DataColumn
        
        Private dcX803_VarDimVal51 As Global.System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("X803RG")
            Me.InitClass
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub InitVars()
            Me.dcX803_DB7502024TCO = MyBase.Columns("X803_DB7502024TCO")
            Me.dcX803_FLAG = MyBase.Columns("X803_FLAG")
            Me.dcX803_Chiave = MyBase.Columns("X803_Chiave")
            Me.dcX803_CodFis = MyBase.Columns("X803_CodFis")
            Me.dcX803_SubIns = MyBase.Columns("X803_SubIns")
            Me.dcX803_IniPer = MyBase.Columns("X803_IniPer")
            Me.dcX803_FinPer = MyBase.Columns("X803_FinPer")
            Me.dcX803_Simulazione = MyBase.Columns("X803_Simulazione")
            Me.dcX803_TipoDich = MyBase.Columns("X803_TipoDich")
            Me.dcX803_RipCodif = MyBase.Columns("X803_RipCodif")
            Me.dcX803_G1DesAt = MyBase.Columns("X803_G1DesAt")
            Me.dcX803_G1Codif = MyBase.Columns("X803_G1Codif")
            Me.dcX803_TraStudi = MyBase.Columns("X803_TraStudi")
            Me.dcX803_CausaEsclStudi = MyBase.Columns("X803_CausaEsclStudi")
            Me.dcX803_VarAttG = MyBase.Columns("X803_VarAttG")
            Me.dcX803_CodCom = MyBase.Columns("X803_CodCom")
            Me.dcX803_ComAt = MyBase.Columns("X803_ComAt")
            Me.dcX803_ProAt = MyBase.Columns("X803_ProAt")
            Me.dcX803_IndAt = MyBase.Columns("X803_IndAt")
            Me.dcX803_CapAt = MyBase.Columns("X803_CapAt")
            Me.dcX803_BarArt = MyBase.Columns("X803_BarArt")
            Me.dcX803_RitPrec = MyBase.Columns("X803_RitPrec")
            Me.dcX803_RitProv = MyBase.Columns("X803_RitProv")
            Me.dcX803_RitAtt = MyBase.Columns("X803_RitAtt")
            Me.dcX803_RitBonifici = MyBase.Columns("X803_RitBonifici")
            Me.dcX803_AV_CreFondC1 = MyBase.Columns("X803_AV_CreFondC1")
            Me.dcX803_AV_CreAltriC1 = MyBase.Columns("X803_AV_CreAltriC1")
            Me.dcX803_RicArt85_c2 = MyBase.Columns("X803_RicArt85_c2")
            Me.dcX803_RicArt85_c1094 = MyBase.Columns("X803_RicArt85_c1094")
            Me.dcX803_RicArt85_c1 = MyBase.Columns("X803_RicArt85_c1")
            Me.dcX803_RicArt85_Agrit = MyBase.Columns("X803_RicArt85_Agrit")
            Me.dcX803_RicArt85_DedForf = MyBase.Columns("X803_RicArt85_DedForf")
            Me.dcX803_RicaviRinno = MyBase.Columns("X803_RicaviRinno")
            Me.dcX803_RicArt85_FlagDed = MyBase.Columns("X803_RicArt85_FlagDed")
            Me.dcX803_RicaviAggio = MyBase.Columns("X803_RicaviAggio")
            Me.dcX803_AltriRicavi = MyBase.Columns("X803_AltriRicavi")
            Me.dcX803_PlusvCessPartecip = MyBase.Columns("X803_PlusvCessPartecip")
            Me.dcX803_AltriRicArt85c1 = MyBase.Columns("X803_AltriRicArt85c1")
            Me.dcX803_RicAltro = MyBase.Columns("X803_RicAltro")
            Me.dcX803_PlusvRamoAz_c1 = MyBase.Columns("X803_PlusvRamoAz_c1")
            Me.dcX803_IncrLavInterni = MyBase.Columns("X803_IncrLavInterni")
            Me.dcX803_UtPerdLeaseBack = MyBase.Columns("X803_UtPerdLeaseBack")
            Me.dcX803_PlusvPartImp = MyBase.Columns("X803_PlusvPartImp")
            Me.dcX803_AltriCompPos = MyBase.Columns("X803_AltriCompPos")
            Me.dcX803_VarAumVal01 = MyBase.Columns("X803_VarAumVal01")
            Me.dcX803_VarAumVal04 = MyBase.Columns("X803_VarAumVal04")
            Me.dcX803_VarAumVal06 = MyBase.Columns("X803_VarAumVal06")
            Me.dcX803_RedditoDaTrust = MyBase.Columns("X803_RedditoDaTrust")
            Me.dcX803_RecRetiImprese = MyBase.Columns("X803_RecRetiImprese")
            Me.dcX803_TraPlusv = MyBase.Columns("X803_TraPlusv")
            Me.dcX803_PlusvResidenzaEstero = MyBase.Columns("X803_PlusvResidenzaEstero")
            Me.dcX803_VarAumVal12 = MyBase.Columns("X803_VarAumVal12")
            Me.dcX803_VarAumVal13 = MyBase.Columns("X803_VarAumVal13")
            Me.dcX803_VarAumVal14 = MyBase.Columns("X803_VarAumVal14")
            Me.dcX803_VarAumVal15 = MyBase.Columns("X803_VarAumVal15")
            Me.dcX803_Filler14 = MyBase.Columns("X803_Filler14")
            Me.dcX803_Filler17 = MyBase.Columns("X803_Filler17")
            Me.dcX803_VarAumVal21 = MyBase.Columns("X803_VarAumVal21")
            Me.dcX803_EsistInizialiArt92 = MyBase.Columns("X803_EsistInizialiArt92")
            Me.dcX803_EsistInizialiArt93 = MyBase.Columns("X803_EsistInizialiArt93")
            Me.dcX803_EsistInizialiArt94 = MyBase.Columns("X803_EsistInizialiArt94")
            Me.dcX803_CostiMatPrime = MyBase.Columns("X803_CostiMatPrime")
            Me.dcX803_CostiAggFisso = MyBase.Columns("X803_CostiAggFisso")
            Me.dcX803_CostiAggDistr = MyBase.Columns("X803_CostiAggDistr")
            Me.dcX803_CostiDistr = MyBase.Columns("X803_CostiDistr")
            Me.dcX803_CompNoAff = MyBase.Columns("X803_CompNoAff")
            Me.dcX803_CompNoAffNoAmm = MyBase.Columns("X803_CompNoAffNoAmm")
            Me.dcX803_FondiPrev = MyBase.Columns("X803_FondiPrev")
            Me.dcX803_CostiAmmSociSP = MyBase.Columns("X803_CostiAmmSociSP")
            Me.dcX803_AltreSpLavDip = MyBase.Columns("X803_AltreSpLavDip")
            Me.dcX803_SpeTrasCorr = MyBase.Columns("X803_SpeTrasCorr")
            Me.dcX803_G15DiCuiProf = MyBase.Columns("X803_G15DiCuiProf")
            Me.dcX803_Filler01 = MyBase.Columns("X803_Filler01")
            Me.dcX803_G15CoCoCo = MyBase.Columns("X803_G15CoCoCo")
            Me.dcX803_UtiliAssociati = MyBase.Columns("X803_UtiliAssociati")
            Me.dcX803_QuoteAmmortamento = MyBase.Columns("X803_QuoteAmmortamento")
            Me.dcX803_AmmBeniMobili = MyBase.Columns("X803_AmmBeniMobili")
            Me.dcX803_BeniNoSupEuro516 = MyBase.Columns("X803_BeniNoSupEuro516")
            Me.dcX803_CanoniLocFinanziaria = MyBase.Columns("X803_CanoniLocFinanziaria")
            Me.dcX803_NumAutoMoto = MyBase.Columns("X803_NumAutoMoto")
            Me.dcX803_DedForfAut = MyBase.Columns("X803_DedForfAut")
            Me.dcX803_DedAutoRegione = MyBase.Columns("X803_DedAutoRegione")
            Me.dcX803_CostiGodiTerzi = MyBase.Columns("X803_CostiGodiTerzi")
            Me.dcX803_CanoniImmobili = MyBase.Columns("X803_CanoniImmobili")
            Me.dcX803_BeniLocNoFin = MyBase.Columns("X803_BeniLocNoFin")
            Me.dcX803_Filler02 = MyBase.Columns("X803_Filler02")
            Me.dcX803_MinusvOrd = MyBase.Columns("X803_MinusvOrd")
            Me.dcX803_MinusvCessPart = MyBase.Columns("X803_MinusvCessPart")
            Me.dcX803_AltreSpPiuEsDed = MyBase.Columns("X803_AltreSpPiuEsDed")
            Me.dcX803_SpeRappDed100 = MyBase.Columns("X803_SpeRappDed100")
            Me.dcX803_SpeDedParziale = MyBase.Columns("X803_SpeDedParziale")
            Me.dcX803_Filler03 = MyBase.Columns("X803_Filler03")
            Me.dcX803_SpeAlb = MyBase.Columns("X803_SpeAlb")
            Me.dcX803_AltreSpDedRicavi = MyBase.Columns("X803_AltreSpDedRicavi")
            Me.dcX803_SpManutDedEs = MyBase.Columns("X803_SpManutDedEs")
            Me.dcX803_ManFabImmob = MyBase.Columns("X803_ManFabImmob")
            Me.dcX803_SpAcqServizi = MyBase.Columns("X803_SpAcqServizi")
            Me.dcX803_AltriCostiServ = MyBase.Columns("X803_AltriCostiServ")
            Me.dcX803_CostiGodBeniTerzi = MyBase.Columns("X803_CostiGodBeniTerzi")
            Me.dcX803_ContributiSoloLav = MyBase.Columns("X803_ContributiSoloLav")
            Me.dcX803_RimbSpeseAmm = MyBase.Columns("X803_RimbSpeseAmm")
            Me.dcX803_AmmCostiPlur = MyBase.Columns("X803_AmmCostiPlur")
            Me.dcX803_AccOneriDiv = MyBase.Columns("X803_AccOneriDiv")
            Me.dcX803_UtiPerdCambiDed = MyBase.Columns("X803_UtiPerdCambiDed")
            Me.dcX803_PerdCreditiDed = MyBase.Columns("X803_PerdCreditiDed")
            Me.dcX803_RivGiornaliCanc = MyBase.Columns("X803_RivGiornaliCanc")
            Me.dcX803_SpPromozionali = MyBase.Columns("X803_SpPromozionali")
            Me.dcX803_CompNegTrasf = MyBase.Columns("X803_CompNegTrasf")
            Me.dcX803_MinConvProd = MyBase.Columns("X803_MinConvProd")
            Me.dcX803_ImposteTasse = MyBase.Columns("X803_ImposteTasse")
            Me.dcX803_OneriDivGest = MyBase.Columns("X803_OneriDivGest")
            Me.dcX803_AltriCompNeg = MyBase.Columns("X803_AltriCompNeg")
            Me.dcX803_VarDimVal02 = MyBase.Columns("X803_VarDimVal02")
            Me.dcX803_VarDimVal04 = MyBase.Columns("X803_VarDimVal04")
            Me.dcX803_VarDimVal06 = MyBase.Columns("X803_VarDimVal06")
            Me.dcX803_VarDimVal12 = MyBase.Columns("X803_VarDimVal12")
            Me.dcX803_VarDimVal20 = MyBase.Columns("X803_VarDimVal20")
            Me.dcX803_VarDimVal22 = MyBase.Columns("X803_VarDimVal22")
            Me.dcX803_ImuDed = MyBase.Columns("X803_ImuDed")
            Me.dcX803_VarDimVal26 = MyBase.Columns("X803_VarDimVal26")
            Me.dcX803_VarDimVal27 = MyBase.Columns("X803_VarDimVal27")
            Me.dcX803_VarDimVal28 = MyBase.Columns("X803_VarDimVal28")
            Me.dcX803_VarDimVal29 = MyBase.Columns("X803_VarDimVal29")
            Me.dcX803_Filler15 = MyBase.Columns("X803_Filler15")
            Me.dcX803_Filler16 = MyBase.Columns("X803_Filler16")
            Me.dcX803_VarDimVal34 = MyBase.Columns("X803_VarDimVal34")
            Me.dcX803_Filler18 = MyBase.Columns("X803_Filler18")
            Me.dcX803_VarDimVal36 = MyBase.Columns("X803_VarDimVal36")
            Me.dcX803_VarDimVal37 = MyBase.Columns("X803_VarDimVal37")
            Me.dcX803_VarDimVal38 = MyBase.Columns("X803_VarDimVal38")
            Me.dcX803_BonusCap = MyBase.Columns("X803_BonusCap")
            Me.dcX803_PatentBox_c2 = MyBase.Columns("X803_PatentBox_c2")
            Me.dcX803_Filler04 = MyBase.Columns("X803_Filler04")
            Me.dcX803_Filler05 = MyBase.Columns("X803_Filler05")
            Me.dcX803_EsNaviPescaC3 = MyBase.Columns("X803_EsNaviPescaC3")
            Me.dcX803_ReddPart_TOT = MyBase.Columns("X803_ReddPart_TOT")
            Me.dcX803_PerdPart_TOT = MyBase.Columns("X803_PerdPart_TOT")
            Me.dcX803_ProvEse_c1 = MyBase.Columns("X803_ProvEse_c1")
            Me.dcX803_InsusRimanenze = MyBase.Columns("X803_InsusRimanenze")
            Me.dcX803_RimFinaliArt92 = MyBase.Columns("X803_RimFinaliArt92")
            Me.dcX803_RimFinaliArt93 = MyBase.Columns("X803_RimFinaliArt93")
            Me.dcX803_RimFinaliArt94 = MyBase.Columns("X803_RimFinaliArt94")
            Me.dcX803_RimFinAggi = MyBase.Columns("X803_RimFinAggi")
            Me.dcX803_Filler06 = MyBase.Columns("X803_Filler06")
            Me.dcX803_S24_c1Num = MyBase.Columns("X803_S24_c1Num")
            Me.dcX803_S24_c2Imp = MyBase.Columns("X803_S24_c2Imp")
            Me.dcX803_S24_c3Num = MyBase.Columns("X803_S24_c3Num")
            Me.dcX803_S24_c4Imp = MyBase.Columns("X803_S24_c4Imp")
            Me.dcX803_S25_c1Num = MyBase.Columns("X803_S25_c1Num")
            Me.dcX803_S25_c2Imp = MyBase.Columns("X803_S25_c2Imp")
            Me.dcX803_S25_c3Num = MyBase.Columns("X803_S25_c3Num")
            Me.dcX803_S25_c4Imp = MyBase.Columns("X803_S25_c4Imp")
            Me.dcX803_SpNewCostEsPrec = MyBase.Columns("X803_SpNewCostEsPrec")
            Me.dcX803_SpNewCostEsCorr = MyBase.Columns("X803_SpNewCostEsCorr")
            Me.dcX803_S118_c2Minusv = MyBase.Columns("X803_S118_c2Minusv")
            Me.dcX803_S119_c2Minusv = MyBase.Columns("X803_S119_c2Minusv")
            Me.dcX803_S119_c4Minusv = MyBase.Columns("X803_S119_c4Minusv")
            Me.dcX803_S119_c5Dividendi = MyBase.Columns("X803_S119_c5Dividendi")
            Me.dcX803_TraVariazione = MyBase.Columns("X803_TraVariazione")
            Me.dcX803_S120VarCritVal = MyBase.Columns("X803_S120VarCritVal")
            Me.dcX803_TotaleErog = MyBase.Columns("X803_TotaleErog")
            Me.dcX803_ErogLibLettA = MyBase.Columns("X803_ErogLibLettA")
            Me.dcX803_ErogLibLettB = MyBase.Columns("X803_ErogLibLettB")
            Me.dcX803_ErogLibLettD = MyBase.Columns("X803_ErogLibLettD")
            Me.dcX803_ErogLibLettG = MyBase.Columns("X803_ErogLibLettG")
            Me.dcX803_ErogLibLettH = MyBase.Columns("X803_ErogLibLettH")
            Me.dcX803_ErogLibLettO = MyBase.Columns("X803_ErogLibLettO")
            Me.dcX803_ErogLibLettO_ter = MyBase.Columns("X803_ErogLibLettO_ter")
            Me.dcX803_ErogLibLettDed = MyBase.Columns("X803_ErogLibLettDed")
            Me.dcX803_Filler07 = MyBase.Columns("X803_Filler07")
            Me.dcX803_Filler08 = MyBase.Columns("X803_Filler08")
            Me.dcX803_EsIniOpere = MyBase.Columns("X803_EsIniOpere")
            Me.dcX803_EsistenzeIniAggi = MyBase.Columns("X803_EsistenzeIniAggi")
            Me.dcX803_EsIniMerci_Tot = MyBase.Columns("X803_EsIniMerci_Tot")
            Me.dcX803_Filler09 = MyBase.Columns("X803_Filler09")
            Me.dcX803_BeniLocFin = MyBase.Columns("X803_BeniLocFin")
            Me.dcX803_AltriBeniStrum = MyBase.Columns("X803_AltriBeniStrum")
            Me.dcX803_EsenteIva = MyBase.Columns("X803_EsenteIva")
            Me.dcX803_VolAff = MyBase.Columns("X803_VolAff")
            Me.dcX803_F32_StudiB = MyBase.Columns("X803_F32_StudiB")
            Me.dcX803_AltreOp = MyBase.Columns("X803_AltreOp")
            Me.dcX803_Iva = MyBase.Columns("X803_Iva")
            Me.dcX803_SplitPayment = MyBase.Columns("X803_SplitPayment")
            Me.dcX803_IvaDiCuiAnniPrec = MyBase.Columns("X803_IvaDiCuiAnniPrec")
            Me.dcX803_IvaDiCuiAnnoCorr = MyBase.Columns("X803_IvaDiCuiAnnoCorr")
            Me.dcX803_IvaIntrattenimento = MyBase.Columns("X803_IvaIntrattenimento")
            Me.dcX803_F35_StudiC = MyBase.Columns("X803_F35_StudiC")
            Me.dcX803_AltraIva = MyBase.Columns("X803_AltraIva")
            Me.dcX803_FlagCassa = MyBase.Columns("X803_FlagCassa")
            Me.dcX803_FlagComp = MyBase.Columns("X803_FlagComp")
            Me.dcX803_CompPosZ901 = MyBase.Columns("X803_CompPosZ901")
            Me.dcX803_CompPosZ902 = MyBase.Columns("X803_CompPosZ902")
            Me.dcX803_CompPosZ903 = MyBase.Columns("X803_CompPosZ903")
            Me.dcX803_CompPosZ904 = MyBase.Columns("X803_CompPosZ904")
            Me.dcX803_Filler10 = MyBase.Columns("X803_Filler10")
            Me.dcX803_RicArt85_Enotu = MyBase.Columns("X803_RicArt85_Enotu")
            Me.dcX803_VarDimVal42 = MyBase.Columns("X803_VarDimVal42")
            Me.dcX803_VarDimVal43 = MyBase.Columns("X803_VarDimVal43")
            Me.dcX803_VarDimVal44 = MyBase.Columns("X803_VarDimVal44")
            Me.dcX803_VarDimVal45 = MyBase.Columns("X803_VarDimVal45")
            Me.dcX803_EsenteDoc = MyBase.Columns("X803_EsenteDoc")
            Me.dcX803_EsenteNaviInt = MyBase.Columns("X803_EsenteNaviInt")
            Me.dcX803_EsenteNaviIntPlus = MyBase.Columns("X803_EsenteNaviIntPlus")
            Me.dcX803_RicVendPrest = MyBase.Columns("X803_RicVendPrest")
            Me.dcX803_AltriRicProv = MyBase.Columns("X803_AltriRicProv")
            Me.dcX803_VarDimVal47 = MyBase.Columns("X803_VarDimVal47")
            Me.dcX803_Filler11 = MyBase.Columns("X803_Filler11")
            Me.dcX803_Filler12 = MyBase.Columns("X803_Filler12")
            Me.dcX803_Filler13 = MyBase.Columns("X803_Filler13")
            Me.dcX803_VarDimVal49 = MyBase.Columns("X803_VarDimVal49")
            Me.dcX803_VarDimVal50 = MyBase.Columns("X803_VarDimVal50")
            Me.dcX803_VarDimVal51 = MyBase.Columns("X803_VarDimVal51")
        End Sub
        
    End Class
    
End Class

' ---- dsTmpTraSP.13.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class X803RGDataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Private Sub InitClass()
            Me.dcX803_DB7502024TCO = New System.Data.DataColumn("X803_DB7502024TCO", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_DB7502024TCO.ExtendedProperties.Add("ExtTipoCampoOrg", 0)
            Me.dcX803_DB7502024TCO.ExtendedProperties.Add("ExtLenCampoOrg", 0)
            Me.dcX803_DB7502024TCO.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_DB7502024TCO.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_DB7502024TCO.ExtendedProperties.Add("ExtDescrizioneOrg", "QUADRO RG (Contabilita')")
            Me.Columns.Add(Me.dcX803_DB7502024TCO)
            Me.dcX803_FLAG = New System.Data.DataColumn("X803_FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_FLAG.MaxLength = 1
            Me.dcX803_FLAG.ExtendedProperties.Add("ExtTipoCampoOrg", 1)
            Me.dcX803_FLAG.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_FLAG.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_FLAG.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_FLAG.ExtendedProperties.Add("ExtDescrizioneOrg", "Identificatore Record")
            Me.Columns.Add(Me.dcX803_FLAG)
            Me.dcX803_Chiave = New System.Data.DataColumn("X803_Chiave", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Chiave.MaxLength = 2
            Me.dcX803_Chiave.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_Chiave.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX803_Chiave.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Chiave.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Chiave.ExtendedProperties.Add("ExtDescrizioneOrg", "KEY")
            Me.Columns.Add(Me.dcX803_Chiave)
            Me.dcX803_CodFis = New System.Data.DataColumn("X803_CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CodFis.MaxLength = 11
            Me.dcX803_CodFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_CodFis.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            Me.dcX803_CodFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CodFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CodFis.ExtendedProperties.Add("ExtDescrizioneOrg", "CODICE FISCALE (CHIAVE)")
            Me.Columns.Add(Me.dcX803_CodFis)
            Me.dcX803_SubIns = New System.Data.DataColumn("X803_SubIns", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_SubIns.MaxLength = 1
            Me.dcX803_SubIns.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_SubIns.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_SubIns.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_SubIns.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_SubIns.ExtendedProperties.Add("ExtDescrizioneOrg", "SUBCODICE INSERIMENTO (CHIAVE)")
            Me.Columns.Add(Me.dcX803_SubIns)
            Me.dcX803_IniPer = New System.Data.DataColumn("X803_IniPer", GetType(Date), Nothing, System.Data.MappingType.Element)
            Me.dcX803_IniPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_IniPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX803_IniPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_IniPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_IniPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA INIZIO ESERCIZIO (CHIAVE)")
            Me.Columns.Add(Me.dcX803_IniPer)
            Me.dcX803_FinPer = New System.Data.DataColumn("X803_FinPer", GetType(Date), Nothing, System.Data.MappingType.Element)
            Me.dcX803_FinPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_FinPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX803_FinPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_FinPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_FinPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA FINE ESERCIZIO (CHIAVE)")
            Me.Columns.Add(Me.dcX803_FinPer)
            Me.dcX803_Simulazione = New System.Data.DataColumn("X803_Simulazione", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Simulazione.DefaultValue = False
            Me.dcX803_Simulazione.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_Simulazione.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_Simulazione.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Simulazione.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Simulazione.ExtendedProperties.Add("ExtDescrizioneOrg", "BARRARE CON X SE SIMULAZIONE (CHIAVE)")
            Me.Columns.Add(Me.dcX803_Simulazione)
            Me.dcX803_TipoDich = New System.Data.DataColumn("X803_TipoDich", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_TipoDich.MaxLength = 1
            Me.dcX803_TipoDich.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_TipoDich.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_TipoDich.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_TipoDich.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_TipoDich.ExtendedProperties.Add("ExtDescrizioneOrg", "TIPO DICHIARAZIONE (CHIAVE)")
            Me.Columns.Add(Me.dcX803_TipoDich)
            Me.dcX803_RipCodif = New System.Data.DataColumn("X803_RipCodif", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RipCodif.DefaultValue = False
            Me.dcX803_RipCodif.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_RipCodif.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_RipCodif.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RipCodif.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RipCodif.ExtendedProperties.Add("ExtDescrizioneOrg", "Barrare con X per rip. Descrizione")
            Me.Columns.Add(Me.dcX803_RipCodif)
            Me.dcX803_G1DesAt = New System.Data.DataColumn("X803_G1DesAt", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_G1DesAt.MaxLength = 46
            Me.dcX803_G1DesAt.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_G1DesAt.ExtendedProperties.Add("ExtLenCampoOrg", 46)
            Me.dcX803_G1DesAt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_G1DesAt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_G1DesAt.ExtendedProperties.Add("ExtDescrizioneOrg", "RG1  Descrizione attivita'")
            Me.Columns.Add(Me.dcX803_G1DesAt)
            Me.dcX803_G1Codif = New System.Data.DataColumn("X803_G1Codif", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_G1Codif.MaxLength = 6
            Me.dcX803_G1Codif.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_G1Codif.ExtendedProperties.Add("ExtLenCampoOrg", 6)
            Me.dcX803_G1Codif.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_G1Codif.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_G1Codif.ExtendedProperties.Add("ExtDescrizioneOrg", "RG1  Codice attivita'")
            Me.Columns.Add(Me.dcX803_G1Codif)
            Me.dcX803_TraStudi = New System.Data.DataColumn("X803_TraStudi", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.dcX803_TraStudi.DefaultValue = False
            Me.dcX803_TraStudi.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_TraStudi.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_TraStudi.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_TraStudi.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_TraStudi.ExtendedProperties.Add("ExtDescrizioneOrg", "Barrare con X per trasf. progr. 88")
            Me.Columns.Add(Me.dcX803_TraStudi)
            Me.dcX803_CausaEsclStudi = New System.Data.DataColumn("X803_CausaEsclStudi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CausaEsclStudi.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CausaEsclStudi.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX803_CausaEsclStudi.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CausaEsclStudi.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CausaEsclStudi.ExtendedProperties.Add("ExtDescrizioneOrg", "Cause di esclusione ISA")
            Me.Columns.Add(Me.dcX803_CausaEsclStudi)
            Me.dcX803_VarAttG = New System.Data.DataColumn("X803_VarAttG", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarAttG.DefaultValue = False
            Me.dcX803_VarAttG.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_VarAttG.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_VarAttG.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarAttG.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarAttG.ExtendedProperties.Add("ExtDescrizioneOrg", "Barr. con X se var. risp. SP 2023")
            Me.Columns.Add(Me.dcX803_VarAttG)
            Me.dcX803_CodCom = New System.Data.DataColumn("X803_CodCom", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CodCom.MaxLength = 4
            Me.dcX803_CodCom.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_CodCom.ExtendedProperties.Add("ExtLenCampoOrg", 4)
            Me.dcX803_CodCom.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CodCom.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CodCom.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice comune (FACOLTATIVO)")
            Me.Columns.Add(Me.dcX803_CodCom)
            Me.dcX803_ComAt = New System.Data.DataColumn("X803_ComAt", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ComAt.MaxLength = 28
            Me.dcX803_ComAt.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_ComAt.ExtendedProperties.Add("ExtLenCampoOrg", 28)
            Me.dcX803_ComAt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ComAt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ComAt.ExtendedProperties.Add("ExtDescrizioneOrg", "Comune esercizio attivita'")
            Me.Columns.Add(Me.dcX803_ComAt)
            Me.dcX803_ProAt = New System.Data.DataColumn("X803_ProAt", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ProAt.MaxLength = 2
            Me.dcX803_ProAt.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_ProAt.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX803_ProAt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ProAt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ProAt.ExtendedProperties.Add("ExtDescrizioneOrg", "Provincia attivita'")
            Me.Columns.Add(Me.dcX803_ProAt)
            Me.dcX803_IndAt = New System.Data.DataColumn("X803_IndAt", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_IndAt.MaxLength = 30
            Me.dcX803_IndAt.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_IndAt.ExtendedProperties.Add("ExtLenCampoOrg", 30)
            Me.dcX803_IndAt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_IndAt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_IndAt.ExtendedProperties.Add("ExtDescrizioneOrg", "Indirizzo attivita'")
            Me.Columns.Add(Me.dcX803_IndAt)
            Me.dcX803_CapAt = New System.Data.DataColumn("X803_CapAt", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CapAt.MaxLength = 5
            Me.dcX803_CapAt.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CapAt.ExtendedProperties.Add("ExtLenCampoOrg", 5)
            Me.dcX803_CapAt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CapAt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CapAt.ExtendedProperties.Add("ExtDescrizioneOrg", "C.A.P. attivita'")
            Me.Columns.Add(Me.dcX803_CapAt)
            Me.dcX803_BarArt = New System.Data.DataColumn("X803_BarArt", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.dcX803_BarArt.DefaultValue = False
            Me.dcX803_BarArt.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_BarArt.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_BarArt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_BarArt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_BarArt.ExtendedProperties.Add("ExtDescrizioneOrg", "(X) Impresa artigiana")
            Me.Columns.Add(Me.dcX803_BarArt)
            Me.dcX803_RitPrec = New System.Data.DataColumn("X803_RitPrec", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RitPrec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RitPrec.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RitPrec.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RitPrec.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RitPrec.ExtendedProperties.Add("ExtDescrizioneOrg", "Ritenute su prestazioni")
            Me.Columns.Add(Me.dcX803_RitPrec)
            Me.dcX803_RitProv = New System.Data.DataColumn("X803_RitProv", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RitProv.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RitProv.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RitProv.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RitProv.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RitProv.ExtendedProperties.Add("ExtDescrizioneOrg", "Ritenute su provvigioni")
            Me.Columns.Add(Me.dcX803_RitProv)
            Me.dcX803_RitAtt = New System.Data.DataColumn("X803_RitAtt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RitAtt.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RitAtt.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RitAtt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RitAtt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RitAtt.ExtendedProperties.Add("ExtDescrizioneOrg", "Ritenute su interessi attivi")
            Me.Columns.Add(Me.dcX803_RitAtt)
            Me.dcX803_RitBonifici = New System.Data.DataColumn("X803_RitBonifici", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RitBonifici.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RitBonifici.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RitBonifici.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RitBonifici.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RitBonifici.ExtendedProperties.Add("ExtDescrizioneOrg", "Ritenute su bonifici")
            Me.Columns.Add(Me.dcX803_RitBonifici)
            Me.dcX803_AV_CreFondC1 = New System.Data.DataColumn("X803_AV_CreFondC1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AV_CreFondC1.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AV_CreFondC1.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_AV_CreFondC1.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AV_CreFondC1.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AV_CreFondC1.ExtendedProperties.Add("ExtDescrizioneOrg", "Credito d'imposta fondi comuni inv.")
            Me.Columns.Add(Me.dcX803_AV_CreFondC1)
            Me.dcX803_AV_CreAltriC1 = New System.Data.DataColumn("X803_AV_CreAltriC1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AV_CreAltriC1.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AV_CreAltriC1.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_AV_CreAltriC1.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AV_CreAltriC1.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AV_CreAltriC1.ExtendedProperties.Add("ExtDescrizioneOrg", "Altri crediti")
            Me.Columns.Add(Me.dcX803_AV_CreAltriC1)
            Me.dcX803_RicArt85_c2 = New System.Data.DataColumn("X803_RicArt85_c2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RicArt85_c2.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RicArt85_c2.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RicArt85_c2.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RicArt85_c2.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RicArt85_c2.ExtendedProperties.Add("ExtDescrizioneOrg", "RG2  Ricavi art.85 lett. a) e b)")
            Me.Columns.Add(Me.dcX803_RicArt85_c2)
            Me.dcX803_RicArt85_c1094 = New System.Data.DataColumn("X803_RicArt85_c1094", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RicArt85_c1094.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RicArt85_c1094.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RicArt85_c1094.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RicArt85_c1094.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RicArt85_c1094.ExtendedProperties.Add("ExtDescrizioneOrg", "RG2  Di cui ric. reg. art. 1 c. 1094")
            Me.Columns.Add(Me.dcX803_RicArt85_c1094)
            Me.dcX803_RicArt85_c1 = New System.Data.DataColumn("X803_RicArt85_c1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RicArt85_c1.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RicArt85_c1.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RicArt85_c1.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RicArt85_c1.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RicArt85_c1.ExtendedProperties.Add("ExtDescrizioneOrg", "RG2  Di cui con emissione fattura")
            Me.Columns.Add(Me.dcX803_RicArt85_c1)
            Me.dcX803_RicArt85_Agrit = New System.Data.DataColumn("X803_RicArt85_Agrit", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RicArt85_Agrit.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RicArt85_Agrit.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RicArt85_Agrit.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RicArt85_Agrit.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RicArt85_Agrit.ExtendedProperties.Add("ExtDescrizioneOrg", "RG2  Di cui per agriturismo")
            Me.Columns.Add(Me.dcX803_RicArt85_Agrit)
            Me.dcX803_RicArt85_DedForf = New System.Data.DataColumn("X803_RicArt85_DedForf", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RicArt85_DedForf.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RicArt85_DedForf.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RicArt85_DedForf.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RicArt85_DedForf.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RicArt85_DedForf.ExtendedProperties.Add("ExtDescrizioneOrg", "RG2  Di cui ded. forfettaria")
            Me.Columns.Add(Me.dcX803_RicArt85_DedForf)
            Me.dcX803_RicaviRinno = New System.Data.DataColumn("X803_RicaviRinno", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RicaviRinno.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RicaviRinno.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RicaviRinno.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RicaviRinno.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RicaviRinno.ExtendedProperties.Add("ExtDescrizioneOrg", "RG2  Di cui energia da fonti rinnov.")
            Me.Columns.Add(Me.dcX803_RicaviRinno)
            Me.dcX803_RicArt85_FlagDed = New System.Data.DataColumn("X803_RicArt85_FlagDed", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RicArt85_FlagDed.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RicArt85_FlagDed.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_RicArt85_FlagDed.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RicArt85_FlagDed.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RicArt85_FlagDed.ExtendedProperties.Add("ExtDescrizioneOrg", "RG2  Flag calcolo  = distr.")
            Me.Columns.Add(Me.dcX803_RicArt85_FlagDed)
            Me.dcX803_RicaviAggio = New System.Data.DataColumn("X803_RicaviAggio", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RicaviAggio.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RicaviAggio.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RicaviAggio.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RicaviAggio.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RicaviAggio.ExtendedProperties.Add("ExtDescrizioneOrg", "RG2  Di cui ricavi vendita generi")
            Me.Columns.Add(Me.dcX803_RicaviAggio)
            Me.dcX803_AltriRicavi = New System.Data.DataColumn("X803_AltriRicavi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AltriRicavi.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AltriRicavi.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_AltriRicavi.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AltriRicavi.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AltriRicavi.ExtendedProperties.Add("ExtDescrizioneOrg", "RG3  Altri proventi considerati ric.")
            Me.Columns.Add(Me.dcX803_AltriRicavi)
            Me.dcX803_PlusvCessPartecip = New System.Data.DataColumn("X803_PlusvCessPartecip", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_PlusvCessPartecip.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_PlusvCessPartecip.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_PlusvCessPartecip.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_PlusvCessPartecip.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_PlusvCessPartecip.ExtendedProperties.Add("ExtDescrizioneOrg", "RG3  Di cui plusv. cess. part./titoli")
            Me.Columns.Add(Me.dcX803_PlusvCessPartecip)
            Me.dcX803_AltriRicArt85c1 = New System.Data.DataColumn("X803_AltriRicArt85c1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AltriRicArt85c1.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AltriRicArt85c1.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_AltriRicArt85c1.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AltriRicArt85c1.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AltriRicArt85c1.ExtendedProperties.Add("ExtDescrizioneOrg", "RG3  Di cui art.85 c.1 lett. f) TUIR")
            Me.Columns.Add(Me.dcX803_AltriRicArt85c1)
            Me.dcX803_RicAltro = New System.Data.DataColumn("X803_RicAltro", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RicAltro.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RicAltro.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RicAltro.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RicAltro.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RicAltro.ExtendedProperties.Add("ExtDescrizioneOrg", "RG5  Ricavi non annot. (escl. param.)")
            Me.Columns.Add(Me.dcX803_RicAltro)
            Me.dcX803_PlusvRamoAz_c1 = New System.Data.DataColumn("X803_PlusvRamoAz_c1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_PlusvRamoAz_c1.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_PlusvRamoAz_c1.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_PlusvRamoAz_c1.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_PlusvRamoAz_c1.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_PlusvRamoAz_c1.ExtendedProperties.Add("ExtDescrizioneOrg", "RG6  Plusv. da cessione ramo azienda")
            Me.Columns.Add(Me.dcX803_PlusvRamoAz_c1)
            Me.dcX803_IncrLavInterni = New System.Data.DataColumn("X803_IncrLavInterni", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_IncrLavInterni.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_IncrLavInterni.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_IncrLavInterni.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_IncrLavInterni.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_IncrLavInterni.ExtendedProperties.Add("ExtDescrizioneOrg", "Incrementi immob. per lavori interni")
            Me.Columns.Add(Me.dcX803_IncrLavInterni)
            Me.dcX803_UtPerdLeaseBack = New System.Data.DataColumn("X803_UtPerdLeaseBack", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_UtPerdLeaseBack.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_UtPerdLeaseBack.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_UtPerdLeaseBack.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_UtPerdLeaseBack.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_UtPerdLeaseBack.ExtendedProperties.Add("ExtDescrizioneOrg", "Utili/Perdite su cambi da valutazione")
            Me.Columns.Add(Me.dcX803_UtPerdLeaseBack)
            Me.dcX803_PlusvPartImp = New System.Data.DataColumn("X803_PlusvPartImp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_PlusvPartImp.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_PlusvPartImp.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_PlusvPartImp.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_PlusvPartImp.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_PlusvPartImp.ExtendedProperties.Add("ExtDescrizioneOrg", "Plusvalenze partecipazioni imponibili")
            Me.Columns.Add(Me.dcX803_PlusvPartImp)
            Me.dcX803_AltriCompPos = New System.Data.DataColumn("X803_AltriCompPos", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AltriCompPos.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AltriCompPos.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_AltriCompPos.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AltriCompPos.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AltriCompPos.ExtendedProperties.Add("ExtDescrizioneOrg", "Altri componenti positivi")
            Me.Columns.Add(Me.dcX803_AltriCompPos)
            Me.dcX803_VarAumVal01 = New System.Data.DataColumn("X803_VarAumVal01", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarAumVal01.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarAumVal01.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarAumVal01.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarAumVal01.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarAumVal01.ExtendedProperties.Add("ExtDescrizioneOrg", "RG10 Codice 01")
            Me.Columns.Add(Me.dcX803_VarAumVal01)
            Me.dcX803_VarAumVal04 = New System.Data.DataColumn("X803_VarAumVal04", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarAumVal04.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarAumVal04.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarAumVal04.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarAumVal04.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarAumVal04.ExtendedProperties.Add("ExtDescrizioneOrg", "RG10 Codice 04")
            Me.Columns.Add(Me.dcX803_VarAumVal04)
            Me.dcX803_VarAumVal06 = New System.Data.DataColumn("X803_VarAumVal06", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarAumVal06.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarAumVal06.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarAumVal06.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarAumVal06.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarAumVal06.ExtendedProperties.Add("ExtDescrizioneOrg", "RG10 Codice 06")
            Me.Columns.Add(Me.dcX803_VarAumVal06)
            Me.dcX803_RedditoDaTrust = New System.Data.DataColumn("X803_RedditoDaTrust", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RedditoDaTrust.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RedditoDaTrust.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RedditoDaTrust.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RedditoDaTrust.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RedditoDaTrust.ExtendedProperties.Add("ExtDescrizioneOrg", "RG10 Codice 09")
            Me.Columns.Add(Me.dcX803_RedditoDaTrust)
            Me.dcX803_RecRetiImprese = New System.Data.DataColumn("X803_RecRetiImprese", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RecRetiImprese.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RecRetiImprese.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RecRetiImprese.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RecRetiImprese.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RecRetiImprese.ExtendedProperties.Add("ExtDescrizioneOrg", "RG10 Codice 10")
            Me.Columns.Add(Me.dcX803_RecRetiImprese)
            Me.dcX803_TraPlusv = New System.Data.DataColumn("X803_TraPlusv", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.dcX803_TraPlusv.DefaultValue = False
            Me.dcX803_TraPlusv.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_TraPlusv.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_TraPlusv.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_TraPlusv.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_TraPlusv.ExtendedProperties.Add("ExtDescrizioneOrg", "Barrare con X per trasf. Codice 11")
            Me.Columns.Add(Me.dcX803_TraPlusv)
            Me.dcX803_PlusvResidenzaEstero = New System.Data.DataColumn("X803_PlusvResidenzaEstero", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_PlusvResidenzaEstero.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_PlusvResidenzaEstero.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_PlusvResidenzaEstero.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_PlusvResidenzaEstero.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_PlusvResidenzaEstero.ExtendedProperties.Add("ExtDescrizioneOrg", "RG10 Codice 11")
            Me.Columns.Add(Me.dcX803_PlusvResidenzaEstero)
            Me.dcX803_VarAumVal12 = New System.Data.DataColumn("X803_VarAumVal12", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarAumVal12.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarAumVal12.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarAumVal12.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarAumVal12.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarAumVal12.ExtendedProperties.Add("ExtDescrizioneOrg", "RG10 Codice 12")
            Me.Columns.Add(Me.dcX803_VarAumVal12)
            Me.dcX803_VarAumVal13 = New System.Data.DataColumn("X803_VarAumVal13", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarAumVal13.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarAumVal13.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarAumVal13.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarAumVal13.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarAumVal13.ExtendedProperties.Add("ExtDescrizioneOrg", "RG10 Codice 13")
            Me.Columns.Add(Me.dcX803_VarAumVal13)
            Me.dcX803_VarAumVal14 = New System.Data.DataColumn("X803_VarAumVal14", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarAumVal14.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarAumVal14.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarAumVal14.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarAumVal14.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarAumVal14.ExtendedProperties.Add("ExtDescrizioneOrg", "RG10 Codice 14")
            Me.Columns.Add(Me.dcX803_VarAumVal14)
            Me.dcX803_VarAumVal15 = New System.Data.DataColumn("X803_VarAumVal15", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarAumVal15.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarAumVal15.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarAumVal15.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarAumVal15.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarAumVal15.ExtendedProperties.Add("ExtDescrizioneOrg", "RG10 Codice 15")
            Me.Columns.Add(Me.dcX803_VarAumVal15)
            Me.dcX803_Filler14 = New System.Data.DataColumn("X803_Filler14", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler14.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler14.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_Filler14.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler14.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler14.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler14)
            Me.dcX803_Filler17 = New System.Data.DataColumn("X803_Filler17", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler17.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler17.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_Filler17.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler17.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler17.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler17)
            Me.dcX803_VarAumVal21 = New System.Data.DataColumn("X803_VarAumVal21", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarAumVal21.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarAumVal21.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarAumVal21.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarAumVal21.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarAumVal21.ExtendedProperties.Add("ExtDescrizioneOrg", "RG10 Codice 21")
            Me.Columns.Add(Me.dcX803_VarAumVal21)
            Me.dcX803_EsistInizialiArt92 = New System.Data.DataColumn("X803_EsistInizialiArt92", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_EsistInizialiArt92.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_EsistInizialiArt92.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_EsistInizialiArt92.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_EsistInizialiArt92.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_EsistInizialiArt92.ExtendedProperties.Add("ExtDescrizioneOrg", "RG13 Esist.iniz.rel. a merci (art.92)")
            Me.Columns.Add(Me.dcX803_EsistInizialiArt92)
            Me.dcX803_EsistInizialiArt93 = New System.Data.DataColumn("X803_EsistInizialiArt93", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_EsistInizialiArt93.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_EsistInizialiArt93.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_EsistInizialiArt93.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_EsistInizialiArt93.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_EsistInizialiArt93.ExtendedProperties.Add("ExtDescrizioneOrg", "RG13 Esist.iniz.rel. ad opere(art.93)")
            Me.Columns.Add(Me.dcX803_EsistInizialiArt93)
            Me.dcX803_EsistInizialiArt94 = New System.Data.DataColumn("X803_EsistInizialiArt94", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_EsistInizialiArt94.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_EsistInizialiArt94.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_EsistInizialiArt94.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_EsistInizialiArt94.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_EsistInizialiArt94.ExtendedProperties.Add("ExtDescrizioneOrg", "RG13 Esist.iniz.rel. ad opere(art.94)")
            Me.Columns.Add(Me.dcX803_EsistInizialiArt94)
            Me.dcX803_CostiMatPrime = New System.Data.DataColumn("X803_CostiMatPrime", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CostiMatPrime.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CostiMatPrime.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_CostiMatPrime.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CostiMatPrime.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CostiMatPrime.ExtendedProperties.Add("ExtDescrizioneOrg", "RG15 Costi acquisto materie prime")
            Me.Columns.Add(Me.dcX803_CostiMatPrime)
            Me.dcX803_CostiAggFisso = New System.Data.DataColumn("X803_CostiAggFisso", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CostiAggFisso.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CostiAggFisso.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_CostiAggFisso.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CostiAggFisso.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CostiAggFisso.ExtendedProperties.Add("ExtDescrizioneOrg", "RG15 di cui acq.generi a ricavo fisso")
            Me.Columns.Add(Me.dcX803_CostiAggFisso)
            Me.dcX803_CostiAggDistr = New System.Data.DataColumn("X803_CostiAggDistr", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CostiAggDistr.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CostiAggDistr.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_CostiAggDistr.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CostiAggDistr.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CostiAggDistr.ExtendedProperties.Add("ExtDescrizioneOrg", "RG15 di cui costi per acquisto beni")
            Me.Columns.Add(Me.dcX803_CostiAggDistr)
            Me.dcX803_CostiDistr = New System.Data.DataColumn("X803_CostiDistr", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CostiDistr.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CostiDistr.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_CostiDistr.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CostiDistr.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CostiDistr.ExtendedProperties.Add("ExtDescrizioneOrg", "RG15 di cui costi per acquisto beni")
            Me.Columns.Add(Me.dcX803_CostiDistr)
            Me.dcX803_CompNoAff = New System.Data.DataColumn("X803_CompNoAff", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CompNoAff.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CompNoAff.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_CompNoAff.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CompNoAff.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CompNoAff.ExtendedProperties.Add("ExtDescrizioneOrg", "Co.co.co. non affini (amm.)-comp. non")
            Me.Columns.Add(Me.dcX803_CompNoAff)
            Me.dcX803_CompNoAffNoAmm = New System.Data.DataColumn("X803_CompNoAffNoAmm", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CompNoAffNoAmm.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CompNoAffNoAmm.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_CompNoAffNoAmm.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CompNoAffNoAmm.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CompNoAffNoAmm.ExtendedProperties.Add("ExtDescrizioneOrg", "Co.co.co. non affini (no amm.)-comp.")
            Me.Columns.Add(Me.dcX803_CompNoAffNoAmm)
            Me.dcX803_FondiPrev = New System.Data.DataColumn("X803_FondiPrev", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_FondiPrev.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_FondiPrev.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_FondiPrev.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_FondiPrev.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_FondiPrev.ExtendedProperties.Add("ExtDescrizioneOrg", "Acc.ti a fondi previdenza integrativa")
            Me.Columns.Add(Me.dcX803_FondiPrev)
            Me.dcX803_CostiAmmSociSP = New System.Data.DataColumn("X803_CostiAmmSociSP", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CostiAmmSociSP.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CostiAmmSociSP.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_CostiAmmSociSP.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CostiAmmSociSP.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CostiAmmSociSP.ExtendedProperties.Add("ExtDescrizioneOrg", "Costi per amministratori soci dip.")
            Me.Columns.Add(Me.dcX803_CostiAmmSociSP)
            Me.dcX803_AltreSpLavDip = New System.Data.DataColumn("X803_AltreSpLavDip", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AltreSpLavDip.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AltreSpLavDip.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_AltreSpLavDip.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AltreSpLavDip.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AltreSpLavDip.ExtendedProperties.Add("ExtDescrizioneOrg", "Altre spese di lavoro dipendente")
            Me.Columns.Add(Me.dcX803_AltreSpLavDip)
            Me.dcX803_SpeTrasCorr = New System.Data.DataColumn("X803_SpeTrasCorr", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_SpeTrasCorr.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_SpeTrasCorr.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_SpeTrasCorr.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_SpeTrasCorr.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_SpeTrasCorr.ExtendedProperties.Add("ExtDescrizioneOrg", "RG16 Spese di viaggio e trasp. corr.")
            Me.Columns.Add(Me.dcX803_SpeTrasCorr)
            Me.dcX803_G15DiCuiProf = New System.Data.DataColumn("X803_G15DiCuiProf", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_G15DiCuiProf.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_G15DiCuiProf.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_G15DiCuiProf.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_G15DiCuiProf.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_G15DiCuiProf.ExtendedProperties.Add("ExtDescrizioneOrg", "RG16 di cui professionisti")
            Me.Columns.Add(Me.dcX803_G15DiCuiProf)
            Me.dcX803_Filler01 = New System.Data.DataColumn("X803_Filler01", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler01.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler01.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_Filler01.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler01.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler01.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler01)
            Me.dcX803_G15CoCoCo = New System.Data.DataColumn("X803_G15CoCoCo", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_G15CoCoCo.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_G15CoCoCo.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_G15CoCoCo.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_G15CoCoCo.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_G15CoCoCo.ExtendedProperties.Add("ExtDescrizioneOrg", "RG16 di cui per co.co.co.")
            Me.Columns.Add(Me.dcX803_G15CoCoCo)
            Me.dcX803_UtiliAssociati = New System.Data.DataColumn("X803_UtiliAssociati", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_UtiliAssociati.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_UtiliAssociati.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_UtiliAssociati.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_UtiliAssociati.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_UtiliAssociati.ExtendedProperties.Add("ExtDescrizioneOrg", "RG17 Utili spet. ad associati in par.")
            Me.Columns.Add(Me.dcX803_UtiliAssociati)
            Me.dcX803_QuoteAmmortamento = New System.Data.DataColumn("X803_QuoteAmmortamento", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_QuoteAmmortamento.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_QuoteAmmortamento.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_QuoteAmmortamento.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_QuoteAmmortamento.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_QuoteAmmortamento.ExtendedProperties.Add("ExtDescrizioneOrg", "RG18 Quote di ammortamento")
            Me.Columns.Add(Me.dcX803_QuoteAmmortamento)
            Me.dcX803_AmmBeniMobili = New System.Data.DataColumn("X803_AmmBeniMobili", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AmmBeniMobili.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AmmBeniMobili.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_AmmBeniMobili.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AmmBeniMobili.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AmmBeniMobili.ExtendedProperties.Add("ExtDescrizioneOrg", "RG18 di cui Amm.ti beni mobili strum.")
            Me.Columns.Add(Me.dcX803_AmmBeniMobili)
            Me.dcX803_BeniNoSupEuro516 = New System.Data.DataColumn("X803_BeniNoSupEuro516", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_BeniNoSupEuro516.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_BeniNoSupEuro516.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_BeniNoSupEuro516.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_BeniNoSupEuro516.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_BeniNoSupEuro516.ExtendedProperties.Add("ExtDescrizioneOrg", "RG19 Sp. per acquisto di beni strum.")
            Me.Columns.Add(Me.dcX803_BeniNoSupEuro516)
            Me.dcX803_CanoniLocFinanziaria = New System.Data.DataColumn("X803_CanoniLocFinanziaria", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CanoniLocFinanziaria.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CanoniLocFinanziaria.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_CanoniLocFinanziaria.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CanoniLocFinanziaria.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CanoniLocFinanziaria.ExtendedProperties.Add("ExtDescrizioneOrg", "RG20 Canoni di locazione finanziaria")
            Me.Columns.Add(Me.dcX803_CanoniLocFinanziaria)
            Me.dcX803_NumAutoMoto = New System.Data.DataColumn("X803_NumAutoMoto", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_NumAutoMoto.MaxLength = 2
            Me.dcX803_NumAutoMoto.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_NumAutoMoto.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX803_NumAutoMoto.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_NumAutoMoto.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_NumAutoMoto.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Numero auto e moto")
            Me.Columns.Add(Me.dcX803_NumAutoMoto)
            Me.dcX803_DedForfAut = New System.Data.DataColumn("X803_DedForfAut", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_DedForfAut.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_DedForfAut.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_DedForfAut.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_DedForfAut.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_DedForfAut.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Viaggi all'interno del comune")
            Me.Columns.Add(Me.dcX803_DedForfAut)
            Me.dcX803_DedAutoRegione = New System.Data.DataColumn("X803_DedAutoRegione", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_DedAutoRegione.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_DedAutoRegione.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_DedAutoRegione.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_DedAutoRegione.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_DedAutoRegione.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Viaggi oltre il comune")
            Me.Columns.Add(Me.dcX803_DedAutoRegione)
            Me.dcX803_CostiGodiTerzi = New System.Data.DataColumn("X803_CostiGodiTerzi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CostiGodiTerzi.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CostiGodiTerzi.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_CostiGodiTerzi.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CostiGodiTerzi.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CostiGodiTerzi.ExtendedProperties.Add("ExtDescrizioneOrg", "Costi godimento beni di terzi no aff.")
            Me.Columns.Add(Me.dcX803_CostiGodiTerzi)
            Me.dcX803_CanoniImmobili = New System.Data.DataColumn("X803_CanoniImmobili", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CanoniImmobili.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CanoniImmobili.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_CanoniImmobili.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CanoniImmobili.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CanoniImmobili.ExtendedProperties.Add("ExtDescrizioneOrg", "Canoni relativi a beni immobili")
            Me.Columns.Add(Me.dcX803_CanoniImmobili)
            Me.dcX803_BeniLocNoFin = New System.Data.DataColumn("X803_BeniLocNoFin", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_BeniLocNoFin.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_BeniLocNoFin.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_BeniLocNoFin.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_BeniLocNoFin.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_BeniLocNoFin.ExtendedProperties.Add("ExtDescrizioneOrg", "Beni mobili acquisti in dipendenza di")
            Me.Columns.Add(Me.dcX803_BeniLocNoFin)
            Me.dcX803_Filler02 = New System.Data.DataColumn("X803_Filler02", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler02.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler02.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_Filler02.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler02.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler02.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler02)
            Me.dcX803_MinusvOrd = New System.Data.DataColumn("X803_MinusvOrd", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_MinusvOrd.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_MinusvOrd.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_MinusvOrd.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_MinusvOrd.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_MinusvOrd.ExtendedProperties.Add("ExtDescrizioneOrg", "Minusvalenze/sopravv. pass./perd.ord.")
            Me.Columns.Add(Me.dcX803_MinusvOrd)
            Me.dcX803_MinusvCessPart = New System.Data.DataColumn("X803_MinusvCessPart", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_MinusvCessPart.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_MinusvCessPart.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_MinusvCessPart.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_MinusvCessPart.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_MinusvCessPart.ExtendedProperties.Add("ExtDescrizioneOrg", "Minusv./sopravv. pass./perd. da cess.")
            Me.Columns.Add(Me.dcX803_MinusvCessPart)
            Me.dcX803_AltreSpPiuEsDed = New System.Data.DataColumn("X803_AltreSpPiuEsDed", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AltreSpPiuEsDed.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AltreSpPiuEsDed.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_AltreSpPiuEsDed.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AltreSpPiuEsDed.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AltreSpPiuEsDed.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Altre spese deducibili (cod. 07)")
            Me.Columns.Add(Me.dcX803_AltreSpPiuEsDed)
            Me.dcX803_SpeRappDed100 = New System.Data.DataColumn("X803_SpeRappDed100", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_SpeRappDed100.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_SpeRappDed100.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_SpeRappDed100.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_SpeRappDed100.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_SpeRappDed100.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Spese rappr. deducibili 100%")
            Me.Columns.Add(Me.dcX803_SpeRappDed100)
            Me.dcX803_SpeDedParziale = New System.Data.DataColumn("X803_SpeDedParziale", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_SpeDedParziale.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_SpeDedParziale.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_SpeDedParziale.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_SpeDedParziale.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_SpeDedParziale.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Spese a deducibilta' parziale")
            Me.Columns.Add(Me.dcX803_SpeDedParziale)
            Me.dcX803_Filler03 = New System.Data.DataColumn("X803_Filler03", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler03.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler03.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_Filler03.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler03.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler03.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler03)
            Me.dcX803_SpeAlb = New System.Data.DataColumn("X803_SpeAlb", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_SpeAlb.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_SpeAlb.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_SpeAlb.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_SpeAlb.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_SpeAlb.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Spese prestazioni alberghiere")
            Me.Columns.Add(Me.dcX803_SpeAlb)
            Me.dcX803_AltreSpDedRicavi = New System.Data.DataColumn("X803_AltreSpDedRicavi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AltreSpDedRicavi.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AltreSpDedRicavi.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_AltreSpDedRicavi.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AltreSpDedRicavi.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AltreSpDedRicavi.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Altre spese deducibili (cod. 11)")
            Me.Columns.Add(Me.dcX803_AltreSpDedRicavi)
            Me.dcX803_SpManutDedEs = New System.Data.DataColumn("X803_SpManutDedEs", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_SpManutDedEs.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_SpManutDedEs.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_SpManutDedEs.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_SpManutDedEs.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_SpManutDedEs.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Tot. ded. nell'es. (cod. 13)")
            Me.Columns.Add(Me.dcX803_SpManutDedEs)
            Me.dcX803_ManFabImmob = New System.Data.DataColumn("X803_ManFabImmob", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ManFabImmob.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_ManFabImmob.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_ManFabImmob.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ManFabImmob.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ManFabImmob.ExtendedProperties.Add("ExtDescrizioneOrg", "Manutenzione su fabb. att. immob.")
            Me.Columns.Add(Me.dcX803_ManFabImmob)
            Me.dcX803_SpAcqServizi = New System.Data.DataColumn("X803_SpAcqServizi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_SpAcqServizi.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_SpAcqServizi.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_SpAcqServizi.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_SpAcqServizi.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_SpAcqServizi.ExtendedProperties.Add("ExtDescrizioneOrg", "Spese per acquisti di servizi")
            Me.Columns.Add(Me.dcX803_SpAcqServizi)
            Me.dcX803_AltriCostiServ = New System.Data.DataColumn("X803_AltriCostiServ", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AltriCostiServ.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AltriCostiServ.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_AltriCostiServ.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AltriCostiServ.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AltriCostiServ.ExtendedProperties.Add("ExtDescrizioneOrg", "Altri costi per servizi")
            Me.Columns.Add(Me.dcX803_AltriCostiServ)
            Me.dcX803_CostiGodBeniTerzi = New System.Data.DataColumn("X803_CostiGodBeniTerzi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CostiGodBeniTerzi.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CostiGodBeniTerzi.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_CostiGodBeniTerzi.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CostiGodBeniTerzi.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CostiGodBeniTerzi.ExtendedProperties.Add("ExtDescrizioneOrg", "Costi per godimento beni di terzi")
            Me.Columns.Add(Me.dcX803_CostiGodBeniTerzi)
            Me.dcX803_ContributiSoloLav = New System.Data.DataColumn("X803_ContributiSoloLav", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ContributiSoloLav.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_ContributiSoloLav.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_ContributiSoloLav.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ContributiSoloLav.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ContributiSoloLav.ExtendedProperties.Add("ExtDescrizioneOrg", "Contributi Inps/Inail associati in")
            Me.Columns.Add(Me.dcX803_ContributiSoloLav)
            Me.dcX803_RimbSpeseAmm = New System.Data.DataColumn("X803_RimbSpeseAmm", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RimbSpeseAmm.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RimbSpeseAmm.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_RimbSpeseAmm.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RimbSpeseAmm.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RimbSpeseAmm.ExtendedProperties.Add("ExtDescrizioneOrg", "Rimborso spese amministratori soci SP")
            Me.Columns.Add(Me.dcX803_RimbSpeseAmm)
            Me.dcX803_AmmCostiPlur = New System.Data.DataColumn("X803_AmmCostiPlur", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AmmCostiPlur.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AmmCostiPlur.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_AmmCostiPlur.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AmmCostiPlur.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AmmCostiPlur.ExtendedProperties.Add("ExtDescrizioneOrg", "Ammortamenti costi pluriennali")
            Me.Columns.Add(Me.dcX803_AmmCostiPlur)
            Me.dcX803_AccOneriDiv = New System.Data.DataColumn("X803_AccOneriDiv", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AccOneriDiv.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AccOneriDiv.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_AccOneriDiv.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AccOneriDiv.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AccOneriDiv.ExtendedProperties.Add("ExtDescrizioneOrg", "Accantonamento per oneri diversi")
            Me.Columns.Add(Me.dcX803_AccOneriDiv)
            Me.dcX803_UtiPerdCambiDed = New System.Data.DataColumn("X803_UtiPerdCambiDed", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_UtiPerdCambiDed.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_UtiPerdCambiDed.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_UtiPerdCambiDed.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_UtiPerdCambiDed.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_UtiPerdCambiDed.ExtendedProperties.Add("ExtDescrizioneOrg", "Oneri finanziari")
            Me.Columns.Add(Me.dcX803_UtiPerdCambiDed)
            Me.dcX803_PerdCreditiDed = New System.Data.DataColumn("X803_PerdCreditiDed", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_PerdCreditiDed.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_PerdCreditiDed.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_PerdCreditiDed.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_PerdCreditiDed.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_PerdCreditiDed.ExtendedProperties.Add("ExtDescrizioneOrg", "Perdite su crediti ded. nell'es.")
            Me.Columns.Add(Me.dcX803_PerdCreditiDed)
            Me.dcX803_RivGiornaliCanc = New System.Data.DataColumn("X803_RivGiornaliCanc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RivGiornaliCanc.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RivGiornaliCanc.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_RivGiornaliCanc.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RivGiornaliCanc.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RivGiornaliCanc.ExtendedProperties.Add("ExtDescrizioneOrg", "Abbonamenti a riviste e giornali")
            Me.Columns.Add(Me.dcX803_RivGiornaliCanc)
            Me.dcX803_SpPromozionali = New System.Data.DataColumn("X803_SpPromozionali", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_SpPromozionali.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_SpPromozionali.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_SpPromozionali.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_SpPromozionali.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_SpPromozionali.ExtendedProperties.Add("ExtDescrizioneOrg", "Spese omaggio a clienti/art. promo")
            Me.Columns.Add(Me.dcX803_SpPromozionali)
            Me.dcX803_CompNegTrasf = New System.Data.DataColumn("X803_CompNegTrasf", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CompNegTrasf.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CompNegTrasf.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_CompNegTrasf.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CompNegTrasf.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CompNegTrasf.ExtendedProperties.Add("ExtDescrizioneOrg", "Componenti negativi derivanti da")
            Me.Columns.Add(Me.dcX803_CompNegTrasf)
            Me.dcX803_MinConvProd = New System.Data.DataColumn("X803_MinConvProd", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_MinConvProd.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_MinConvProd.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_MinConvProd.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_MinConvProd.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_MinConvProd.ExtendedProperties.Add("ExtDescrizioneOrg", "Minusvalenze da operazioni di")
            Me.Columns.Add(Me.dcX803_MinConvProd)
            Me.dcX803_ImposteTasse = New System.Data.DataColumn("X803_ImposteTasse", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ImposteTasse.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_ImposteTasse.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_ImposteTasse.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ImposteTasse.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ImposteTasse.ExtendedProperties.Add("ExtDescrizioneOrg", "Altri oneri per imposte e tasse")
            Me.Columns.Add(Me.dcX803_ImposteTasse)
            Me.dcX803_OneriDivGest = New System.Data.DataColumn("X803_OneriDivGest", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_OneriDivGest.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_OneriDivGest.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_OneriDivGest.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_OneriDivGest.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_OneriDivGest.ExtendedProperties.Add("ExtDescrizioneOrg", "Altri oneri diversi di gestione")
            Me.Columns.Add(Me.dcX803_OneriDivGest)
            Me.dcX803_AltriCompNeg = New System.Data.DataColumn("X803_AltriCompNeg", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AltriCompNeg.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AltriCompNeg.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_AltriCompNeg.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AltriCompNeg.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AltriCompNeg.ExtendedProperties.Add("ExtDescrizioneOrg", "Altre componenti negative")
            Me.Columns.Add(Me.dcX803_AltriCompNeg)
            Me.dcX803_VarDimVal02 = New System.Data.DataColumn("X803_VarDimVal02", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal02.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal02.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal02.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal02.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal02.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 02")
            Me.Columns.Add(Me.dcX803_VarDimVal02)
            Me.dcX803_VarDimVal04 = New System.Data.DataColumn("X803_VarDimVal04", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal04.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal04.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal04.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal04.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal04.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 04")
            Me.Columns.Add(Me.dcX803_VarDimVal04)
            Me.dcX803_VarDimVal06 = New System.Data.DataColumn("X803_VarDimVal06", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal06.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal06.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal06.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal06.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal06.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 06")
            Me.Columns.Add(Me.dcX803_VarDimVal06)
            Me.dcX803_VarDimVal12 = New System.Data.DataColumn("X803_VarDimVal12", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal12.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal12.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal12.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal12.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal12.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 12")
            Me.Columns.Add(Me.dcX803_VarDimVal12)
            Me.dcX803_VarDimVal20 = New System.Data.DataColumn("X803_VarDimVal20", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal20.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal20.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal20.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal20.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal20.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 20")
            Me.Columns.Add(Me.dcX803_VarDimVal20)
            Me.dcX803_VarDimVal22 = New System.Data.DataColumn("X803_VarDimVal22", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal22.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal22.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal22.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal22.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal22.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 22")
            Me.Columns.Add(Me.dcX803_VarDimVal22)
            Me.dcX803_ImuDed = New System.Data.DataColumn("X803_ImuDed", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ImuDed.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_ImuDed.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_ImuDed.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ImuDed.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ImuDed.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 23")
            Me.Columns.Add(Me.dcX803_ImuDed)
            Me.dcX803_VarDimVal26 = New System.Data.DataColumn("X803_VarDimVal26", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal26.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal26.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal26.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal26.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal26.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 26")
            Me.Columns.Add(Me.dcX803_VarDimVal26)
            Me.dcX803_VarDimVal27 = New System.Data.DataColumn("X803_VarDimVal27", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal27.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal27.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal27.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal27.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal27.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 27")
            Me.Columns.Add(Me.dcX803_VarDimVal27)
            Me.dcX803_VarDimVal28 = New System.Data.DataColumn("X803_VarDimVal28", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal28.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal28.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal28.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal28.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal28.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 28")
            Me.Columns.Add(Me.dcX803_VarDimVal28)
            Me.dcX803_VarDimVal29 = New System.Data.DataColumn("X803_VarDimVal29", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal29.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal29.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal29.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal29.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal29.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 29")
            Me.Columns.Add(Me.dcX803_VarDimVal29)
            Me.dcX803_Filler15 = New System.Data.DataColumn("X803_Filler15", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler15.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler15.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_Filler15.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler15.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler15.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler15)
            Me.dcX803_Filler16 = New System.Data.DataColumn("X803_Filler16", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler16.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler16.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_Filler16.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler16.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler16.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler16)
            Me.dcX803_VarDimVal34 = New System.Data.DataColumn("X803_VarDimVal34", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal34.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal34.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal34.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal34.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal34.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 34")
            Me.Columns.Add(Me.dcX803_VarDimVal34)
            Me.dcX803_Filler18 = New System.Data.DataColumn("X803_Filler18", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler18.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler18.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_Filler18.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler18.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler18.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler18)
            Me.dcX803_VarDimVal36 = New System.Data.DataColumn("X803_VarDimVal36", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal36.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal36.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal36.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal36.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal36.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 36")
            Me.Columns.Add(Me.dcX803_VarDimVal36)
            Me.dcX803_VarDimVal37 = New System.Data.DataColumn("X803_VarDimVal37", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal37.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal37.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal37.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal37.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal37.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 37")
            Me.Columns.Add(Me.dcX803_VarDimVal37)
            Me.dcX803_VarDimVal38 = New System.Data.DataColumn("X803_VarDimVal38", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal38.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal38.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal38.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal38.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal38.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 38")
            Me.Columns.Add(Me.dcX803_VarDimVal38)
            Me.dcX803_BonusCap = New System.Data.DataColumn("X803_BonusCap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_BonusCap.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_BonusCap.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_BonusCap.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_BonusCap.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_BonusCap.ExtendedProperties.Add("ExtDescrizioneOrg", "RG23 Redd. detassato Patent box col.1")
            Me.Columns.Add(Me.dcX803_BonusCap)
            Me.dcX803_PatentBox_c2 = New System.Data.DataColumn("X803_PatentBox_c2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_PatentBox_c2.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_PatentBox_c2.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_PatentBox_c2.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_PatentBox_c2.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_PatentBox_c2.ExtendedProperties.Add("ExtDescrizioneOrg", "RG23 Redd. detassato Ruling col.2")
            Me.Columns.Add(Me.dcX803_PatentBox_c2)
            Me.dcX803_Filler04 = New System.Data.DataColumn("X803_Filler04", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler04.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler04.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_Filler04.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler04.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler04.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler04)
            Me.dcX803_Filler05 = New System.Data.DataColumn("X803_Filler05", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler05.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler05.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_Filler05.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler05.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler05.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler05)
            Me.dcX803_EsNaviPescaC3 = New System.Data.DataColumn("X803_EsNaviPescaC3", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_EsNaviPescaC3.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_EsNaviPescaC3.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_EsNaviPescaC3.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_EsNaviPescaC3.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_EsNaviPescaC3.ExtendedProperties.Add("ExtDescrizioneOrg", "RG23 Redd. detassato Navi/Pesca col.7")
            Me.Columns.Add(Me.dcX803_EsNaviPescaC3)
            Me.dcX803_ReddPart_TOT = New System.Data.DataColumn("X803_ReddPart_TOT", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ReddPart_TOT.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_ReddPart_TOT.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_ReddPart_TOT.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ReddPart_TOT.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ReddPart_TOT.ExtendedProperties.Add("ExtDescrizioneOrg", "RG26 Redditi da partecipazione art. 5")
            Me.Columns.Add(Me.dcX803_ReddPart_TOT)
            Me.dcX803_PerdPart_TOT = New System.Data.DataColumn("X803_PerdPart_TOT", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_PerdPart_TOT.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_PerdPart_TOT.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_PerdPart_TOT.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_PerdPart_TOT.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_PerdPart_TOT.ExtendedProperties.Add("ExtDescrizioneOrg", "RG27 Perdite da partecipazione art. 5")
            Me.Columns.Add(Me.dcX803_PerdPart_TOT)
            Me.dcX803_ProvEse_c1 = New System.Data.DataColumn("X803_ProvEse_c1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ProvEse_c1.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_ProvEse_c1.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_ProvEse_c1.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ProvEse_c1.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ProvEse_c1.ExtendedProperties.Add("ExtDescrizioneOrg", "RG30 Proventi esenti")
            Me.Columns.Add(Me.dcX803_ProvEse_c1)
            Me.dcX803_InsusRimanenze = New System.Data.DataColumn("X803_InsusRimanenze", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.dcX803_InsusRimanenze.DefaultValue = False
            Me.dcX803_InsusRimanenze.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_InsusRimanenze.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_InsusRimanenze.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_InsusRimanenze.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_InsusRimanenze.ExtendedProperties.Add("ExtDescrizioneOrg", "RG38 Insussistenza rimanenze (X)")
            Me.Columns.Add(Me.dcX803_InsusRimanenze)
            Me.dcX803_RimFinaliArt92 = New System.Data.DataColumn("X803_RimFinaliArt92", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RimFinaliArt92.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RimFinaliArt92.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RimFinaliArt92.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RimFinaliArt92.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RimFinaliArt92.ExtendedProperties.Add("ExtDescrizioneOrg", "RG38 Rimanenze finali art. 92")
            Me.Columns.Add(Me.dcX803_RimFinaliArt92)
            Me.dcX803_RimFinaliArt93 = New System.Data.DataColumn("X803_RimFinaliArt93", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RimFinaliArt93.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RimFinaliArt93.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RimFinaliArt93.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RimFinaliArt93.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RimFinaliArt93.ExtendedProperties.Add("ExtDescrizioneOrg", "RG38 Rimanenze finali art. 93")
            Me.Columns.Add(Me.dcX803_RimFinaliArt93)
            Me.dcX803_RimFinaliArt94 = New System.Data.DataColumn("X803_RimFinaliArt94", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RimFinaliArt94.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RimFinaliArt94.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RimFinaliArt94.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RimFinaliArt94.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RimFinaliArt94.ExtendedProperties.Add("ExtDescrizioneOrg", "RG38 Rimanenze finali art. 94")
            Me.Columns.Add(Me.dcX803_RimFinaliArt94)
            Me.dcX803_RimFinAggi = New System.Data.DataColumn("X803_RimFinAggi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RimFinAggi.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RimFinAggi.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_RimFinAggi.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RimFinAggi.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RimFinAggi.ExtendedProperties.Add("ExtDescrizioneOrg", "RG38 di cui rim. fin. relative a")
            Me.Columns.Add(Me.dcX803_RimFinAggi)
            Me.dcX803_Filler06 = New System.Data.DataColumn("X803_Filler06", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler06.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler06.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_Filler06.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler06.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler06.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler06)
            Me.dcX803_S24_c1Num = New System.Data.DataColumn("X803_S24_c1Num", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_S24_c1Num.MaxLength = 3
            Me.dcX803_S24_c1Num.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_S24_c1Num.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX803_S24_c1Num.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_S24_c1Num.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_S24_c1Num.ExtendedProperties.Add("ExtDescrizioneOrg", "RS24 Fabbr. strum. ind. -Numero(c.1)")
            Me.Columns.Add(Me.dcX803_S24_c1Num)
            Me.dcX803_S24_c2Imp = New System.Data.DataColumn("X803_S24_c2Imp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_S24_c2Imp.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_S24_c2Imp.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_S24_c2Imp.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_S24_c2Imp.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_S24_c2Imp.ExtendedProperties.Add("ExtDescrizioneOrg", "RS24 Fabbr. strum. ind. -Imp.  (c.2)")
            Me.Columns.Add(Me.dcX803_S24_c2Imp)
            Me.dcX803_S24_c3Num = New System.Data.DataColumn("X803_S24_c3Num", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_S24_c3Num.MaxLength = 3
            Me.dcX803_S24_c3Num.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_S24_c3Num.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX803_S24_c3Num.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_S24_c3Num.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_S24_c3Num.ExtendedProperties.Add("ExtDescrizioneOrg", "RS24 Fabbr. strum. ind. -Numero(c.3)")
            Me.Columns.Add(Me.dcX803_S24_c3Num)
            Me.dcX803_S24_c4Imp = New System.Data.DataColumn("X803_S24_c4Imp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_S24_c4Imp.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_S24_c4Imp.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_S24_c4Imp.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_S24_c4Imp.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_S24_c4Imp.ExtendedProperties.Add("ExtDescrizioneOrg", "RS24 Fabbr. strum. ind. -Imp.  (c.4)")
            Me.Columns.Add(Me.dcX803_S24_c4Imp)
            Me.dcX803_S25_c1Num = New System.Data.DataColumn("X803_S25_c1Num", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_S25_c1Num.MaxLength = 3
            Me.dcX803_S25_c1Num.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_S25_c1Num.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX803_S25_c1Num.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_S25_c1Num.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_S25_c1Num.ExtendedProperties.Add("ExtDescrizioneOrg", "RS25 Altri fabb. strum. -Numero(c.1)")
            Me.Columns.Add(Me.dcX803_S25_c1Num)
            Me.dcX803_S25_c2Imp = New System.Data.DataColumn("X803_S25_c2Imp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_S25_c2Imp.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_S25_c2Imp.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_S25_c2Imp.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_S25_c2Imp.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_S25_c2Imp.ExtendedProperties.Add("ExtDescrizioneOrg", "RS25 Altri fabb. strum. -Imp.  (c.2)")
            Me.Columns.Add(Me.dcX803_S25_c2Imp)
            Me.dcX803_S25_c3Num = New System.Data.DataColumn("X803_S25_c3Num", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX803_S25_c3Num.MaxLength = 3
            Me.dcX803_S25_c3Num.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_S25_c3Num.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX803_S25_c3Num.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_S25_c3Num.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_S25_c3Num.ExtendedProperties.Add("ExtDescrizioneOrg", "RS25 Altri fabb. strum. -Numero(c.3)")
            Me.Columns.Add(Me.dcX803_S25_c3Num)
            Me.dcX803_S25_c4Imp = New System.Data.DataColumn("X803_S25_c4Imp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_S25_c4Imp.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_S25_c4Imp.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_S25_c4Imp.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_S25_c4Imp.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_S25_c4Imp.ExtendedProperties.Add("ExtDescrizioneOrg", "RS25 Altri fabb. strum. -Imp.  (c.4)")
            Me.Columns.Add(Me.dcX803_S25_c4Imp)
            Me.dcX803_SpNewCostEsPrec = New System.Data.DataColumn("X803_SpNewCostEsPrec", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_SpNewCostEsPrec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_SpNewCostEsPrec.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_SpNewCostEsPrec.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_SpNewCostEsPrec.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_SpNewCostEsPrec.ExtendedProperties.Add("ExtDescrizioneOrg", "RS26 Da es. precedente(*)")
            Me.Columns.Add(Me.dcX803_SpNewCostEsPrec)
            Me.dcX803_SpNewCostEsCorr = New System.Data.DataColumn("X803_SpNewCostEsCorr", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_SpNewCostEsCorr.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_SpNewCostEsCorr.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_SpNewCostEsCorr.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_SpNewCostEsCorr.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_SpNewCostEsCorr.ExtendedProperties.Add("ExtDescrizioneOrg", "RS26 Es. corrente(*)")
            Me.Columns.Add(Me.dcX803_SpNewCostEsCorr)
            Me.dcX803_S118_c2Minusv = New System.Data.DataColumn("X803_S118_c2Minusv", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_S118_c2Minusv.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_S118_c2Minusv.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_S118_c2Minusv.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_S118_c2Minusv.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_S118_c2Minusv.ExtendedProperties.Add("ExtDescrizioneOrg", "RS118 Minusvalenze")
            Me.Columns.Add(Me.dcX803_S118_c2Minusv)
            Me.dcX803_S119_c2Minusv = New System.Data.DataColumn("X803_S119_c2Minusv", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_S119_c2Minusv.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_S119_c2Minusv.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_S119_c2Minusv.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_S119_c2Minusv.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_S119_c2Minusv.ExtendedProperties.Add("ExtDescrizioneOrg", "RS119 Minusvalenze/Azioni")
            Me.Columns.Add(Me.dcX803_S119_c2Minusv)
            Me.dcX803_S119_c4Minusv = New System.Data.DataColumn("X803_S119_c4Minusv", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_S119_c4Minusv.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_S119_c4Minusv.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_S119_c4Minusv.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_S119_c4Minusv.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_S119_c4Minusv.ExtendedProperties.Add("ExtDescrizioneOrg", "RS119 Minusvalenze/Altri titoli")
            Me.Columns.Add(Me.dcX803_S119_c4Minusv)
            Me.dcX803_S119_c5Dividendi = New System.Data.DataColumn("X803_S119_c5Dividendi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_S119_c5Dividendi.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_S119_c5Dividendi.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_S119_c5Dividendi.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_S119_c5Dividendi.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_S119_c5Dividendi.ExtendedProperties.Add("ExtDescrizioneOrg", "RS119 Dividendi")
            Me.Columns.Add(Me.dcX803_S119_c5Dividendi)
            Me.dcX803_TraVariazione = New System.Data.DataColumn("X803_TraVariazione", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.dcX803_TraVariazione.DefaultValue = False
            Me.dcX803_TraVariazione.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_TraVariazione.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_TraVariazione.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_TraVariazione.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_TraVariazione.ExtendedProperties.Add("ExtDescrizioneOrg", "Barrare con X per trasf. progr. 1521")
            Me.Columns.Add(Me.dcX803_TraVariazione)
            Me.dcX803_S120VarCritVal = New System.Data.DataColumn("X803_S120VarCritVal", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.dcX803_S120VarCritVal.DefaultValue = False
            Me.dcX803_S120VarCritVal.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_S120VarCritVal.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_S120VarCritVal.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_S120VarCritVal.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_S120VarCritVal.ExtendedProperties.Add("ExtDescrizioneOrg", "RS120 Variazione criteri valutazione")
            Me.Columns.Add(Me.dcX803_S120VarCritVal)
            Me.dcX803_TotaleErog = New System.Data.DataColumn("X803_TotaleErog", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_TotaleErog.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_TotaleErog.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_TotaleErog.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_TotaleErog.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_TotaleErog.ExtendedProperties.Add("ExtDescrizioneOrg", "Totale erogazioni liberali")
            Me.Columns.Add(Me.dcX803_TotaleErog)
            Me.dcX803_ErogLibLettA = New System.Data.DataColumn("X803_ErogLibLettA", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ErogLibLettA.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_ErogLibLettA.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_ErogLibLettA.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ErogLibLettA.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ErogLibLettA.ExtendedProperties.Add("ExtDescrizioneOrg", "Di cui ai sensi art. 100 c. 2 a)")
            Me.Columns.Add(Me.dcX803_ErogLibLettA)
            Me.dcX803_ErogLibLettB = New System.Data.DataColumn("X803_ErogLibLettB", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ErogLibLettB.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_ErogLibLettB.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_ErogLibLettB.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ErogLibLettB.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ErogLibLettB.ExtendedProperties.Add("ExtDescrizioneOrg", "Di cui ai sensi art. 100 c. 2 b)")
            Me.Columns.Add(Me.dcX803_ErogLibLettB)
            Me.dcX803_ErogLibLettD = New System.Data.DataColumn("X803_ErogLibLettD", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ErogLibLettD.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_ErogLibLettD.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_ErogLibLettD.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ErogLibLettD.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ErogLibLettD.ExtendedProperties.Add("ExtDescrizioneOrg", "Di cui ai sensi art. 100 c. 2 d)")
            Me.Columns.Add(Me.dcX803_ErogLibLettD)
            Me.dcX803_ErogLibLettG = New System.Data.DataColumn("X803_ErogLibLettG", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ErogLibLettG.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_ErogLibLettG.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_ErogLibLettG.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ErogLibLettG.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ErogLibLettG.ExtendedProperties.Add("ExtDescrizioneOrg", "Di cui ai sensi art. 100 c. 2 g)")
            Me.Columns.Add(Me.dcX803_ErogLibLettG)
            Me.dcX803_ErogLibLettH = New System.Data.DataColumn("X803_ErogLibLettH", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ErogLibLettH.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_ErogLibLettH.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_ErogLibLettH.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ErogLibLettH.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ErogLibLettH.ExtendedProperties.Add("ExtDescrizioneOrg", "Di cui ai sensi art. 100 c. 2 h)")
            Me.Columns.Add(Me.dcX803_ErogLibLettH)
            Me.dcX803_ErogLibLettO = New System.Data.DataColumn("X803_ErogLibLettO", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ErogLibLettO.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_ErogLibLettO.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_ErogLibLettO.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ErogLibLettO.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ErogLibLettO.ExtendedProperties.Add("ExtDescrizioneOrg", "Di cui ai sensi art. 100 c. 2 o bis)")
            Me.Columns.Add(Me.dcX803_ErogLibLettO)
            Me.dcX803_ErogLibLettO_ter = New System.Data.DataColumn("X803_ErogLibLettO_ter", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ErogLibLettO_ter.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_ErogLibLettO_ter.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_ErogLibLettO_ter.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ErogLibLettO_ter.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ErogLibLettO_ter.ExtendedProperties.Add("ExtDescrizioneOrg", "Di cui ai sensi art. 100 c. 2 o ter)")
            Me.Columns.Add(Me.dcX803_ErogLibLettO_ter)
            Me.dcX803_ErogLibLettDed = New System.Data.DataColumn("X803_ErogLibLettDed", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_ErogLibLettDed.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_ErogLibLettDed.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_ErogLibLettDed.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_ErogLibLettDed.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_ErogLibLettDed.ExtendedProperties.Add("ExtDescrizioneOrg", "Di cui ai sensi art.14 c.1 DL 35/2005")
            Me.Columns.Add(Me.dcX803_ErogLibLettDed)
            Me.dcX803_Filler07 = New System.Data.DataColumn("X803_Filler07", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler07.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler07.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_Filler07.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler07.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler07.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler07)
            Me.dcX803_Filler08 = New System.Data.DataColumn("X803_Filler08", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler08.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler08.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_Filler08.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler08.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler08.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler08)
            Me.dcX803_EsIniOpere = New System.Data.DataColumn("X803_EsIniOpere", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_EsIniOpere.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_EsIniOpere.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_EsIniOpere.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_EsIniOpere.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_EsIniOpere.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo F06 - Es. ini. relative a opere")
            Me.Columns.Add(Me.dcX803_EsIniOpere)
            Me.dcX803_EsistenzeIniAggi = New System.Data.DataColumn("X803_EsistenzeIniAggi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_EsistenzeIniAggi.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_EsistenzeIniAggi.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_EsistenzeIniAggi.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_EsistenzeIniAggi.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_EsistenzeIniAggi.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo F08 - Es. ini. rel. prod. sogg.")
            Me.Columns.Add(Me.dcX803_EsistenzeIniAggi)
            Me.dcX803_EsIniMerci_Tot = New System.Data.DataColumn("X803_EsIniMerci_Tot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_EsIniMerci_Tot.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_EsIniMerci_Tot.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_EsIniMerci_Tot.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_EsIniMerci_Tot.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_EsIniMerci_Tot.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo F08 - Altre es.ini. rel. a merci")
            Me.Columns.Add(Me.dcX803_EsIniMerci_Tot)
            Me.dcX803_Filler09 = New System.Data.DataColumn("X803_Filler09", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler09.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler09.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_Filler09.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler09.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler09.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler09)
            Me.dcX803_BeniLocFin = New System.Data.DataColumn("X803_BeniLocFin", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_BeniLocFin.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_BeniLocFin.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_BeniLocFin.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_BeniLocFin.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_BeniLocFin.ExtendedProperties.Add("ExtDescrizioneOrg", "Valore relativo a beni acquisiti in")
            Me.Columns.Add(Me.dcX803_BeniLocFin)
            Me.dcX803_AltriBeniStrum = New System.Data.DataColumn("X803_AltriBeniStrum", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AltriBeniStrum.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AltriBeniStrum.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_AltriBeniStrum.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AltriBeniStrum.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AltriBeniStrum.ExtendedProperties.Add("ExtDescrizioneOrg", "Valore relativo ad altri beni strum.")
            Me.Columns.Add(Me.dcX803_AltriBeniStrum)
            Me.dcX803_EsenteIva = New System.Data.DataColumn("X803_EsenteIva", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.dcX803_EsenteIva.DefaultValue = False
            Me.dcX803_EsenteIva.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_EsenteIva.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_EsenteIva.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_EsenteIva.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_EsenteIva.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo F22 - Esenzione I.V.A.")
            Me.Columns.Add(Me.dcX803_EsenteIva)
            Me.dcX803_VolAff = New System.Data.DataColumn("X803_VolAff", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VolAff.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VolAff.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_VolAff.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VolAff.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VolAff.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo F23 - Volume d'affari")
            Me.Columns.Add(Me.dcX803_VolAff)
            Me.dcX803_F32_StudiB = New System.Data.DataColumn("X803_F32_StudiB", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_F32_StudiB.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_F32_StudiB.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_F32_StudiB.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_F32_StudiB.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_F32_StudiB.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo F24 - Op. da att. di intratt.")
            Me.Columns.Add(Me.dcX803_F32_StudiB)
            Me.dcX803_AltreOp = New System.Data.DataColumn("X803_AltreOp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AltreOp.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AltreOp.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_AltreOp.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AltreOp.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AltreOp.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo F24 - Altre operazioni")
            Me.Columns.Add(Me.dcX803_AltreOp)
            Me.dcX803_Iva = New System.Data.DataColumn("X803_Iva", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Iva.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Iva.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_Iva.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Iva.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Iva.ExtendedProperties.Add("ExtDescrizioneOrg", "I.V.A. sulle operazioni imponibili")
            Me.Columns.Add(Me.dcX803_Iva)
            Me.dcX803_SplitPayment = New System.Data.DataColumn("X803_SplitPayment", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_SplitPayment.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_SplitPayment.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_SplitPayment.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_SplitPayment.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_SplitPayment.ExtendedProperties.Add("ExtDescrizioneOrg", "I.V.A. su operazioni di split payment")
            Me.Columns.Add(Me.dcX803_SplitPayment)
            Me.dcX803_IvaDiCuiAnniPrec = New System.Data.DataColumn("X803_IvaDiCuiAnniPrec", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_IvaDiCuiAnniPrec.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_IvaDiCuiAnniPrec.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_IvaDiCuiAnniPrec.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_IvaDiCuiAnniPrec.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_IvaDiCuiAnniPrec.ExtendedProperties.Add("ExtDescrizioneOrg", "I.V.A. rel. alle op. effettuate in")
            Me.Columns.Add(Me.dcX803_IvaDiCuiAnniPrec)
            Me.dcX803_IvaDiCuiAnnoCorr = New System.Data.DataColumn("X803_IvaDiCuiAnnoCorr", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_IvaDiCuiAnnoCorr.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_IvaDiCuiAnnoCorr.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_IvaDiCuiAnnoCorr.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_IvaDiCuiAnnoCorr.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_IvaDiCuiAnnoCorr.ExtendedProperties.Add("ExtDescrizioneOrg", "I.V.A. rel. alle op. effettuate nell'")
            Me.Columns.Add(Me.dcX803_IvaDiCuiAnnoCorr)
            Me.dcX803_IvaIntrattenimento = New System.Data.DataColumn("X803_IvaIntrattenimento", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_IvaIntrattenimento.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_IvaIntrattenimento.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_IvaIntrattenimento.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_IvaIntrattenimento.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_IvaIntrattenimento.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo F26 - IVA su op. di intratt.")
            Me.Columns.Add(Me.dcX803_IvaIntrattenimento)
            Me.dcX803_F35_StudiC = New System.Data.DataColumn("X803_F35_StudiC", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_F35_StudiC.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_F35_StudiC.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_F35_StudiC.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_F35_StudiC.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_F35_StudiC.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo F27 - I.V.A. detraibile forf.")
            Me.Columns.Add(Me.dcX803_F35_StudiC)
            Me.dcX803_AltraIva = New System.Data.DataColumn("X803_AltraIva", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AltraIva.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AltraIva.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_AltraIva.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AltraIva.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AltraIva.ExtendedProperties.Add("ExtDescrizioneOrg", "Rigo F27 - Altra IVA")
            Me.Columns.Add(Me.dcX803_AltraIva)
            Me.dcX803_FlagCassa = New System.Data.DataColumn("X803_FlagCassa", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.dcX803_FlagCassa.DefaultValue = False
            Me.dcX803_FlagCassa.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_FlagCassa.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_FlagCassa.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_FlagCassa.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_FlagCassa.ExtendedProperties.Add("ExtDescrizioneOrg", "F29 Cambio da cassa a competenza (X)")
            Me.Columns.Add(Me.dcX803_FlagCassa)
            Me.dcX803_FlagComp = New System.Data.DataColumn("X803_FlagComp", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.dcX803_FlagComp.DefaultValue = False
            Me.dcX803_FlagComp.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX803_FlagComp.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX803_FlagComp.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_FlagComp.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_FlagComp.ExtendedProperties.Add("ExtDescrizioneOrg", "F29 Cambio da competenza a cassa (X)")
            Me.Columns.Add(Me.dcX803_FlagComp)
            Me.dcX803_CompPosZ901 = New System.Data.DataColumn("X803_CompPosZ901", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CompPosZ901.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CompPosZ901.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_CompPosZ901.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CompPosZ901.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CompPosZ901.ExtendedProperties.Add("ExtDescrizioneOrg", "F30 Comp. reddituali positivi che")
            Me.Columns.Add(Me.dcX803_CompPosZ901)
            Me.dcX803_CompPosZ902 = New System.Data.DataColumn("X803_CompPosZ902", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CompPosZ902.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CompPosZ902.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_CompPosZ902.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CompPosZ902.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CompPosZ902.ExtendedProperties.Add("ExtDescrizioneOrg", "F31 Comp. reddituali positivi che")
            Me.Columns.Add(Me.dcX803_CompPosZ902)
            Me.dcX803_CompPosZ903 = New System.Data.DataColumn("X803_CompPosZ903", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CompPosZ903.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CompPosZ903.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_CompPosZ903.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CompPosZ903.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CompPosZ903.ExtendedProperties.Add("ExtDescrizioneOrg", "F32 Comp. reddituali negativi che")
            Me.Columns.Add(Me.dcX803_CompPosZ903)
            Me.dcX803_CompPosZ904 = New System.Data.DataColumn("X803_CompPosZ904", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_CompPosZ904.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_CompPosZ904.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_CompPosZ904.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_CompPosZ904.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_CompPosZ904.ExtendedProperties.Add("ExtDescrizioneOrg", "F33 Comp. reddituali negativi che")
            Me.Columns.Add(Me.dcX803_CompPosZ904)
            Me.dcX803_Filler10 = New System.Data.DataColumn("X803_Filler10", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler10.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler10.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_Filler10.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler10.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler10.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler10)
            Me.dcX803_RicArt85_Enotu = New System.Data.DataColumn("X803_RicArt85_Enotu", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RicArt85_Enotu.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RicArt85_Enotu.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_RicArt85_Enotu.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RicArt85_Enotu.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RicArt85_Enotu.ExtendedProperties.Add("ExtDescrizioneOrg", "RG2  Attivita' di enoturismo")
            Me.Columns.Add(Me.dcX803_RicArt85_Enotu)
            Me.dcX803_VarDimVal42 = New System.Data.DataColumn("X803_VarDimVal42", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal42.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal42.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_VarDimVal42.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal42.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal42.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 42")
            Me.Columns.Add(Me.dcX803_VarDimVal42)
            Me.dcX803_VarDimVal43 = New System.Data.DataColumn("X803_VarDimVal43", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal43.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal43.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_VarDimVal43.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal43.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal43.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 43")
            Me.Columns.Add(Me.dcX803_VarDimVal43)
            Me.dcX803_VarDimVal44 = New System.Data.DataColumn("X803_VarDimVal44", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal44.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal44.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_VarDimVal44.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal44.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal44.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 44")
            Me.Columns.Add(Me.dcX803_VarDimVal44)
            Me.dcX803_VarDimVal45 = New System.Data.DataColumn("X803_VarDimVal45", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal45.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal45.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_VarDimVal45.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal45.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal45.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 45")
            Me.Columns.Add(Me.dcX803_VarDimVal45)
            Me.dcX803_EsenteDoc = New System.Data.DataColumn("X803_EsenteDoc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_EsenteDoc.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_EsenteDoc.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_EsenteDoc.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_EsenteDoc.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_EsenteDoc.ExtendedProperties.Add("ExtDescrizioneOrg", "RG23 Documentazione col.3")
            Me.Columns.Add(Me.dcX803_EsenteDoc)
            Me.dcX803_EsenteNaviInt = New System.Data.DataColumn("X803_EsenteNaviInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_EsenteNaviInt.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_EsenteNaviInt.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_EsenteNaviInt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_EsenteNaviInt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_EsenteNaviInt.ExtendedProperties.Add("ExtDescrizioneOrg", "RG23 Navi reg. internazionale col.5")
            Me.Columns.Add(Me.dcX803_EsenteNaviInt)
            Me.dcX803_EsenteNaviIntPlus = New System.Data.DataColumn("X803_EsenteNaviIntPlus", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_EsenteNaviIntPlus.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_EsenteNaviIntPlus.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_EsenteNaviIntPlus.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_EsenteNaviIntPlus.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_EsenteNaviIntPlus.ExtendedProperties.Add("ExtDescrizioneOrg", "RG23 Navi reg. internaz./Plusv. col.6")
            Me.Columns.Add(Me.dcX803_EsenteNaviIntPlus)
            Me.dcX803_RicVendPrest = New System.Data.DataColumn("X803_RicVendPrest", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_RicVendPrest.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_RicVendPrest.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_RicVendPrest.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_RicVendPrest.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_RicVendPrest.ExtendedProperties.Add("ExtDescrizioneOrg", "Ricavi delle vendite e delle prestaz.")
            Me.Columns.Add(Me.dcX803_RicVendPrest)
            Me.dcX803_AltriRicProv = New System.Data.DataColumn("X803_AltriRicProv", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_AltriRicProv.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_AltriRicProv.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX803_AltriRicProv.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_AltriRicProv.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_AltriRicProv.ExtendedProperties.Add("ExtDescrizioneOrg", "Altri ricavi e proventi")
            Me.Columns.Add(Me.dcX803_AltriRicProv)
            Me.dcX803_VarDimVal47 = New System.Data.DataColumn("X803_VarDimVal47", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal47.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal47.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal47.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal47.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal47.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 47")
            Me.Columns.Add(Me.dcX803_VarDimVal47)
            Me.dcX803_Filler11 = New System.Data.DataColumn("X803_Filler11", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler11.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler11.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_Filler11.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler11.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler11.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler11)
            Me.dcX803_Filler12 = New System.Data.DataColumn("X803_Filler12", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler12.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler12.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_Filler12.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler12.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler12.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler12)
            Me.dcX803_Filler13 = New System.Data.DataColumn("X803_Filler13", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_Filler13.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_Filler13.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_Filler13.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_Filler13.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_Filler13.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            Me.Columns.Add(Me.dcX803_Filler13)
            Me.dcX803_VarDimVal49 = New System.Data.DataColumn("X803_VarDimVal49", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal49.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal49.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal49.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal49.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal49.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 49")
            Me.Columns.Add(Me.dcX803_VarDimVal49)
            Me.dcX803_VarDimVal50 = New System.Data.DataColumn("X803_VarDimVal50", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal50.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal50.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal50.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal50.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal50.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 50")
            Me.Columns.Add(Me.dcX803_VarDimVal50)
            Me.dcX803_VarDimVal51 = New System.Data.DataColumn("X803_VarDimVal51", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX803_VarDimVal51.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX803_VarDimVal51.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX803_VarDimVal51.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX803_VarDimVal51.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX803_VarDimVal51.ExtendedProperties.Add("ExtDescrizioneOrg", "RG22 Codice 51")
            Me.Columns.Add(Me.dcX803_VarDimVal51)
        End Sub

    End Class

End Class

' ---- dsTmpTraSP.14.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X803RGRow
        Inherits Global.System.Data.DataRow
        
        Private dtX803RG As X803RGDataTable
        
        Public Property X803_DB7502024TCO() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_DB7502024TCOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_DB7502024TCOColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_DB7502024TCOColumn) = Left(value,0)
                End If
            End Set
        End Property
        
        Public Property X803_FLAG() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_FLAGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_FLAGColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_FLAGColumn) = Left(value,1)
                End If
            End Set
        End Property
        
        Public Property X803_Chiave() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ChiaveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_ChiaveColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ChiaveColumn) = Left(value,2)
                End If
            End Set
        End Property
        
        Public Property X803_CodFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CodFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_CodFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CodFisColumn) = Left(value,11)
                End If
            End Set
        End Property
        
        Public Property X803_SubIns() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SubInsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_SubInsColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SubInsColumn) = Left(value,1)
                End If
            End Set
        End Property
        
        Public Property X803_IniPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_IniPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX803RG.X803_IniPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_IniPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_FinPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_FinPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX803RG.X803_FinPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_FinPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Simulazione() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SimulazioneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX803RG.X803_SimulazioneColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SimulazioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_TipoDich() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_TipoDichColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_TipoDichColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_TipoDichColumn) = Left(value,1)
                End If
            End Set
        End Property
        
        Public Property X803_RipCodif() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RipCodifColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX803RG.X803_RipCodifColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RipCodifColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_G1DesAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_G1DesAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_G1DesAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_G1DesAtColumn) = Left(value,46)
                End If
            End Set
        End Property
        
        Public Property X803_G1Codif() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_G1CodifColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_G1CodifColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_G1CodifColumn) = Left(value,6)
                End If
            End Set
        End Property
        
        Public Property X803_TraStudi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_TraStudiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX803RG.X803_TraStudiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_TraStudiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CausaEsclStudi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CausaEsclStudiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CausaEsclStudiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CausaEsclStudiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarAttG() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarAttGColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX803RG.X803_VarAttGColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarAttGColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CodCom() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CodComColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_CodComColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CodComColumn) = Left(value,4)
                End If
            End Set
        End Property
        
        Public Property X803_ComAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ComAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_ComAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ComAtColumn) = Left(value,28)
                End If
            End Set
        End Property
        
        Public Property X803_ProAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ProAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_ProAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ProAtColumn) = Left(value,2)
                End If
            End Set
        End Property
        
        Public Property X803_IndAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_IndAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_IndAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_IndAtColumn) = Left(value,30)
                End If
            End Set
        End Property
        
        Public Property X803_CapAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CapAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_CapAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CapAtColumn) = Left(value,5)
                End If
            End Set
        End Property
        
        Public Property X803_BarArt() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_BarArtColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX803RG.X803_BarArtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_BarArtColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RitPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RitPrecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RitPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RitPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RitProv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RitProvColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RitProvColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RitProvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RitAtt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RitAttColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RitAttColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RitAttColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RitBonifici() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RitBonificiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RitBonificiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RitBonificiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AV_CreFondC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AV_CreFondC1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AV_CreFondC1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AV_CreFondC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_AV_CreAltriC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AV_CreAltriC1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AV_CreAltriC1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AV_CreAltriC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicArt85_c2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicArt85_c2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicArt85_c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicArt85_c2Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicArt85_c1094() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicArt85_c1094Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicArt85_c1094Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicArt85_c1094Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicArt85_c1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicArt85_c1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicArt85_c1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicArt85_c1Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicArt85_Agrit() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicArt85_AgritColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicArt85_AgritColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicArt85_AgritColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicArt85_DedForf() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicArt85_DedForfColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicArt85_DedForfColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicArt85_DedForfColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicaviRinno() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicaviRinnoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicaviRinnoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicaviRinnoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicArt85_FlagDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicArt85_FlagDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicArt85_FlagDedColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicArt85_FlagDedColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.15.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X803RGRow
        Inherits Global.System.Data.DataRow
        
        Public Property X803_RicaviAggio() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicaviAggioColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicaviAggioColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicaviAggioColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltriRicavi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltriRicaviColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AltriRicaviColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltriRicaviColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_PlusvCessPartecip() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_PlusvCessPartecipColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_PlusvCessPartecipColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_PlusvCessPartecipColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltriRicArt85c1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltriRicArt85c1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AltriRicArt85c1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltriRicArt85c1Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicAltro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicAltroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicAltroColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicAltroColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_PlusvRamoAz_c1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_PlusvRamoAz_c1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_PlusvRamoAz_c1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_PlusvRamoAz_c1Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_IncrLavInterni() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_IncrLavInterniColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_IncrLavInterniColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_IncrLavInterniColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_UtPerdLeaseBack() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_UtPerdLeaseBackColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_UtPerdLeaseBackColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_UtPerdLeaseBackColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_PlusvPartImp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_PlusvPartImpColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_PlusvPartImpColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_PlusvPartImpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltriCompPos() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltriCompPosColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AltriCompPosColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltriCompPosColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarAumVal01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarAumVal01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarAumVal01Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarAumVal01Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarAumVal04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarAumVal04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarAumVal04Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarAumVal04Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarAumVal06() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarAumVal06Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarAumVal06Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarAumVal06Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RedditoDaTrust() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RedditoDaTrustColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RedditoDaTrustColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RedditoDaTrustColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RecRetiImprese() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RecRetiImpreseColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RecRetiImpreseColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RecRetiImpreseColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_TraPlusv() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_TraPlusvColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(False,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX803RG.X803_TraPlusvColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_TraPlusvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_PlusvResidenzaEstero() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_PlusvResidenzaEsteroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_PlusvResidenzaEsteroColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_PlusvResidenzaEsteroColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarAumVal12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarAumVal12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarAumVal12Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarAumVal12Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarAumVal13() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarAumVal13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarAumVal13Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarAumVal13Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarAumVal14() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarAumVal14Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarAumVal14Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarAumVal14Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarAumVal15() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarAumVal15Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarAumVal15Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarAumVal15Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler14() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler14Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_Filler14Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler14Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler17() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler17Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_Filler17Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler17Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarAumVal21() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarAumVal21Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarAumVal21Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarAumVal21Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsistInizialiArt92() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsistInizialiArt92Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsistInizialiArt92Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsistInizialiArt92Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsistInizialiArt93() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsistInizialiArt93Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsistInizialiArt93Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsistInizialiArt93Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsistInizialiArt94() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsistInizialiArt94Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsistInizialiArt94Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsistInizialiArt94Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_CostiMatPrime() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CostiMatPrimeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CostiMatPrimeColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CostiMatPrimeColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CostiAggFisso() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CostiAggFissoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CostiAggFissoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CostiAggFissoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CostiAggDistr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CostiAggDistrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CostiAggDistrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CostiAggDistrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CostiDistr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CostiDistrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CostiDistrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CostiDistrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CompNoAff() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CompNoAffColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CompNoAffColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CompNoAffColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CompNoAffNoAmm() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CompNoAffNoAmmColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CompNoAffNoAmmColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CompNoAffNoAmmColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_FondiPrev() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_FondiPrevColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_FondiPrevColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_FondiPrevColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.16.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class X803RGRow
        Inherits Global.System.Data.DataRow
        
        Public Property X803_CostiAmmSociSP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CostiAmmSociSPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_CostiAmmSociSPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CostiAmmSociSPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltreSpLavDip() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltreSpLavDipColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_AltreSpLavDipColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltreSpLavDipColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpeTrasCorr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpeTrasCorrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpeTrasCorrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpeTrasCorrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_G15DiCuiProf() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_G15DiCuiProfColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_G15DiCuiProfColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_G15DiCuiProfColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler01Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler01Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_G15CoCoCo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_G15CoCoCoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_G15CoCoCoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_G15CoCoCoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_UtiliAssociati() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_UtiliAssociatiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_UtiliAssociatiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_UtiliAssociatiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_QuoteAmmortamento() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_QuoteAmmortamentoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_QuoteAmmortamentoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_QuoteAmmortamentoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AmmBeniMobili() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AmmBeniMobiliColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_AmmBeniMobiliColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AmmBeniMobiliColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_BeniNoSupEuro516() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_BeniNoSupEuro516Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_BeniNoSupEuro516Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_BeniNoSupEuro516Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_CanoniLocFinanziaria() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CanoniLocFinanziariaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_CanoniLocFinanziariaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CanoniLocFinanziariaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_NumAutoMoto() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_NumAutoMotoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return CType("",String)
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_NumAutoMotoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_NumAutoMotoColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X803_DedForfAut() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_DedForfAutColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_DedForfAutColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_DedForfAutColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_DedAutoRegione() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_DedAutoRegioneColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_DedAutoRegioneColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_DedAutoRegioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CostiGodiTerzi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CostiGodiTerziColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_CostiGodiTerziColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CostiGodiTerziColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CanoniImmobili() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CanoniImmobiliColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_CanoniImmobiliColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CanoniImmobiliColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_BeniLocNoFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_BeniLocNoFinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_BeniLocNoFinColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_BeniLocNoFinColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler02() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler02Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler02Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler02Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_MinusvOrd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_MinusvOrdColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_MinusvOrdColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_MinusvOrdColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_MinusvCessPart() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_MinusvCessPartColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_MinusvCessPartColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_MinusvCessPartColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltreSpPiuEsDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltreSpPiuEsDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_AltreSpPiuEsDedColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltreSpPiuEsDedColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpeRappDed100() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpeRappDed100Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpeRappDed100Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpeRappDed100Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpeDedParziale() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpeDedParzialeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpeDedParzialeColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpeDedParzialeColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler03() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler03Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler03Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler03Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpeAlb() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpeAlbColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpeAlbColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpeAlbColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltreSpDedRicavi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltreSpDedRicaviColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_AltreSpDedRicaviColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltreSpDedRicaviColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpManutDedEs() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpManutDedEsColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpManutDedEsColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpManutDedEsColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ManFabImmob() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ManFabImmobColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ManFabImmobColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ManFabImmobColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpAcqServizi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpAcqServiziColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpAcqServiziColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpAcqServiziColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltriCostiServ() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltriCostiServColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_AltriCostiServColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltriCostiServColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CostiGodBeniTerzi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CostiGodBeniTerziColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_CostiGodBeniTerziColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CostiGodBeniTerziColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ContributiSoloLav() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ContributiSoloLavColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ContributiSoloLavColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ContributiSoloLavColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RimbSpeseAmm() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RimbSpeseAmmColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_RimbSpeseAmmColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RimbSpeseAmmColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AmmCostiPlur() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AmmCostiPlurColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_AmmCostiPlurColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AmmCostiPlurColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.17.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X803RGRow
        Inherits Global.System.Data.DataRow
        
        Public Property X803_AccOneriDiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AccOneriDivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AccOneriDivColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AccOneriDivColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_UtiPerdCambiDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_UtiPerdCambiDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_UtiPerdCambiDedColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_UtiPerdCambiDedColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_PerdCreditiDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_PerdCreditiDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_PerdCreditiDedColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_PerdCreditiDedColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RivGiornaliCanc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RivGiornaliCancColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RivGiornaliCancColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RivGiornaliCancColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpPromozionali() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpPromozionaliColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_SpPromozionaliColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpPromozionaliColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CompNegTrasf() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CompNegTrasfColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CompNegTrasfColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CompNegTrasfColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_MinConvProd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_MinConvProdColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_MinConvProdColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_MinConvProdColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ImposteTasse() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ImposteTasseColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_ImposteTasseColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ImposteTasseColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_OneriDivGest() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_OneriDivGestColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_OneriDivGestColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_OneriDivGestColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltriCompNeg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltriCompNegColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AltriCompNegColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltriCompNegColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal02() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal02Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal02Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal02Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal04Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal04Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal06() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal06Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal06Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal06Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal12Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal12Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal20() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal20Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal20Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal20Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal22() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal22Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal22Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal22Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_ImuDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ImuDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_ImuDedColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ImuDedColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal26() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal26Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal26Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal26Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal27() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal27Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal27Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal27Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal28() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal28Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal28Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal28Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal29() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal29Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal29Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal29Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler15() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler15Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_Filler15Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler15Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler16() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler16Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_Filler16Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler16Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal34() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal34Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal34Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal34Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler18() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler18Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_Filler18Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler18Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal36() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal36Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal36Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal36Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal37() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal37Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal37Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal37Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal38() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal38Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal38Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal38Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_BonusCap() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_BonusCapColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_BonusCapColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_BonusCapColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_PatentBox_c2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_PatentBox_c2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_PatentBox_c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_PatentBox_c2Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_Filler04Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler04Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler05() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler05Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_Filler05Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler05Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsNaviPescaC3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsNaviPescaC3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsNaviPescaC3Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsNaviPescaC3Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_ReddPart_TOT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ReddPart_TOTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_ReddPart_TOTColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ReddPart_TOTColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_PerdPart_TOT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_PerdPart_TOTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_PerdPart_TOTColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_PerdPart_TOTColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.18.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X803RGRow
        Inherits System.Data.DataRow
        
        Public Property X803_ProvEse_c1 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ProvEse_c1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ProvEse_c1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ProvEse_c1Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_InsusRimanenze As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_InsusRimanenzeColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return CType(False,Boolean)
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX803RG.X803_InsusRimanenzeColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_InsusRimanenzeColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RimFinaliArt92 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RimFinaliArt92Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_RimFinaliArt92Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RimFinaliArt92Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RimFinaliArt93 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RimFinaliArt93Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_RimFinaliArt93Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RimFinaliArt93Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RimFinaliArt94 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RimFinaliArt94Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_RimFinaliArt94Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RimFinaliArt94Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RimFinAggi As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RimFinAggiColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_RimFinAggiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RimFinAggiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler06 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler06Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler06Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler06Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_S24_c1Num As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S24_c1NumColumn),String)
                Catch e As System.InvalidCastException
                    Return CType("",String)
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_S24_c1NumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S24_c1NumColumn) = Left(value,3)
                End If
            End Set
        End Property
        
        Public Property X803_S24_c2Imp As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S24_c2ImpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S24_c2ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S24_c2ImpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S24_c3Num As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S24_c3NumColumn),String)
                Catch e As System.InvalidCastException
                    Return CType("",String)
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_S24_c3NumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S24_c3NumColumn) = Left(value,3)
                End If
            End Set
        End Property
        
        Public Property X803_S24_c4Imp As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S24_c4ImpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S24_c4ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S24_c4ImpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S25_c1Num As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S25_c1NumColumn),String)
                Catch e As System.InvalidCastException
                    Return CType("",String)
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_S25_c1NumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S25_c1NumColumn) = Left(value,3)
                End If
            End Set
        End Property
        
        Public Property X803_S25_c2Imp As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S25_c2ImpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S25_c2ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S25_c2ImpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S25_c3Num As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S25_c3NumColumn),String)
                Catch e As System.InvalidCastException
                    Return CType("",String)
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_S25_c3NumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S25_c3NumColumn) = Left(value,3)
                End If
            End Set
        End Property
        
        Public Property X803_S25_c4Imp As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S25_c4ImpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S25_c4ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S25_c4ImpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpNewCostEsPrec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpNewCostEsPrecColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpNewCostEsPrecColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpNewCostEsPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpNewCostEsCorr As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpNewCostEsCorrColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpNewCostEsCorrColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpNewCostEsCorrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S118_c2Minusv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S118_c2MinusvColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S118_c2MinusvColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S118_c2MinusvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S119_c2Minusv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S119_c2MinusvColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S119_c2MinusvColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S119_c2MinusvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S119_c4Minusv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S119_c4MinusvColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S119_c4MinusvColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S119_c4MinusvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S119_c5Dividendi As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S119_c5DividendiColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_S119_c5DividendiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S119_c5DividendiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_TraVariazione As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_TraVariazioneColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return CType(False,Boolean)
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX803RG.X803_TraVariazioneColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_TraVariazioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_S120VarCritVal As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_S120VarCritValColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return CType(False,Boolean)
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX803RG.X803_S120VarCritValColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_S120VarCritValColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_TotaleErog As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_TotaleErogColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_TotaleErogColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_TotaleErogColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettA As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettAColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettAColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettAColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettB As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettBColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettBColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettBColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettD As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettDColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettDColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettDColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettG As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettGColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettGColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettGColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettH As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettHColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettHColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettHColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettO As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettOColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettOColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettOColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettO_ter As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettO_terColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettO_terColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettO_terColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ErogLibLettDed As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ErogLibLettDedColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ErogLibLettDedColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ErogLibLettDedColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler07 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler07Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler07Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler07Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler08 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler08Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler08Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler08Column) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.19.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X803RGRow
        Inherits Global.System.Data.DataRow
        
        Public Property X803_EsIniOpere() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsIniOpereColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsIniOpereColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsIniOpereColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsistenzeIniAggi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsistenzeIniAggiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsistenzeIniAggiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsistenzeIniAggiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsIniMerci_Tot() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsIniMerci_TotColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsIniMerci_TotColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsIniMerci_TotColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler09() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler09Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_Filler09Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler09Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_BeniLocFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_BeniLocFinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_BeniLocFinColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_BeniLocFinColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltriBeniStrum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltriBeniStrumColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AltriBeniStrumColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltriBeniStrumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsenteIva() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsenteIvaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(false,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX803RG.X803_EsenteIvaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsenteIvaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_VolAff() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VolAffColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VolAffColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VolAffColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_F32_StudiB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_F32_StudiBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_F32_StudiBColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_F32_StudiBColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltreOp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltreOpColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AltreOpColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltreOpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Iva() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_IvaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_IvaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_IvaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_SplitPayment() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SplitPaymentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_SplitPaymentColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SplitPaymentColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_IvaDiCuiAnniPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_IvaDiCuiAnniPrecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_IvaDiCuiAnniPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_IvaDiCuiAnniPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_IvaDiCuiAnnoCorr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_IvaDiCuiAnnoCorrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_IvaDiCuiAnnoCorrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_IvaDiCuiAnnoCorrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_IvaIntrattenimento() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_IvaIntrattenimentoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_IvaIntrattenimentoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_IvaIntrattenimentoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_F35_StudiC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_F35_StudiCColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_F35_StudiCColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_F35_StudiCColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltraIva() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltraIvaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AltraIvaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltraIvaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_FlagCassa() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_FlagCassaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(false,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX803RG.X803_FlagCassaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_FlagCassaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_FlagComp() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_FlagCompColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(false,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX803RG.X803_FlagCompColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_FlagCompColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CompPosZ901() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CompPosZ901Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CompPosZ901Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CompPosZ901Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_CompPosZ902() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CompPosZ902Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CompPosZ902Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CompPosZ902Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_CompPosZ903() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CompPosZ903Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CompPosZ903Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CompPosZ903Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_CompPosZ904() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CompPosZ904Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CompPosZ904Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CompPosZ904Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_Filler10Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler10Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicArt85_Enotu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicArt85_EnotuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicArt85_EnotuColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicArt85_EnotuColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal42() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal42Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal42Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal42Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal43() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal43Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal43Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal43Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal44() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal44Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal44Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal44Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal45() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal45Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_VarDimVal45Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal45Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsenteDoc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsenteDocColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsenteDocColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsenteDocColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsenteNaviInt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsenteNaviIntColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsenteNaviIntColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsenteNaviIntColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_EsenteNaviIntPlus() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_EsenteNaviIntPlusColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_EsenteNaviIntPlusColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_EsenteNaviIntPlusColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicVendPrest() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicVendPrestColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicVendPrestColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicVendPrestColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltriRicProv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltriRicProvColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AltriRicProvColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltriRicProvColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.20.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X803RGRow
        Inherits Global.System.Data.DataRow
        
        Public Property X803_VarDimVal47() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal47Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_VarDimVal47Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal47Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler11Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler11Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler12Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler12Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler13() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler13Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler13Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal49() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal49Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_VarDimVal49Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal49Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal50() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal50Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_VarDimVal50Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal50Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal51() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal51Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_VarDimVal51Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal51Column) = value
                End If
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class X804REDataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Private dcX804_DB7502024TCO As Global.System.Data.DataColumn
        
        Private dcX804_FLAG As Global.System.Data.DataColumn
        
        Private dcX804_Chiave As Global.System.Data.DataColumn
        
        Private dcX804_CodFis As Global.System.Data.DataColumn
        
        Private dcX804_SubIns As Global.System.Data.DataColumn
        
        Private dcX804_IniPer As Global.System.Data.DataColumn
        
        Private dcX804_FinPer As Global.System.Data.DataColumn
        
        Private dcX804_Simulazione As Global.System.Data.DataColumn
        
        Private dcX804_TipoDich As Global.System.Data.DataColumn
        
        Private dcX804_VarConOrd As Global.System.Data.DataColumn
        
        Private dcX804_ConOrd As Global.System.Data.DataColumn
        
        Private dcX804_RipCodif As Global.System.Data.DataColumn
        
        Private dcX804_E1DesAt As Global.System.Data.DataColumn
        
        Private dcX804_E1Codif As Global.System.Data.DataColumn
        
        Private dcX804_TraStudi As Global.System.Data.DataColumn
        
        Private dcX804_E1CauseStu As Global.System.Data.DataColumn
        
        Private dcX804_VarAttE As Global.System.Data.DataColumn
        
        Private dcX804_CodComAt As Global.System.Data.DataColumn
        
        Private dcX804_ComAt As Global.System.Data.DataColumn
        
        Private dcX804_ProAt As Global.System.Data.DataColumn
        
        Private dcX804_IndAt As Global.System.Data.DataColumn
        
        Private dcX804_CapAt As Global.System.Data.DataColumn
        
        Private dcX804_AmmRit As Global.System.Data.DataColumn
        
        Private dcX804_E2 As Global.System.Data.DataColumn
        
        Private dcX804_E3 As Global.System.Data.DataColumn
        
        Private dcX804_E4 As Global.System.Data.DataColumn
        
        Private dcX804_E5Altro As Global.System.Data.DataColumn
        
        Private dcX804_E7QuoteAmm As Global.System.Data.DataColumn
        
        Private dcX804_Filler01 As Global.System.Data.DataColumn
        
        Private dcX804_Filler02 As Global.System.Data.DataColumn
        
        Private dcX804_E7Magg As Global.System.Data.DataColumn
        
        Private dcX804_E7Magg_29 As Global.System.Data.DataColumn
        
        Private dcX804_E8Canoni As Global.System.Data.DataColumn
        
        Private dcX804_E8Magg As Global.System.Data.DataColumn
        
        Private dcX804_E8Magg_29 As Global.System.Data.DataColumn
        
        Private dcX804_E9 As Global.System.Data.DataColumn
        
        Private dcX804_E10Altre As Global.System.Data.DataColumn
        
        Private dcX804_E10Amm As Global.System.Data.DataColumn
        
        Private dcX804_E11 As Global.System.Data.DataColumn
        
        Private dcX804_E11CoCoCo As Global.System.Data.DataColumn
        
        Private dcX804_Filler03 As Global.System.Data.DataColumn
        
        Private dcX804_E12 As Global.System.Data.DataColumn
        
        Private dcX804_E12DiCui As Global.System.Data.DataColumn
        
        Private dcX804_E13 As Global.System.Data.DataColumn
        
        Private dcX804_E14 As Global.System.Data.DataColumn
        
        Private dcX804_E15Altre As Global.System.Data.DataColumn
        
        Private dcX804_E15c2 As Global.System.Data.DataColumn
        
        Private dcX804_E16Alb As Global.System.Data.DataColumn
        
        Private dcX804_E16Altre As Global.System.Data.DataColumn
        
        Private dcX804_E17 As Global.System.Data.DataColumn
        
        Private dcX804_E17AlbMan As Global.System.Data.DataColumn
        
        Private dcX804_E17ServMan As Global.System.Data.DataColumn
        
        Private dcX804_E18 As Global.System.Data.DataColumn
        
        Private dcX804_E19CostiCarb As Global.System.Data.DataColumn
        
        Private dcX804_E19Altre As Global.System.Data.DataColumn
        
        Private dcX804_Filler04 As Global.System.Data.DataColumn
        
        Private dcX804_Filler05 As Global.System.Data.DataColumn
        
        Private dcX804_E19c3 As Global.System.Data.DataColumn
        
        Private dcX804_C_TipoTras As Global.System.Data.DataColumn
        
        Private dcX804_C_GGCalc_18 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGPeriodo_18 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGCalc_19 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGPeriodo_19 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGCalc_20 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGPeriodo_20 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGCalc_21 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGPeriodo_21 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGCalc_22 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGPeriodo_22 As Global.System.Data.DataColumn
        
        Private dcX804_C_Cos5_18 As Global.System.Data.DataColumn
        
        Private dcX804_C_Cos5_19 As Global.System.Data.DataColumn
        
        Private dcX804_C_Cos5_20 As Global.System.Data.DataColumn
        
        Private dcX804_C_Cos5_21 As Global.System.Data.DataColumn
        
        Private dcX804_C_Cos5_22 As Global.System.Data.DataColumn
        
        Private dcX804_C_Cos5_23 As Global.System.Data.DataColumn
        
        Private dcX804_C_Spe5_18 As Global.System.Data.DataColumn
        
        Private dcX804_C_Spe5_19 As Global.System.Data.DataColumn
        
        Private dcX804_C_Spe5_20 As Global.System.Data.DataColumn
        
        Private dcX804_C_Spe5_21 As Global.System.Data.DataColumn
        
        Private dcX804_C_Spe5_22 As Global.System.Data.DataColumn
        
        Private dcX804_C_Spe5_23 As Global.System.Data.DataColumn
        
        Private dcX804_S24_c1Num As Global.System.Data.DataColumn
        
        Private dcX804_S24_c2Imp As Global.System.Data.DataColumn
        
        Private dcX804_S24_c3Num As Global.System.Data.DataColumn
        
        Private dcX804_S24_c4Imp As Global.System.Data.DataColumn
        
        Private dcX804_S25_c1Num As Global.System.Data.DataColumn
        
        Private dcX804_S25_c2Imp As Global.System.Data.DataColumn
        
        Private dcX804_S25_c3Num As Global.System.Data.DataColumn
        
        Private dcX804_S25_c4Imp As Global.System.Data.DataColumn
        
        Private dcX804_Filler07 As Global.System.Data.DataColumn
        
        Private dcX804_Filler08 As Global.System.Data.DataColumn
        
        Private dcX804_EsenteIva As Global.System.Data.DataColumn
        
        Private dcX804_VolAff As Global.System.Data.DataColumn
        
        Private dcX804_AltreOp As Global.System.Data.DataColumn
        
        Private dcX804_G17_StudiB As Global.System.Data.DataColumn
        
        Private dcX804_Iva As Global.System.Data.DataColumn
        
        Private dcX804_SplitPayment As Global.System.Data.DataColumn
        
        Private dcX804_IvaDiCuiAnniPrec As Global.System.Data.DataColumn
        
        Private dcX804_IvaDiCuiAnnoCorr As Global.System.Data.DataColumn
        
        Private dcX804_G19_StudiC As Global.System.Data.DataColumn
        
        Private dcX804_AltraIva As Global.System.Data.DataColumn
        
        Private dcX804_Filler06 As Global.System.Data.DataColumn
        
        Private dcX804_H_ValBeniStr As Global.System.Data.DataColumn
        
        Private dcX804_Filler09 As Global.System.Data.DataColumn
        
        Private dcX804_E18A As Global.System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("X804RE")
            Me.InitClass
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub InitVars()
            Me.dcX804_DB7502024TCO = Me.Columns("X804_DB7502024TCO")
            Me.dcX804_FLAG = Me.Columns("X804_FLAG")
            Me.dcX804_Chiave = Me.Columns("X804_Chiave")
            Me.dcX804_CodFis = Me.Columns("X804_CodFis")
            Me.dcX804_SubIns = Me.Columns("X804_SubIns")
            Me.dcX804_IniPer = Me.Columns("X804_IniPer")
            Me.dcX804_FinPer = Me.Columns("X804_FinPer")
            Me.dcX804_Simulazione = Me.Columns("X804_Simulazione")
            Me.dcX804_TipoDich = Me.Columns("X804_TipoDich")
            Me.dcX804_VarConOrd = Me.Columns("X804_VarConOrd")
            Me.dcX804_ConOrd = Me.Columns("X804_ConOrd")
            Me.dcX804_RipCodif = Me.Columns("X804_RipCodif")
            Me.dcX804_E1DesAt = Me.Columns("X804_E1DesAt")
            Me.dcX804_E1Codif = Me.Columns("X804_E1Codif")
            Me.dcX804_TraStudi = Me.Columns("X804_TraStudi")
            Me.dcX804_E1CauseStu = Me.Columns("X804_E1CauseStu")
            Me.dcX804_VarAttE = Me.Columns("X804_VarAttE")
            Me.dcX804_CodComAt = Me.Columns("X804_CodComAt")
            Me.dcX804_ComAt = Me.Columns("X804_ComAt")
            Me.dcX804_ProAt = Me.Columns("X804_ProAt")
            Me.dcX804_IndAt = Me.Columns("X804_IndAt")
            Me.dcX804_CapAt = Me.Columns("X804_CapAt")
            Me.dcX804_AmmRit = Me.Columns("X804_AmmRit")
            Me.dcX804_E2 = Me.Columns("X804_E2")
            Me.dcX804_E3 = Me.Columns("X804_E3")
            Me.dcX804_E4 = Me.Columns("X804_E4")
            Me.dcX804_E5Altro = Me.Columns("X804_E5Altro")
            Me.dcX804_E7QuoteAmm = Me.Columns("X804_E7QuoteAmm")
            Me.dcX804_Filler01 = Me.Columns("X804_Filler01")
            Me.dcX804_Filler02 = Me.Columns("X804_Filler02")
            Me.dcX804_E7Magg = Me.Columns("X804_E7Magg")
            Me.dcX804_E7Magg_29 = Me.Columns("X804_E7Magg_29")
            Me.dcX804_E8Canoni = Me.Columns("X804_E8Canoni")
            Me.dcX804_E8Magg = Me.Columns("X804_E8Magg")
            Me.dcX804_E8Magg_29 = Me.Columns("X804_E8Magg_29")
            Me.dcX804_E9 = Me.Columns("X804_E9")
            Me.dcX804_E10Altre = Me.Columns("X804_E10Altre")
            Me.dcX804_E10Amm = Me.Columns("X804_E10Amm")
            Me.dcX804_E11 = Me.Columns("X804_E11")
            Me.dcX804_E11CoCoCo = Me.Columns("X804_E11CoCoCo")
            Me.dcX804_Filler03 = Me.Columns("X804_Filler03")
            Me.dcX804_E12 = Me.Columns("X804_E12")
            Me.dcX804_E12DiCui = Me.Columns("X804_E12DiCui")
            Me.dcX804_E13 = Me.Columns("X804_E13")
            Me.dcX804_E14 = Me.Columns("X804_E14")
            Me.dcX804_E15Altre = Me.Columns("X804_E15Altre")
            Me.dcX804_E15c2 = Me.Columns("X804_E15c2")
            Me.dcX804_E16Alb = Me.Columns("X804_E16Alb")
            Me.dcX804_E16Altre = Me.Columns("X804_E16Altre")
            Me.dcX804_E17 = Me.Columns("X804_E17")
            Me.dcX804_E17AlbMan = Me.Columns("X804_E17AlbMan")
            Me.dcX804_E17ServMan = Me.Columns("X804_E17ServMan")
            Me.dcX804_E18 = Me.Columns("X804_E18")
            Me.dcX804_E19CostiCarb = Me.Columns("X804_E19CostiCarb")
            Me.dcX804_E19Altre = Me.Columns("X804_E19Altre")
            Me.dcX804_Filler04 = Me.Columns("X804_Filler04")
            Me.dcX804_Filler05 = Me.Columns("X804_Filler05")
            Me.dcX804_E19c3 = Me.Columns("X804_E19c3")
            Me.dcX804_C_TipoTras = Me.Columns("X804_C_TipoTras")
            Me.dcX804_C_GGCalc_18 = Me.Columns("X804_C_GGCalc_18")
            Me.dcX804_C_GGPeriodo_18 = Me.Columns("X804_C_GGPeriodo_18")
            Me.dcX804_C_GGCalc_19 = Me.Columns("X804_C_GGCalc_19")
            Me.dcX804_C_GGPeriodo_19 = Me.Columns("X804_C_GGPeriodo_19")
            Me.dcX804_C_GGCalc_20 = Me.Columns("X804_C_GGCalc_20")
            Me.dcX804_C_GGPeriodo_20 = Me.Columns("X804_C_GGPeriodo_20")
            Me.dcX804_C_GGCalc_21 = Me.Columns("X804_C_GGCalc_21")
            Me.dcX804_C_GGPeriodo_21 = Me.Columns("X804_C_GGPeriodo_21")
            Me.dcX804_C_GGCalc_22 = Me.Columns("X804_C_GGCalc_22")
            Me.dcX804_C_GGPeriodo_22 = Me.Columns("X804_C_GGPeriodo_22")
            Me.dcX804_C_Cos5_18 = Me.Columns("X804_C_Cos5_18")
            Me.dcX804_C_Cos5_19 = Me.Columns("X804_C_Cos5_19")
            Me.dcX804_C_Cos5_20 = Me.Columns("X804_C_Cos5_20")
            Me.dcX804_C_Cos5_21 = Me.Columns("X804_C_Cos5_21")
            Me.dcX804_C_Cos5_22 = Me.Columns("X804_C_Cos5_22")
            Me.dcX804_C_Cos5_23 = Me.Columns("X804_C_Cos5_23")
            Me.dcX804_C_Spe5_18 = Me.Columns("X804_C_Spe5_18")
            Me.dcX804_C_Spe5_19 = Me.Columns("X804_C_Spe5_19")
            Me.dcX804_C_Spe5_20 = Me.Columns("X804_C_Spe5_20")
            Me.dcX804_C_Spe5_21 = Me.Columns("X804_C_Spe5_21")
            Me.dcX804_C_Spe5_22 = Me.Columns("X804_C_Spe5_22")
            Me.dcX804_C_Spe5_23 = Me.Columns("X804_C_Spe5_23")
            Me.dcX804_S24_c1Num = Me.Columns("X804_S24_c1Num")
            Me.dcX804_S24_c2Imp = Me.Columns("X804_S24_c2Imp")
            Me.dcX804_S24_c3Num = Me.Columns("X804_S24_c3Num")
            Me.dcX804_S24_c4Imp = Me.Columns("X804_S24_c4Imp")
            Me.dcX804_S25_c1Num = Me.Columns("X804_S25_c1Num")
            Me.dcX804_S25_c2Imp = Me.Columns("X804_S25_c2Imp")
            Me.dcX804_S25_c3Num = Me.Columns("X804_S25_c3Num")
            Me.dcX804_S25_c4Imp = Me.Columns("X804_S25_c4Imp")
            Me.dcX804_Filler07 = Me.Columns("X804_Filler07")
            Me.dcX804_Filler08 = Me.Columns("X804_Filler08")
            Me.dcX804_EsenteIva = Me.Columns("X804_EsenteIva")
            Me.dcX804_VolAff = Me.Columns("X804_VolAff")
            Me.dcX804_AltreOp = Me.Columns("X804_AltreOp")
            Me.dcX804_G17_StudiB = Me.Columns("X804_G17_StudiB")
            Me.dcX804_Iva = Me.Columns("X804_Iva")
            Me.dcX804_SplitPayment = Me.Columns("X804_SplitPayment")
            Me.dcX804_IvaDiCuiAnniPrec = Me.Columns("X804_IvaDiCuiAnniPrec")
            Me.dcX804_IvaDiCuiAnnoCorr = Me.Columns("X804_IvaDiCuiAnnoCorr")
            Me.dcX804_G19_StudiC = Me.Columns("X804_G19_StudiC")
            Me.dcX804_AltraIva = Me.Columns("X804_AltraIva")
            Me.dcX804_Filler06 = Me.Columns("X804_Filler06")
            Me.dcX804_H_ValBeniStr = Me.Columns("X804_H_ValBeniStr")
            Me.dcX804_Filler09 = Me.Columns("X804_Filler09")
            Me.dcX804_E18A = Me.Columns("X804_E18A")
        End Sub
        
    End Class
    
End Class

' ---- dsTmpTraSP.21.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X804RERow
        Inherits Global.System.Data.DataRow
        
        Private dtX804RE As X804REDataTable
        
        Public Property X804_CodComAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_CodComAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX804RE.X804_CodComAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_CodComAtColumn) = Left(value, 4)
                End If
            End Set
        End Property
        
        Public Property X804_ComAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_ComAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX804RE.X804_ComAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_ComAtColumn) = Left(value, 28)
                End If
            End Set
        End Property
        
        Public Property X804_ProAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_ProAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX804RE.X804_ProAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_ProAtColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X804_IndAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_IndAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX804RE.X804_IndAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_IndAtColumn) = Left(value, 30)
                End If
            End Set
        End Property
        
        Public Property X804_CapAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_CapAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX804RE.X804_CapAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_CapAtColumn) = Left(value, 5)
                End If
            End Set
        End Property
        
        Public Property X804_AmmRit() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_AmmRitColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_AmmRitColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_AmmRitColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E2Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E3Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E3Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E4Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E4Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E5Altro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E5AltroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E5AltroColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E5AltroColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E7QuoteAmm() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E7QuoteAmmColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E7QuoteAmmColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E7QuoteAmmColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_Filler01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_Filler01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_Filler01Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler01Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_Filler02() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_Filler02Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_Filler02Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler02Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E7Magg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E7MaggColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E7MaggColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E7MaggColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E7Magg_29() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E7Magg_29Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E7Magg_29Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E7Magg_29Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E8Canoni() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E8CanoniColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E8CanoniColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E8CanoniColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E8Magg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E8MaggColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E8MaggColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E8MaggColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E8Magg_29() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E8Magg_29Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E8Magg_29Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E8Magg_29Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E9Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E9Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E10Altre() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E10AltreColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E10AltreColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E10AltreColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E10Amm() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E10AmmColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E10AmmColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E10AmmColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E11Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E11Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E11CoCoCo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E11CoCoCoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E11CoCoCoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E11CoCoCoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_Filler03() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_Filler03Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_Filler03Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler03Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E12Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E12Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E12DiCui() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E12DiCuiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E12DiCuiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E12DiCuiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E13() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E13Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E13Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E14() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E14Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E14Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E14Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E15Altre() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E15AltreColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E15AltreColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E15AltreColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E15c2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E15c2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E15c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E15c2Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E16Alb() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E16AlbColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E16AlbColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E16AlbColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E16Altre() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E16AltreColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E16AltreColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E16AltreColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E17() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E17Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E17Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E17Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E17AlbMan() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E17AlbManColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E17AlbManColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E17AlbManColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E17ServMan() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E17ServManColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E17ServManColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E17ServManColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.22.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X804RERow
        Inherits System.Data.DataRow
        
        '''<summary>
        '''889_002__703_Splitpayment
        '''</summary>
        Public Property X804_S25_c2Imp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_S25_c2ImpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_S25_c2ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_S25_c2ImpColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''889_003__704_Splitpayment
        '''</summary>
        Public Property X804_S25_c3Num() As String
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_S25_c3NumColumn),String)
                Catch e As System.InvalidCastException
                    Return CType("",String)
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX804RE.X804_S25_c3NumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_S25_c3NumColumn) = Left(value, 3)
                End If
            End Set
        End Property
        
        '''<summary>
        '''889_004__704_Splitpayment
        '''</summary>
        Public Property X804_S25_c4Imp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_S25_c4ImpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_S25_c4ImpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_S25_c4ImpColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''889_007_320_Splisplitpayment
        '''</summary>
        Public Property X804_Filler07() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_Filler07Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_Filler07Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler07Column) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''889_008_320_Splitpayment
        '''</summary>
        Public Property X804_Filler08() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_Filler08Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_Filler08Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler08Column) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''889_009__Esente_IVA
        '''</summary>
        Public Property X804_EsenteIva() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_EsenteIvaColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return CType(0,Boolean)
                End Try
            End Get
            Set
                If CType(value,Boolean) = False Then
                    Me(Me.dtX804RE.X804_EsenteIvaColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_EsenteIvaColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''893_ALTRI_DATI_2_VOL_AFF
        '''</summary>
        Public Property X804_VolAff() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_VolAffColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_VolAffColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_VolAffColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''894_ALTRI_DATI_3_ALTRE_OPERAZ
        '''</summary>
        Public Property X804_AltreOp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_AltreOpColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_AltreOpColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_AltreOpColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''1511 STUDI B(889 1511);1(2)
        '''</summary>
        Public Property X804_G17_StudiB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_G17_StudiBColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_G17_StudiBColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_G17_StudiBColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''1512_IVA_DI_CUI_ANNI_PREC  (0 / 2)
        '''</summary>
        Public Property X804_Iva() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_IvaColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_IvaColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_IvaColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''1513_IVA_DEL_FORNITORE_RISCOSSA_DA_TERZI
        '''</summary>
        Public Property X804_SplitPayment() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_SplitPaymentColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_SplitPaymentColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_SplitPaymentColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''1514_IVA_DI_CUI_ANNI_PREC (1,628_2)
        '''</summary>
        Public Property X804_IvaDiCuiAnniPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_IvaDiCuiAnniPrecColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_IvaDiCuiAnniPrecColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_IvaDiCuiAnniPrecColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''1515_IVA_DI_CUI_ANNO_CORRENTE (2,628_2)
        '''</summary>
        Public Property X804_IvaDiCuiAnnoCorr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_IvaDiCuiAnnoCorrColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_IvaDiCuiAnnoCorrColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_IvaDiCuiAnnoCorrColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''1516_STUDI_C
        '''</summary>
        Public Property X804_G19_StudiC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_G19_StudiCColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_G19_StudiCColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_G19_StudiCColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''1517_ALTRA_IVA
        '''</summary>
        Public Property X804_AltraIva() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_AltraIvaColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_AltraIvaColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_AltraIvaColumn) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''2099_006
        '''</summary>
        Public Property X804_Filler06() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_Filler06Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_Filler06Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler06Column) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''High_ValBeniStr
        '''</summary>
        Public Property X804_H_ValBeniStr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_H_ValBeniStrColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_H_ValBeniStrColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_H_ValBeniStrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_Filler09() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_Filler09Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_Filler09Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler09Column) = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''Utilizzi residui del credito Ind. 4.0_Impresa_AggregRetePart
        '''</summary>
        Public Property X804_E18A() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E18AColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (CType(value,Decimal) = CType(0,Decimal)) Then
                    Me(Me.dtX804RE.X804_E18AColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E18AColumn) = value
                End If
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class X805IPDataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Private dcX805_DB7502024TCO As System.Data.DataColumn
        
        Private dcX805_FLAG As System.Data.DataColumn
        
        Private dcX805_Chiave As System.Data.DataColumn
        
        Private dcX805_CodFis As System.Data.DataColumn
        
        Private dcX805_SubIns As System.Data.DataColumn
        
        Private dcX805_IniPer As System.Data.DataColumn
        
        Private dcX805_FinPer As System.Data.DataColumn
        
        Private dcX805_Simulazione As System.Data.DataColumn
        
        Private dcX805_TipoDich As System.Data.DataColumn
        
        Private dcX805_FlagNoRe As System.Data.DataColumn
        
        Private dcX805_Semplif As System.Data.DataColumn
        
        Private dcX805_Ricart85Man As System.Data.DataColumn
        
        Private dcX805_VarRimFinIRAP As System.Data.DataColumn
        
        Private dcX805_CostMatPrimeIRAP As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrIRAP1 As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrIRAP2 As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrIRAP3 As System.Data.DataColumn
        
        Private dcX805_CanLocBeniStruIRAP As System.Data.DataColumn
        
        Private dcX805_ContrErLegge2Cont As System.Data.DataColumn
        
        Private dcX805_ContrErLegge2Aum As System.Data.DataColumn
        
        Private dcX805_ContrErLegge2Dim As System.Data.DataColumn
        
        Private dcX805_CostiServizi2Cont As System.Data.DataColumn
        
        Private dcX805_CostiServizi2Aum As System.Data.DataColumn
        
        Private dcX805_CostiServizi3Dim As System.Data.DataColumn
        
        Private dcX805_AmmoMatCon As System.Data.DataColumn
        
        Private dcX805_AmmoMatAltreAum As System.Data.DataColumn
        
        Private dcX805_AmmoMatAltreDim As System.Data.DataColumn
        
        Private dcX805_AmmoImmCon As System.Data.DataColumn
        
        Private dcX805_AmmoImmAltreAum As System.Data.DataColumn
        
        Private dcX805_AmmoImmAltreDim As System.Data.DataColumn
        
        Private dcX805_RicvprestIRAP As System.Data.DataColumn
        
        Private dcX805_VarRimLavIRAP As System.Data.DataColumn
        
        Private dcX805_VarCorsoLavIRAP As System.Data.DataColumn
        
        Private dcX805_IncrImmLavintIRAP As System.Data.DataColumn
        
        Private dcX805_AltriRicProvIRAP As System.Data.DataColumn
        
        Private dcX805_IntAProvAssIRAP As System.Data.DataColumn
        
        Private dcX805_CostMatPrimeIndIRAP As System.Data.DataColumn
        
        Private dcX805_CostiServiziIndIRAP As System.Data.DataColumn
        
        Private dcX805_CosBeniTerziIndIRAP As System.Data.DataColumn
        
        Private dcX805_AmmImmImmIndIRAP As System.Data.DataColumn
        
        Private dcX805_AmmImmMatIndIRAP As System.Data.DataColumn
        
        Private dcX805_VarMatPriIndIRAP As System.Data.DataColumn
        
        Private dcX805_OneriDivGestIRAP As System.Data.DataColumn
        
        Private dcX805_IntPOnIRAP As System.Data.DataColumn
        
        Private dcX805_Costiart11c1lB As System.Data.DataColumn
        
        Private dcX805_QuotaIntLeas As System.Data.DataColumn
        
        Private dcX805_SvalPerdCrediti As System.Data.DataColumn
        
        Private dcX805_ICI As System.Data.DataColumn
        
        Private dcX805_AmmIndMarAvv As System.Data.DataColumn
        
        Private dcX805_InteressiPassInd As System.Data.DataColumn
        
        Private dcX805_VarAumIASIFRSc1 As System.Data.DataColumn
        
        Private dcX805_VarAumIASIFRS As System.Data.DataColumn
        
        Private dcX805_Ded99AumDiv As System.Data.DataColumn
        
        Private dcX805_Imp1AltVarAum As System.Data.DataColumn
        
        Private dcX805_Imp4AltVarAum As System.Data.DataColumn
        
        Private dcX805_Imp5AltVarAum As System.Data.DataColumn
        
        Private dcX805_Imp6AltVarAum As System.Data.DataColumn
        
        Private dcX805_Imp11AltVarAum As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrVarAum1 As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrVarAum2 As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrVarAum3 As System.Data.DataColumn
        
        Private dcX805_AmmMarchiAvv As System.Data.DataColumn
        
        Private dcX805_UtilFndRiscOnDed As System.Data.DataColumn
        
        Private dcX805_VarDimIASIFRSc1 As System.Data.DataColumn
        
        Private dcX805_VarDimIASIFRS As System.Data.DataColumn
        
        Private dcX805_Filler05 As System.Data.DataColumn
        
        Private dcX805_Imp2AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp3AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp4AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp6AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp7AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp8AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp9AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp10AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp11AltVarDim As System.Data.DataColumn
        
        Private dcX805_VarDivSucc As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrVarDim1 As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrVarDim2 As System.Data.DataColumn
        
        Private dcX805_SpeTrasCorrVarDim3 As System.Data.DataColumn
        
        Private dcX805_ReddimpDetforf As System.Data.DataColumn
        
        Private dcX805_RetCompAltSomme As System.Data.DataColumn
        
        Private dcX805_IntPassivi As System.Data.DataColumn
        
        Private dcX805_CorrAgrM1 As System.Data.DataColumn
        
        Private dcX805_AcqxProdM1 As System.Data.DataColumn
        
        Private dcX805_CostiAttEsRettc1 As System.Data.DataColumn
        
        Private dcX805_ValProdS1C2 As System.Data.DataColumn
        
        Private dcX805_ValProdS2C2 As System.Data.DataColumn
        
        Private dcX805_ValProdS3C2 As System.Data.DataColumn
        
        Private dcX805_ValProdS4C2 As System.Data.DataColumn
        
        Private dcX805_ValProdS4MIIC2 As System.Data.DataColumn
        
        Private dcX805_ValProdS5C2 As System.Data.DataColumn
        
        Private dcX805_RipAnnoPrec1 As System.Data.DataColumn
        
        Private dcX805_CostiPrecBis As System.Data.DataColumn
        
        Private dcX805_CostiLavAssPrec As System.Data.DataColumn
        
        Private dcX805_RipAnnoPrec2 As System.Data.DataColumn
        
        Private dcX805_OneriFinPrecBis As System.Data.DataColumn
        
        Private dcX805_OneriFinPrec As System.Data.DataColumn
        
        Private dcX805_IS1c2 As System.Data.DataColumn
        
        Private dcX805_IS11c1 As System.Data.DataColumn
        
        Private dcX805_RipIS11c2 As System.Data.DataColumn
        
        Private dcX805_IS11c2 As System.Data.DataColumn
        
        Private dcX805_IS17DaContab As System.Data.DataColumn
        
        Private dcX805_IS18DaContab As System.Data.DataColumn
        
        Private dcX805_IS33Opzione As System.Data.DataColumn
        
        Private dcX805_IrapPerIres As System.Data.DataColumn
        
        Private dcX805_ValProdEsclPat As System.Data.DataColumn
        
        Private dcX805_PlusvEsclPat As System.Data.DataColumn
        
        Private dcX805_PatentAgevPrec As System.Data.DataColumn
        
        Private dcX805_AltVarAumAdStudi As System.Data.DataColumn
        
        Private dcX805_Filler01 As System.Data.DataColumn
        
        Private dcX805_Filler02 As System.Data.DataColumn
        
        Private dcX805_Filler03 As System.Data.DataColumn
        
        Private dcX805_ValProdEsclDoc As System.Data.DataColumn
        
        Private dcX805_PlusvEsclDoc As System.Data.DataColumn
        
        Private dcX805_Imp15AltVarDim As System.Data.DataColumn
        
        Private dcX805_Imp16AltVarDim As System.Data.DataColumn
        
        Private dcX805_Filler04 As System.Data.DataColumn
        
        Private dcX805_DetasCOVID As System.Data.DataColumn
        
        Private dcX805_Imp14AltVarAum As System.Data.DataColumn
        
        Private dcX805_Imp19AltVarDim As System.Data.DataColumn
        
        Private dcX805_Filler06 As System.Data.DataColumn
        
        Private dcX805_RettCompensi As System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("X805IP")
            Me.InitClass
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
    End Class
    
End Class

' ---- dsTmpTraSP.23.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X805IPRow
        Inherits System.Data.DataRow
        
        Private dtX805IP As X805IPDataTable
        
        Public Property X805_QuotaIntLeas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_QuotaIntLeasColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_QuotaIntLeasColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_QuotaIntLeasColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_SvalPerdCrediti() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_SvalPerdCreditiColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_SvalPerdCreditiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SvalPerdCreditiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_ICI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_ICIColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_ICIColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_ICIColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_AmmIndMarAvv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_AmmIndMarAvvColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_AmmIndMarAvvColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_AmmIndMarAvvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_InteressiPassInd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_InteressiPassIndColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_InteressiPassIndColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_InteressiPassIndColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_VarAumIASIFRSc1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_VarAumIASIFRSc1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_VarAumIASIFRSc1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_VarAumIASIFRSc1Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_VarAumIASIFRS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_VarAumIASIFRSColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_VarAumIASIFRSColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_VarAumIASIFRSColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Ded99AumDiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Ded99AumDivColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Ded99AumDivColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Ded99AumDivColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp1AltVarAum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp1AltVarAumColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp1AltVarAumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp1AltVarAumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp4AltVarAum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp4AltVarAumColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp4AltVarAumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp4AltVarAumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp5AltVarAum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp5AltVarAumColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp5AltVarAumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp5AltVarAumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp6AltVarAum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp6AltVarAumColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp6AltVarAumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp6AltVarAumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp11AltVarAum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp11AltVarAumColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp11AltVarAumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp11AltVarAumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_SpeTrasCorrVarAum1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_SpeTrasCorrVarAum1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarAum1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarAum1Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_SpeTrasCorrVarAum2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_SpeTrasCorrVarAum2Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarAum2Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarAum2Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_SpeTrasCorrVarAum3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_SpeTrasCorrVarAum3Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarAum3Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarAum3Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_AmmMarchiAvv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_AmmMarchiAvvColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_AmmMarchiAvvColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_AmmMarchiAvvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_UtilFndRiscOnDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_UtilFndRiscOnDedColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_UtilFndRiscOnDedColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_UtilFndRiscOnDedColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_VarDimIASIFRSc1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_VarDimIASIFRSc1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_VarDimIASIFRSc1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_VarDimIASIFRSc1Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_VarDimIASIFRS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_VarDimIASIFRSColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_VarDimIASIFRSColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_VarDimIASIFRSColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Filler05() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Filler05Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Filler05Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Filler05Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp2AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp2AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp2AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp2AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp3AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp3AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp3AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp3AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp4AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp4AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp4AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp4AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp6AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp6AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp6AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp6AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp7AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp7AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp7AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp7AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp8AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp8AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp8AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp8AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp9AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp9AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp9AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp9AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp10AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp10AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp10AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp10AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp11AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp11AltVarDimColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_Imp11AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp11AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_VarDivSucc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_VarDivSuccColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_VarDivSuccColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_VarDivSuccColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_SpeTrasCorrVarDim1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_SpeTrasCorrVarDim1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarDim1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarDim1Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_SpeTrasCorrVarDim2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_SpeTrasCorrVarDim2Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarDim2Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SpeTrasCorrVarDim2Column) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.24.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X809ACForRow
        Inherits Global.System.Data.DataRow
        
        Private dtX809ACFor As X809ACForDataTable
        
        Public Property X809_CodFisF() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_CodFisFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_CodFisFColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_CodFisFColumn) = Global.Microsoft.VisualBasic.Left(value, 16)
                End If
            End Set
        End Property
        
        Public Property X809_Cognome() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_CognomeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_CognomeColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_CognomeColumn) = Global.Microsoft.VisualBasic.Left(value, 40)
                End If
            End Set
        End Property
        
        Public Property X809_Nome() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_NomeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_NomeColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_NomeColumn) = Global.Microsoft.VisualBasic.Left(value, 18)
                End If
            End Set
        End Property
        
        Public Property X809_Sesso() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_SessoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_SessoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_SessoColumn) = Global.Microsoft.VisualBasic.Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X809_DatNas() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_DatNasColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX809ACFor.X809_DatNasColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_DatNasColumn) = value
                End If
            End Set
        End Property
        
        Public Property X809_CodComNas() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_CodComNasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_CodComNasColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_CodComNasColumn) = Global.Microsoft.VisualBasic.Left(value, 4)
                End If
            End Set
        End Property
        
        Public Property X809_ComNas() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_ComNasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_ComNasColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_ComNasColumn) = Global.Microsoft.VisualBasic.Left(value, 28)
                End If
            End Set
        End Property
        
        Public Property X809_ProNas() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_ProNasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_ProNasColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_ProNasColumn) = Global.Microsoft.VisualBasic.Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X809_ImpAcq() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_ImpAcqColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX809ACFor.X809_ImpAcqColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_ImpAcqColumn) = value
                End If
            End Set
        End Property
        
        Public Property X809_CodEst() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_CodEstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_CodEstColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_CodEstColumn) = Global.Microsoft.VisualBasic.Left(value, 3)
                End If
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class X810ECDataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Private dcX810_DB7502024TCO As Global.System.Data.DataColumn
        
        Private dcX810_FLAG As Global.System.Data.DataColumn
        
        Private dcX810_Chiave As Global.System.Data.DataColumn
        
        Private dcX810_CodFis As Global.System.Data.DataColumn
        
        Private dcX810_SubIns As Global.System.Data.DataColumn
        
        Private dcX810_IniPer As Global.System.Data.DataColumn
        
        Private dcX810_FinPer As Global.System.Data.DataColumn
        
        Private dcX810_Simulazione As Global.System.Data.DataColumn
        
        Private dcX810_TipoDich As Global.System.Data.DataColumn
        
        Private dcX810_EC1_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC2_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC3_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC4_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC5_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC6_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC1_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC1_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC1_ValCiv As Global.System.Data.DataColumn
        
        Private dcX810_EC1_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC2_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC2_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC2_ValCiv As Global.System.Data.DataColumn
        
        Private dcX810_EC2_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC3_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC3_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC3_ValCiv As Global.System.Data.DataColumn
        
        Private dcX810_EC3_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC4_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC4_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC4_ValCiv As Global.System.Data.DataColumn
        
        Private dcX810_EC4_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC5_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC5_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC5_ValCiv As Global.System.Data.DataColumn
        
        Private dcX810_EC5_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC6_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC6_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC6_ValCiv As Global.System.Data.DataColumn
        
        Private dcX810_EC6_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC4_EccResMarchi As Global.System.Data.DataColumn
        
        Private dcX810_EC6_EccResMarchi As Global.System.Data.DataColumn
        
        Private dcX810_EC8_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC9_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC10_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC11_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC8_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC8_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC8_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC8_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC9_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC9_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC9_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC9_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC10_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC10_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC10_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC10_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC11_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC11_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC11_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC11_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC13_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC14_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC15_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC16_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC17_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC18_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC13_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC13_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC13_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC13_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC14_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC14_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC14_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC14_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC15_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC15_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC15_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC15_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC16_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC16_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC16_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC16_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC17_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC17_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC17_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC17_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC18_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC18_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC18_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC18_ValFis As Global.System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("X810EC")
            Me.InitClass
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub InitVars()
            Me.dcX810_DB7502024TCO = MyBase.Columns("X810_DB7502024TCO")
            Me.dcX810_FLAG = MyBase.Columns("X810_FLAG")
            Me.dcX810_Chiave = MyBase.Columns("X810_Chiave")
            Me.dcX810_CodFis = MyBase.Columns("X810_CodFis")
            Me.dcX810_SubIns = MyBase.Columns("X810_SubIns")
            Me.dcX810_IniPer = MyBase.Columns("X810_IniPer")
            Me.dcX810_FinPer = MyBase.Columns("X810_FinPer")
            Me.dcX810_Simulazione = MyBase.Columns("X810_Simulazione")
            Me.dcX810_TipoDich = MyBase.Columns("X810_TipoDich")
            Me.dcX810_EC1_Bar = MyBase.Columns("X810_EC1_Bar")
            Me.dcX810_EC2_Bar = MyBase.Columns("X810_EC2_Bar")
            Me.dcX810_EC3_Bar = MyBase.Columns("X810_EC3_Bar")
            Me.dcX810_EC4_Bar = MyBase.Columns("X810_EC4_Bar")
            Me.dcX810_EC5_Bar = MyBase.Columns("X810_EC5_Bar")
            Me.dcX810_EC6_Bar = MyBase.Columns("X810_EC6_Bar")
            Me.dcX810_EC1_EccPreg = MyBase.Columns("X810_EC1_EccPreg")
            Me.dcX810_EC1_Dec = MyBase.Columns("X810_EC1_Dec")
            Me.dcX810_EC1_ValCiv = MyBase.Columns("X810_EC1_ValCiv")
            Me.dcX810_EC1_ValFis = MyBase.Columns("X810_EC1_ValFis")
            Me.dcX810_EC2_EccPreg = MyBase.Columns("X810_EC2_EccPreg")
            Me.dcX810_EC2_Dec = MyBase.Columns("X810_EC2_Dec")
            Me.dcX810_EC2_ValCiv = MyBase.Columns("X810_EC2_ValCiv")
            Me.dcX810_EC2_ValFis = MyBase.Columns("X810_EC2_ValFis")
            Me.dcX810_EC3_EccPreg = MyBase.Columns("X810_EC3_EccPreg")
            Me.dcX810_EC3_Dec = MyBase.Columns("X810_EC3_Dec")
            Me.dcX810_EC3_ValCiv = MyBase.Columns("X810_EC3_ValCiv")
            Me.dcX810_EC3_ValFis = MyBase.Columns("X810_EC3_ValFis")
            Me.dcX810_EC4_EccPreg = MyBase.Columns("X810_EC4_EccPreg")
            Me.dcX810_EC4_Dec = MyBase.Columns("X810_EC4_Dec")
            Me.dcX810_EC4_ValCiv = MyBase.Columns("X810_EC4_ValCiv")
            Me.dcX810_EC4_ValFis = MyBase.Columns("X810_EC4_ValFis")
            Me.dcX810_EC5_EccPreg = MyBase.Columns("X810_EC5_EccPreg")
            Me.dcX810_EC5_Dec = MyBase.Columns("X810_EC5_Dec")
            Me.dcX810_EC5_ValCiv = MyBase.Columns("X810_EC5_ValCiv")
            Me.dcX810_EC5_ValFis = MyBase.Columns("X810_EC5_ValFis")
            Me.dcX810_EC6_EccPreg = MyBase.Columns("X810_EC6_EccPreg")
            Me.dcX810_EC6_Dec = MyBase.Columns("X810_EC6_Dec")
            Me.dcX810_EC6_ValCiv = MyBase.Columns("X810_EC6_ValCiv")
            Me.dcX810_EC6_ValFis = MyBase.Columns("X810_EC6_ValFis")
            Me.dcX810_EC4_EccResMarchi = MyBase.Columns("X810_EC4_EccResMarchi")
            Me.dcX810_EC6_EccResMarchi = MyBase.Columns("X810_EC6_EccResMarchi")
            Me.dcX810_EC8_Bar = MyBase.Columns("X810_EC8_Bar")
            Me.dcX810_EC9_Bar = MyBase.Columns("X810_EC9_Bar")
            Me.dcX810_EC10_Bar = MyBase.Columns("X810_EC10_Bar")
            Me.dcX810_EC11_Bar = MyBase.Columns("X810_EC11_Bar")
            Me.dcX810_EC8_EccPreg = MyBase.Columns("X810_EC8_EccPreg")
            Me.dcX810_EC8_Dec = MyBase.Columns("X810_EC8_Dec")
            Me.dcX810_EC8_Man = MyBase.Columns("X810_EC8_Man")
            Me.dcX810_EC8_ValFis = MyBase.Columns("X810_EC8_ValFis")
            Me.dcX810_EC9_EccPreg = MyBase.Columns("X810_EC9_EccPreg")
            Me.dcX810_EC9_Dec = MyBase.Columns("X810_EC9_Dec")
            Me.dcX810_EC9_Man = MyBase.Columns("X810_EC9_Man")
            Me.dcX810_EC9_ValFis = MyBase.Columns("X810_EC9_ValFis")
            Me.dcX810_EC10_EccPreg = MyBase.Columns("X810_EC10_EccPreg")
            Me.dcX810_EC10_Dec = MyBase.Columns("X810_EC10_Dec")
            Me.dcX810_EC10_Man = MyBase.Columns("X810_EC10_Man")
            Me.dcX810_EC10_ValFis = MyBase.Columns("X810_EC10_ValFis")
            Me.dcX810_EC11_EccPreg = MyBase.Columns("X810_EC11_EccPreg")
            Me.dcX810_EC11_Dec = MyBase.Columns("X810_EC11_Dec")
            Me.dcX810_EC11_Man = MyBase.Columns("X810_EC11_Man")
            Me.dcX810_EC11_ValFis = MyBase.Columns("X810_EC11_ValFis")
            Me.dcX810_EC13_Bar = MyBase.Columns("X810_EC13_Bar")
            Me.dcX810_EC14_Bar = MyBase.Columns("X810_EC14_Bar")
            Me.dcX810_EC15_Bar = MyBase.Columns("X810_EC15_Bar")
            Me.dcX810_EC16_Bar = MyBase.Columns("X810_EC16_Bar")
            Me.dcX810_EC17_Bar = MyBase.Columns("X810_EC17_Bar")
            Me.dcX810_EC18_Bar = MyBase.Columns("X810_EC18_Bar")
            Me.dcX810_EC13_EccPreg = MyBase.Columns("X810_EC13_EccPreg")
            Me.dcX810_EC13_Dec = MyBase.Columns("X810_EC13_Dec")
            Me.dcX810_EC13_Man = MyBase.Columns("X810_EC13_Man")
            Me.dcX810_EC13_ValFis = MyBase.Columns("X810_EC13_ValFis")
            Me.dcX810_EC14_EccPreg = MyBase.Columns("X810_EC14_EccPreg")
            Me.dcX810_EC14_Dec = MyBase.Columns("X810_EC14_Dec")
            Me.dcX810_EC14_Man = MyBase.Columns("X810_EC14_Man")
            Me.dcX810_EC14_ValFis = MyBase.Columns("X810_EC14_ValFis")
            Me.dcX810_EC15_EccPreg = MyBase.Columns("X810_EC15_EccPreg")
            Me.dcX810_EC15_Dec = MyBase.Columns("X810_EC15_Dec")
            Me.dcX810_EC15_Man = MyBase.Columns("X810_EC15_Man")
            Me.dcX810_EC15_ValFis = MyBase.Columns("X810_EC15_ValFis")
            Me.dcX810_EC16_EccPreg = MyBase.Columns("X810_EC16_EccPreg")
            Me.dcX810_EC16_Dec = MyBase.Columns("X810_EC16_Dec")
            Me.dcX810_EC16_Man = MyBase.Columns("X810_EC16_Man")
            Me.dcX810_EC16_ValFis = MyBase.Columns("X810_EC16_ValFis")
            Me.dcX810_EC17_EccPreg = MyBase.Columns("X810_EC17_EccPreg")
            Me.dcX810_EC17_Dec = MyBase.Columns("X810_EC17_Dec")
            Me.dcX810_EC17_Man = MyBase.Columns("X810_EC17_Man")
            Me.dcX810_EC17_ValFis = MyBase.Columns("X810_EC17_ValFis")
            Me.dcX810_EC18_EccPreg = MyBase.Columns("X810_EC18_EccPreg")
            Me.dcX810_EC18_Dec = MyBase.Columns("X810_EC18_Dec")
            Me.dcX810_EC18_Man = MyBase.Columns("X810_EC18_Man")
            Me.dcX810_EC18_ValFis = MyBase.Columns("X810_EC18_ValFis")
        End Sub
        
    End Class
    
End Class

' ---- dsTmpTraSP.25.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X810ECDataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property X810_DB7502024TCOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_DB7502024TCO
            End Get
        End Property
        
        Public ReadOnly Property X810_FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_FLAG
            End Get
        End Property
        
        Public ReadOnly Property X810_ChiaveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_Chiave
            End Get
        End Property
        
        Public ReadOnly Property X810_CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_CodFis
            End Get
        End Property
        
        Public ReadOnly Property X810_SubInsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_SubIns
            End Get
        End Property
        
        Public ReadOnly Property X810_IniPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_IniPer
            End Get
        End Property
        
        Public ReadOnly Property X810_FinPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_FinPer
            End Get
        End Property
        
        Public ReadOnly Property X810_SimulazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_Simulazione
            End Get
        End Property
        
        Public ReadOnly Property X810_TipoDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_TipoDich
            End Get
        End Property
        
        Public ReadOnly Property X810_EC1_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC1_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC2_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC2_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC3_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC3_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC4_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC4_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC5_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC5_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC6_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC6_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC1_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC1_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC1_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC1_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC1_ValCivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC1_ValCiv
            End Get
        End Property
        
        Public ReadOnly Property X810_EC1_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC1_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC2_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC2_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC2_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC2_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC2_ValCivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC2_ValCiv
            End Get
        End Property
        
        Public ReadOnly Property X810_EC2_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC2_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC3_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC3_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC3_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC3_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC3_ValCivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC3_ValCiv
            End Get
        End Property
        
        Public ReadOnly Property X810_EC3_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC3_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC4_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC4_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC4_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC4_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC4_ValCivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC4_ValCiv
            End Get
        End Property
        
        Public ReadOnly Property X810_EC4_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC4_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC5_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC5_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC5_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC5_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC5_ValCivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC5_ValCiv
            End Get
        End Property
        
        Public ReadOnly Property X810_EC5_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC5_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC6_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC6_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC6_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC6_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC6_ValCivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC6_ValCiv
            End Get
        End Property
        
        Public ReadOnly Property X810_EC6_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC6_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC4_EccResMarchiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC4_EccResMarchi
            End Get
        End Property
        
        Public ReadOnly Property X810_EC6_EccResMarchiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC6_EccResMarchi
            End Get
        End Property
        
        Public ReadOnly Property X810_EC8_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC8_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC9_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC9_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC10_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC10_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC11_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC11_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC8_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC8_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC8_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC8_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC8_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC8_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC8_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC8_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC9_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC9_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC9_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC9_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC9_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC9_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC9_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC9_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC10_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC10_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC10_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC10_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC10_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC10_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC10_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC10_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC11_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC11_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC11_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC11_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC11_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC11_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC11_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC11_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC13_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC13_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC14_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC14_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC15_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC15_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC16_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC16_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC17_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC17_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC18_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC18_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC13_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC13_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC13_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC13_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC13_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC13_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC13_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC13_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC14_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC14_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC14_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC14_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC14_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC14_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC14_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC14_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC15_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC15_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC15_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC15_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC15_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC15_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC15_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC15_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC16_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC16_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC16_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC16_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC16_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC16_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC16_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC16_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC17_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC17_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC17_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC17_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC17_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC17_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC17_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC17_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC18_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC18_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC18_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC18_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC18_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC18_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC18_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC18_ValFis
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As X810ECRow
            Get
                Return CType(Me.Rows(index),X810ECRow)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As X810ECDataTable = CType(MyBase.Clone,X810ECDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function NewX810ECRow() As X810ECRow
            Return CType(Me.NewRow,X810ECRow)
        End Function
        
        Public Sub RemoveX810ECRow(ByVal row As X810ECRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub AddX810ECRow(ByVal row As X810ECRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New X810ECRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(X810ECRow)
        End Function
        
        Public ReadOnly Property ExtTipoCampoOrg(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtTipoCampoOrg"),Integer)
            End Get
        End Property
        
        Public ReadOnly Property ExtLenCampoOrg(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtLenCampoOrg"),Integer)
            End Get
        End Property
        
        Public ReadOnly Property ExtLenDec(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtLenDec"),Integer)
            End Get
        End Property
        
        Public ReadOnly Property ExtTipoValidita(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtTipoValidita"),Integer)
            End Get
        End Property
        
        Public ReadOnly Property RetLenTab() As Integer
            Get
                Return 841
            End Get
        End Property 
        
        Public ReadOnly Property ExtDescrizioneOrg(ByVal dc As Global.System.Data.DataColumn) As String
            Get
                Return CType(dc.ExtendedProperties("ExtDescrizioneOrg"),String)
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class X810ECRow
        Inherits Global.System.Data.DataRow
        
        Private dtX810EC As X810ECDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dtX810EC = CType(Me.Table,X810ECDataTable)
        End Sub
        
        Public Property X810_DB7502024TCO() As String
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_DB7502024TCOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX810EC.X810_DB7502024TCOColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_DB7502024TCOColumn) = Left(value, 0)
                End If
            End Set
        End Property
        
        Public Property X810_FLAG() As String
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_FLAGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX810EC.X810_FLAGColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_FLAGColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X810_Chiave() As String
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_ChiaveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX810EC.X810_ChiaveColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_ChiaveColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X810_CodFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_CodFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX810EC.X810_CodFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_CodFisColumn) = Left(value, 11)
                End If
            End Set
        End Property
        
        Public Property X810_SubIns() As String
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_SubInsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX810EC.X810_SubInsColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_SubInsColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X810_IniPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_IniPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX810EC.X810_IniPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_IniPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_FinPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_FinPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX810EC.X810_FinPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_FinPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_Simulazione() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_SimulazioneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_SimulazioneColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_SimulazioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_TipoDich() As String
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_TipoDichColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX810EC.X810_TipoDichColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_TipoDichColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X810_EC1_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC1_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC1_BarColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC1_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC2_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC2_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC2_BarColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC2_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC3_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC3_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC3_BarColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC3_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC4_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC4_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC4_BarColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC4_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC5_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC5_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC5_BarColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC5_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC6_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC6_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC6_BarColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC6_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC1_EccPreg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC1_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC1_EccPregColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC1_EccPregColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC1_Dec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC1_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC1_DecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC1_DecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC1_ValCiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC1_ValCivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC1_ValCivColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC1_ValCivColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dstmptrasp.26.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X810ECRow
        Inherits Global.System.Data.DataRow
        
        Public Property X810_EC1_ValFis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC1_ValFisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC1_ValFisColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC1_ValFisColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC2_EccPreg As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC2_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC2_EccPregColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC2_EccPregColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC2_Dec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC2_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC2_DecColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC2_DecColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC2_ValCiv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC2_ValCivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC2_ValCivColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC2_ValCivColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC2_ValFis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC2_ValFisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC2_ValFisColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC2_ValFisColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC3_EccPreg As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC3_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC3_EccPregColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC3_EccPregColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC3_Dec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC3_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC3_DecColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC3_DecColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC3_ValCiv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC3_ValCivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC3_ValCivColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC3_ValCivColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC3_ValFis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC3_ValFisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC3_ValFisColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC3_ValFisColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC4_EccPreg As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC4_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC4_EccPregColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC4_EccPregColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC4_Dec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC4_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC4_DecColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC4_DecColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC4_ValCiv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC4_ValCivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC4_ValCivColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC4_ValCivColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC4_ValFis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC4_ValFisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC4_ValFisColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC4_ValFisColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC5_EccPreg As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC5_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC5_EccPregColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC5_EccPregColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC5_Dec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC5_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC5_DecColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC5_DecColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC5_ValCiv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC5_ValCivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC5_ValCivColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC5_ValCivColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC5_ValFis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC5_ValFisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC5_ValFisColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC5_ValFisColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC6_EccPreg As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC6_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC6_EccPregColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC6_EccPregColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC6_Dec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC6_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC6_DecColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC6_DecColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC6_ValCiv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC6_ValCivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC6_ValCivColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC6_ValCivColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC6_ValFis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC6_ValFisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC6_ValFisColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC6_ValFisColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC4_EccResMarchi As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC4_EccResMarchiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC4_EccResMarchiColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC4_EccResMarchiColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC6_EccResMarchi As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC6_EccResMarchiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC6_EccResMarchiColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC6_EccResMarchiColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC8_Bar As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC8_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC8_BarColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC8_BarColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC9_Bar As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC9_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC9_BarColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC9_BarColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC10_Bar As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC10_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC10_BarColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC10_BarColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC11_Bar As String
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC11_BarColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return CType("",String)
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX810EC.X810_EC11_BarColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC11_BarColumn)  = Left(value,1)
                End If
            End Set
        End Property
        
        Public Property X810_EC8_EccPreg As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC8_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC8_EccPregColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC8_EccPregColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC8_Dec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC8_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC8_DecColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC8_DecColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC8_Man As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC8_ManColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC8_ManColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC8_ManColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC8_ValFis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC8_ValFisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC8_ValFisColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC8_ValFisColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC9_EccPreg As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC9_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC9_EccPregColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC9_EccPregColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC9_Dec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC9_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC9_DecColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC9_DecColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC9_Man As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC9_ManColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC9_ManColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC9_ManColumn)  = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.27.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X817RXRow
        Inherits Global.System.Data.DataRow
        
        Private dtX817RX As X817RXDataTable
        
        Public Property X817_CodFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX817RX.X817_CodFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX817RX.X817_CodFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX817RX.X817_CodFisColumn) = Microsoft.VisualBasic.Left(value, 11)
                End If
            End Set
        End Property
        
        Public Property X817_SubIns() As String
            Get
                Try 
                    Return CType(Me(Me.dtX817RX.X817_SubInsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX817RX.X817_SubInsColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX817RX.X817_SubInsColumn) = Microsoft.VisualBasic.Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X817_IniPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX817RX.X817_IniPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New System.DateTime(0)
                End Try
            End Get
            Set
                If (value = New System.DateTime(0)) Then
                    Me(Me.dtX817RX.X817_IniPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX817RX.X817_IniPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X817_FinPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX817RX.X817_FinPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New System.DateTime(0)
                End Try
            End Get
            Set
                If (value = New System.DateTime(0)) Then
                    Me(Me.dtX817RX.X817_FinPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX817RX.X817_FinPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X817_Simulazione() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX817RX.X817_SimulazioneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX817RX.X817_SimulazioneColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX817RX.X817_SimulazioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X817_TipoDich() As String
            Get
                Try 
                    Return CType(Me(Me.dtX817RX.X817_TipoDichColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX817RX.X817_TipoDichColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX817RX.X817_TipoDichColumn) = Microsoft.VisualBasic.Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X817_CompVO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX817RX.X817_CompVOColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX817RX.X817_CompVOColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX817RX.X817_CompVOColumn) = value
                End If
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class X818IRAPDataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Private dcX818_DB7502024TCO As Global.System.Data.DataColumn
        
        Private dcX818_FLAG As Global.System.Data.DataColumn
        
        Private dcX818_Chiave As Global.System.Data.DataColumn
        
        Private dcX818_CodFis As Global.System.Data.DataColumn
        
        Private dcX818_SubIns As Global.System.Data.DataColumn
        
        Private dcX818_IniPer As Global.System.Data.DataColumn
        
        Private dcX818_FinPer As Global.System.Data.DataColumn
        
        Private dcX818_Simulazione As Global.System.Data.DataColumn
        
        Private dcX818_TipoDich As Global.System.Data.DataColumn
        
        Private dcX818_Filler02 As Global.System.Data.DataColumn
        
        Private dcX818_IS1c2 As Global.System.Data.DataColumn
        
        Private dcX818_Filler03 As Global.System.Data.DataColumn
        
        Private dcX818_Filler01 As Global.System.Data.DataColumn
        
        Private dcX818_Filler04 As Global.System.Data.DataColumn
        
        Private dcX818_Filler05 As Global.System.Data.DataColumn
        
        Private dcX818_Filler06 As Global.System.Data.DataColumn
        
        Private dcX818_IS4DiCuiAdd As Global.System.Data.DataColumn
        
        Private dcX818_IS4c3 As Global.System.Data.DataColumn
        
        Private dcX818_IS5c2 As Global.System.Data.DataColumn
        
        Private dcX818_Filler07 As Global.System.Data.DataColumn
        
        Private dcX818_Filler08 As Global.System.Data.DataColumn
        
        Private dcX818_Filler09 As Global.System.Data.DataColumn
        
        Private dcX818_LavStag As Global.System.Data.DataColumn
        
        Private dcX818_DedCosRes As Global.System.Data.DataColumn
        
        Private dcX818_IS9 As Global.System.Data.DataColumn
        
        Private dcX818_IS11c2 As Global.System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("X818IRAP")
            Me.InitClass
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub InitVars()
            Me.dcX818_DB7502024TCO = MyBase.Columns("X818_DB7502024TCO")
            Me.dcX818_FLAG = MyBase.Columns("X818_FLAG")
            Me.dcX818_Chiave = MyBase.Columns("X818_Chiave")
            Me.dcX818_CodFis = MyBase.Columns("X818_CodFis")
            Me.dcX818_SubIns = MyBase.Columns("X818_SubIns")
            Me.dcX818_IniPer = MyBase.Columns("X818_IniPer")
            Me.dcX818_FinPer = MyBase.Columns("X818_FinPer")
            Me.dcX818_Simulazione = MyBase.Columns("X818_Simulazione")
            Me.dcX818_TipoDich = MyBase.Columns("X818_TipoDich")
            Me.dcX818_Filler02 = MyBase.Columns("X818_Filler02")
            Me.dcX818_IS1c2 = MyBase.Columns("X818_IS1c2")
            Me.dcX818_Filler03 = MyBase.Columns("X818_Filler03")
            Me.dcX818_Filler01 = MyBase.Columns("X818_Filler01")
            Me.dcX818_Filler04 = MyBase.Columns("X818_Filler04")
            Me.dcX818_Filler05 = MyBase.Columns("X818_Filler05")
            Me.dcX818_Filler06 = MyBase.Columns("X818_Filler06")
            Me.dcX818_IS4DiCuiAdd = MyBase.Columns("X818_IS4DiCuiAdd")
            Me.dcX818_IS4c3 = MyBase.Columns("X818_IS4c3")
            Me.dcX818_IS5c2 = MyBase.Columns("X818_IS5c2")
            Me.dcX818_Filler07 = MyBase.Columns("X818_Filler07")
            Me.dcX818_Filler08 = MyBase.Columns("X818_Filler08")
            Me.dcX818_Filler09 = MyBase.Columns("X818_Filler09")
            Me.dcX818_LavStag = MyBase.Columns("X818_LavStag")
            Me.dcX818_DedCosRes = MyBase.Columns("X818_DedCosRes")
            Me.dcX818_IS9 = MyBase.Columns("X818_IS9")
            Me.dcX818_IS11c2 = MyBase.Columns("X818_IS11c2")
        End Sub
        
        Private Sub InitClass()
            Me.dcX818_DB7502024TCO = New Global.System.Data.DataColumn("X818_DB7502024TCO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_DB7502024TCO.ExtendedProperties.Add("ExtTipoCampoOrg", 0)
            Me.dcX818_DB7502024TCO.ExtendedProperties.Add("ExtLenCampoOrg", 0)
            Me.dcX818_DB7502024TCO.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_DB7502024TCO.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_DB7502024TCO.ExtendedProperties.Add("ExtDescrizioneOrg", "PROSPETTO IRAP IS1-IS11")
            MyBase.Columns.Add(Me.dcX818_DB7502024TCO)
            Me.dcX818_FLAG = New Global.System.Data.DataColumn("X818_FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_FLAG.MaxLength = 1
            Me.dcX818_FLAG.ExtendedProperties.Add("ExtTipoCampoOrg", 1)
            Me.dcX818_FLAG.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX818_FLAG.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_FLAG.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_FLAG.ExtendedProperties.Add("ExtDescrizioneOrg", "Identificatore Record")
            MyBase.Columns.Add(Me.dcX818_FLAG)
            Me.dcX818_Chiave = New Global.System.Data.DataColumn("X818_Chiave", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Chiave.MaxLength = 2
            Me.dcX818_Chiave.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX818_Chiave.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX818_Chiave.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Chiave.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Chiave.ExtendedProperties.Add("ExtDescrizioneOrg", "KEY")
            MyBase.Columns.Add(Me.dcX818_Chiave)
            Me.dcX818_CodFis = New Global.System.Data.DataColumn("X818_CodFis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_CodFis.MaxLength = 11
            Me.dcX818_CodFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX818_CodFis.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            Me.dcX818_CodFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_CodFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_CodFis.ExtendedProperties.Add("ExtDescrizioneOrg", "CODICE FISCALE (CHIAVE)")
            MyBase.Columns.Add(Me.dcX818_CodFis)
            Me.dcX818_SubIns = New Global.System.Data.DataColumn("X818_SubIns", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_SubIns.MaxLength = 1
            Me.dcX818_SubIns.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX818_SubIns.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX818_SubIns.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_SubIns.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_SubIns.ExtendedProperties.Add("ExtDescrizioneOrg", "SUBCODICE INSERIMENTO (CHIAVE)")
            MyBase.Columns.Add(Me.dcX818_SubIns)
            Me.dcX818_IniPer = New Global.System.Data.DataColumn("X818_IniPer", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_IniPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_IniPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX818_IniPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_IniPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_IniPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA INIZIO ESERCIZIO (CHIAVE)")
            MyBase.Columns.Add(Me.dcX818_IniPer)
            Me.dcX818_FinPer = New Global.System.Data.DataColumn("X818_FinPer", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_FinPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_FinPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX818_FinPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_FinPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_FinPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA FINE ESERCIZIO (CHIAVE)")
            MyBase.Columns.Add(Me.dcX818_FinPer)
            Me.dcX818_Simulazione = New Global.System.Data.DataColumn("X818_Simulazione", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Simulazione.DefaultValue = False
            Me.dcX818_Simulazione.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX818_Simulazione.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX818_Simulazione.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Simulazione.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Simulazione.ExtendedProperties.Add("ExtDescrizioneOrg", "BARRARE CON X SE SIMULAZIONE (CHIAVE)")
            MyBase.Columns.Add(Me.dcX818_Simulazione)
            Me.dcX818_TipoDich = New Global.System.Data.DataColumn("X818_TipoDich", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_TipoDich.MaxLength = 1
            Me.dcX818_TipoDich.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_TipoDich.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX818_TipoDich.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_TipoDich.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_TipoDich.ExtendedProperties.Add("ExtDescrizioneOrg", "TIPO DICHIARAZIONE (CHIAVE)")
            MyBase.Columns.Add(Me.dcX818_TipoDich)
            Me.dcX818_Filler02 = New Global.System.Data.DataColumn("X818_Filler02", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler02.MaxLength = 6
            Me.dcX818_Filler02.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler02.ExtendedProperties.Add("ExtLenCampoOrg", 6)
            Me.dcX818_Filler02.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler02.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler02.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler02)
            Me.dcX818_IS1c2 = New Global.System.Data.DataColumn("X818_IS1c2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_IS1c2.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_IS1c2.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_IS1c2.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_IS1c2.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_IS1c2.ExtendedProperties.Add("ExtDescrizioneOrg", "IS1 col.2 Contrib. assic. deduz.")
            MyBase.Columns.Add(Me.dcX818_IS1c2)
            Me.dcX818_Filler03 = New Global.System.Data.DataColumn("X818_Filler03", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler03.MaxLength = 6
            Me.dcX818_Filler03.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler03.ExtendedProperties.Add("ExtLenCampoOrg", 6)
            Me.dcX818_Filler03.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler03.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler03.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler03)
            Me.dcX818_Filler01 = New Global.System.Data.DataColumn("X818_Filler01", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler01.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler01.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_Filler01.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler01.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler01.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler01)
            Me.dcX818_Filler04 = New Global.System.Data.DataColumn("X818_Filler04", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler04.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler04.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_Filler04.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler04.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler04.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler04)
            Me.dcX818_Filler05 = New Global.System.Data.DataColumn("X818_Filler05", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler05.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler05.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_Filler05.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler05.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler05.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler05)
            Me.dcX818_Filler06 = New Global.System.Data.DataColumn("X818_Filler06", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler06.MaxLength = 6
            Me.dcX818_Filler06.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler06.ExtendedProperties.Add("ExtLenCampoOrg", 6)
            Me.dcX818_Filler06.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler06.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler06.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler06)
            Me.dcX818_IS4DiCuiAdd = New Global.System.Data.DataColumn("X818_IS4DiCuiAdd", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_IS4DiCuiAdd.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_IS4DiCuiAdd.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_IS4DiCuiAdd.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_IS4DiCuiAdd.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_IS4DiCuiAdd.ExtendedProperties.Add("ExtDescrizioneOrg", "IS4 col.2 Sp.di cui personale ricerca")
            MyBase.Columns.Add(Me.dcX818_IS4DiCuiAdd)
            Me.dcX818_IS4c3 = New Global.System.Data.DataColumn("X818_IS4c3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_IS4c3.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_IS4c3.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_IS4c3.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_IS4c3.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_IS4c3.ExtendedProperties.Add("ExtDescrizioneOrg", "IS4 col.3 Sp.appr/disab/ricerca deduz.")
            MyBase.Columns.Add(Me.dcX818_IS4c3)
            Me.dcX818_IS5c2 = New Global.System.Data.DataColumn("X818_IS5c2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_IS5c2.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_IS5c2.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_IS5c2.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_IS5c2.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_IS5c2.ExtendedProperties.Add("ExtDescrizioneOrg", "IS5 col.2 Deduz.1850 euro fino 5 dip.")
            MyBase.Columns.Add(Me.dcX818_IS5c2)
            Me.dcX818_Filler07 = New Global.System.Data.DataColumn("X818_Filler07", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler07.MaxLength = 6
            Me.dcX818_Filler07.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler07.ExtendedProperties.Add("ExtLenCampoOrg", 6)
            Me.dcX818_Filler07.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler07.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler07.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler07)
            Me.dcX818_Filler08 = New Global.System.Data.DataColumn("X818_Filler08", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler08.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler08.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_Filler08.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler08.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler08.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler08)
            Me.dcX818_Filler09 = New Global.System.Data.DataColumn("X818_Filler09", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler09.MaxLength = 6
            Me.dcX818_Filler09.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler09.ExtendedProperties.Add("ExtLenCampoOrg", 6)
            Me.dcX818_Filler09.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler09.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler09.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler09)
            Me.dcX818_LavStag = New Global.System.Data.DataColumn("X818_LavStag", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_LavStag.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_LavStag.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_LavStag.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_LavStag.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_LavStag.ExtendedProperties.Add("ExtDescrizioneOrg", "IS7 col.2 di cui Lav. stagionali")
            MyBase.Columns.Add(Me.dcX818_LavStag)
            Me.dcX818_DedCosRes = New Global.System.Data.DataColumn("X818_DedCosRes", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_DedCosRes.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_DedCosRes.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_DedCosRes.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_DedCosRes.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_DedCosRes.ExtendedProperties.Add("ExtDescrizioneOrg", "IS7 col.3 Deduz.costo residuo importo")
            MyBase.Columns.Add(Me.dcX818_DedCosRes)
            Me.dcX818_IS9 = New Global.System.Data.DataColumn("X818_IS9", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_IS9.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_IS9.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_IS9.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_IS9.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_IS9.ExtendedProperties.Add("ExtDescrizioneOrg", "IS9 col.1 Somma ecced.rispetto retrib.")
            MyBase.Columns.Add(Me.dcX818_IS9)
            Me.dcX818_IS11c2 = New Global.System.Data.DataColumn("X818_IS11c2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_IS11c2.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_IS11c2.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_IS11c2.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_IS11c2.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_IS11c2.ExtendedProperties.Add("ExtDescrizioneOrg", "IS11 col.2 Ammontare retribuz. Italia")
            MyBase.Columns.Add(Me.dcX818_IS11c2)
        End Sub
        
        Public ReadOnly Property X818_DB7502024TCOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_DB7502024TCO
            End Get
        End Property
        
        Public ReadOnly Property X818_FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_FLAG
            End Get
        End Property
        
        Public ReadOnly Property X818_ChiaveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Chiave
            End Get
        End Property
        
        Public ReadOnly Property X818_CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_CodFis
            End Get
        End Property
        
        Public ReadOnly Property X818_SubInsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_SubIns
            End Get
        End Property
        
        Public ReadOnly Property X818_IniPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_IniPer
            End Get
        End Property
        
        Public ReadOnly Property X818_FinPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_FinPer
            End Get
        End Property
        
        Public ReadOnly Property X818_SimulazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Simulazione
            End Get
        End Property
        
        Public ReadOnly Property X818_TipoDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_TipoDich
            End Get
        End Property
        
    End Class
    
End Class

' ---- dsTmpTraSP.28.Designer.vb ----
Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X818IRAPDataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Public ReadOnly Property X818_Filler02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler02
            End Get
        End Property
        
        Public ReadOnly Property X818_IS1c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_IS1c2
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler03
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler01
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler04
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler05
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler06
            End Get
        End Property
        
        Public ReadOnly Property X818_IS4DiCuiAddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_IS4DiCuiAdd
            End Get
        End Property
        
        Public ReadOnly Property X818_IS4c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_IS4c3
            End Get
        End Property
        
        Public ReadOnly Property X818_IS5c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_IS5c2
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler07
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler08
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler09Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler09
            End Get
        End Property
        
        Public ReadOnly Property X818_LavStagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_LavStag
            End Get
        End Property
        
        Public ReadOnly Property X818_DedCosResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_DedCosRes
            End Get
        End Property
        
        Public ReadOnly Property X818_IS9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_IS9
            End Get
        End Property
        
        Public ReadOnly Property X818_IS11c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_IS11c2
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As X818IRAPRow
            Get
                Return CType(Me.Rows(index),X818IRAPRow)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As X818IRAPDataTable = CType(MyBase.Clone,X818IRAPDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function NewX818IRAPRow() As X818IRAPRow
            Return CType(Me.NewRow,X818IRAPRow)
        End Function
        
        Public Sub RemoveX818IRAPRow(ByVal row As X818IRAPRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub AddX818IRAPRow(ByVal row As X818IRAPRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New X818IRAPRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(X818IRAPRow)
        End Function
        
        Public ReadOnly Property ExtTipoCampoOrg(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Dim Val As Object = dc.ExtendedProperties.Item("ExtTipoCampoOrg")
                Return CType(Val,Integer)
            End Get
        End Property
        
        Public ReadOnly Property ExtLenCampoOrg(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Dim Val As Object = dc.ExtendedProperties.Item("ExtLenCampoOrg")
                Return CType(Val,Integer)
            End Get
        End Property
        
        Public ReadOnly Property ExtLenDec(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Dim Val As Object = dc.ExtendedProperties.Item("ExtLenDec")
                Return CType(Val,Integer)
            End Get
        End Property
        
        Public ReadOnly Property ExtTipoValidita(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Dim Val As Object = dc.ExtendedProperties.Item("ExtTipoValidita")
                Return CType(Val,Integer)
            End Get
        End Property
        
        Public ReadOnly Property RetLenTab() As Integer
            Get
                Return 183
            End Get
        End Property
        
        Public ReadOnly Property ExtDescrizioneOrg(ByVal dc As Global.System.Data.DataColumn) As String
            Get
                Dim Val As Object = dc.ExtendedProperties.Item("ExtDescrizioneOrg")
                Return CType(Val,String)
            End Get
        End Property
    End Class
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class X818IRAPRow
        Inherits Global.System.Data.DataRow
        
        Private dtX818IRAP As X818IRAPDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dtX818IRAP = CType(Me.Table,X818IRAPDataTable)
        End Sub
        
        Public Property X818_DB7502024TCO() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_DB7502024TCOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_DB7502024TCOColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_DB7502024TCOColumn) = Left(value, 0)
                End If
            End Set
        End Property
        
        Public Property X818_FLAG() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_FLAGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_FLAGColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_FLAGColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X818_Chiave() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_ChiaveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_ChiaveColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_ChiaveColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X818_CodFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_CodFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_CodFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_CodFisColumn) = Left(value, 11)
                End If
            End Set
        End Property
        
        Public Property X818_SubIns() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_SubInsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_SubInsColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_SubInsColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X818_IniPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_IniPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX818IRAP.X818_IniPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_IniPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X818_FinPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_FinPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX818IRAP.X818_FinPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_FinPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X818_Simulazione() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_SimulazioneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX818IRAP.X818_SimulazioneColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_SimulazioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X818_TipoDich() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_TipoDichColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_TipoDichColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_TipoDichColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X818_Filler02() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler02Column),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_Filler02Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler02Column) = Left(value, 6)
                End If
            End Set
        End Property
        
        Public Property X818_IS1c2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_IS1c2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_IS1c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_IS1c2Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_Filler03() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler03Column),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_Filler03Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler03Column) = Left(value, 6)
                End If
            End Set
        End Property
        
        Public Property X818_Filler01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_Filler01Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler01Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_Filler04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_Filler04Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler04Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_Filler05() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler05Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_Filler05Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler05Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_Filler06() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler06Column),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_Filler06Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler06Column) = Left(value, 6)
                End If
            End Set
        End Property
        
        Public Property X818_IS4DiCuiAdd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_IS4DiCuiAddColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_IS4DiCuiAddColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_IS4DiCuiAddColumn) = value
                End If
            End Set
        End Property
        
        Public Property X818_IS4c3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_IS4c3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_IS4c3Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_IS4c3Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_IS5c2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_IS5c2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_IS5c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_IS5c2Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_Filler07() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler07Column),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_Filler07Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler07Column) = Left(value, 6)
                End If
            End Set
        End Property
        
        Public Property X818_Filler08() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler08Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_Filler08Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler08Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_Filler09() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler09Column),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_Filler09Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler09Column) = Left(value, 6)
                End If
            End Set
        End Property
        
        Public Property X818_LavStag() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_LavStagColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_LavStagColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_LavStagColumn) = value
                End If
            End Set
        End Property
        
        Public Property X818_DedCosRes() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_DedCosResColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_DedCosResColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_DedCosResColumn) = value
                End If
            End Set
        End Property
        
        Public Property X818_IS9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_IS9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_IS9Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_IS9Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_IS11c2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_IS11c2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_IS11c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_IS11c2Column) = value
                End If
            End Set
        End Property
    End Class
    
End Class
