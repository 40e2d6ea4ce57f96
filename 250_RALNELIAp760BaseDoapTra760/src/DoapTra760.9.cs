/*
 * Loads one fixed-format ASCII file into a table of the shared temporary dataset, then moves each
 * row's data into the matching 760 declaration. For each row, the first switch maps the file name
 * to a two-character declaration code. It also reads the fiscal-code key, tax period, simulation
 * flag and declaration type into locals and shared fields. _RecuperoDichiarazione then finds the
 * declaration and its mode. Only rows in Variazione mode that have bolNuovoDichiarante set and
 * pass the company/entity, readiness and lock checks reach the second switch, which calls one
 * filling routine per file between loading and saving the colour-id state. Lists kept across rows
 * and calls (_lstIrapBlock, _lstDichDelete and the container's locked list) make later rows depend
 * on earlier ones, and each path ends in a _Message call with a numeric code.
 */
using System;
using System.Linq;
using System.IO;
using RALNELIA.Framework.CS.Base.Serv_Utility;
using System.Data;
using System.Data.SqlClient;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using Bridator.p760.Base.Serv_Persistenza;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Acda_AccessoBase;
using Bridator.Framework.Base.Acda_Accesso;
using Bridator.Framework.Base.Pres_Utenti;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {        
        #region Metodi privati

        /// <summary>
        /// Moves the rows of strDirFile + strNameFile into declarations, driving both switches on
        /// strNameFile. intSocEnte is the caller's company/entity value, which RF-QUA and RN-OPE
        /// rows overwrite. bolLockUpdate turns on record locking and the final _W_UpdAnagrafica
        /// write. strBil and strProsp are passed only to the RF-QUA and IE-ENTI filling routines.
        /// An unknown file name matches no case: every row then gets an empty key and type and goes
        /// to _RecuperoDichiarazione that way.
        /// </summary>
        private void _TrasQuadri(StreamWriter swFileLog, string strDirFile, string strNameFile, string strTableName,
                    bool bolLockUpdate, int intSocEnte, string strProsp, string strBil, bool bolMessageRF_IRAPCompilato,
                    bool bolMessageRF_IRAPEseguito, string strProvenienzaDaImposte)
        {
            string strFile;

            // Plain concatenation, so strDirFile must already end with a path separator for the
            // path to be valid.
            strFile = strDirFile + strNameFile;
            // Tracont fills the table named strTableName in _dsTmpTraSC. Each row is later cast to
            // the typed row class for strNameFile, so the table name and file name given by the
            // caller must agree, or the cast throws.
            Tracont.FileAsciiToDs(_dsTmpTraSC, strFile, strTableName);
            // Rows are handled one at a time in table order. Locals are reset per row, but the
            // fields set below (_strIniEs, _strFinEs, _strSimulazione and the current-declaration
            // fields) carry over from the previous row until they are assigned again.
            foreach(DataRow drRow in _dsTmpTraSC.Tables[strTableName].Rows)
            {
                #region Dichiarante corrente

                string strTipoDichiarazione760;
                string strCodFis760;
                short shrTipoDichiarazione;

                Boolean bolNuovoDichiarante;
                Boolean bolCorreDich760;
                Boolean bolWorkSta;
                Boolean bolRipDatiContStudi;
                DoapTra760.Modalita eModalita;

                strTipoDichiarazione760 = "";
                strCodFis760 = "";
                shrTipoDichiarazione = 0;

                // These flags start false for every row; only _RecuperoDichiarazione (via ref) and
                // the RF-QUA case change them.
                bolCorreDich760 = false;
                bolNuovoDichiarante = false;
                bolWorkSta = false;
                bolRipDatiContStudi = false;

                // Each case casts the generic row to its typed class and reads the same fields:
                // fiscal code, sub-instance, period start/end, simulation flag and declaration
                // type. Pairs such as EC-SOC/EC-ENTI share one row class and one code. There is no
                // default case, so an unmatched name leaves all locals at their initial values.
                switch (strNameFile)
                {
                    // RF-QUA is the only file that also supplies bolRipDatiContStudi, which the
                    // transfer gate below uses. It also replaces intSocEnte with the row's own
                    // value.
                    case "RF-QUA":
                        strTipoDichiarazione760 = "F ";
                        dsTmpTraSC.X802RFSocRow drSocF = (dsTmpTraSC.X802RFSocRow)drRow;
                        // Builds the declarant key: leading blanks are stripped from the fiscal
                        // code, which is then right-padded to 16 characters, and the sub-instance
                        // is padded to one. For example, a code "  ABC" with an empty sub-instance
                        // gives "ABC" plus 13 spaces plus one space, 17 characters in all. A code
                        // longer than 16 characters is not cut, so the key grows.
                        strCodFis760 = drSocF.X802_CodFis.TrimStart().PadRight(16) + drSocF.X802_SubIns.PadRight(1);
                        // Period bounds go into shared fields, not locals, so that the filling
                        // routines called later can read them.
                        _strIniEs = Tracont.DateTimeToString((drSocF.X802_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drSocF.X802_FinPer));
                        // Stored as "X" for a simulation and a single space otherwise, matching
                        // the checklist-style flags used elsewhere.
                        _strSimulazione = drSocF.X802_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drSocF.X802_TipoDich);
                        // The row's SocEnte is taken as text and converted with Calcoli.ValInt.
                        // Because intSocEnte is the method parameter and is not reset per row, the
                        // value stays in effect for later rows of the same call.
                        intSocEnte = Calcoli.ValInt(drSocF.X802_SocEnte.ToString());
                        bolRipDatiContStudi = drSocF.X802_RipDatiContStudi;
                        break;

                    // IC-SOC and IE-ENTI both map to code "Q " but use different row classes and
                    // different filling routines.
                    case "IC-SOC":
                        strTipoDichiarazione760 = "Q ";
                        dsTmpTraSC.X803IQSocRow drSocIC = (dsTmpTraSC.X803IQSocRow)drRow;                                                                        
                        strCodFis760 = drSocIC.X803_CodFis.TrimStart().PadRight(16) + drSocIC.X803_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drSocIC.X803_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drSocIC.X803_FinPer));
                        _strSimulazione = drSocIC.X803_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drSocIC.X803_TipoDich);
                        break;

                    case "IC2-SOC":
                        strTipoDichiarazione760 = "Q2";
                        dsTmpTraSC.X804IQ2SocRow drSocIC2 = (dsTmpTraSC.X804IQ2SocRow)drRow;
                        strCodFis760 = drSocIC2.X804_CodFis.TrimStart().PadRight(16) + drSocIC2.X804_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drSocIC2.X804_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drSocIC2.X804_FinPer));
                        _strSimulazione = drSocIC2.X804_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drSocIC2.X804_TipoDich);
                        break;

                    // Both EC files share the X812 row class. The second switch tells them apart
                    // by passing 0 or 1 to _QuaEC.
                    case "EC-SOC":
                    case "EC-ENTI":
                        strTipoDichiarazione760 = "EC";
                        dsTmpTraSC.X812ECSocRow drSocEC = (dsTmpTraSC.X812ECSocRow)drRow;
                        strCodFis760 = drSocEC.X812_CodFis.TrimStart().PadRight(16) + drSocEC.X812_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drSocEC.X812_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drSocEC.X812_FinPer));
                        _strSimulazione = drSocEC.X812_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drSocEC.X812_TipoDich);
                        break;        

                    // RN-OPE, like RF-QUA, overwrites intSocEnte from the row. The second switch
                    // instead picks the operation section from the declaration's own SocEnte.
                    case "RN-OPE":
                        strTipoDichiarazione760 = "OP";
                        dsTmpTraSC.X827FOSocRow drOpeS = (dsTmpTraSC.X827FOSocRow)drRow;
                        strCodFis760 = drOpeS.X827_CodFis.TrimStart().PadRight(16) + drOpeS.X827_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drOpeS.X827_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drOpeS.X827_FinPer));
                        _strSimulazione = drOpeS.X827_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drOpeS.X827_TipoDich);
                        intSocEnte = Calcoli.ValInt(drOpeS.X827_SocEnte.ToString());
                        break;


                    case "RD-ENTI":
                        strTipoDichiarazione760 = "D ";
                        dsTmpTraSC.X818RDEntiRow drEntiD = (dsTmpTraSC.X818RDEntiRow)drRow;
                        strCodFis760 = drEntiD.X818_CodFis.TrimStart().PadRight(16) + drEntiD.X818_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drEntiD.X818_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drEntiD.X818_FinPer));
                        _strSimulazione = drEntiD.X818_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drEntiD.X818_TipoDich);
                        break;

                    case "RE-ENTI":
                        strTipoDichiarazione760 = "E ";
                        dsTmpTraSC.X807REEntiRow drEntiE = (dsTmpTraSC.X807REEntiRow)drRow;
                        strCodFis760 = drEntiE.X807_CodFis.TrimStart().PadRight(16) + drEntiE.X807_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drEntiE.X807_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drEntiE.X807_FinPer));
                        _strSimulazione = drEntiE.X807_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drEntiE.X807_TipoDich);
                        break;

                    case "RG-ENTI":
                        strTipoDichiarazione760 = "G ";
                        dsTmpTraSC.X806RGEntiRow drEntiG = (dsTmpTraSC.X806RGEntiRow)drRow;
                        strCodFis760 = drEntiG.X806_CodFis.TrimStart().PadRight(16) + drEntiG.X806_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drEntiG.X806_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drEntiG.X806_FinPer));
                        _strSimulazione = drEntiG.X806_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drEntiG.X806_TipoDich);
                        break;

                    case "IE-ENTI":
                        strTipoDichiarazione760 = "Q ";
                        dsTmpTraSC.X808IQEntiRow drEntiIE = (dsTmpTraSC.X808IQEntiRow)drRow;
                        strCodFis760 = drEntiIE.X808_CodFis.TrimStart().PadRight(16) + drEntiIE.X808_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drEntiIE.X808_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drEntiIE.X808_FinPer));
                        _strSimulazione = drEntiIE.X808_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drEntiIE.X808_TipoDich);
                        break;

                    // RF-EROG and RF-ALTA both map to "F3". They differ in their row classes and
                    // in the child table code passed to _AzzeraFigliQua.
                    case "RF-EROG":
                        strTipoDichiarazione760 = "F3";
                        dsTmpTraSC.X833ErogSocRow drErogS = (dsTmpTraSC.X833ErogSocRow)drRow;
                        strCodFis760 = drErogS.X833_CodFis.TrimStart().PadRight(16) + drErogS.X833_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drErogS.X833_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drErogS.X833_FinPer));
                        _strSimulazione = drErogS.X833_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drErogS.X833_TipoDich);
                        break;

                    // ACP-ENTI rows are read through the X814ACPSocRow class as well, so that
                    // table must supply this row type for either file name.
                    case "ACP-SOC":
                    case "ACP-ENTI":
                        strTipoDichiarazione760 = "C1";
                        dsTmpTraSC.X814ACPSocRow drACPad = (dsTmpTraSC.X814ACPSocRow)drRow;
                        strCodFis760 = drACPad.X814_CodFis.TrimStart().PadRight(16) + drACPad.X814_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drACPad.X814_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drACPad.X814_FinPer));
                        _strSimulazione = drACPad.X814_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drACPad.X814_TipoDich);
                        break;

                    case "ACF-SOC":
                    case "ACF-ENTI":
                        strTipoDichiarazione760 = "C2";
                        dsTmpTraSC.X815ACFSocRow drACFig = (dsTmpTraSC.X815ACFSocRow)drRow;
                        strCodFis760 = drACFig.X815_CodFis.TrimStart().PadRight(16) + drACFig.X815_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drACFig.X815_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drACFig.X815_FinPer));
                        _strSimulazione = drACFig.X815_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drACFig.X815_TipoDich);
                        break;			

                    // For IR-PUBBL rows, X830_TipoEnte is read later, in the second switch. It is
                    // not used here.
                    case "IR-PUBBL":
                        strTipoDichiarazione760 = "IR";
                        dsTmpTraSC.X830IRPubbRow drIQPub = (dsTmpTraSC.X830IRPubbRow)drRow;
                        strCodFis760 = drIQPub.X830_CodFis.TrimStart().PadRight(16) + drIQPub.X830_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drIQPub.X830_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drIQPub.X830_FinPer));
                        _strSimulazione = drIQPub.X830_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drIQPub.X830_TipoDich);
                        break;

                    case "RF-ALTA":
                        strTipoDichiarazione760 = "F3";
                        dsTmpTraSC.X831RFAltARow drErogAlt = (dsTmpTraSC.X831RFAltARow)drRow;
                        strCodFis760 = drErogAlt.X831_CodFis.TrimStart().PadRight(16) + drErogAlt.X831_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drErogAlt.X831_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drErogAlt.X831_FinPer));
                        _strSimulazione = drErogAlt.X831_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drErogAlt.X831_TipoDich);
                        break;

                    case "RN-ACC":
                        strTipoDichiarazione760 = "N ";
                        dsTmpTraSC.X823RNAccRow drAccS = (dsTmpTraSC.X823RNAccRow)drRow;
                        strCodFis760 = drAccS.X823_CodFis.TrimStart().PadRight(16) + drAccS.X823_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drAccS.X823_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drAccS.X823_FinPer));
                        _strSimulazione = drAccS.X823_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drAccS.X823_TipoDich);
                        break;

                    case "IS-QUA":
                        strTipoDichiarazione760 = "IS";
                        dsTmpTraSC.X832ISQuaRow drISQna = (dsTmpTraSC.X832ISQuaRow)drRow;
                        strCodFis760 = drISQna.X832_CodFis.TrimStart().PadRight(16) + drISQna.X832_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drISQna.X832_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drISQna.X832_FinPer));
                        _strSimulazione = drISQna.X832_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drISQna.X832_TipoDich);
                        break;

                    case "RX-QUA":
                        strTipoDichiarazione760 = "RX";
                        dsTmpTraSC.X834RXQuaRow drRXQua = (dsTmpTraSC.X834RXQuaRow)drRow;
                        strCodFis760 = drRXQua.X834_CodFis.TrimStart().PadRight(16) + drRXQua.X834_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drRXQua.X834_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drRXQua.X834_FinPer));
                        _strSimulazione = drRXQua.X834_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drRXQua.X834_TipoDich);
                        break;

                    case "IS-EXP":
                        strTipoDichiarazione760 = "EX";
                        dsTmpTraSC.X835ISExpRow drISEx = (dsTmpTraSC.X835ISExpRow)drRow;
                        strCodFis760 = drISEx.X835_CodFis.TrimStart().PadRight(16) + drISEx.X835_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drISEx.X835_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drISEx.X835_FinPer));
                        _strSimulazione = drISEx.X835_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drISEx.X835_TipoDich);
                        break;

                    case "RS-AGG":
                        strTipoDichiarazione760 = "S2";
                        dsTmpTraSC.X836RSAggRow drISEGg = (dsTmpTraSC.X836RSAggRow)drRow;
                        strCodFis760 = drISEGg.X836_CodFis.TrimStart().PadRight(16) + drISEGg.X836_SubIns.PadRight(1);
                        _strIniEs = Tracont.DateTimeToString((drISEGg.X836_IniPer));
                        _strFinEs = Tracont.DateTimeToString((drISEGg.X836_FinPer));
                        _strSimulazione = drISEGg.X836_Simulazione ? "X" : " ";
                        shrTipoDichiarazione = Calcoli.ValShort(drISEGg.X836_TipoDich);
                        break;
                }

                // If either bound is missing, both bounds are replaced by the whole previous year.
                // The day-month prefixes "0101" and "3112" are joined to
                // CommonLibrary.Ambient.Anno_Prec. This test also catches values left over from an
                // earlier row only when they are empty.
                if(string.IsNullOrEmpty(_strIniEs) || string.IsNullOrEmpty(_strFinEs))
                {
                    //Periodo di imposta non presente
                    _strIniEs = "0101" + CommonLibrary.Ambient.Anno_Prec;
                    _strFinEs = "3112" + CommonLibrary.Ambient.Anno_Prec;
                }

                // Keeps the key in a field so that routines called later for this row can see
                // which declarant is being handled.
                _strCurrCodFis = strCodFis760;

                // Finds the declaration for this key and code. The return value says whether one
                // was found, the out parameter gives the mode, and the refs can set
                // bolNuovoDichiarante and bolWorkSta. When it returns false, nothing is logged or
                // written here for the row.
                bolCorreDich760 = _RecuperoDichiarazione(swFileLog, strCodFis760.ToString(), strTipoDichiarazione760,
                                                        shrTipoDichiarazione, out eModalita, ref bolNuovoDichiarante, ref bolWorkSta);

                #endregion

                if(bolCorreDich760)
                {
                    // Only Inserimento and Variazione are handled. Any other mode silently skips
                    // the row.
                    switch(eModalita)
                    {
                        // In Inserimento mode no data is transferred; only message code 5 is
                        // logged, with an empty declaration key.
                        case DoapTra760.Modalita.Inserimento:
                            _Message(swFileLog, "", 5, strTipoDichiarazione760, strCodFis760, "", "", "");
                            break;

                        // From here on, the code reads the anagraphic row (_drAnagragrafica760)
                        // and checklist row (_drQuadriCompilati760), which _RecuperoDichiarazione
                        // must have loaded for this declaration.
                        case DoapTra760.Modalita.Variazione:
                            
                            // Scrittura anagrafica dichiarante corrente
                            _strCurrDich760 = _drAnagragrafica760.KeyDic;
                            // Declaration type fallback chain: the anagraphic TipoDich, then
                            // TipoDich_IRAP, then the file's own type, then 1. For example, 0, 0
                            // and a file value of 0 give 1, while 0, 3 and anything give 3.
                            _shrTipoDichiarazione = _drAnagragrafica760.TipoDich != 0 ? _drAnagragrafica760.TipoDich : _drAnagragrafica760.TipoDich_IRAP;
                            // Publishes the current declaration key on the shared container, where
                            // code outside this method can read it.
                            _objDsContanier.DichCorr = _strCurrDich760;
                            if(_shrTipoDichiarazione == 0) _shrTipoDichiarazione = shrTipoDichiarazione;
                            if(_shrTipoDichiarazione == 0) _shrTipoDichiarazione = 1;

                            // The transfer runs only when the lookup flagged a new declarant.
                            // Otherwise message code 14 is logged and the row is skipped.
                            if(bolNuovoDichiarante)
                            {
                                // Resets the ordinary type to 0 and copies the IRAP type from the
                                // anagraphic row before any filling routine runs.
                                _shrmTipoDich = 0;
                                _shrmTipoDich_Irap = _drAnagragrafica760.TipoDich_IRAP;

                                // Because & binds tighter than ||, this reads:
                                // bolMessageRF_IRAPCompilato, or (RF-QUA with declaration SocEnte
                                // 0 and bolRipDatiContStudi). Since only RF-QUA sets
                                // bolRipDatiContStudi, other files pass only through
                                // bolMessageRF_IRAPCompilato. A false result logs code 21.
                                if(bolMessageRF_IRAPCompilato || (strNameFile == "RF-QUA" && _drAnagragrafica760.SocEnte == 0) & bolRipDatiContStudi)
                                {
                                    // The declaration's SocEnte must equal intSocEnte, unless
                                    // intSocEnte is 2, which accepts any declaration. For example,
                                    // SocEnte 1 with intSocEnte 0 fails and logs code 6, while
                                    // intSocEnte 2 lets it pass.
                                    if(_drAnagragrafica760.SocEnte == intSocEnte || intSocEnte == 2)
                                    {
                                        //Eseguo trasferimento
                                        _bolFlagConversione = _drQuadriCompilati760.ChkLst_ConvYes == "X";
                                        _bolFlagConvDaFileTelem = (_drQuadriCompilati760.ChkLst_ConvYes == "X" && _drQuadriCompilati760.ProvConv == 1);
                                        _bolFlagDaFileTelem = (_drQuadriCompilati760.ProvConv == 1);

                                        // A declaration whose PronSta is "X" is not touched and
                                        // gets code 4.
                                        if(_drQuadriCompilati760.PronSta != "X")
                                        {
                                            // Starts true, so when bolLockUpdate is off the
                                            // transfer goes ahead without any lock.
                                            bool bolLocked = true;
                                            // A declaration already in lstLockedDich counts as
                                            // locked and is not locked again. The list is on the
                                            // shared container, so it also covers declarations
                                            // locked by earlier rows or earlier files.
                                            if (bolLockUpdate)
                                            {
                                                //locking record
                                                if (!_objDsContanier.lstLockedDich.Contains(_strCurrDich760))
                                                {
                                                    // Requests the lock through SHRGestioneUtenti for
                                                    // this declaration in archive _strNumArc760, under
                                                    // the UniCUD procedure for the current year. A
                                                    // refusal makes bolLocked false, and the row then
                                                    // logs code 2 without any transfer.
                                                    if (SHRGestioneUtenti.LockRecord(_strCurrDich760, 1, true, "ARC", false, _strNumArc760,
                                                         SHRGestioneUtenti.Procedure.UniCUD, SHRGestioneUtenti.ProcedureAnno.Corrente))
                                                    {
                                                        // Records the success so later rows for the same
                                                        // declaration skip the lock call.
                                                        _objDsContanier.lstLockedDich.Add(_strCurrDich760);
                                                        bolLocked = true;
                                                    }
                                                    else
                                                        bolLocked = false;
                                                }   
                                                
                                            }
                                            if (bolLocked)
                                            {                                                
                                                // Creates a fresh colour-id object for this return
                                                // and loads bridator saved state. Line 529 saves it and
                                                // line 530 clears it after the filling routines, so
                                                // no state carries into the next row.
                                                _objTrasferimentiEventHandler.create_ColorId("CTB", SHRGestioneUtenti.Procedure.UniCUD, SHRGestioneUtenti.ProcedureAnno.Corrente, _strNumArc760, _strCurrDich760, this._dsCodCampiPrincipale, null);
                                                _objTrasferimentiEventHandler.ColorId.ClrLoadXML(true);

                                                // When a routine or check sets bolErrPRegistrazione,
                                                // the save and final message steps below are skipped
                                                // for this row.
                                                bool bolErrPRegistrazione = false;
                                                // Collects the codes of frames that a filling
                                                // routine declined to write, for example "F " or "Q
                                                // ". A non-blank result leads to message 15 instead
                                                // of message 1.
                                                string strCodiceQuadroChiuso = "";
                                                // Reset per row. A filling routine can set it to a
                                                // non-zero value, which then replaces codes 1 and 15
                                                // as the message code logged at the end.
                                                _intFlagQuadroChiuso = 0;
                                                string strFileKey = "";

                                                //Dichiarante pronto per il trasferimento

                                                int intCurrSocEnte;

                                                // Second dispatch on the file name: it calls the
                                                // filling routine for the row, with the per-file
                                                // preconditions below.
                                                switch(strNameFile)
                                                {
                                                    // _QuaRF_RS signals a frame it chose not to write by
                                                    // clearing _bolWriteQua. That is why the flag is set
                                                    // true just before the call.
                                                    case "RF-QUA":
                                                        _bolWriteQua = true;
                                                        _QuaRF_RS(drRow, strBil, strProsp);
                                                        if(!_bolWriteQua) strCodiceQuadroChiuso += "F ";
                                                        break;

                                                    // Skipped entirely when ChkLst_TraBilYes is "X". If
                                                    // _QuaIC clears _bolWriteQuaIrap, "Q " is recorded
                                                    // and the declaration joins _lstIrapBlock.
                                                    case "IC-SOC":
                                                        if(_drQuadriCompilati760.ChkLst_TraBilYes != "X")
                                                        {
                                                            // se presente il QX non scrivere il quadro
                                                            _bolWriteQuaIrap = true;
                                                            _QuaIC(drRow);
                                                            if (!_bolWriteQuaIrap) {
                                                                strCodiceQuadroChiuso += "Q ";
                                                                // Entering _lstIrapBlock stops later IC2-SOC and
                                                                // IS-QUA rows for this declaration from being
                                                                // written. The block works only for files processed
                                                                // after this one, since the list persists across
                                                                // calls.
                                                                if (!_lstIrapBlock.Contains(_strCurrDich760)) _lstIrapBlock.Add(_strCurrDich760); 
                                                            }
                                                        }
                                                        break;

                                                    // Same pattern as IC-SOC, but only for declarations
                                                    // not already blocked. An IC2-SOC refusal adds to
                                                    // the same block list.
                                                    case "IC2-SOC":
                                                        if (!_lstIrapBlock.Contains(_strCurrDich760))
                                                        {
                                                            if (_drQuadriCompilati760.ChkLst_TraBilYes != "X")
                                                            {
                                                                _bolWriteQuaIrap = true;
                                                                _QuaIC2(drRow);
                                                                if (!_bolWriteQuaIrap)
                                                                {
                                                                    strCodiceQuadroChiuso += "Q ";
                                                                    if (!_lstIrapBlock.Contains(_strCurrDich760)) _lstIrapBlock.Add(_strCurrDich760);
                                                                }
                                                            }
                                                        }
                                                        break;

                                                    // Skipped for IRAP-blocked declarations. Child data
                                                    // is reset only when _QuadroChiusoIrap() is false,
                                                    // but _QuaISGeie still runs for every row that is
                                                    // not blocked.
                                                    case "IS-QUA":
                                                        if (!_lstIrapBlock.Contains(_strCurrDich760))
                                                        {
                                                            if (!_QuadroChiusoIrap())
                                                            {
                                                                // The key is the declaration plus the file name, so
                                                                // _AzzeraFigliQua(832, 0) runs once per declaration
                                                                // for this file. The first IS-QUA row clears, and
                                                                // later rows for the same declaration add to what is
                                                                // left.
                                                                strFileKey = _strCurrDich760 + strNameFile;
                                                                if (!_lstDichDelete.Contains(strFileKey))
                                                                {
                                                                    _lstDichDelete.Add(strFileKey);
                                                                    _AzzeraFigliQua(832, 0);
                                                                }
                                                            }
                                                            _QuaISGeie(drRow);
                                                        }
                                                        break;

                                                    case "EC-SOC":
                                                        _QuaEC(drRow, 0);
                                                        break;

                                                    // The section is chosen from the declaration's
                                                    // SocEnte, not from the row: 0 goes to _SezOper_S,
                                                    // and any other value goes to _SezOper_E.
                                                    case "RN-OPE":
                                                        if(_drAnagragrafica760.SocEnte == 0)
                                                            _SezOper_S(drRow);
                                                        else
                                                            _SezOper_E(drRow);
                                                        break;

                                                    case "RN-ACC":
                                                        _QuadroAcc(drRow);
                                                        break;

                                                    case "RD-ENTI":
                                                        _QuaRD(drRow);
                                                        break;

                                                    case "RE-ENTI":
                                                        _QuaRE(drRow);
                                                        break;

                                                    case "RG-ENTI":
                                                        _QuaRG(drRow);
                                                        break;

                                                    // IE-ENTI is refused for declarations marked
                                                    // EntiPubblici "X". Such rows log code 11 and skip
                                                    // the save. Otherwise the row follows the same
                                                    // _bolWriteQuaIrap and _lstIrapBlock handling as
                                                    // IC-SOC, without the ChkLst_TraBilYes check.
                                                    case "IE-ENTI":
                                                        if(_drAnagragrafica760.EntiPubblici == "X")
                                                        {
                                                            bolErrPRegistrazione = true;
                                                            _Message(swFileLog, _strCurrDich760, 11, strTipoDichiarazione760, strCodFis760, _drAnagragrafica760.SocEnte.ToString(), "", "");
                                                        }
                                                        else
                                                        {
                                                            // se presente il QX non scrivere il quadro
                                                            _bolWriteQuaIrap = true;
                                                            _QuaIE(drRow, strBil);
                                                            if (!_bolWriteQuaIrap)
                                                            {
                                                                strCodiceQuadroChiuso += "Q ";
                                                                if (!_lstIrapBlock.Contains(_strCurrDich760)) _lstIrapBlock.Add(_strCurrDich760); 
                                                            }
                                                        }
                                                        break;

                                                    // Same routine as EC-SOC, with 1 as the second
                                                    // argument instead of 0.
                                                    case "EC-ENTI":
                                                        _QuaEC(drRow, 1);
                                                        break;

                                                    // Resets the 833 children once per declaration for
                                                    // this file, keyed as in IS-QUA. Each row, including
                                                    // the first, then adds its own data through
                                                    // _QuaRFErog.
                                                    case "RF-EROG":
                                                        strFileKey = _strCurrDich760 + strNameFile;
                                                        if (!_lstDichDelete.Contains(strFileKey))
                                                        {
                                                            _lstDichDelete.Add(strFileKey);
                                                            _AzzeraFigliQua(833, 0);
                                                        }
                                                        _QuaRFErog(drRow);
                                                        break;

                                                    // Same once-per-declaration reset as RF-EROG, but
                                                    // with code 831 and _QuaRFAltA.
                                                    case "RF-ALTA":
                                                        strFileKey = _strCurrDich760 + strNameFile;
                                                        if (!_lstDichDelete.Contains(strFileKey))
                                                        {
                                                            _lstDichDelete.Add(strFileKey);
                                                            _AzzeraFigliQua(831, 0);
                                                        }
                                                        _QuaRFAltA(drRow);
                                                        break;

                                                    // A parent-side row needs a non-blank X814_CodFisC.
                                                    // A blank one sets the error flag with no message,
                                                    // so the row is dropped silently.
                                                    case "ACP-SOC":
                                                    case "ACP-ENTI":
                                                        if(!string.IsNullOrEmpty(((dsTmpTraSC.X814ACPSocRow)drRow).X814_CodFisC.Trim()))                                                        
                                                            _QuaACPadre(drRow);                                                        
                                                        else
                                                        {
                                                            bolErrPRegistrazione = true;
                                                        }
                                                        break;

                                                    // A child-side row needs both X815_CodFisC and
                                                    // X815_CodFisF to be non-blank. Otherwise it is
                                                    // dropped silently, like a blank ACP row.
                                                    case "ACF-SOC":
                                                    case "ACF-ENTI":
                                                        if(!string.IsNullOrEmpty(((dsTmpTraSC.X815ACFSocRow)drRow).X815_CodFisC.Trim()) &&
                                                            !string.IsNullOrEmpty(((dsTmpTraSC.X815ACFSocRow)drRow).X815_CodFisF.Trim()))
                                                        {
                                                            _QuaACFiglio(drRow);
                                                        }
                                                        else
                                                        {
                                                            bolErrPRegistrazione = true;
                                                        }
                                                        break;

                                                    // The checks run in order and stop at the first
                                                    // failure. The declaration must be EntiPubblici "X"
                                                    // (code 10), TipoEnte must be 0 or 1 (code 12), and
                                                    // TipoEnte 1 needs a non-blank X830_CodFisFunz (code
                                                    // 9). Any failure blocks the save.
                                                    case "IR-PUBBL":
                                                        intCurrSocEnte = Calcoli.ValInt(((dsTmpTraSC.X830IRPubbRow)drRow).X830_TipoEnte);
                                                        if(_drAnagragrafica760.EntiPubblici != "X")
                                                        {
                                                            bolErrPRegistrazione = true;
                                                            _Message(swFileLog, _strCurrDich760, 10, strTipoDichiarazione760, strCodFis760, _drAnagragrafica760.SocEnte.ToString(), "", "");
                                                        }
                                                        else if(intCurrSocEnte != 0 && intCurrSocEnte != 1)
                                                        {
                                                            bolErrPRegistrazione = true;
                                                            _Message(swFileLog, _strCurrDich760, 12, strTipoDichiarazione760, strCodFis760, _drAnagragrafica760.SocEnte.ToString(), "", "");
                                                        }
                                                        else if(intCurrSocEnte == 1 && string.IsNullOrEmpty(((dsTmpTraSC.X830IRPubbRow)drRow).X830_CodFisFunz.Trim()))
                                                        {
                                                            bolErrPRegistrazione = true;
                                                            _Message(swFileLog, _strCurrDich760, 9, strTipoDichiarazione760, strCodFis760, _drAnagragrafica760.SocEnte.ToString(), "", "");
                                                        }
                                                        else
                                                        {
                                                            // TipoEnte is appended to the key, so 0 and 1 are
                                                            // reset independently. For declaration K, the keys
                                                            // are K + "IR-PUBBL0" and K + "IR-PUBBL1", and each
                                                            // triggers its own _AzzeraFigliQua(830, n) once.
                                                            strFileKey = _strCurrDich760 + strNameFile + intCurrSocEnte.ToString();
                                                            if(!_lstDichDelete.Contains(strFileKey))
                                                            {
                                                                _lstDichDelete.Add(strFileKey);
                                                                _AzzeraFigliQua(830, intCurrSocEnte);
                                                            }
                                                            // TipoEnte 0 goes to _IRAP_Sez3_NoFunz, and TipoEnte
                                                            // 1 (already checked to have CodFisFunz) goes to
                                                            // _IRAP_Sez3_Funz.
                                                            if(intCurrSocEnte == 0)
                                                                _IRAP_Sez3_NoFunz(drRow);
                                                            else
                                                                _IRAP_Sez3_Funz(drRow);
                                                        }
                                                        break;

                                                    case "RX-QUA":
                                                        _QuaRX(drRow);
                                                        break;

                                                    case "IS-EXP":
                                                        _QuaIS_SD(drRow);
                                                        break;

                                                    // Same once-per-declaration reset as RF-EROG, with
                                                    // code 836, before _QuaRS_Garanzie adds the row.
                                                    case "RS-AGG":
                                                        strFileKey = _strCurrDich760 + strNameFile;
                                                        if (!_lstDichDelete.Contains(strFileKey))
                                                        {
                                                            _lstDichDelete.Add(strFileKey);
                                                            _AzzeraFigliQua(836, 0);
                                                        }
                                                        _QuaRS_Garanzie(drRow);
                                                        break;
                                                }
                                                // The colour-id state is saved even when a check
                                                // above set bolErrPRegistrazione. Only the data save
                                                // and messages below depend on that flag.
                                                _objTrasferimentiEventHandler.ColorId.ClrSaveXml();
                                                _objTrasferimentiEventHandler.ColorId = null;

                                                // Without errors, the last-change data is updated
                                                // first. The anagraphic write-back follows only in
                                                // locking mode, so a run without locks does not call
                                                // _W_UpdAnagrafica.
                                                if(!bolErrPRegistrazione)
                                                {
                                                    //Salvo dati modificati
                                                    _AggDatiUltVarDich(compiled100Record);
                                                    if(bolLockUpdate)
                                                        _W_UpdAnagrafica();

                                                    // Message choice: a non-zero _intFlagQuadroChiuso is
                                                    // logged as its own code. Otherwise any declined
                                                    // frames give code 15 with their list, and a clean
                                                    // transfer gives code 1.
                                                    if(_intFlagQuadroChiuso == 0)
                                                    {
                                                        if(strCodiceQuadroChiuso.Trim() != "")
                                                        {
                                                            // Declined frames from IC2-SOC and IE-ENTI log
                                                            // nothing here; those rows still save, and the
                                                            // refusal appears only through _lstIrapBlock.
                                                            if (strNameFile != "IC2-SOC" && strNameFile != "IE-ENTI")
                                                                _Message(swFileLog, _strCurrDich760, 15, strTipoDichiarazione760, strCodFis760,
                                                                     _drAnagragrafica760.SocEnte.ToString(), strCodiceQuadroChiuso, "");
                                                        }                    
                                                        else
                                                            _Message(swFileLog, _strCurrDich760, 1, strTipoDichiarazione760, strCodFis760, _drAnagragrafica760.SocEnte.ToString(), "", "");
                                                    }
                                                    else
                                                    {
                                                        // Here the flag value itself is the message code
                                                        // passed to _Message.
                                                        _Message(swFileLog, _strCurrDich760, _intFlagQuadroChiuso, strTipoDichiarazione760, strCodFis760, _drAnagragrafica760.SocEnte.ToString(), "", "");
                                                    }
                                                }
                                            }
                                            else
                                            {
                                                // Reached when the lock could not be obtained; the
                                                // row is skipped with code 2.
                                                _Message(swFileLog, _strCurrDich760, 2, strTipoDichiarazione760, strCodFis760, _drAnagragrafica760.SocEnte.ToString(), "", "");
                                            }
                                        }
                                        else
                                        {
                                            // Reached when PronSta is "X"; no lock is taken and
                                            // nothing is written.
                                            _Message(swFileLog, _strCurrDich760, 4, strTipoDichiarazione760, strCodFis760, _drAnagragrafica760.SocEnte.ToString(), "", "");
                                        }
                                    }
                                    else
                                    {
                                        // Reached when the SocEnte check fails; nothing is locked
                                        // or written.
                                        _Message(swFileLog, _strCurrDich760, 6, strTipoDichiarazione760, strCodFis760, _drAnagragrafica760.SocEnte.ToString(), "", "");
                                    }
                                }
                                else
                                {
                                    // Reached when the bolMessageRF_IRAPCompilato / RF-QUA gate is
                                    // false.
                                    _Message(swFileLog, _strCurrDich760, 21, strTipoDichiarazione760, strCodFis760, _drAnagragrafica760.SocEnte.ToString(), "", "");
                                }
                            }
                            else
                            {
                                // Reached when _RecuperoDichiarazione did not flag a new
                                // declarant.
                                _Message(swFileLog, _strCurrDich760, 14, strTipoDichiarazione760, strCodFis760, _drAnagragrafica760.SocEnte.ToString(), "", "");
                            }
                            break;
                    }
                }
            }
            // Empties the temporary table after all rows are done, so the shared dataset holds
            // none of this file's rows when another file is loaded into it.
            _dsTmpTraSC.Tables[strTableName].Clear();
        }
        #endregion
    }
}
