Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Xml.Serialization
Imports System.Collections

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_088DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' Builds the full column schema of the table in one pass. Each column's ordinal is bridator
        ''' position in this list, so inserting, removing or moving a line shifts the ordinal of
        ''' every column after it, and code that reads rows by index would then hit a different
        ''' field. The method must run only once per table instance: a second pass fails on
        ''' duplicate column names before it reaches the constraint. No column gets a default
        ''' value, so every column except Sys_Identity reads as DBNull until it is assigned.
        ''' </summary>
        Private Sub InitClass()
            ' Each column is created with no expression (the Nothing argument), so none is
            ' computed. MappingType.Element writes each value as bridator own XML element when the
            ' data is serialized.
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' A one-character limit still accepts an empty string, and an empty string is
            ' distinct from DBNull. A check for an unset flag in any of the one-character
            ' columns must test both. Assigning a longer string to any string column here
            ' throws an ArgumentException instead of truncating.
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            ' DatVar is limited to six characters and OraVar to four. That is narrower than
            ' the eight and six of the Var_ date and time columns further down, so a value
            ' copied from one of those into these columns throws if it is longer.
            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            ' ChiavePadre is the first half of the table's key. At four characters, a fifth
            ' character throws rather than being cut off.
            Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadre.MaxLength = 4
            ' The "PK" extended property is only metadata carried with the column, for example
            ' into a written XML schema, and ADO.NET enforces nothing from it. Uniqueness and
            ' the non-null rule come from the constraint added at the end of this method. That
            ' constraint also covers Sys_NumArc, which carries no such property.
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadre)
            Me.dcPronSta = New DataColumn("PronSta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPronSta.MaxLength = 1
            MyBase.Columns.Add(Me.dcPronSta)
            ' TipoBil is a 16-bit Short, like every other Short column in this table. Values
            ' range from -32768 to 32767, and assigning 40000 fails on conversion instead of
            ' wrapping around.
            Me.dcTipoBil = New DataColumn("TipoBil", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoBil)
            Me.dcSimulazione = New DataColumn("Simulazione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSimulazione.MaxLength = 1
            MyBase.Columns.Add(Me.dcSimulazione)
            Me.dcConfronto = New DataColumn("Confronto", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcConfronto)
            ' The current and previous period bounds all share an eight-character limit. The
            ' table checks only that length: it does not check that a start comes before bridator
            ' end or that the text is a valid date.
            Me.dcPeriodoCorrenteIni = New DataColumn("PeriodoCorrenteIni", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPeriodoCorrenteIni.MaxLength = 8
            MyBase.Columns.Add(Me.dcPeriodoCorrenteIni)
            Me.dcPeriodoCorrenteFin = New DataColumn("PeriodoCorrenteFin", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPeriodoCorrenteFin.MaxLength = 8
            MyBase.Columns.Add(Me.dcPeriodoCorrenteFin)
            Me.dcPeriodoPrecIni1 = New DataColumn("PeriodoPrecIni1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPeriodoPrecIni1.MaxLength = 8
            MyBase.Columns.Add(Me.dcPeriodoPrecIni1)
            Me.dcPeriodoPrecFin1 = New DataColumn("PeriodoPrecFin1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPeriodoPrecFin1.MaxLength = 8
            MyBase.Columns.Add(Me.dcPeriodoPrecFin1)
            Me.dcConsorzi = New DataColumn("Consorzi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcConsorzi.MaxLength = 1
            MyBase.Columns.Add(Me.dcConsorzi)
            Me.dcScaricaDettaglio = New DataColumn("ScaricaDettaglio", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcScaricaDettaglio)
            ' Filler01 to Filler04 take 40 characters each. Later Filler columns vary in type
            ' and width (Short, or strings of 1, 6, 8 or 12 characters), so values cannot be
            ' moved between Filler columns freely.
            Me.dcFiller01 = New DataColumn("Filler01", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller01.MaxLength = 40
            MyBase.Columns.Add(Me.dcFiller01)
            Me.dcFiller02 = New DataColumn("Filler02", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller02.MaxLength = 40
            MyBase.Columns.Add(Me.dcFiller02)
            Me.dcFiller03 = New DataColumn("Filler03", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller03.MaxLength = 40
            MyBase.Columns.Add(Me.dcFiller03)
            Me.dcFiller04 = New DataColumn("Filler04", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller04.MaxLength = 40
            MyBase.Columns.Add(Me.dcFiller04)
            ' Var_DataContab and Var_OraContab form a date and time pair of eight and six
            ' characters with no operator column. The Var_Data, Var_Ora and Var_SiglaOp group
            ' and the later CCIAA, Con, CCIAACon, All, All_C and BilMan groups add a
            ' ten-character operator column with the same date and time widths.
            Me.dcVar_DataContab = New DataColumn("Var_DataContab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_DataContab.MaxLength = 8
            MyBase.Columns.Add(Me.dcVar_DataContab)
            Me.dcVar_OraContab = New DataColumn("Var_OraContab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraContab.MaxLength = 6
            MyBase.Columns.Add(Me.dcVar_OraContab)
            Me.dcVar_Data = New DataColumn("Var_Data", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Data.MaxLength = 8
            MyBase.Columns.Add(Me.dcVar_Data)
            Me.dcVar_Ora = New DataColumn("Var_Ora", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Ora.MaxLength = 6
            MyBase.Columns.Add(Me.dcVar_Ora)
            Me.dcVar_SiglaOp = New DataColumn("Var_SiglaOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOp.MaxLength = 10
            MyBase.Columns.Add(Me.dcVar_SiglaOp)
            ' The CCIAA group repeats the eight, six and ten character widths of Var_Data,
            ' Var_Ora and Var_SiglaOp.
            Me.dcVar_DataCCIAA = New DataColumn("Var_DataCCIAA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_DataCCIAA.MaxLength = 8
            MyBase.Columns.Add(Me.dcVar_DataCCIAA)
            Me.dcVar_OraCCIAA = New DataColumn("Var_OraCCIAA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraCCIAA.MaxLength = 6
            MyBase.Columns.Add(Me.dcVar_OraCCIAA)
            Me.dcVar_SiglaOpCCIAA = New DataColumn("Var_SiglaOpCCIAA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOpCCIAA.MaxLength = 10
            MyBase.Columns.Add(Me.dcVar_SiglaOpCCIAA)
            ' NumPratica takes six characters and ArcPratica three. NumPraticaCon and
            ' ArcPraticaCon repeat these widths, while CodicePratica and CodicePraticaCon take
            ' eight.
            Me.dcNumPratica = New DataColumn("NumPratica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumPratica.MaxLength = 6
            MyBase.Columns.Add(Me.dcNumPratica)
            Me.dcArcPratica = New DataColumn("ArcPratica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcArcPratica.MaxLength = 3
            MyBase.Columns.Add(Me.dcArcPratica)
            Me.dcCompilaS3 = New DataColumn("CompilaS3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompilaS3.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompilaS3)
            Me.dcCompilaModS = New DataColumn("CompilaModS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompilaModS.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompilaModS)
            Me.dcConfermaSoci = New DataColumn("ConfermaSoci", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcConfermaSoci.MaxLength = 1
            MyBase.Columns.Add(Me.dcConfermaSoci)
            Me.dcFiller18 = New DataColumn("Filler18", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller18.MaxLength = 1
            MyBase.Columns.Add(Me.dcFiller18)
            Me.dcBarrTracont = New DataColumn("BarrTracont", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBarrTracont.MaxLength = 1
            MyBase.Columns.Add(Me.dcBarrTracont)
            ' From here the one-character status columns come in families by name (WGen,
            ' Creazione, Mail and later Doc), many with a Con variant. Not every name in one
            ' family has a partner in the others; for example, MailVerbCdA has no
            ' CreazioneVerbCdA. Look each column up by name rather than assuming a matching
            ' partner.
            Me.dcLavDocWordFinito = New DataColumn("LavDocWordFinito", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLavDocWordFinito.MaxLength = 1
            MyBase.Columns.Add(Me.dcLavDocWordFinito)
            Me.dcBilancioWGen = New DataColumn("BilancioWGen", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilancioWGen.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilancioWGen)
            Me.dcSituPatrWGen = New DataColumn("SituPatrWGen", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSituPatrWGen.MaxLength = 1
            MyBase.Columns.Add(Me.dcSituPatrWGen)
            Me.dcRelaGestWGen = New DataColumn("RelaGestWGen", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRelaGestWGen.MaxLength = 1
            MyBase.Columns.Add(Me.dcRelaGestWGen)
            Me.dcRelaCollWGen = New DataColumn("RelaCollWGen", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRelaCollWGen.MaxLength = 1
            MyBase.Columns.Add(Me.dcRelaCollWGen)
            Me.dcRelaReviWGen = New DataColumn("RelaReviWGen", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRelaReviWGen.MaxLength = 1
            MyBase.Columns.Add(Me.dcRelaReviWGen)
            Me.dcVerbApprWGen = New DataColumn("VerbApprWGen", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVerbApprWGen.MaxLength = 1
            MyBase.Columns.Add(Me.dcVerbApprWGen)
            Me.dcVerb180gWGen = New DataColumn("Verb180gWGen", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVerb180gWGen.MaxLength = 1
            MyBase.Columns.Add(Me.dcVerb180gWGen)
            Me.dcVerbNomiWGen = New DataColumn("VerbNomiWGen", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVerbNomiWGen.MaxLength = 1
            MyBase.Columns.Add(Me.dcVerbNomiWGen)
            Me.dcVerbAsseWGen = New DataColumn("VerbAsseWGen", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVerbAsseWGen.MaxLength = 1
            MyBase.Columns.Add(Me.dcVerbAsseWGen)
            Me.dcVerbRiunWGen = New DataColumn("VerbRiunWGen", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVerbRiunWGen.MaxLength = 1
            MyBase.Columns.Add(Me.dcVerbRiunWGen)
            Me.dcCreazioneBil = New DataColumn("CreazioneBil", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneBil.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneBil)
            Me.dcCreazioneConsorzi = New DataColumn("CreazioneConsorzi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneConsorzi.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneConsorzi)
            Me.dcCreazioneRelaGest = New DataColumn("CreazioneRelaGest", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneRelaGest.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneRelaGest)
            Me.dcCreazioneRelaColl = New DataColumn("CreazioneRelaColl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneRelaColl.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneRelaColl)
            Me.dcCreazioneRelaRevi = New DataColumn("CreazioneRelaRevi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneRelaRevi.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneRelaRevi)
            Me.dcCreazioneVerbale = New DataColumn("CreazioneVerbale", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneVerbale.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneVerbale)
            Me.dcCreazioneVerbAppr = New DataColumn("CreazioneVerbAppr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneVerbAppr.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneVerbAppr)
            Me.dcCreazioneVerbDese = New DataColumn("CreazioneVerbDese", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneVerbDese.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneVerbDese)
            Me.dcCreazioneNotaDepo = New DataColumn("CreazioneNotaDepo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneNotaDepo.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneNotaDepo)
            Me.dcCreazioneNotaInte = New DataColumn("CreazioneNotaInte", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneNotaInte.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneNotaInte)
            Me.dcCreazioneXbrl = New DataColumn("CreazioneXbrl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneXbrl.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneXbrl)
            Me.dcMailBilancio = New DataColumn("MailBilancio", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailBilancio.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailBilancio)
            Me.dcMailConsorzi = New DataColumn("MailConsorzi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailConsorzi.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailConsorzi)
            Me.dcMailRelaGest = New DataColumn("MailRelaGest", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailRelaGest.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailRelaGest)
            Me.dcMailRelaColl = New DataColumn("MailRelaColl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailRelaColl.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailRelaColl)
            Me.dcMailRevisore = New DataColumn("MailRevisore", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailRevisore.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailRevisore)
            Me.dcMailVerbale = New DataColumn("MailVerbale", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailVerbale.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailVerbale)
            Me.dcMailVerbAppr = New DataColumn("MailVerbAppr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailVerbAppr.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailVerbAppr)
            Me.dcMailVerbCdA = New DataColumn("MailVerbCdA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailVerbCdA.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailVerbCdA)
            Me.dcMailVerbNomi = New DataColumn("MailVerbNomi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailVerbNomi.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailVerbNomi)
            Me.dcMailVerbDese = New DataColumn("MailVerbDese", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailVerbDese.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailVerbDese)
            Me.dcMailNotaDepo = New DataColumn("MailNotaDepo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailNotaDepo.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailNotaDepo)
            Me.dcMailIstanzaXBRL = New DataColumn("MailIstanzaXBRL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailIstanzaXBRL.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailIstanzaXBRL)
            Me.dcMailInviataAnaBil = New DataColumn("MailInviataAnaBil", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailInviataAnaBil.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailInviataAnaBil)
            Me.dcTrasTracont = New DataColumn("TrasTracont", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTrasTracont.MaxLength = 1
            MyBase.Columns.Add(Me.dcTrasTracont)
            Me.dcCoopMutuaPrev = New DataColumn("CoopMutuaPrev", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCoopMutuaPrev.MaxLength = 1
            MyBase.Columns.Add(Me.dcCoopMutuaPrev)
            ' Filler19 is Short, although every Filler column before it is a string.
            Me.dcFiller19 = New DataColumn("Filler19", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFiller19)
            ' CalcBilRicla and CalcRendiconto are Short, while RiclaFinanziario between them
            ' is a one-character string. The three columns are not read the same way.
            Me.dcCalcBilRicla = New DataColumn("CalcBilRicla", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalcBilRicla)
            Me.dcRiclaFinanziario = New DataColumn("RiclaFinanziario", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRiclaFinanziario.MaxLength = 1
            MyBase.Columns.Add(Me.dcRiclaFinanziario)
            Me.dcCalcRendiconto = New DataColumn("CalcRendiconto", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalcRendiconto)
            Me.dcRicalcolo = New DataColumn("Ricalcolo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRicalcolo.MaxLength = 1
            MyBase.Columns.Add(Me.dcRicalcolo)
            Me.dcAggNotaInt = New DataColumn("AggNotaInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAggNotaInt.MaxLength = 1
            MyBase.Columns.Add(Me.dcAggNotaInt)
            ' UltPagBil is Short, so it holds at most 32767.
            Me.dcUltPagBil = New DataColumn("UltPagBil", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcUltPagBil)
            Me.dcTrasfSoci = New DataColumn("TrasfSoci", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTrasfSoci.MaxLength = 1
            MyBase.Columns.Add(Me.dcTrasfSoci)
            Me.dcTrasTracont_Ric = New DataColumn("TrasTracont_Ric", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTrasTracont_Ric.MaxLength = 1
            MyBase.Columns.Add(Me.dcTrasTracont_Ric)
            Me.dcNumPraticaCon = New DataColumn("NumPraticaCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumPraticaCon.MaxLength = 6
            MyBase.Columns.Add(Me.dcNumPraticaCon)
            Me.dcArcPraticaCon = New DataColumn("ArcPraticaCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcArcPraticaCon.MaxLength = 3
            MyBase.Columns.Add(Me.dcArcPraticaCon)
            Me.dcCompilaS3Con = New DataColumn("CompilaS3Con", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompilaS3Con.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompilaS3Con)
            Me.dcConfermaSociCon = New DataColumn("ConfermaSociCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcConfermaSociCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcConfermaSociCon)
            Me.dcCompilaModSCon = New DataColumn("CompilaModSCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompilaModSCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompilaModSCon)
            ' The Con date, time and operator columns use the same eight, six and ten
            ' character widths as Var_Data, Var_Ora and Var_SiglaOp.
            Me.dcVar_DataCon = New DataColumn("Var_DataCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_DataCon.MaxLength = 8
            MyBase.Columns.Add(Me.dcVar_DataCon)
            Me.dcVar_OraCon = New DataColumn("Var_OraCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraCon.MaxLength = 6
            MyBase.Columns.Add(Me.dcVar_OraCon)
            Me.dcVar_SiglaOpCon = New DataColumn("Var_SiglaOpCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOpCon.MaxLength = 10
            MyBase.Columns.Add(Me.dcVar_SiglaOpCon)
            Me.dcVar_DataCCIAACon = New DataColumn("Var_DataCCIAACon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_DataCCIAACon.MaxLength = 8
            MyBase.Columns.Add(Me.dcVar_DataCCIAACon)
            Me.dcVar_OraCCIAACon = New DataColumn("Var_OraCCIAACon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraCCIAACon.MaxLength = 6
            MyBase.Columns.Add(Me.dcVar_OraCCIAACon)
            Me.dcVar_SiglaOpCCIAACon = New DataColumn("Var_SiglaOpCCIAACon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOpCCIAACon.MaxLength = 10
            MyBase.Columns.Add(Me.dcVar_SiglaOpCCIAACon)
            Me.dcLavDocWordFinitoCon = New DataColumn("LavDocWordFinitoCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcLavDocWordFinitoCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcLavDocWordFinitoCon)
            Me.dcBilancioWGenCon = New DataColumn("BilancioWGenCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilancioWGenCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilancioWGenCon)
            Me.dcNotaInteWGenCon = New DataColumn("NotaInteWGenCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNotaInteWGenCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcNotaInteWGenCon)
            Me.dcRelaGestWGenCon = New DataColumn("RelaGestWGenCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRelaGestWGenCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcRelaGestWGenCon)
            Me.dcRelaCollWGenCon = New DataColumn("RelaCollWGenCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRelaCollWGenCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcRelaCollWGenCon)
            Me.dcRelaReviWGenCon = New DataColumn("RelaReviWGenCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRelaReviWGenCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcRelaReviWGenCon)
            Me.dcVerbApprWGenCon = New DataColumn("VerbApprWGenCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVerbApprWGenCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcVerbApprWGenCon)
            Me.dcCreazioneNotaAlCon = New DataColumn("CreazioneNotaAlCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneNotaAlCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneNotaAlCon)
            Me.dcCreazioneRelaGeCon = New DataColumn("CreazioneRelaGeCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneRelaGeCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneRelaGeCon)
            Me.dcCreazioneRelaCoCon = New DataColumn("CreazioneRelaCoCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneRelaCoCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneRelaCoCon)
            Me.dcCreazioneRelaReCon = New DataColumn("CreazioneRelaReCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneRelaReCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneRelaReCon)
            Me.dcCreazioneVerbalCon = New DataColumn("CreazioneVerbalCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneVerbalCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneVerbalCon)
            Me.dcCreazioneXbrlCon = New DataColumn("CreazioneXbrlCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneXbrlCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneXbrlCon)
            Me.dcMailBilancioCon = New DataColumn("MailBilancioCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailBilancioCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailBilancioCon)
            Me.dcMailNotaInteCon = New DataColumn("MailNotaInteCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailNotaInteCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailNotaInteCon)
            Me.dcMailRelaGestCon = New DataColumn("MailRelaGestCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailRelaGestCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailRelaGestCon)
            Me.dcMailRelaCollCon = New DataColumn("MailRelaCollCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailRelaCollCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailRelaCollCon)
            Me.dcMailRevisoreCon = New DataColumn("MailRevisoreCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailRevisoreCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailRevisoreCon)
            Me.dcMailVerbaleCon = New DataColumn("MailVerbaleCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailVerbaleCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailVerbaleCon)
            Me.dcMailIstanzaXBRLCon = New DataColumn("MailIstanzaXBRLCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailIstanzaXBRLCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailIstanzaXBRLCon)
            Me.dcCodicePratica = New DataColumn("CodicePratica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodicePratica.MaxLength = 8
            MyBase.Columns.Add(Me.dcCodicePratica)
            Me.dcCodicePraticaCon = New DataColumn("CodicePraticaCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodicePraticaCon.MaxLength = 8
            MyBase.Columns.Add(Me.dcCodicePraticaCon)
            ' TipoNota_Cons, Filler05, Filler06, InseRendiFin_Cons and InseAnaReddi_Cons are
            ' all Short. CoopMutuaPrev_Cons between them is a one-character string like
            ' CoopMutuaPrev.
            Me.dcTipoNota_Cons = New DataColumn("TipoNota_Cons", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoNota_Cons)
            Me.dcCoopMutuaPrev_Cons = New DataColumn("CoopMutuaPrev_Cons", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCoopMutuaPrev_Cons.MaxLength = 1
            MyBase.Columns.Add(Me.dcCoopMutuaPrev_Cons)
            Me.dcFiller05 = New DataColumn("Filler05", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFiller05)
            Me.dcFiller06 = New DataColumn("Filler06", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFiller06)
            Me.dcInseRendiFin_Cons = New DataColumn("InseRendiFin_Cons", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcInseRendiFin_Cons)
            Me.dcInseAnaReddi_Cons = New DataColumn("InseAnaReddi_Cons", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcInseAnaReddi_Cons)
            Me.dcAggNotaIntCons = New DataColumn("AggNotaIntCons", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAggNotaIntCons.MaxLength = 1
            MyBase.Columns.Add(Me.dcAggNotaIntCons)
            Me.dcAllegatiWGenCon = New DataColumn("AllegatiWGenCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAllegatiWGenCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcAllegatiWGenCon)
            Me.dcCreazioneAllegaCon = New DataColumn("CreazioneAllegaCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneAllegaCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneAllegaCon)
            Me.dcMailAllegatiCon = New DataColumn("MailAllegatiCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailAllegatiCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailAllegatiCon)
            Me.dcNewPerImpoXBRL = New DataColumn("NewPerImpoXBRL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNewPerImpoXBRL.MaxLength = 1
            MyBase.Columns.Add(Me.dcNewPerImpoXBRL)
            Me.dcNewPerImpoXBRL_Cons = New DataColumn("NewPerImpoXBRL_Cons", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNewPerImpoXBRL_Cons.MaxLength = 1
            MyBase.Columns.Add(Me.dcNewPerImpoXBRL_Cons)
            ' Var_DataImp and Var_OraImp form an eight and six character pair with no operator
            ' column.
            Me.dcVar_DataImp = New DataColumn("Var_DataImp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_DataImp.MaxLength = 8
            MyBase.Columns.Add(Me.dcVar_DataImp)
            Me.dcVar_OraImp = New DataColumn("Var_OraImp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraImp.MaxLength = 6
            MyBase.Columns.Add(Me.dcVar_OraImp)
            Me.dcTraCont = New DataColumn("TraCont", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTraCont.MaxLength = 1
            MyBase.Columns.Add(Me.dcTraCont)
            ' The ChkLst_ columns are six independent one-character columns. Nothing in the
            ' table stops the Yes, No and UnNec columns of one group from all being set at
            ' once.
            Me.dcChkLst_TraContYes = New DataColumn("ChkLst_TraContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraContYes.MaxLength = 1
            MyBase.Columns.Add(Me.dcChkLst_TraContYes)
            Me.dcChkLst_TraContNo = New DataColumn("ChkLst_TraContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraContNo.MaxLength = 1
            MyBase.Columns.Add(Me.dcChkLst_TraContNo)
            Me.dcChkLst_TraContUnNec = New DataColumn("ChkLst_TraContUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraContUnNec.MaxLength = 1
            MyBase.Columns.Add(Me.dcChkLst_TraContUnNec)
            Me.dcChkLst_TraImpYes = New DataColumn("ChkLst_TraImpYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraImpYes.MaxLength = 1
            MyBase.Columns.Add(Me.dcChkLst_TraImpYes)
            Me.dcChkLst_TraImpNo = New DataColumn("ChkLst_TraImpNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraImpNo.MaxLength = 1
            MyBase.Columns.Add(Me.dcChkLst_TraImpNo)
            Me.dcChkLst_TraImpUnNec = New DataColumn("ChkLst_TraImpUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChkLst_TraImpUnNec.MaxLength = 1
            MyBase.Columns.Add(Me.dcChkLst_TraImpUnNec)
            Me.dcBilValutaWGen = New DataColumn("BilValutaWGen", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilValutaWGen.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilValutaWGen)
            Me.dcMailBilValuta = New DataColumn("MailBilValuta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailBilValuta.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailBilValuta)
            Me.dcBilValutaWGenCon = New DataColumn("BilValutaWGenCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilValutaWGenCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilValutaWGenCon)
            Me.dcMailBilValutaCon = New DataColumn("MailBilValutaCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailBilValutaCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailBilValutaCon)
            ' LinguaStp and LinguaStpCon are Short. CodiceValutaStp and CodiceValutaStpCon
            ' hold at most three characters, and a longer code throws.
            Me.dcLinguaStp = New DataColumn("LinguaStp", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcLinguaStp)
            Me.dcCodiceValutaStp = New DataColumn("CodiceValutaStp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodiceValutaStp.MaxLength = 3
            MyBase.Columns.Add(Me.dcCodiceValutaStp)
            Me.dcLinguaStpCon = New DataColumn("LinguaStpCon", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcLinguaStpCon)
            Me.dcCodiceValutaStpCon = New DataColumn("CodiceValutaStpCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodiceValutaStpCon.MaxLength = 3
            MyBase.Columns.Add(Me.dcCodiceValutaStpCon)
            ' RiservaConvCon, DifferenzaConv and UtilePerditaIMP are 64-bit Long, the only
            ' Long columns in the table. They hold whole numbers only, so any fractional part
            ' of a value assigned to them is lost.
            Me.dcRiservaConvCon = New DataColumn("RiservaConvCon", GetType(System.Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRiservaConvCon)
            Me.dcDifferenzaConv = New DataColumn("DifferenzaConv", GetType(System.Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDifferenzaConv)
            Me.dcUtilePerditaIMP = New DataColumn("UtilePerditaIMP", GetType(System.Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcUtilePerditaIMP)
            ' MancataQuadratura is a one-character string. It is not derived from the Long
            ' amounts above; it holds whatever value is assigned to it.
            Me.dcMancataQuadratura = New DataColumn("MancataQuadratura", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMancataQuadratura.MaxLength = 1
            MyBase.Columns.Add(Me.dcMancataQuadratura)
            ' Filler07 and Filler08 take one character, Filler09 eight and Filler10 six.
            Me.dcFiller07 = New DataColumn("Filler07", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller07.MaxLength = 1
            MyBase.Columns.Add(Me.dcFiller07)
            Me.dcFiller08 = New DataColumn("Filler08", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller08.MaxLength = 1
            MyBase.Columns.Add(Me.dcFiller08)
            Me.dcFiller09 = New DataColumn("Filler09", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller09.MaxLength = 8
            MyBase.Columns.Add(Me.dcFiller09)
            Me.dcFiller10 = New DataColumn("Filler10", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller10.MaxLength = 6
            MyBase.Columns.Add(Me.dcFiller10)
            ' SchemaNotaInte, MetodoRendiconto, TassoUtilizzata and TassoUtilizzataCon are
            ' Short, while the XBRL switches between them are one-character strings.
            Me.dcSchemaNotaInte = New DataColumn("SchemaNotaInte", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSchemaNotaInte)
            Me.dcCompBilOrd = New DataColumn("CompBilOrd", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompBilOrd.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompBilOrd)
            Me.dcXBRLSenzaImporti = New DataColumn("XBRLSenzaImporti", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcXBRLSenzaImporti.MaxLength = 1
            MyBase.Columns.Add(Me.dcXBRLSenzaImporti)
            Me.dcXBRLConDichConf = New DataColumn("XBRLConDichConf", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcXBRLConDichConf.MaxLength = 1
            MyBase.Columns.Add(Me.dcXBRLConDichConf)
            Me.dcMetodoRendiconto = New DataColumn("MetodoRendiconto", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcMetodoRendiconto)
            Me.dcTassoUtilizzata = New DataColumn("TassoUtilizzata", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTassoUtilizzata)
            Me.dcTassoUtilizzataCon = New DataColumn("TassoUtilizzataCon", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTassoUtilizzataCon)
            Me.dcGenXBRLConConf = New DataColumn("GenXBRLConConf", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcGenXBRLConConf.MaxLength = 1
            MyBase.Columns.Add(Me.dcGenXBRLConConf)
            ' EscludiBilancio, FormatoFile and Messaggi are Short, so none of them can hold a
            ' flag character.
            Me.dcEscludiBilancio = New DataColumn("EscludiBilancio", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcEscludiBilancio)
            Me.dcFormatoFile = New DataColumn("FormatoFile", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFormatoFile)
            Me.dcMailXbrlDoc = New DataColumn("MailXbrlDoc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailXbrlDoc.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailXbrlDoc)
            Me.dcMessaggi = New DataColumn("Messaggi", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcMessaggi)
            Me.dcStartUp = New DataColumn("StartUp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcStartUp.MaxLength = 1
            MyBase.Columns.Add(Me.dcStartUp)
            ' This starts the Rich_N columns. The Comp_N and Erro_N groups that follow repeat
            ' exactly this suffix sequence, including one filler column right after N01
            ' (Filler11, Filler12, Filler13). The k-th column of each group therefore carries
            ' the same suffix. The sequence is not in numeric order: N96 and N98 follow N03,
            ' N06 comes before N05, and N85 follows N18. Suffixes N29, N48, N49, N71 and N99
            ' are added as separate groups near the end of the method.
            Me.dcRich_N01 = New DataColumn("Rich_N01", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N01.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N01)
            Me.dcFiller11 = New DataColumn("Filler11", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller11.MaxLength = 1
            MyBase.Columns.Add(Me.dcFiller11)
            Me.dcRich_N02 = New DataColumn("Rich_N02", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N02.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N02)
            Me.dcRich_N03 = New DataColumn("Rich_N03", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N03.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N03)
            Me.dcRich_N96 = New DataColumn("Rich_N96", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N96.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N96)
            Me.dcRich_N98 = New DataColumn("Rich_N98", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N98.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N98)
            Me.dcRich_N04 = New DataColumn("Rich_N04", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N04.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N04)
            Me.dcRich_N06 = New DataColumn("Rich_N06", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N06.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N06)
            Me.dcRich_N05 = New DataColumn("Rich_N05", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N05.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N05)
            Me.dcRich_N07 = New DataColumn("Rich_N07", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N07.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N07)
            Me.dcRich_N08 = New DataColumn("Rich_N08", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N08.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N08)
            Me.dcRich_N09 = New DataColumn("Rich_N09", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N09.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N09)
            Me.dcRich_N10 = New DataColumn("Rich_N10", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N10.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N10)
            Me.dcRich_N11 = New DataColumn("Rich_N11", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N11.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N11)
            Me.dcRich_N12 = New DataColumn("Rich_N12", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N12.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N12)
            Me.dcRich_N13 = New DataColumn("Rich_N13", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N13.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N13)
            Me.dcRich_N14 = New DataColumn("Rich_N14", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N14.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N14)
            Me.dcRich_N15 = New DataColumn("Rich_N15", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N15.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N15)
            Me.dcRich_N16 = New DataColumn("Rich_N16", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N16.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N16)
            Me.dcRich_N17 = New DataColumn("Rich_N17", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N17.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N17)
            Me.dcRich_N18 = New DataColumn("Rich_N18", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N18.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N18)
            Me.dcRich_N85 = New DataColumn("Rich_N85", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N85.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N85)
            Me.dcRich_N19 = New DataColumn("Rich_N19", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N19.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N19)
            Me.dcRich_N20 = New DataColumn("Rich_N20", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N20.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N20)
            Me.dcRich_N21 = New DataColumn("Rich_N21", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N21.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N21)
            Me.dcRich_N22 = New DataColumn("Rich_N22", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N22.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N22)
            Me.dcRich_N23 = New DataColumn("Rich_N23", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N23.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N23)
            Me.dcRich_N24 = New DataColumn("Rich_N24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N24.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N24)
            Me.dcRich_N25 = New DataColumn("Rich_N25", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N25.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N25)
            Me.dcRich_N26 = New DataColumn("Rich_N26", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N26.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N26)
            Me.dcRich_N65 = New DataColumn("Rich_N65", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N65.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N65)
            Me.dcRich_N92 = New DataColumn("Rich_N92", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N92.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N92)
            Me.dcRich_N27 = New DataColumn("Rich_N27", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N27.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N27)
            Me.dcRich_N90 = New DataColumn("Rich_N90", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N90.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N90)
            Me.dcRich_N28 = New DataColumn("Rich_N28", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N28.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N28)
            Me.dcRich_N30 = New DataColumn("Rich_N30", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N30.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N30)
            Me.dcRich_N31 = New DataColumn("Rich_N31", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N31.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N31)
            Me.dcRich_N32 = New DataColumn("Rich_N32", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N32.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N32)
            Me.dcRich_N33 = New DataColumn("Rich_N33", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N33.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N33)
            Me.dcRich_N34 = New DataColumn("Rich_N34", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N34.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N34)
            Me.dcRich_N35 = New DataColumn("Rich_N35", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N35.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N35)
            Me.dcRich_N69 = New DataColumn("Rich_N69", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N69.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N69)
            Me.dcRich_N36 = New DataColumn("Rich_N36", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N36.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N36)
            Me.dcRich_N37 = New DataColumn("Rich_N37", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N37.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N37)
            Me.dcRich_N38 = New DataColumn("Rich_N38", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N38.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N38)
            Me.dcRich_N39 = New DataColumn("Rich_N39", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N39.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N39)
            Me.dcRich_N40 = New DataColumn("Rich_N40", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N40.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N40)
            Me.dcRich_N41 = New DataColumn("Rich_N41", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N41.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N41)
            Me.dcRich_N42 = New DataColumn("Rich_N42", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N42.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N42)
            Me.dcRich_N43 = New DataColumn("Rich_N43", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N43.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N43)
            Me.dcRich_N44 = New DataColumn("Rich_N44", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N44.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N44)
            Me.dcRich_N45 = New DataColumn("Rich_N45", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N45.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N45)
            Me.dcRich_N46 = New DataColumn("Rich_N46", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N46.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N46)
            Me.dcRich_N47 = New DataColumn("Rich_N47", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N47.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N47)
            Me.dcRich_N50 = New DataColumn("Rich_N50", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N50.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N50)
            Me.dcRich_N51 = New DataColumn("Rich_N51", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N51.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N51)
            Me.dcRich_N52 = New DataColumn("Rich_N52", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N52.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N52)
            Me.dcRich_N53 = New DataColumn("Rich_N53", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N53.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N53)
            Me.dcRich_N54 = New DataColumn("Rich_N54", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N54.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N54)
            Me.dcRich_N55 = New DataColumn("Rich_N55", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N55.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N55)
            Me.dcRich_N57 = New DataColumn("Rich_N57", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N57.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N57)
            Me.dcRich_N58 = New DataColumn("Rich_N58", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N58.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N58)
            Me.dcRich_N61 = New DataColumn("Rich_N61", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N61.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N61)
            Me.dcRich_N64 = New DataColumn("Rich_N64", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N64.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N64)
            Me.dcRich_N66 = New DataColumn("Rich_N66", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N66.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N66)
            Me.dcRich_N62 = New DataColumn("Rich_N62", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N62.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N62)
            Me.dcRich_N63 = New DataColumn("Rich_N63", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N63.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N63)
            Me.dcRich_N67 = New DataColumn("Rich_N67", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N67.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N67)
            Me.dcRich_N70 = New DataColumn("Rich_N70", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N70.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N70)
            Me.dcRich_N72 = New DataColumn("Rich_N72", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N72.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N72)
            Me.dcRich_N73 = New DataColumn("Rich_N73", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N73.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N73)
            Me.dcRich_N84 = New DataColumn("Rich_N84", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N84.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N84)
            Me.dcRich_N74 = New DataColumn("Rich_N74", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N74.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N74)
            Me.dcRich_N75 = New DataColumn("Rich_N75", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N75.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N75)
            Me.dcRich_N76 = New DataColumn("Rich_N76", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N76.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N76)
            Me.dcRich_N77 = New DataColumn("Rich_N77", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N77.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N77)
            Me.dcRich_N78 = New DataColumn("Rich_N78", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N78.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N78)
            Me.dcRich_N68 = New DataColumn("Rich_N68", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N68.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N68)
            Me.dcRich_N79 = New DataColumn("Rich_N79", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N79.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N79)
            Me.dcRich_N97 = New DataColumn("Rich_N97", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N97.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N97)
            Me.dcRich_N80 = New DataColumn("Rich_N80", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N80.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N80)
            Me.dcRich_N81 = New DataColumn("Rich_N81", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N81.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N81)
            Me.dcRich_N82 = New DataColumn("Rich_N82", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N82.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N82)
            Me.dcRich_N83 = New DataColumn("Rich_N83", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N83.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N83)
            ' Comp_N mirrors Rich_N suffix for suffix. Filler12 holds the same position that
            ' Filler11 holds in the Rich_N group.
            Me.dcComp_N01 = New DataColumn("Comp_N01", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N01.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N01)
            Me.dcFiller12 = New DataColumn("Filler12", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller12.MaxLength = 1
            MyBase.Columns.Add(Me.dcFiller12)
            Me.dcComp_N02 = New DataColumn("Comp_N02", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N02.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N02)
            Me.dcComp_N03 = New DataColumn("Comp_N03", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N03.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N03)
            Me.dcComp_N96 = New DataColumn("Comp_N96", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N96.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N96)
            Me.dcComp_N98 = New DataColumn("Comp_N98", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N98.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N98)
            Me.dcComp_N04 = New DataColumn("Comp_N04", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N04.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N04)
            Me.dcComp_N06 = New DataColumn("Comp_N06", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N06.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N06)
            Me.dcComp_N05 = New DataColumn("Comp_N05", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N05.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N05)
            Me.dcComp_N07 = New DataColumn("Comp_N07", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N07.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N07)
            Me.dcComp_N08 = New DataColumn("Comp_N08", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N08.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N08)
            Me.dcComp_N09 = New DataColumn("Comp_N09", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N09.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N09)
            Me.dcComp_N10 = New DataColumn("Comp_N10", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N10.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N10)
            Me.dcComp_N11 = New DataColumn("Comp_N11", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N11.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N11)
            Me.dcComp_N12 = New DataColumn("Comp_N12", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N12.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N12)
            Me.dcComp_N13 = New DataColumn("Comp_N13", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N13.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N13)
            Me.dcComp_N14 = New DataColumn("Comp_N14", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N14.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N14)
            Me.dcComp_N15 = New DataColumn("Comp_N15", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N15.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N15)
            Me.dcComp_N16 = New DataColumn("Comp_N16", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N16.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N16)
            Me.dcComp_N17 = New DataColumn("Comp_N17", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N17.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N17)
            Me.dcComp_N18 = New DataColumn("Comp_N18", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N18.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N18)
            Me.dcComp_N85 = New DataColumn("Comp_N85", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N85.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N85)
            Me.dcComp_N19 = New DataColumn("Comp_N19", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N19.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N19)
            Me.dcComp_N20 = New DataColumn("Comp_N20", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N20.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N20)
            Me.dcComp_N21 = New DataColumn("Comp_N21", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N21.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N21)
            Me.dcComp_N22 = New DataColumn("Comp_N22", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N22.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N22)
            Me.dcComp_N23 = New DataColumn("Comp_N23", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N23.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N23)
            Me.dcComp_N24 = New DataColumn("Comp_N24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N24.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N24)
            Me.dcComp_N25 = New DataColumn("Comp_N25", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N25.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N25)
            Me.dcComp_N26 = New DataColumn("Comp_N26", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N26.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N26)
            Me.dcComp_N65 = New DataColumn("Comp_N65", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N65.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N65)
            Me.dcComp_N92 = New DataColumn("Comp_N92", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N92.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N92)
            Me.dcComp_N27 = New DataColumn("Comp_N27", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N27.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N27)
            Me.dcComp_N90 = New DataColumn("Comp_N90", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N90.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N90)
            Me.dcComp_N28 = New DataColumn("Comp_N28", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N28.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N28)
            Me.dcComp_N30 = New DataColumn("Comp_N30", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N30.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N30)
            Me.dcComp_N31 = New DataColumn("Comp_N31", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N31.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N31)
            Me.dcComp_N32 = New DataColumn("Comp_N32", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N32.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N32)
            Me.dcComp_N33 = New DataColumn("Comp_N33", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N33.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N33)
            Me.dcComp_N34 = New DataColumn("Comp_N34", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N34.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N34)
            Me.dcComp_N35 = New DataColumn("Comp_N35", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N35.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N35)
            Me.dcComp_N69 = New DataColumn("Comp_N69", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N69.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N69)
            Me.dcComp_N36 = New DataColumn("Comp_N36", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N36.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N36)
            Me.dcComp_N37 = New DataColumn("Comp_N37", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N37.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N37)
            Me.dcComp_N38 = New DataColumn("Comp_N38", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N38.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N38)
            Me.dcComp_N39 = New DataColumn("Comp_N39", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N39.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N39)
            Me.dcComp_N40 = New DataColumn("Comp_N40", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N40.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N40)
            Me.dcComp_N41 = New DataColumn("Comp_N41", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N41.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N41)
            Me.dcComp_N42 = New DataColumn("Comp_N42", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N42.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N42)
            Me.dcComp_N43 = New DataColumn("Comp_N43", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N43.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N43)
            Me.dcComp_N44 = New DataColumn("Comp_N44", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N44.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N44)
            Me.dcComp_N45 = New DataColumn("Comp_N45", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N45.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N45)
            Me.dcComp_N46 = New DataColumn("Comp_N46", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N46.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N46)
            Me.dcComp_N47 = New DataColumn("Comp_N47", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N47.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N47)
            Me.dcComp_N50 = New DataColumn("Comp_N50", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N50.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N50)
            Me.dcComp_N51 = New DataColumn("Comp_N51", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N51.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N51)
            Me.dcComp_N52 = New DataColumn("Comp_N52", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N52.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N52)
            Me.dcComp_N53 = New DataColumn("Comp_N53", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N53.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N53)
            Me.dcComp_N54 = New DataColumn("Comp_N54", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N54.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N54)
            Me.dcComp_N55 = New DataColumn("Comp_N55", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N55.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N55)
            Me.dcComp_N57 = New DataColumn("Comp_N57", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N57.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N57)
            Me.dcComp_N58 = New DataColumn("Comp_N58", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N58.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N58)
            Me.dcComp_N61 = New DataColumn("Comp_N61", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N61.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N61)
            Me.dcComp_N64 = New DataColumn("Comp_N64", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N64.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N64)
            Me.dcComp_N66 = New DataColumn("Comp_N66", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N66.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N66)
            Me.dcComp_N62 = New DataColumn("Comp_N62", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N62.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N62)
            Me.dcComp_N63 = New DataColumn("Comp_N63", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N63.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N63)
            Me.dcComp_N67 = New DataColumn("Comp_N67", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N67.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N67)
            Me.dcComp_N70 = New DataColumn("Comp_N70", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N70.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N70)
            Me.dcComp_N72 = New DataColumn("Comp_N72", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N72.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N72)
            Me.dcComp_N73 = New DataColumn("Comp_N73", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N73.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N73)
            Me.dcComp_N84 = New DataColumn("Comp_N84", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N84.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N84)
            Me.dcComp_N74 = New DataColumn("Comp_N74", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N74.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N74)
            Me.dcComp_N75 = New DataColumn("Comp_N75", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N75.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N75)
            Me.dcComp_N76 = New DataColumn("Comp_N76", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N76.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N76)
            Me.dcComp_N77 = New DataColumn("Comp_N77", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N77.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N77)
            Me.dcComp_N78 = New DataColumn("Comp_N78", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N78.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N78)
            Me.dcComp_N68 = New DataColumn("Comp_N68", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N68.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N68)
            Me.dcComp_N79 = New DataColumn("Comp_N79", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N79.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N79)
            Me.dcComp_N97 = New DataColumn("Comp_N97", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N97.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N97)
            Me.dcComp_N80 = New DataColumn("Comp_N80", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N80.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N80)
            Me.dcComp_N81 = New DataColumn("Comp_N81", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N81.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N81)
            Me.dcComp_N82 = New DataColumn("Comp_N82", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N82.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N82)
            Me.dcComp_N83 = New DataColumn("Comp_N83", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N83.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N83)
            ' This starts the Rich_B columns, in the order B01, B02, B16, B17, B03, B18, B19,
            ' B20, B04 to B09, B11 to B15, then B10. Comp_B, RichC_B and CompC_B repeat this
            ' order. B21 to B25 and B27 are added later as separate groups.
            Me.dcRich_B01 = New DataColumn("Rich_B01", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B01.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B01)
            Me.dcRich_B02 = New DataColumn("Rich_B02", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B02.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B02)
            Me.dcRich_B16 = New DataColumn("Rich_B16", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B16.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B16)
            Me.dcRich_B17 = New DataColumn("Rich_B17", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B17.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B17)
            Me.dcRich_B03 = New DataColumn("Rich_B03", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B03.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B03)
            Me.dcRich_B18 = New DataColumn("Rich_B18", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B18.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B18)
            Me.dcRich_B19 = New DataColumn("Rich_B19", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B19.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B19)
            Me.dcRich_B20 = New DataColumn("Rich_B20", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B20.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B20)
            Me.dcRich_B04 = New DataColumn("Rich_B04", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B04.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B04)
            Me.dcRich_B05 = New DataColumn("Rich_B05", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B05.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B05)
            Me.dcRich_B06 = New DataColumn("Rich_B06", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B06.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B06)
            Me.dcRich_B07 = New DataColumn("Rich_B07", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B07.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B07)
            Me.dcRich_B08 = New DataColumn("Rich_B08", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B08.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B08)
            Me.dcRich_B09 = New DataColumn("Rich_B09", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B09.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B09)
            Me.dcRich_B11 = New DataColumn("Rich_B11", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B11.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B11)
            Me.dcRich_B12 = New DataColumn("Rich_B12", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B12.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B12)
            Me.dcRich_B13 = New DataColumn("Rich_B13", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B13.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B13)
            Me.dcRich_B14 = New DataColumn("Rich_B14", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B14.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B14)
            Me.dcRich_B15 = New DataColumn("Rich_B15", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B15.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B15)
            Me.dcRich_B10 = New DataColumn("Rich_B10", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B10.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B10)
            ' Comp_B follows the Rich_B order suffix for suffix.
            Me.dcComp_B01 = New DataColumn("Comp_B01", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B01.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B01)
            Me.dcComp_B02 = New DataColumn("Comp_B02", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B02.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B02)
            Me.dcComp_B16 = New DataColumn("Comp_B16", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B16.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B16)
            Me.dcComp_B17 = New DataColumn("Comp_B17", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B17.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B17)
            Me.dcComp_B03 = New DataColumn("Comp_B03", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B03.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B03)
            Me.dcComp_B18 = New DataColumn("Comp_B18", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B18.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B18)
            Me.dcComp_B19 = New DataColumn("Comp_B19", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B19.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B19)
            Me.dcComp_B20 = New DataColumn("Comp_B20", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B20.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B20)
            Me.dcComp_B04 = New DataColumn("Comp_B04", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B04.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B04)
            Me.dcComp_B05 = New DataColumn("Comp_B05", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B05.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B05)
            Me.dcComp_B06 = New DataColumn("Comp_B06", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B06.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B06)
            Me.dcComp_B07 = New DataColumn("Comp_B07", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B07.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B07)
            Me.dcComp_B08 = New DataColumn("Comp_B08", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B08.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B08)
            Me.dcComp_B09 = New DataColumn("Comp_B09", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B09.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B09)
            Me.dcComp_B11 = New DataColumn("Comp_B11", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B11.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B11)
            Me.dcComp_B12 = New DataColumn("Comp_B12", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B12.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B12)
            Me.dcComp_B13 = New DataColumn("Comp_B13", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B13.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B13)
            Me.dcComp_B14 = New DataColumn("Comp_B14", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B14.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B14)
            Me.dcComp_B15 = New DataColumn("Comp_B15", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B15.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B15)
            Me.dcComp_B10 = New DataColumn("Comp_B10", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B10.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B10)
            ' The Erro_N columns are Short, while the Rich_N and Comp_N columns with the same
            ' suffixes are one-character strings. Filler13 is Short here to keep the Erro_
            ' group in step with the other two.
            Me.dcErro_N01 = New DataColumn("Erro_N01", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N01)
            Me.dcFiller13 = New DataColumn("Filler13", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFiller13)
            Me.dcErro_N02 = New DataColumn("Erro_N02", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N02)
            Me.dcErro_N03 = New DataColumn("Erro_N03", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N03)
            Me.dcErro_N96 = New DataColumn("Erro_N96", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N96)
            Me.dcErro_N98 = New DataColumn("Erro_N98", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N98)
            Me.dcErro_N04 = New DataColumn("Erro_N04", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N04)
            Me.dcErro_N06 = New DataColumn("Erro_N06", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N06)
            Me.dcErro_N05 = New DataColumn("Erro_N05", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N05)
            Me.dcErro_N07 = New DataColumn("Erro_N07", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N07)
            Me.dcErro_N08 = New DataColumn("Erro_N08", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N08)
            Me.dcErro_N09 = New DataColumn("Erro_N09", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N09)
            Me.dcErro_N10 = New DataColumn("Erro_N10", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N10)
            Me.dcErro_N11 = New DataColumn("Erro_N11", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N11)
            Me.dcErro_N12 = New DataColumn("Erro_N12", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N12)
            Me.dcErro_N13 = New DataColumn("Erro_N13", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N13)
            Me.dcErro_N14 = New DataColumn("Erro_N14", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N14)
            Me.dcErro_N15 = New DataColumn("Erro_N15", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N15)
            Me.dcErro_N16 = New DataColumn("Erro_N16", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N16)
            Me.dcErro_N17 = New DataColumn("Erro_N17", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N17)
            Me.dcErro_N18 = New DataColumn("Erro_N18", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N18)
            Me.dcErro_N85 = New DataColumn("Erro_N85", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N85)
            Me.dcErro_N19 = New DataColumn("Erro_N19", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N19)
            Me.dcErro_N20 = New DataColumn("Erro_N20", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N20)
            Me.dcErro_N21 = New DataColumn("Erro_N21", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N21)
            Me.dcErro_N22 = New DataColumn("Erro_N22", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N22)
            Me.dcErro_N23 = New DataColumn("Erro_N23", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N23)
            Me.dcErro_N24 = New DataColumn("Erro_N24", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N24)
            Me.dcErro_N25 = New DataColumn("Erro_N25", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N25)
            Me.dcErro_N26 = New DataColumn("Erro_N26", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N26)
            Me.dcErro_N65 = New DataColumn("Erro_N65", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N65)
            Me.dcErro_N92 = New DataColumn("Erro_N92", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N92)
            Me.dcErro_N27 = New DataColumn("Erro_N27", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N27)
            Me.dcErro_N90 = New DataColumn("Erro_N90", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N90)
            Me.dcErro_N28 = New DataColumn("Erro_N28", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N28)
            Me.dcErro_N30 = New DataColumn("Erro_N30", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N30)
            Me.dcErro_N31 = New DataColumn("Erro_N31", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N31)
            Me.dcErro_N32 = New DataColumn("Erro_N32", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N32)
            Me.dcErro_N33 = New DataColumn("Erro_N33", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N33)
            Me.dcErro_N34 = New DataColumn("Erro_N34", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N34)
            Me.dcErro_N35 = New DataColumn("Erro_N35", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N35)
            Me.dcErro_N69 = New DataColumn("Erro_N69", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N69)
            Me.dcErro_N36 = New DataColumn("Erro_N36", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N36)
            Me.dcErro_N37 = New DataColumn("Erro_N37", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N37)
            Me.dcErro_N38 = New DataColumn("Erro_N38", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N38)
            Me.dcErro_N39 = New DataColumn("Erro_N39", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N39)
            Me.dcErro_N40 = New DataColumn("Erro_N40", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N40)
            Me.dcErro_N41 = New DataColumn("Erro_N41", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N41)
            Me.dcErro_N42 = New DataColumn("Erro_N42", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N42)
            Me.dcErro_N43 = New DataColumn("Erro_N43", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N43)
            Me.dcErro_N44 = New DataColumn("Erro_N44", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N44)
            Me.dcErro_N45 = New DataColumn("Erro_N45", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N45)
            Me.dcErro_N46 = New DataColumn("Erro_N46", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N46)
            Me.dcErro_N47 = New DataColumn("Erro_N47", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N47)
            Me.dcErro_N50 = New DataColumn("Erro_N50", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N50)
            Me.dcErro_N51 = New DataColumn("Erro_N51", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N51)
            Me.dcErro_N52 = New DataColumn("Erro_N52", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N52)
            Me.dcErro_N53 = New DataColumn("Erro_N53", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N53)
            Me.dcErro_N54 = New DataColumn("Erro_N54", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N54)
            Me.dcErro_N55 = New DataColumn("Erro_N55", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N55)
            Me.dcErro_N57 = New DataColumn("Erro_N57", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N57)
            Me.dcErro_N58 = New DataColumn("Erro_N58", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N58)
            Me.dcErro_N61 = New DataColumn("Erro_N61", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N61)
            Me.dcErro_N64 = New DataColumn("Erro_N64", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N64)
            Me.dcErro_N66 = New DataColumn("Erro_N66", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N66)
            Me.dcErro_N62 = New DataColumn("Erro_N62", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N62)
            Me.dcErro_N63 = New DataColumn("Erro_N63", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N63)
            Me.dcErro_N67 = New DataColumn("Erro_N67", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N67)
            Me.dcErro_N70 = New DataColumn("Erro_N70", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N70)
            Me.dcErro_N72 = New DataColumn("Erro_N72", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N72)
            Me.dcErro_N73 = New DataColumn("Erro_N73", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N73)
            Me.dcErro_N84 = New DataColumn("Erro_N84", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N84)
            Me.dcErro_N74 = New DataColumn("Erro_N74", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N74)
            Me.dcErro_N75 = New DataColumn("Erro_N75", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N75)
            Me.dcErro_N76 = New DataColumn("Erro_N76", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N76)
            Me.dcErro_N77 = New DataColumn("Erro_N77", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N77)
            Me.dcErro_N78 = New DataColumn("Erro_N78", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N78)
            Me.dcErro_N68 = New DataColumn("Erro_N68", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N68)
            Me.dcErro_N79 = New DataColumn("Erro_N79", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N79)
            Me.dcErro_N97 = New DataColumn("Erro_N97", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N97)
            Me.dcErro_N80 = New DataColumn("Erro_N80", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N80)
            Me.dcErro_N81 = New DataColumn("Erro_N81", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N81)
            Me.dcErro_N82 = New DataColumn("Erro_N82", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N82)
            Me.dcErro_N83 = New DataColumn("Erro_N83", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N83)
            ' Bil_N covers only a subset of the suffixes, and bridator order does not follow Rich_N
            ' exactly: N69 comes between N34 and N35 here. There is no Bil_ column for most
            ' suffixes, and Bil_N29 is added separately near the end.
            Me.dcBil_N03 = New DataColumn("Bil_N03", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N03.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N03)
            Me.dcBil_N98 = New DataColumn("Bil_N98", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N98.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N98)
            Me.dcBil_N06 = New DataColumn("Bil_N06", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N06.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N06)
            Me.dcBil_N08 = New DataColumn("Bil_N08", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N08.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N08)
            Me.dcBil_N12 = New DataColumn("Bil_N12", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N12.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N12)
            Me.dcBil_N13 = New DataColumn("Bil_N13", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N13.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N13)
            Me.dcBil_N14 = New DataColumn("Bil_N14", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N14.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N14)
            Me.dcBil_N15 = New DataColumn("Bil_N15", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N15.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N15)
            Me.dcBil_N16 = New DataColumn("Bil_N16", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N16.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N16)
            Me.dcBil_N20 = New DataColumn("Bil_N20", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N20.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N20)
            Me.dcBil_N22 = New DataColumn("Bil_N22", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N22.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N22)
            Me.dcBil_N23 = New DataColumn("Bil_N23", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N23.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N23)
            Me.dcBil_N26 = New DataColumn("Bil_N26", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N26.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N26)
            Me.dcBil_N65 = New DataColumn("Bil_N65", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N65.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N65)
            Me.dcBil_N92 = New DataColumn("Bil_N92", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N92.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N92)
            Me.dcBil_N27 = New DataColumn("Bil_N27", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N27.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N27)
            Me.dcBil_N28 = New DataColumn("Bil_N28", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N28.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N28)
            Me.dcBil_N34 = New DataColumn("Bil_N34", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N34.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N34)
            Me.dcBil_N69 = New DataColumn("Bil_N69", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N69.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N69)
            Me.dcBil_N35 = New DataColumn("Bil_N35", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N35.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N35)
            Me.dcBil_N37 = New DataColumn("Bil_N37", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N37.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N37)
            Me.dcBil_N38 = New DataColumn("Bil_N38", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N38.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N38)
            Me.dcBil_N40 = New DataColumn("Bil_N40", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N40.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N40)
            Me.dcBil_N41 = New DataColumn("Bil_N41", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N41.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N41)
            Me.dcBil_N42 = New DataColumn("Bil_N42", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N42.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N42)
            Me.dcBil_N44 = New DataColumn("Bil_N44", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N44.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N44)
            Me.dcBil_N46 = New DataColumn("Bil_N46", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N46.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N46)
            Me.dcBil_N52 = New DataColumn("Bil_N52", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N52.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N52)
            Me.dcBil_N53 = New DataColumn("Bil_N53", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N53.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N53)
            Me.dcBil_N55 = New DataColumn("Bil_N55", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N55.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N55)
            Me.dcBil_N64 = New DataColumn("Bil_N64", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N64.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N64)
            Me.dcBil_N67 = New DataColumn("Bil_N67", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N67.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N67)
            ' RichC_B follows the Rich_B order exactly. Bridator error columns, ErroC_B, come much
            ' later and in numeric order.
            Me.dcRichC_B01 = New DataColumn("RichC_B01", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B01.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B01)
            Me.dcRichC_B02 = New DataColumn("RichC_B02", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B02.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B02)
            Me.dcRichC_B16 = New DataColumn("RichC_B16", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B16.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B16)
            Me.dcRichC_B17 = New DataColumn("RichC_B17", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B17.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B17)
            Me.dcRichC_B03 = New DataColumn("RichC_B03", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B03.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B03)
            Me.dcRichC_B18 = New DataColumn("RichC_B18", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B18.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B18)
            Me.dcRichC_B19 = New DataColumn("RichC_B19", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B19.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B19)
            Me.dcRichC_B20 = New DataColumn("RichC_B20", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B20.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B20)
            Me.dcRichC_B04 = New DataColumn("RichC_B04", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B04.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B04)
            Me.dcRichC_B05 = New DataColumn("RichC_B05", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B05.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B05)
            Me.dcRichC_B06 = New DataColumn("RichC_B06", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B06.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B06)
            Me.dcRichC_B07 = New DataColumn("RichC_B07", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B07.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B07)
            Me.dcRichC_B08 = New DataColumn("RichC_B08", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B08.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B08)
            Me.dcRichC_B09 = New DataColumn("RichC_B09", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B09.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B09)
            Me.dcRichC_B11 = New DataColumn("RichC_B11", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B11.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B11)
            Me.dcRichC_B12 = New DataColumn("RichC_B12", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B12.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B12)
            Me.dcRichC_B13 = New DataColumn("RichC_B13", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B13.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B13)
            Me.dcRichC_B14 = New DataColumn("RichC_B14", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B14.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B14)
            Me.dcRichC_B15 = New DataColumn("RichC_B15", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B15.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B15)
            Me.dcRichC_B10 = New DataColumn("RichC_B10", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B10.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B10)
            ' CompC_B follows the Rich_B order exactly.
            Me.dcCompC_B01 = New DataColumn("CompC_B01", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B01.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B01)
            Me.dcCompC_B02 = New DataColumn("CompC_B02", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B02.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B02)
            Me.dcCompC_B16 = New DataColumn("CompC_B16", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B16.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B16)
            Me.dcCompC_B17 = New DataColumn("CompC_B17", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B17.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B17)
            Me.dcCompC_B03 = New DataColumn("CompC_B03", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B03.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B03)
            Me.dcCompC_B18 = New DataColumn("CompC_B18", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B18.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B18)
            Me.dcCompC_B19 = New DataColumn("CompC_B19", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B19.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B19)
            Me.dcCompC_B20 = New DataColumn("CompC_B20", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B20.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B20)
            Me.dcCompC_B04 = New DataColumn("CompC_B04", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B04.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B04)
            Me.dcCompC_B05 = New DataColumn("CompC_B05", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B05.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B05)
            Me.dcCompC_B06 = New DataColumn("CompC_B06", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B06.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B06)
            Me.dcCompC_B07 = New DataColumn("CompC_B07", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B07.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B07)
            Me.dcCompC_B08 = New DataColumn("CompC_B08", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B08.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B08)
            Me.dcCompC_B09 = New DataColumn("CompC_B09", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B09.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B09)
            Me.dcCompC_B11 = New DataColumn("CompC_B11", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B11.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B11)
            Me.dcCompC_B12 = New DataColumn("CompC_B12", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B12.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B12)
            Me.dcCompC_B13 = New DataColumn("CompC_B13", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B13.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B13)
            Me.dcCompC_B14 = New DataColumn("CompC_B14", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B14.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B14)
            Me.dcCompC_B15 = New DataColumn("CompC_B15", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B15.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B15)
            Me.dcCompC_B10 = New DataColumn("CompC_B10", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B10.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B10)
            ' RaccordoPdcCee takes six characters and CodiceProfilo five. CodiceProfiloCons,
            ' added later, has the same five-character limit.
            Me.dcRaccordoPdcCee = New DataColumn("RaccordoPdcCee", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRaccordoPdcCee.MaxLength = 6
            MyBase.Columns.Add(Me.dcRaccordoPdcCee)
            Me.dcScRettiCont = New DataColumn("ScRettiCont", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcScRettiCont.MaxLength = 1
            MyBase.Columns.Add(Me.dcScRettiCont)
            Me.dcCodiceProfilo = New DataColumn("CodiceProfilo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodiceProfilo.MaxLength = 5
            MyBase.Columns.Add(Me.dcCodiceProfilo)
            ' The TipoDoc columns and the Bilancio, Rela, Verb and TipoDocAlle document
            ' columns that follow all take up to twelve characters. TipoDoc19 and BilancioMic
            ' are added later with the same width.
            Me.dcTipoDoc11 = New DataColumn("TipoDoc11", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDoc11.MaxLength = 12
            MyBase.Columns.Add(Me.dcTipoDoc11)
            Me.dcTipoDoc16 = New DataColumn("TipoDoc16", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDoc16.MaxLength = 12
            MyBase.Columns.Add(Me.dcTipoDoc16)
            Me.dcTipoDoc09 = New DataColumn("TipoDoc09", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDoc09.MaxLength = 12
            MyBase.Columns.Add(Me.dcTipoDoc09)
            Me.dcTipoDoc17 = New DataColumn("TipoDoc17", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDoc17.MaxLength = 12
            MyBase.Columns.Add(Me.dcTipoDoc17)
            Me.dcTipoDoc18 = New DataColumn("TipoDoc18", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDoc18.MaxLength = 12
            MyBase.Columns.Add(Me.dcTipoDoc18)
            Me.dcTipoDoc15 = New DataColumn("TipoDoc15", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDoc15.MaxLength = 12
            MyBase.Columns.Add(Me.dcTipoDoc15)
            Me.dcTipoDoc10 = New DataColumn("TipoDoc10", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDoc10.MaxLength = 12
            MyBase.Columns.Add(Me.dcTipoDoc10)
            Me.dcTipoDoc14 = New DataColumn("TipoDoc14", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDoc14.MaxLength = 12
            MyBase.Columns.Add(Me.dcTipoDoc14)
            ' FirmaDoc and LinguaDocumenti are Short, unlike the twelve-character document
            ' columns around them. FirmaDocCons further down is Short as well.
            Me.dcFirmaDoc = New DataColumn("FirmaDoc", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFirmaDoc)
            Me.dcLinguaDocumenti = New DataColumn("LinguaDocumenti", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcLinguaDocumenti)
            Me.dcBilancioOrd = New DataColumn("BilancioOrd", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilancioOrd.MaxLength = 12
            MyBase.Columns.Add(Me.dcBilancioOrd)
            Me.dcBilancioAbb = New DataColumn("BilancioAbb", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilancioAbb.MaxLength = 12
            MyBase.Columns.Add(Me.dcBilancioAbb)
            Me.dcBilancioCons = New DataColumn("BilancioCons", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilancioCons.MaxLength = 12
            MyBase.Columns.Add(Me.dcBilancioCons)
            Me.dcRelaReviCons = New DataColumn("RelaReviCons", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRelaReviCons.MaxLength = 12
            MyBase.Columns.Add(Me.dcRelaReviCons)
            ' Filler16 takes twelve characters, matching the document columns around it.
            ' Filler17 below takes one.
            Me.dcFiller16 = New DataColumn("Filler16", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller16.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller16)
            Me.dcRelaColleCons = New DataColumn("RelaColleCons", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRelaColleCons.MaxLength = 12
            MyBase.Columns.Add(Me.dcRelaColleCons)
            Me.dcTipoDocAlleCons = New DataColumn("TipoDocAlleCons", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDocAlleCons.MaxLength = 12
            MyBase.Columns.Add(Me.dcTipoDocAlleCons)
            Me.dcRelaGestCons = New DataColumn("RelaGestCons", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRelaGestCons.MaxLength = 12
            MyBase.Columns.Add(Me.dcRelaGestCons)
            Me.dcVerbApproCons = New DataColumn("VerbApproCons", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVerbApproCons.MaxLength = 12
            MyBase.Columns.Add(Me.dcVerbApproCons)
            Me.dcFirmaDocCons = New DataColumn("FirmaDocCons", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFirmaDocCons)
            Me.dcFiller17 = New DataColumn("Filler17", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller17.MaxLength = 1
            MyBase.Columns.Add(Me.dcFiller17)
            ' This starts the RichC_N columns. Their suffix set differs from Rich_N: it leaves
            ' out suffixes such as N96, N98, N14, N15, N17 and N24, and adds N87, N88, N89,
            ' N91, N59 and N60. CompC_N and ErroC_N repeat exactly this sequence, with no
            ' filler column after N01. RichC_N72 and RichC_N19 are not here; they are added
            ' near the end together with their CompC_ and ErroC_ counterparts.
            Me.dcRichC_N01 = New DataColumn("RichC_N01", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N01.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N01)
            Me.dcRichC_N02 = New DataColumn("RichC_N02", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N02.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N02)
            Me.dcRichC_N03 = New DataColumn("RichC_N03", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N03.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N03)
            Me.dcRichC_N04 = New DataColumn("RichC_N04", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N04.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N04)
            Me.dcRichC_N06 = New DataColumn("RichC_N06", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N06.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N06)
            Me.dcRichC_N05 = New DataColumn("RichC_N05", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N05.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N05)
            Me.dcRichC_N07 = New DataColumn("RichC_N07", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N07.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N07)
            Me.dcRichC_N08 = New DataColumn("RichC_N08", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N08.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N08)
            Me.dcRichC_N09 = New DataColumn("RichC_N09", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N09.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N09)
            Me.dcRichC_N10 = New DataColumn("RichC_N10", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N10.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N10)
            Me.dcRichC_N11 = New DataColumn("RichC_N11", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N11.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N11)
            Me.dcRichC_N12 = New DataColumn("RichC_N12", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N12.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N12)
            Me.dcRichC_N13 = New DataColumn("RichC_N13", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N13.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N13)
            Me.dcRichC_N16 = New DataColumn("RichC_N16", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N16.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N16)
            Me.dcRichC_N18 = New DataColumn("RichC_N18", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N18.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N18)
            Me.dcRichC_N85 = New DataColumn("RichC_N85", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N85.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N85)
            Me.dcRichC_N20 = New DataColumn("RichC_N20", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N20.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N20)
            Me.dcRichC_N21 = New DataColumn("RichC_N21", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N21.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N21)
            Me.dcRichC_N22 = New DataColumn("RichC_N22", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N22.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N22)
            Me.dcRichC_N23 = New DataColumn("RichC_N23", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N23.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N23)
            Me.dcRichC_N25 = New DataColumn("RichC_N25", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N25.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N25)
            Me.dcRichC_N26 = New DataColumn("RichC_N26", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N26.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N26)
            Me.dcRichC_N27 = New DataColumn("RichC_N27", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N27.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N27)
            Me.dcRichC_N90 = New DataColumn("RichC_N90", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N90.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N90)
            Me.dcRichC_N28 = New DataColumn("RichC_N28", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N28.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N28)
            Me.dcRichC_N30 = New DataColumn("RichC_N30", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N30.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N30)
            Me.dcRichC_N31 = New DataColumn("RichC_N31", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N31.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N31)
            Me.dcRichC_N32 = New DataColumn("RichC_N32", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N32.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N32)
            Me.dcRichC_N37 = New DataColumn("RichC_N37", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N37.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N37)
            Me.dcRichC_N38 = New DataColumn("RichC_N38", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N38.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N38)
            Me.dcRichC_N39 = New DataColumn("RichC_N39", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N39.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N39)
            Me.dcRichC_N40 = New DataColumn("RichC_N40", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N40.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N40)
            Me.dcRichC_N41 = New DataColumn("RichC_N41", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N41.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N41)
            Me.dcRichC_N45 = New DataColumn("RichC_N45", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N45.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N45)
            Me.dcRichC_N46 = New DataColumn("RichC_N46", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N46.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N46)
            Me.dcRichC_N47 = New DataColumn("RichC_N47", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N47.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N47)
            Me.dcRichC_N50 = New DataColumn("RichC_N50", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N50.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N50)
            Me.dcRichC_N51 = New DataColumn("RichC_N51", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N51.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N51)
            Me.dcRichC_N52 = New DataColumn("RichC_N52", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N52.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N52)
            Me.dcRichC_N53 = New DataColumn("RichC_N53", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N53.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N53)
            Me.dcRichC_N54 = New DataColumn("RichC_N54", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N54.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N54)
            Me.dcRichC_N61 = New DataColumn("RichC_N61", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N61.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N61)
            Me.dcRichC_N62 = New DataColumn("RichC_N62", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N62.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N62)
            Me.dcRichC_N63 = New DataColumn("RichC_N63", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N63.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N63)
            Me.dcRichC_N73 = New DataColumn("RichC_N73", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N73.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N73)
            Me.dcRichC_N84 = New DataColumn("RichC_N84", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N84.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N84)
            Me.dcRichC_N74 = New DataColumn("RichC_N74", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N74.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N74)
            Me.dcRichC_N75 = New DataColumn("RichC_N75", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N75.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N75)
            Me.dcRichC_N68 = New DataColumn("RichC_N68", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N68.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N68)
            Me.dcRichC_N81 = New DataColumn("RichC_N81", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N81.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N81)
            Me.dcRichC_N82 = New DataColumn("RichC_N82", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N82.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N82)
            Me.dcRichC_N87 = New DataColumn("RichC_N87", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N87.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N87)
            Me.dcRichC_N88 = New DataColumn("RichC_N88", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N88.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N88)
            Me.dcRichC_N89 = New DataColumn("RichC_N89", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N89.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N89)
            Me.dcRichC_N91 = New DataColumn("RichC_N91", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N91.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N91)
            Me.dcRichC_N59 = New DataColumn("RichC_N59", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N59.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N59)
            Me.dcRichC_N60 = New DataColumn("RichC_N60", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N60.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N60)
            Me.dcCompC_N01 = New DataColumn("CompC_N01", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N01.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N01)
            Me.dcCompC_N02 = New DataColumn("CompC_N02", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N02.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N02)
            Me.dcCompC_N03 = New DataColumn("CompC_N03", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N03.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N03)
            Me.dcCompC_N04 = New DataColumn("CompC_N04", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N04.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N04)
            Me.dcCompC_N06 = New DataColumn("CompC_N06", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N06.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N06)
            Me.dcCompC_N05 = New DataColumn("CompC_N05", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N05.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N05)
            Me.dcCompC_N07 = New DataColumn("CompC_N07", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N07.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N07)
            Me.dcCompC_N08 = New DataColumn("CompC_N08", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N08.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N08)
            Me.dcCompC_N09 = New DataColumn("CompC_N09", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N09.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N09)
            Me.dcCompC_N10 = New DataColumn("CompC_N10", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N10.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N10)
            Me.dcCompC_N11 = New DataColumn("CompC_N11", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N11.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N11)
            Me.dcCompC_N12 = New DataColumn("CompC_N12", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N12.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N12)
            Me.dcCompC_N13 = New DataColumn("CompC_N13", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N13.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N13)
            Me.dcCompC_N16 = New DataColumn("CompC_N16", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N16.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N16)
            Me.dcCompC_N18 = New DataColumn("CompC_N18", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N18.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N18)
            Me.dcCompC_N85 = New DataColumn("CompC_N85", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N85.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N85)
            Me.dcCompC_N20 = New DataColumn("CompC_N20", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N20.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N20)
            Me.dcCompC_N21 = New DataColumn("CompC_N21", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N21.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N21)
            Me.dcCompC_N22 = New DataColumn("CompC_N22", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N22.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N22)
            Me.dcCompC_N23 = New DataColumn("CompC_N23", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N23.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N23)
            Me.dcCompC_N25 = New DataColumn("CompC_N25", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N25.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N25)
            Me.dcCompC_N26 = New DataColumn("CompC_N26", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N26.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N26)
            Me.dcCompC_N27 = New DataColumn("CompC_N27", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N27.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N27)
            Me.dcCompC_N90 = New DataColumn("CompC_N90", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N90.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N90)
            Me.dcCompC_N28 = New DataColumn("CompC_N28", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N28.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N28)
            Me.dcCompC_N30 = New DataColumn("CompC_N30", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N30.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N30)
            Me.dcCompC_N31 = New DataColumn("CompC_N31", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N31.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N31)
            Me.dcCompC_N32 = New DataColumn("CompC_N32", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N32.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N32)
            Me.dcCompC_N37 = New DataColumn("CompC_N37", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N37.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N37)
            Me.dcCompC_N38 = New DataColumn("CompC_N38", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N38.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N38)
            Me.dcCompC_N39 = New DataColumn("CompC_N39", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N39.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N39)
            Me.dcCompC_N40 = New DataColumn("CompC_N40", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N40.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N40)
            Me.dcCompC_N41 = New DataColumn("CompC_N41", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N41.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N41)
            Me.dcCompC_N45 = New DataColumn("CompC_N45", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N45.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N45)
            Me.dcCompC_N46 = New DataColumn("CompC_N46", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N46.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N46)
            Me.dcCompC_N47 = New DataColumn("CompC_N47", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N47.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N47)
            Me.dcCompC_N50 = New DataColumn("CompC_N50", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N50.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N50)
            Me.dcCompC_N51 = New DataColumn("CompC_N51", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N51.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N51)
            Me.dcCompC_N52 = New DataColumn("CompC_N52", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N52.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N52)
            Me.dcCompC_N53 = New DataColumn("CompC_N53", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N53.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N53)
            Me.dcCompC_N54 = New DataColumn("CompC_N54", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N54.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N54)
            Me.dcCompC_N61 = New DataColumn("CompC_N61", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N61.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N61)
            Me.dcCompC_N62 = New DataColumn("CompC_N62", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N62.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N62)
            Me.dcCompC_N63 = New DataColumn("CompC_N63", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N63.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N63)
            Me.dcCompC_N73 = New DataColumn("CompC_N73", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N73.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N73)
            Me.dcCompC_N84 = New DataColumn("CompC_N84", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N84.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N84)
            Me.dcCompC_N74 = New DataColumn("CompC_N74", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N74.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N74)
            Me.dcCompC_N75 = New DataColumn("CompC_N75", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N75.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N75)
            Me.dcCompC_N68 = New DataColumn("CompC_N68", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N68.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N68)
            Me.dcCompC_N81 = New DataColumn("CompC_N81", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N81.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N81)
            Me.dcCompC_N82 = New DataColumn("CompC_N82", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N82.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N82)
            Me.dcCompC_N87 = New DataColumn("CompC_N87", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N87.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N87)
            Me.dcCompC_N88 = New DataColumn("CompC_N88", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N88.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N88)
            Me.dcCompC_N89 = New DataColumn("CompC_N89", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N89.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N89)
            Me.dcCompC_N91 = New DataColumn("CompC_N91", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N91.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N91)
            Me.dcCompC_N59 = New DataColumn("CompC_N59", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N59.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N59)
            Me.dcCompC_N60 = New DataColumn("CompC_N60", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N60.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N60)
            ' The ErroC_N columns are Short and follow the RichC_N suffix sequence one to one,
            ' with no filler.
            Me.dcErroC_N01 = New DataColumn("ErroC_N01", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N01)
            Me.dcErroC_N02 = New DataColumn("ErroC_N02", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N02)
            Me.dcErroC_N03 = New DataColumn("ErroC_N03", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N03)
            Me.dcErroC_N04 = New DataColumn("ErroC_N04", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N04)
            Me.dcErroC_N06 = New DataColumn("ErroC_N06", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N06)
            Me.dcErroC_N05 = New DataColumn("ErroC_N05", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N05)
            Me.dcErroC_N07 = New DataColumn("ErroC_N07", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N07)
            Me.dcErroC_N08 = New DataColumn("ErroC_N08", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N08)
            Me.dcErroC_N09 = New DataColumn("ErroC_N09", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N09)
            Me.dcErroC_N10 = New DataColumn("ErroC_N10", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N10)
            Me.dcErroC_N11 = New DataColumn("ErroC_N11", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N11)
            Me.dcErroC_N12 = New DataColumn("ErroC_N12", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N12)
            Me.dcErroC_N13 = New DataColumn("ErroC_N13", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N13)
            Me.dcErroC_N16 = New DataColumn("ErroC_N16", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N16)
            Me.dcErroC_N18 = New DataColumn("ErroC_N18", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N18)
            Me.dcErroC_N85 = New DataColumn("ErroC_N85", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N85)
            Me.dcErroC_N20 = New DataColumn("ErroC_N20", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N20)
            Me.dcErroC_N21 = New DataColumn("ErroC_N21", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N21)
            Me.dcErroC_N22 = New DataColumn("ErroC_N22", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N22)
            Me.dcErroC_N23 = New DataColumn("ErroC_N23", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N23)
            Me.dcErroC_N25 = New DataColumn("ErroC_N25", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N25)
            Me.dcErroC_N26 = New DataColumn("ErroC_N26", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N26)
            Me.dcErroC_N27 = New DataColumn("ErroC_N27", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N27)
            Me.dcErroC_N90 = New DataColumn("ErroC_N90", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N90)
            Me.dcErroC_N28 = New DataColumn("ErroC_N28", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N28)
            Me.dcErroC_N30 = New DataColumn("ErroC_N30", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N30)
            Me.dcErroC_N31 = New DataColumn("ErroC_N31", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N31)
            Me.dcErroC_N32 = New DataColumn("ErroC_N32", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N32)
            Me.dcErroC_N37 = New DataColumn("ErroC_N37", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N37)
            Me.dcErroC_N38 = New DataColumn("ErroC_N38", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N38)
            Me.dcErroC_N39 = New DataColumn("ErroC_N39", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N39)
            Me.dcErroC_N40 = New DataColumn("ErroC_N40", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N40)
            Me.dcErroC_N41 = New DataColumn("ErroC_N41", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N41)
            Me.dcErroC_N45 = New DataColumn("ErroC_N45", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N45)
            Me.dcErroC_N46 = New DataColumn("ErroC_N46", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N46)
            Me.dcErroC_N47 = New DataColumn("ErroC_N47", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N47)
            Me.dcErroC_N50 = New DataColumn("ErroC_N50", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N50)
            Me.dcErroC_N51 = New DataColumn("ErroC_N51", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N51)
            Me.dcErroC_N52 = New DataColumn("ErroC_N52", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N52)
            Me.dcErroC_N53 = New DataColumn("ErroC_N53", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N53)
            Me.dcErroC_N54 = New DataColumn("ErroC_N54", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N54)
            Me.dcErroC_N61 = New DataColumn("ErroC_N61", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N61)
            Me.dcErroC_N62 = New DataColumn("ErroC_N62", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N62)
            Me.dcErroC_N63 = New DataColumn("ErroC_N63", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N63)
            Me.dcErroC_N73 = New DataColumn("ErroC_N73", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N73)
            Me.dcErroC_N84 = New DataColumn("ErroC_N84", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N84)
            Me.dcErroC_N74 = New DataColumn("ErroC_N74", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N74)
            Me.dcErroC_N75 = New DataColumn("ErroC_N75", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N75)
            Me.dcErroC_N68 = New DataColumn("ErroC_N68", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N68)
            Me.dcErroC_N81 = New DataColumn("ErroC_N81", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N81)
            Me.dcErroC_N82 = New DataColumn("ErroC_N82", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N82)
            Me.dcErroC_N87 = New DataColumn("ErroC_N87", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N87)
            Me.dcErroC_N88 = New DataColumn("ErroC_N88", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N88)
            Me.dcErroC_N89 = New DataColumn("ErroC_N89", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N89)
            Me.dcErroC_N91 = New DataColumn("ErroC_N91", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N91)
            Me.dcErroC_N59 = New DataColumn("ErroC_N59", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N59)
            Me.dcErroC_N60 = New DataColumn("ErroC_N60", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N60)
            ' BilC_N covers an even smaller subset of suffixes, all one-character strings.
            ' There is no BilC_ column for most RichC_N suffixes.
            Me.dcBilC_N03 = New DataColumn("BilC_N03", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N03.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N03)
            Me.dcBilC_N06 = New DataColumn("BilC_N06", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N06.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N06)
            Me.dcBilC_N08 = New DataColumn("BilC_N08", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N08.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N08)
            Me.dcBilC_N12 = New DataColumn("BilC_N12", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N12.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N12)
            Me.dcBilC_N13 = New DataColumn("BilC_N13", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N13.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N13)
            Me.dcBilC_N16 = New DataColumn("BilC_N16", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N16.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N16)
            Me.dcBilC_N20 = New DataColumn("BilC_N20", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N20.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N20)
            Me.dcBilC_N22 = New DataColumn("BilC_N22", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N22.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N22)
            Me.dcBilC_N23 = New DataColumn("BilC_N23", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N23.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N23)
            Me.dcBilC_N26 = New DataColumn("BilC_N26", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N26.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N26)
            Me.dcBilC_N27 = New DataColumn("BilC_N27", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N27.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N27)
            Me.dcBilC_N28 = New DataColumn("BilC_N28", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N28.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N28)
            Me.dcBilC_N37 = New DataColumn("BilC_N37", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N37.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N37)
            Me.dcBilC_N38 = New DataColumn("BilC_N38", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N38.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N38)
            Me.dcBilC_N40 = New DataColumn("BilC_N40", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N40.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N40)
            Me.dcBilC_N41 = New DataColumn("BilC_N41", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N41.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N41)
            Me.dcBilC_N46 = New DataColumn("BilC_N46", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N46.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N46)
            Me.dcBilC_N52 = New DataColumn("BilC_N52", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N52.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N52)
            Me.dcBilC_N53 = New DataColumn("BilC_N53", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilC_N53.MaxLength = 1
            MyBase.Columns.Add(Me.dcBilC_N53)
            ' MessaggiCons and MetodoRendicontoCon are Short, like Messaggi and
            ' MetodoRendiconto.
            Me.dcMessaggiCons = New DataColumn("MessaggiCons", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcMessaggiCons)
            Me.dcMetodoRendicontoCon = New DataColumn("MetodoRendicontoCon", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcMetodoRendicontoCon)
            ' Erro_661 is a single Short column outside the N and B suffix groups, with no
            ' Rich_ or Comp_ partner.
            Me.dcErro_661 = New DataColumn("Erro_661", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_661)
            ' The Erro_B columns run in plain numeric order from B01 to B20. Rich_B and Comp_B
            ' use a different order (B16, B17, B18, B19 and B20 sit among the low numbers, B10
            ' is last). Columns must be paired by name, not by position within their group.
            Me.dcErro_B01 = New DataColumn("Erro_B01", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B01)
            Me.dcErro_B02 = New DataColumn("Erro_B02", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B02)
            Me.dcErro_B03 = New DataColumn("Erro_B03", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B03)
            Me.dcErro_B04 = New DataColumn("Erro_B04", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B04)
            Me.dcErro_B05 = New DataColumn("Erro_B05", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B05)
            Me.dcErro_B06 = New DataColumn("Erro_B06", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B06)
            Me.dcErro_B07 = New DataColumn("Erro_B07", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B07)
            Me.dcErro_B08 = New DataColumn("Erro_B08", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B08)
            Me.dcErro_B09 = New DataColumn("Erro_B09", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B09)
            Me.dcErro_B10 = New DataColumn("Erro_B10", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B10)
            Me.dcErro_B11 = New DataColumn("Erro_B11", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B11)
            Me.dcErro_B12 = New DataColumn("Erro_B12", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B12)
            Me.dcErro_B13 = New DataColumn("Erro_B13", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B13)
            Me.dcErro_B14 = New DataColumn("Erro_B14", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B14)
            Me.dcErro_B15 = New DataColumn("Erro_B15", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B15)
            Me.dcErro_B16 = New DataColumn("Erro_B16", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B16)
            Me.dcErro_B17 = New DataColumn("Erro_B17", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B17)
            Me.dcErro_B18 = New DataColumn("Erro_B18", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B18)
            Me.dcErro_B19 = New DataColumn("Erro_B19", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B19)
            Me.dcErro_B20 = New DataColumn("Erro_B20", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B20)
            ' The ErroC_B columns also run B01 to B20 in numeric order, unlike RichC_B and
            ' CompC_B, so they are matched by name only.
            Me.dcErroC_B01 = New DataColumn("ErroC_B01", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B01)
            Me.dcErroC_B02 = New DataColumn("ErroC_B02", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B02)
            Me.dcErroC_B03 = New DataColumn("ErroC_B03", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B03)
            Me.dcErroC_B04 = New DataColumn("ErroC_B04", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B04)
            Me.dcErroC_B05 = New DataColumn("ErroC_B05", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B05)
            Me.dcErroC_B06 = New DataColumn("ErroC_B06", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B06)
            Me.dcErroC_B07 = New DataColumn("ErroC_B07", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B07)
            Me.dcErroC_B08 = New DataColumn("ErroC_B08", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B08)
            Me.dcErroC_B09 = New DataColumn("ErroC_B09", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B09)
            Me.dcErroC_B10 = New DataColumn("ErroC_B10", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B10)
            Me.dcErroC_B11 = New DataColumn("ErroC_B11", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B11)
            Me.dcErroC_B12 = New DataColumn("ErroC_B12", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B12)
            Me.dcErroC_B13 = New DataColumn("ErroC_B13", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B13)
            Me.dcErroC_B14 = New DataColumn("ErroC_B14", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B14)
            Me.dcErroC_B15 = New DataColumn("ErroC_B15", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B15)
            Me.dcErroC_B16 = New DataColumn("ErroC_B16", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B16)
            Me.dcErroC_B17 = New DataColumn("ErroC_B17", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B17)
            Me.dcErroC_B18 = New DataColumn("ErroC_B18", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B18)
            Me.dcErroC_B19 = New DataColumn("ErroC_B19", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B19)
            Me.dcErroC_B20 = New DataColumn("ErroC_B20", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B20)
            ' NonGeneraProCEE is Short, while VisualizzaProCEE further down is a one-character
            ' string.
            Me.dcNonGeneraProCEE = New DataColumn("NonGeneraProCEE", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcNonGeneraProCEE)
            ' RichC_N72, CompC_N72 and ErroC_N72 are added here as a triple, outside the
            ' RichC_N, CompC_N and ErroC_N groups above. Code that treats those groups as
            ' contiguous column ranges will not see N72 or N19.
            Me.dcRichC_N72 = New DataColumn("RichC_N72", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N72.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N72)
            Me.dcCompC_N72 = New DataColumn("CompC_N72", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N72.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N72)
            Me.dcErroC_N72 = New DataColumn("ErroC_N72", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N72)
            ' RichC_N19, CompC_N19 and ErroC_N19 follow the same pattern as the N72 triple:
            ' String, String, Short, placed apart from their groups.
            Me.dcRichC_N19 = New DataColumn("RichC_N19", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_N19.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_N19)
            Me.dcCompC_N19 = New DataColumn("CompC_N19", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_N19.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_N19)
            Me.dcErroC_N19 = New DataColumn("ErroC_N19", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_N19)
            Me.dcTrasTracontSitCont = New DataColumn("TrasTracontSitCont", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTrasTracontSitCont.MaxLength = 1
            MyBase.Columns.Add(Me.dcTrasTracontSitCont)
            ' N29 is added as four columns, Rich_, Comp_, Bil_ and Erro_. Bridator Bil_N29 sits
            ' here instead of inside the Bil_N group.
            Me.dcRich_N29 = New DataColumn("Rich_N29", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N29.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N29)
            Me.dcComp_N29 = New DataColumn("Comp_N29", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N29.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N29)
            Me.dcBil_N29 = New DataColumn("Bil_N29", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBil_N29.MaxLength = 1
            MyBase.Columns.Add(Me.dcBil_N29)
            Me.dcErro_N29 = New DataColumn("Erro_N29", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N29)
            ' N48, N49, N71 and N99 each add a Rich_ and Comp_ string of one character and a
            ' Short Erro_ column. None of them gets a Bil_ column.
            Me.dcRich_N48 = New DataColumn("Rich_N48", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N48.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N48)
            Me.dcComp_N48 = New DataColumn("Comp_N48", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N48.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N48)
            Me.dcErro_N48 = New DataColumn("Erro_N48", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N48)
            Me.dcRich_N49 = New DataColumn("Rich_N49", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N49.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N49)
            Me.dcComp_N49 = New DataColumn("Comp_N49", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N49.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N49)
            Me.dcErro_N49 = New DataColumn("Erro_N49", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N49)
            Me.dcRich_N71 = New DataColumn("Rich_N71", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N71.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N71)
            Me.dcComp_N71 = New DataColumn("Comp_N71", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N71.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N71)
            Me.dcErro_N71 = New DataColumn("Erro_N71", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N71)
            Me.dcRich_N99 = New DataColumn("Rich_N99", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_N99.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_N99)
            Me.dcComp_N99 = New DataColumn("Comp_N99", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_N99.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_N99)
            Me.dcErro_N99 = New DataColumn("Erro_N99", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_N99)
            ' NA1 to NA4 use a letter in the suffix but follow the same Rich_, Comp_, Erro_
            ' triple pattern as the numeric suffixes.
            Me.dcRich_NA1 = New DataColumn("Rich_NA1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_NA1.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_NA1)
            Me.dcComp_NA1 = New DataColumn("Comp_NA1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_NA1.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_NA1)
            Me.dcErro_NA1 = New DataColumn("Erro_NA1", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_NA1)
            Me.dcRich_NA2 = New DataColumn("Rich_NA2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_NA2.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_NA2)
            Me.dcComp_NA2 = New DataColumn("Comp_NA2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_NA2.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_NA2)
            Me.dcErro_NA2 = New DataColumn("Erro_NA2", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_NA2)
            Me.dcRich_NA3 = New DataColumn("Rich_NA3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_NA3.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_NA3)
            Me.dcComp_NA3 = New DataColumn("Comp_NA3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_NA3.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_NA3)
            Me.dcErro_NA3 = New DataColumn("Erro_NA3", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_NA3)
            Me.dcRich_NA4 = New DataColumn("Rich_NA4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_NA4.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_NA4)
            Me.dcComp_NA4 = New DataColumn("Comp_NA4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_NA4.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_NA4)
            Me.dcErro_NA4 = New DataColumn("Erro_NA4", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_NA4)
            ' B21 to B25 each get a Rich_, Comp_ and Erro_ column in that order. All three are
            ' one-character strings, including the Erro_ column.
            Me.dcRich_B21 = New DataColumn("Rich_B21", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B21.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B21)
            Me.dcComp_B21 = New DataColumn("Comp_B21", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B21.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B21)
            ' Erro_B21 is a one-character String, unlike Erro_B01 to Erro_B20, which are
            ' Short. The same holds for Erro_B22 to Erro_B25 and for ErroC_B21 to ErroC_B25,
            ' while Erro_B27 and ErroC_B27 are Short again. Code that walks the Erro_ columns
            ' as numbers must handle both types.
            Me.dcErro_B21 = New DataColumn("Erro_B21", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcErro_B21.MaxLength = 1
            MyBase.Columns.Add(Me.dcErro_B21)
            Me.dcRich_B22 = New DataColumn("Rich_B22", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B22.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B22)
            Me.dcComp_B22 = New DataColumn("Comp_B22", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B22.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B22)
            Me.dcErro_B22 = New DataColumn("Erro_B22", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcErro_B22.MaxLength = 1
            MyBase.Columns.Add(Me.dcErro_B22)
            Me.dcRich_B23 = New DataColumn("Rich_B23", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B23.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B23)
            Me.dcComp_B23 = New DataColumn("Comp_B23", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B23.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B23)
            Me.dcErro_B23 = New DataColumn("Erro_B23", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcErro_B23.MaxLength = 1
            MyBase.Columns.Add(Me.dcErro_B23)
            Me.dcRich_B24 = New DataColumn("Rich_B24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B24.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B24)
            Me.dcComp_B24 = New DataColumn("Comp_B24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B24.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B24)
            Me.dcErro_B24 = New DataColumn("Erro_B24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcErro_B24.MaxLength = 1
            MyBase.Columns.Add(Me.dcErro_B24)
            Me.dcRich_B25 = New DataColumn("Rich_B25", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B25.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B25)
            Me.dcComp_B25 = New DataColumn("Comp_B25", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B25.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B25)
            Me.dcErro_B25 = New DataColumn("Erro_B25", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcErro_B25.MaxLength = 1
            MyBase.Columns.Add(Me.dcErro_B25)
            ' RichC_B21 to RichC_B25 repeat the B21 to B25 pattern with C variants. Here too
            ' the ErroC_ column is a one-character string.
            Me.dcRichC_B21 = New DataColumn("RichC_B21", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B21.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B21)
            Me.dcCompC_B21 = New DataColumn("CompC_B21", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B21.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B21)
            Me.dcErroC_B21 = New DataColumn("ErroC_B21", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcErroC_B21.MaxLength = 1
            MyBase.Columns.Add(Me.dcErroC_B21)
            Me.dcRichC_B22 = New DataColumn("RichC_B22", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B22.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B22)
            Me.dcCompC_B22 = New DataColumn("CompC_B22", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B22.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B22)
            Me.dcErroC_B22 = New DataColumn("ErroC_B22", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcErroC_B22.MaxLength = 1
            MyBase.Columns.Add(Me.dcErroC_B22)
            Me.dcRichC_B23 = New DataColumn("RichC_B23", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B23.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B23)
            Me.dcCompC_B23 = New DataColumn("CompC_B23", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B23.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B23)
            Me.dcErroC_B23 = New DataColumn("ErroC_B23", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcErroC_B23.MaxLength = 1
            MyBase.Columns.Add(Me.dcErroC_B23)
            Me.dcRichC_B24 = New DataColumn("RichC_B24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B24.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B24)
            Me.dcCompC_B24 = New DataColumn("CompC_B24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B24.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B24)
            Me.dcErroC_B24 = New DataColumn("ErroC_B24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcErroC_B24.MaxLength = 1
            MyBase.Columns.Add(Me.dcErroC_B24)
            Me.dcRichC_B25 = New DataColumn("RichC_B25", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B25.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B25)
            Me.dcCompC_B25 = New DataColumn("CompC_B25", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B25.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B25)
            Me.dcErroC_B25 = New DataColumn("ErroC_B25", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcErroC_B25.MaxLength = 1
            MyBase.Columns.Add(Me.dcErroC_B25)
            ' BilancioMic takes up to twelve characters, like BilancioOrd, BilancioAbb and
            ' BilancioCons.
            Me.dcBilancioMic = New DataColumn("BilancioMic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcBilancioMic.MaxLength = 12
            MyBase.Columns.Add(Me.dcBilancioMic)
            Me.dcGeneraSitContabile = New DataColumn("GeneraSitContabile", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcGeneraSitContabile.MaxLength = 1
            MyBase.Columns.Add(Me.dcGeneraSitContabile)
            Me.dcRipCEE = New DataColumn("RipCEE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRipCEE.MaxLength = 1
            MyBase.Columns.Add(Me.dcRipCEE)
            Me.dcRipCons = New DataColumn("RipCons", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRipCons.MaxLength = 1
            MyBase.Columns.Add(Me.dcRipCons)
            ' CodiceProfiloCons has the same five-character limit as CodiceProfilo.
            Me.dcCodiceProfiloCons = New DataColumn("CodiceProfiloCons", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodiceProfiloCons.MaxLength = 5
            MyBase.Columns.Add(Me.dcCodiceProfiloCons)
            ' ScaricaRend is Short, like ScaricaDettaglio near the top.
            Me.dcScaricaRend = New DataColumn("ScaricaRend", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcScaricaRend)
            Me.dcVisualizzaProCEE = New DataColumn("VisualizzaProCEE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVisualizzaProCEE.MaxLength = 1
            MyBase.Columns.Add(Me.dcVisualizzaProCEE)
            ' B26 has only Comp_B26 and CompC_B26. No Rich_B26, RichC_B26, Erro_B26 or
            ' ErroC_B26 column exists.
            Me.dcComp_B26 = New DataColumn("Comp_B26", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B26.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B26)
            Me.dcCompC_B26 = New DataColumn("CompC_B26", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B26.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B26)
            Me.dcVerbSindWGen = New DataColumn("VerbSindWGen", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVerbSindWGen.MaxLength = 1
            MyBase.Columns.Add(Me.dcVerbSindWGen)
            Me.dcMailVerbSind = New DataColumn("MailVerbSind", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMailVerbSind.MaxLength = 1
            MyBase.Columns.Add(Me.dcMailVerbSind)
            ' TipoDoc19 takes twelve characters, like the other TipoDoc columns.
            Me.dcTipoDoc19 = New DataColumn("TipoDoc19", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDoc19.MaxLength = 12
            MyBase.Columns.Add(Me.dcTipoDoc19)
            ' The All and All_C groups repeat the eight, six and ten character widths of the
            ' other Var_ date, time and operator groups.
            Me.dcVar_DataAll = New DataColumn("Var_DataAll", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_DataAll.MaxLength = 8
            MyBase.Columns.Add(Me.dcVar_DataAll)
            Me.dcVar_OraAll = New DataColumn("Var_OraAll", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraAll.MaxLength = 6
            MyBase.Columns.Add(Me.dcVar_OraAll)
            Me.dcVar_SiglaOpAll = New DataColumn("Var_SiglaOpAll", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOpAll.MaxLength = 10
            MyBase.Columns.Add(Me.dcVar_SiglaOpAll)
            Me.dcVar_DataAll_C = New DataColumn("Var_DataAll_C", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_DataAll_C.MaxLength = 8
            MyBase.Columns.Add(Me.dcVar_DataAll_C)
            Me.dcVar_OraAll_C = New DataColumn("Var_OraAll_C", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraAll_C.MaxLength = 6
            MyBase.Columns.Add(Me.dcVar_OraAll_C)
            Me.dcVar_SiglaOpAll_C = New DataColumn("Var_SiglaOpAll_C", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOpAll_C.MaxLength = 10
            MyBase.Columns.Add(Me.dcVar_SiglaOpAll_C)
            Me.dcAssProfEseguita = New DataColumn("AssProfEseguita", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAssProfEseguita.MaxLength = 1
            MyBase.Columns.Add(Me.dcAssProfEseguita)
            ' NA5 is added as the same kind of triple, but separately from NA1 to NA4. Code
            ' that walks the NA columns by position must account for this gap.
            Me.dcRich_NA5 = New DataColumn("Rich_NA5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_NA5.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_NA5)
            Me.dcComp_NA5 = New DataColumn("Comp_NA5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_NA5.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_NA5)
            Me.dcErro_NA5 = New DataColumn("Erro_NA5", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_NA5)
            Me.dcCreazioneTEBENI = New DataColumn("CreazioneTEBENI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCreazioneTEBENI.MaxLength = 1
            MyBase.Columns.Add(Me.dcCreazioneTEBENI)
            Me.dcXBRLUtPerdZero = New DataColumn("XBRLUtPerdZero", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcXBRLUtPerdZero.MaxLength = 1
            MyBase.Columns.Add(Me.dcXBRLUtPerdZero)
            Me.dcExpCrisiImp = New DataColumn("ExpCrisiImp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcExpCrisiImp.MaxLength = 1
            MyBase.Columns.Add(Me.dcExpCrisiImp)
            ' B27 gets RichC_, CompC_ and ErroC_ columns first, then Rich_, Comp_ and Erro_.
            ' Both error columns are Short, unlike B21 to B25.
            Me.dcRichC_B27 = New DataColumn("RichC_B27", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRichC_B27.MaxLength = 1
            MyBase.Columns.Add(Me.dcRichC_B27)
            Me.dcCompC_B27 = New DataColumn("CompC_B27", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompC_B27.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompC_B27)
            Me.dcErroC_B27 = New DataColumn("ErroC_B27", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErroC_B27)
            Me.dcRich_B27 = New DataColumn("Rich_B27", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRich_B27.MaxLength = 1
            MyBase.Columns.Add(Me.dcRich_B27)
            Me.dcComp_B27 = New DataColumn("Comp_B27", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComp_B27.MaxLength = 1
            MyBase.Columns.Add(Me.dcComp_B27)
            Me.dcErro_B27 = New DataColumn("Erro_B27", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_B27)
            Me.dcRendFinWGenCon = New DataColumn("RendFinWGenCon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRendFinWGenCon.MaxLength = 1
            MyBase.Columns.Add(Me.dcRendFinWGenCon)
            ' BilConsMan is Short. The BilMan date, time and operator group that follows uses
            ' the usual eight, six and ten characters.
            Me.dcBilConsMan = New DataColumn("BilConsMan", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcBilConsMan)
            Me.dcVar_DataBilMan = New DataColumn("Var_DataBilMan", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_DataBilMan.MaxLength = 8
            MyBase.Columns.Add(Me.dcVar_DataBilMan)
            Me.dcVar_OraBilMan = New DataColumn("Var_OraBilMan", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_OraBilMan.MaxLength = 6
            MyBase.Columns.Add(Me.dcVar_OraBilMan)
            Me.dcVar_SiglaOpBilMan = New DataColumn("Var_SiglaOpBilMan", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOpBilMan.MaxLength = 10
            MyBase.Columns.Add(Me.dcVar_SiglaOpBilMan)
            ' Erro_C03 and Erro_C14 are Short columns with no Rich_ or Comp_ partners in this
            ' table.
            Me.dcErro_C03 = New DataColumn("Erro_C03", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_C03)
            Me.dcErro_C14 = New DataColumn("Erro_C14", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcErro_C14)
            ' Sys_NumArc is the second half of the table's key, together with ChiavePadre. It
            ' accepts at most 19 characters, and once the constraint is in place it can no
            ' longer be DBNull.
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 19
            MyBase.Columns.Add(Me.dcSys_NumArc)
            ' Sys_Identity numbers new rows itself with seed 1 and step 1. In an empty table
            ' the first added row gets 1, the next 2, then 3, without the caller supplying a
            ' value. The numbers are generated in memory only. Since the column is not part of
            ' the unique key, nothing here stops a duplicate value that is assigned
            ' explicitly. AllowDBNull False means the value can never be cleared to DBNull.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            ' Sys_NumDic has no default value and rejects DBNull. It must therefore be
            ' assigned before the row is added to the table, or the add throws a
            ' NoNullAllowedException.
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)
            Me.dcTrasSitCont = New DataColumn("TrasSitCont", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTrasSitCont.MaxLength = 1
            MyBase.Columns.Add(Me.dcTrasSitCont)
            Me.dcRendComp283 = New DataColumn("RendComp283", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRendComp283.MaxLength = 1
            MyBase.Columns.Add(Me.dcRendComp283)
            Me.dcRendComp283Con = New DataColumn("RendComp283Con", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRendComp283Con.MaxLength = 1
            MyBase.Columns.Add(Me.dcRendComp283Con)
            Me.dcConfIniAzCons = New DataColumn("ConfIniAzCons", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcConfIniAzCons.MaxLength = 1
            MyBase.Columns.Add(Me.dcConfIniAzCons)
            ' The Doc columns are one-character strings. Several have Mail, Creazione or WGen
            ' columns with similar names, but nothing here ties their values together.
            Me.dcDocIstanzaXBRL = New DataColumn("DocIstanzaXBRL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDocIstanzaXBRL.MaxLength = 1
            MyBase.Columns.Add(Me.dcDocIstanzaXBRL)
            Me.dcDocConsorzi = New DataColumn("DocConsorzi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDocConsorzi.MaxLength = 1
            MyBase.Columns.Add(Me.dcDocConsorzi)
            Me.dcDocRelaGest = New DataColumn("DocRelaGest", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDocRelaGest.MaxLength = 1
            MyBase.Columns.Add(Me.dcDocRelaGest)
            Me.dcDocRelaColl = New DataColumn("DocRelaColl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDocRelaColl.MaxLength = 1
            MyBase.Columns.Add(Me.dcDocRelaColl)
            Me.dcDocRevisore = New DataColumn("DocRevisore", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDocRevisore.MaxLength = 1
            MyBase.Columns.Add(Me.dcDocRevisore)
            Me.dcDocVerbale = New DataColumn("DocVerbale", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDocVerbale.MaxLength = 1
            MyBase.Columns.Add(Me.dcDocVerbale)
            Me.dcDocVerbAppr = New DataColumn("DocVerbAppr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDocVerbAppr.MaxLength = 1
            MyBase.Columns.Add(Me.dcDocVerbAppr)
            Me.dcDocVerbNomi = New DataColumn("DocVerbNomi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDocVerbNomi.MaxLength = 1
            MyBase.Columns.Add(Me.dcDocVerbNomi)
            Me.dcDocVerbDese = New DataColumn("DocVerbDese", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDocVerbDese.MaxLength = 1
            MyBase.Columns.Add(Me.dcDocVerbDese)
            Me.dcDocVerbCdA = New DataColumn("DocVerbCdA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDocVerbCdA.MaxLength = 1
            MyBase.Columns.Add(Me.dcDocVerbCdA)
            Me.dcDocBilValuta = New DataColumn("DocBilValuta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDocBilValuta.MaxLength = 1
            MyBase.Columns.Add(Me.dcDocBilValuta)
            Me.dcDocVerbSind = New DataColumn("DocVerbSind", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDocVerbSind.MaxLength = 1
            MyBase.Columns.Add(Me.dcDocVerbSind)
            Me.dcDocBilancio = New DataColumn("DocBilancio", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDocBilancio.MaxLength = 1
            MyBase.Columns.Add(Me.dcDocBilancio)
            Me.dcPubblica = New DataColumn("Pubblica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPubblica.MaxLength = 1
            MyBase.Columns.Add(Me.dcPubblica)
            Me.dcNotifica = New DataColumn("Notifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNotifica.MaxLength = 1
            MyBase.Columns.Add(Me.dcNotifica)
            ' DatVarArch and OraVarArch take eight and six characters, matching the Var_
            ' groups, not the six and four of DatVar and OraVar at the top.
            Me.dcDatVarArch = New DataColumn("DatVarArch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarArch.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatVarArch)
            Me.dcOraVarArch = New DataColumn("OraVarArch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarArch.MaxLength = 6
            MyBase.Columns.Add(Me.dcOraVarArch)
            Me.dcSiglaOpArch = New DataColumn("SiglaOpArch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOpArch.MaxLength = 10
            MyBase.Columns.Add(Me.dcSiglaOpArch)
            ' AcqBilAggr is Short. The date, time and operator group that follows uses the
            ' usual eight, six and ten characters.
            Me.dcAcqBilAggr = New DataColumn("AcqBilAggr", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcqBilAggr)
            Me.dcDatVarAcqBilAgg = New DataColumn("DatVarAcqBilAgg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarAcqBilAgg.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatVarAcqBilAgg)
            Me.dcOraVarAcqBilAgg = New DataColumn("OraVarAcqBilAgg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarAcqBilAgg.MaxLength = 6
            MyBase.Columns.Add(Me.dcOraVarAcqBilAgg)
            Me.dcSiglaOpAcqBilAgg = New DataColumn("SiglaOpAcqBilAgg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaOpAcqBilAgg.MaxLength = 10
            MyBase.Columns.Add(Me.dcSiglaOpAcqBilAgg)
            ' RiportoTesti is Short. DichSelRipTes takes four characters, the same width as
            ' ChiavePadre.
            Me.dcRiportoTesti = New DataColumn("RiportoTesti", GetType(System.Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRiportoTesti)
            Me.dcDichSelRipTes = New DataColumn("DichSelRipTes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDichSelRipTes.MaxLength = 4
            MyBase.Columns.Add(Me.dcDichSelRipTes)
            ' PeriodoIniSelez and PeriodoFinSelez share the eight-character limit of the
            ' period bounds near the top.
            Me.dcPeriodoIniSelez = New DataColumn("PeriodoIniSelez", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPeriodoIniSelez.MaxLength = 8
            MyBase.Columns.Add(Me.dcPeriodoIniSelez)
            Me.dcPeriodoFinSelez = New DataColumn("PeriodoFinSelez", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPeriodoFinSelez.MaxLength = 8
            MyBase.Columns.Add(Me.dcPeriodoFinSelez)
            ' SimulazioneSelez takes up to 34 characters, whereas Simulazione near the top
            ' takes one, so a value cannot be copied between them unchecked.
            Me.dcSimulazioneSelez = New DataColumn("SimulazioneSelez", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSimulazioneSelez.MaxLength = 34
            MyBase.Columns.Add(Me.dcSimulazioneSelez)


            ' Adds a unique key on the pair ChiavePadre and Sys_NumArc. Because the last
            ' argument is True, it also becomes the table's primary key, so both columns
            ' reject DBNull from now on. A row is refused only when both values match an
            ' existing row. ("A001", "1") and ("A001", "2") can coexist, but a second ("A001",
            ' "1") throws a ConstraintException while constraints are enforced. String
            ' comparison for this key follows the table's CaseSensitive and Locale settings.
            ' This call must stay after the Columns.Add calls, because a constraint can only
            ' reference columns that already belong to this table.
            Constraints.Add(New UniqueConstraint("UqcBIL_088", New DataColumn() _
                                                        {Me.dcChiavePadre, Me.dcSys_NumArc}, True))

        End Sub

    End Class

End Class
