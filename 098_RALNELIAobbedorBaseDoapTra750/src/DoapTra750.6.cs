using System;
using System.Data;
using System.IO;
using System.Collections.Generic;
using Bridator.Framework.Base.Acda_AccessoBase;
using Bridator.Framework.Base.Acda_Accesso;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Pres_Utenti;
using Bridator.obbedor.Base.Serv_Persistenza;
using RALNELIA.obbedor.Base.Serv_PerSysTracont;
using CS = RALNELIA.Framework.CS;

namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    /// <summary>
    /// Class DoapTra750.
    /// </summary>
    public partial class DoapTra750
    {
        /// <summary>
        /// The _obj trasferimenti event handler
        /// </summary>
        private CS.Base.Serv_Utility_v3.TrasferimentiEventHandler _objTrasferimentiEventHandler;
        /// <summary>
        /// The _obj database configuration
        /// </summary>
        private DbConfig _objDbConfig;
        /// <summary>
        /// The _ds TMP tra SP
        /// </summary>
        private dsTmpTraSP _dsTmpTraSP;

        /// <summary>
        /// The _STR number arc750
        /// </summary>
        private string _strNumArc750;
        /// <summary>
        /// The _STR curr dich750
        /// </summary>
        private string _strCurrDich750;
        /// <summary>
        /// The_draw anagragrafica750
        /// </summary>
        private Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_001Row _drAnagragrafica750;
        /// <summary>
        /// The_draw quadri compilati750
        /// </summary>
        private Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_088Row _drQuadriCompilati750;
        /// <summary>
        /// The_ds cod campi principale
        /// </summary>
        private DataSet _dsCodCampiPrincipale;

        //CONVERSIONE//
        /// <summary>
        /// The_ds result_ esercizio ctb
        /// </summary>
        private DataSetBase _dsResult_CercaEsercizioCTB;
        /// <summary>
        /// The _curr cod FIS
        /// </summary>
        private string _strCurrCodFis;
        /// <summary>
        /// The _BOL flag conversione
        /// </summary>
        private bool _bolFlagConversione;
        /// <summary>
        /// The _BOL flag conv da file telem
        /// </summary>
        private bool _bolFlagConvDaFileTelem;
        /// <summary>
        /// The _BOL flag da file telem
        /// </summary>
        private bool _bolFlagDaFileTelem;
        //CONVERSIONE//

        /// <summary>
        /// The _BOL write qua irap
        /// </summary>
        private bool _bolWriteQuaIrap;
        /// <summary>
        /// The _int flag quadro chiuso
        /// </summary>
        private int _intFlagQuadroChiuso;

        /// <summary>
        /// The _LST dich delete
        /// </summary>
        private List<string> _lstDichDelete;
        /// <summary>
        /// The _LST irap block
        /// </summary>
        private List<string> _lstIrapBlock;

        //RALNELIA SIP//
        /// <summary>
        /// The _STR ini ES
        /// </summary>
        private string _strIniEs;
        /// <summary>
        /// The _STR fin ES
        /// </summary>
        private string _strFinEs;
        /// <summary>
        /// The _STR simulazione
        /// </summary>
        private string _strSimulazione;
        /// <summary>
        /// The _SHR tipo dichiarazione
        /// </summary>
        private short _shrTipoDichiarazione;
        /// <summary>
        /// The _SHRM tipo dich
        /// </summary>
        private short _shrmTipoDich;
        /// <summary>
        /// The _SHRM tipo dich_ irap
        /// </summary>
        private short _shrmTipoDich_Irap;
        //RALNELIA SIP//

        /// <summary>
        /// The _obj ds contanier
        /// </summary>
        private DSContainer _objDsContanier;

        #region METODO CONVERSIONE

        /// <summary>
        /// _s the <see cref="DoapTra750"/> class.
        /// </summary>
        /// <param name="strAzienda">The string azienda.</param>
        /// <returns>System.String.</returns>
        private string _CercaEsercizioCTB(string strAzienda)
        {
            string strRet = "";
            string strSQL = "";
            // IniPer and FinPer are read as ddMMyyyy strings of at least 8 characters, so
            // "01012023" becomes '01/01/2023'. Shorter values throw from Substring.
            string strDateIni = "'" + _drAnagragrafica750.IniPer.Substring(0, 2) + "/" + _drAnagragrafica750.IniPer.Substring(2, 2) + "/" + _drAnagragrafica750.IniPer.Substring(4, 4) + "'";
            string strDateFin = "'" + _drAnagragrafica750.FinPer.Substring(0, 2) + "/" + _drAnagragrafica750.FinPer.Substring(2, 2) + "/" + _drAnagragrafica750.FinPer.Substring(4, 4) + "'";

            // The query result is cached in a field, so only the first call per instance reaches
            // the database; later calls reuse it even if the company or the return's period has
            // changed.
            if (_dsResult_CercaEsercizioCTB == null)
            {
                // In single-database mode every company shares one table, so the query also
                // filters on Pk_IdArc. Otherwise each company has bridator own database.
                strSQL = "SELECT PK_Esercizio FROM " + _PrepareTable("ITCONTABARC-" + strAzienda, "A050Esercizi") + " AS Tab50 " +
                                                    "WHERE Tab50.A050_DataFine >= " + _PrepareDate(strDateIni) + " AND Tab50.A050_DataFine <= " + _PrepareDate(strDateFin) +
                                                    (_objDbConfig.DbUnico ? " AND Tab50.Pk_IdArc = " + strAzienda : "");

                ComandiDB dbSelect = new ComandiDB();
                string strDbName = _objDbConfig.DbUnico ? _objDbConfig.NomeDbUnico : "ITCONTABARC-" + strAzienda;
                _dsResult_CercaEsercizioCTB = dbSelect.EseguiAggregazione(strDbName, strSQL);
            }
            // An empty or missing result yields the empty string.
            if (!(_dsResult_CercaEsercizioCTB != null && _dsResult_CercaEsercizioCTB.Tables.Count > 0 && _dsResult_CercaEsercizioCTB.Tables[0].Rows.Count > 0))
                return strRet;
            // A year is returned only when exactly one accounting year ends within the return's
            // period. With zero or several matches the result stays empty.
            if (_dsResult_CercaEsercizioCTB.Tables[0].Rows.Count == 1)
                strRet = _dsResult_CercaEsercizioCTB.Tables[0].Rows[0]["PK_Esercizio"].ToString().Trim();
            return strRet;
        }

        /// <summary>
        /// Gets the tab parameter ok.
        /// </summary>
        /// <returns><c>true</c> if the conversion check is not set, <c>false</c> otherwise.</returns>
        private static bool _GetTabParamOK()
        {
            short shrRik = 0;
            ds750_070 ds = new ds750_070();

            ComandiDB dbSelect = new ComandiDB();
            DataSetBase dsSelect;

            SQLHelper.SelectColumns sqlSelectColumns = new SQLHelper.SelectColumns();
            sqlSelectColumns.AddColumnPrinc(ds._750_070.CheckConversioneColumn.ColumnName);

            SQLHelper sqlHelper = new SQLHelper((short)SQLHelper.TypeQuery.Select, ds._750_070.TableName, sqlSelectColumns);
            dsSelect = dbSelect.EseguiAggregazione(ds._750_070.NomeDatabase, sqlHelper.CreateSQL());
            // This reads the first row of the parameter table without checking that one exists, so
            // an empty table throws. A null value counts as 0, which gives true.
            if (dsSelect.Tables[0].Rows[0][0] != System.DBNull.Value)
                shrRik = (short)dsSelect.Tables[0].Rows[0][0];
            return shrRik == 0;
        }
        #endregion

        /// <summary>
        /// _s the <see cref="DoapTra750"/> class.
        /// </summary>
        /// <param name="swFileLog">The sw file log.</param>
        /// <param name="strDirFile">The string dir file.</param>
        /// <param name="strNameFile">The string name file.</param>
        /// <param name="strTableName">Name of the string table.</param>
        /// <param name="bolLockUpdate">if set to <c>true</c> [bol lock update].</param>
        /// <param name="strProsp">The string prosp.</param>
        /// <param name="strBil">The string bil.</param>
        private void _TrasQuadri(StreamWriter swFileLog, string strDirFile, string strNameFile, string strTableName, bool bolLockUpdate, string strProsp, string strBil)
        {
            // The directory and the file name are joined with no separator, so strDirFile must
            // already end with one.
            string strFile = strDirFile + strNameFile;
            CS.Base.Serv_Utility_v3.Tracont.FileAsciiToDs(_dsTmpTraSP, strFile, strTableName);
            foreach (DataRow dr in _dsTmpTraSP.Tables[strTableName].Rows)
            {
                string strQuadro = "";
                string strCodFis = "";
                short shrTipoDichFile = 0;
                bool bolDichBloccata = false;
                bool bolDaConv = false;

                DoapTra750.Modalita dleMod;
                switch (strNameFile)
                {
                    case "750-F":
                        strQuadro = "F ";
                        dsTmpTraSP.X802RFRow drX802RF = (dsTmpTraSP.X802RFRow)dr;
                        // The match key is the tax code, left-trimmed and padded to 16 characters,
                        // followed by a one-character sub-entry. "ABC" plus "1" gives "ABC" + 13
                        // spaces + "1".
                        strCodFis = drX802RF.X802_CodFis.TrimStart(null).PadRight(16) + drX802RF.X802_SubIns.PadRight(1);
                        _strIniEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX802RF.X802_IniPer);
                        _strFinEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX802RF.X802_FinPer);
                        _strSimulazione = drX802RF.X802_Simulazione ? "X" : " ";
                        shrTipoDichFile = CS.Base.Serv_Utility_v3.Calcoli.ValShort(drX802RF.X802_TipoDich);
                        break;
                    case "750-G":
                        strQuadro = "G ";
                        dsTmpTraSP.X803RGRow drX803RG = (dsTmpTraSP.X803RGRow)dr;
                        strCodFis = drX803RG.X803_CodFis.TrimStart(null).PadRight(16) + drX803RG.X803_SubIns.PadRight(1);
                        _strIniEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX803RG.X803_IniPer);
                        _strFinEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX803RG.X803_FinPer);
                        _strSimulazione = drX803RG.X803_Simulazione ? "X" : " ";
                        shrTipoDichFile = CS.Base.Serv_Utility_v3.Calcoli.ValShort(drX803RG.X803_TipoDich);
                        break;
                    case "750-E":
                        strQuadro = "E ";
                        dsTmpTraSP.X804RERow drX804RE = (dsTmpTraSP.X804RERow)dr;
                        strCodFis = drX804RE.X804_CodFis.TrimStart(null).PadRight(16) + drX804RE.X804_SubIns.PadRight(1);
                        _strIniEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX804RE.X804_IniPer);
                        _strFinEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX804RE.X804_FinPer);
                        _strSimulazione = drX804RE.X804_Simulazione ? "X" : " ";
                        shrTipoDichFile = CS.Base.Serv_Utility_v3.Calcoli.ValShort(drX804RE.X804_TipoDich);
                        break;
                    case "750-IRAP":
                        strQuadro = "I ";
                        dsTmpTraSP.X805IPRow drX805IP = (dsTmpTraSP.X805IPRow)dr;
                        strCodFis = drX805IP.X805_CodFis.TrimStart(null).PadRight(16) + drX805IP.X805_SubIns.PadRight(1);
                        _strIniEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX805IP.X805_IniPer);
                        _strFinEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX805IP.X805_FinPer);
                        _strSimulazione = drX805IP.X805_Simulazione ? "X" : " ";
                        shrTipoDichFile = CS.Base.Serv_Utility_v3.Calcoli.ValShort(drX805IP.X805_TipoDich);
                        break;
                    case "750-AC1":
                        strQuadro = "C1 ";
                        dsTmpTraSP.X808ACRow drX808AC = (dsTmpTraSP.X808ACRow)dr;
                        strCodFis = drX808AC.X808_CodFis.TrimStart(null).PadRight(16) + drX808AC.X808_SubIns.PadRight(1);
                        _strIniEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX808AC.X808_IniPer);
                        _strFinEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX808AC.X808_FinPer);
                        _strSimulazione = drX808AC.X808_Simulazione ? "X" : " ";
                        shrTipoDichFile = CS.Base.Serv_Utility_v3.Calcoli.ValShort(drX808AC.X808_TipoDich);
                        break;
                    case "750-AC2":
                        strQuadro = "C2 ";
                        dsTmpTraSP.X809ACForRow drX809AC = (dsTmpTraSP.X809ACForRow)dr;
                        strCodFis = drX809AC.X809_CodFis.TrimStart(null).PadRight(16) + drX809AC.X809_SubIns.PadRight(1);
                        _strIniEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX809AC.X809_IniPer);
                        _strFinEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX809AC.X809_FinPer);
                        _strSimulazione = drX809AC.X809_Simulazione ? "X" : " ";
                        shrTipoDichFile = CS.Base.Serv_Utility_v3.Calcoli.ValShort(drX809AC.X809_TipoDich);
                        break;
                    case "750-EC":
                        strQuadro = "EC ";
                        dsTmpTraSP.X810ECRow drX810EC = (dsTmpTraSP.X810ECRow)dr;
                        strCodFis = drX810EC.X810_CodFis.TrimStart(null).PadRight(16) + drX810EC.X810_SubIns.PadRight(1);
                        _strIniEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX810EC.X810_IniPer);
                        _strFinEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX810EC.X810_FinPer);
                        _strSimulazione = drX810EC.X810_Simulazione ? "X" : " ";
                        shrTipoDichFile = CS.Base.Serv_Utility_v3.Calcoli.ValShort(drX810EC.X810_TipoDich);
                        break;
                    case "750-OP":
                        strQuadro = "OP ";
                        dsTmpTraSP.X813RNRow drX813RN = (dsTmpTraSP.X813RNRow)dr;
                        strCodFis = drX813RN.X813_CodFis.TrimStart(null).PadRight(16) + drX813RN.X813_SubIns.PadRight(1);
                        _strIniEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX813RN.X813_IniPer);
                        _strFinEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX813RN.X813_FinPer);
                        _strSimulazione = drX813RN.X813_Simulazione ? "X" : " ";
                        shrTipoDichFile = CS.Base.Serv_Utility_v3.Calcoli.ValShort(drX813RN.X813_TipoDich);
                        break;
                    case "750-ACC":
                        strQuadro = "AC ";
                        dsTmpTraSP.X814ACCRow drX814ACC = (dsTmpTraSP.X814ACCRow)dr;
                        strCodFis = drX814ACC.X814_CodFis.TrimStart(null).PadRight(16) + drX814ACC.X814_SubIns.PadRight(1);
                        _strIniEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX814ACC.X814_IniPer);
                        _strFinEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX814ACC.X814_FinPer);
                        _strSimulazione = drX814ACC.X814_Simulazione ? "X" : " ";
                        shrTipoDichFile = CS.Base.Serv_Utility_v3.Calcoli.ValShort(drX814ACC.X814_TipoDich);
                        break;
                    case "750-D":
                        strQuadro = "D ";
                        dsTmpTraSP.X815RDRow drX815RD = (dsTmpTraSP.X815RDRow)dr;
                        strCodFis = drX815RD.X815_CodFis.TrimStart(null).PadRight(16) + drX815RD.X815_SubIns.PadRight(1);
                        _strIniEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX815RD.X815_IniPer);
                        _strFinEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX815RD.X815_FinPer);
                        _strSimulazione = drX815RD.X815_Simulazione ? "X" : " ";
                        shrTipoDichFile = CS.Base.Serv_Utility_v3.Calcoli.ValShort(drX815RD.X815_TipoDich);
                        break;
                    case "750-IS":
                        strQuadro = "IS ";
                        dsTmpTraSP.X816ISRow drX816IS = (dsTmpTraSP.X816ISRow)dr;
                        strCodFis = drX816IS.X816_CodFis.TrimStart(null).PadRight(16) + drX816IS.X816_SubIns.PadRight(1);
                        _strIniEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX816IS.X816_IniPer);
                        _strFinEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX816IS.X816_FinPer);
                        _strSimulazione = drX816IS.X816_Simulazione ? "X" : " ";
                        shrTipoDichFile = CS.Base.Serv_Utility_v3.Calcoli.ValShort(drX816IS.X816_TipoDich);
                        break;
                    case "750-RX":
                        strQuadro = "RX ";
                        dsTmpTraSP.X817RXRow drX817RX = (dsTmpTraSP.X817RXRow)dr;
                        strCodFis = drX817RX.X817_CodFis.TrimStart(null).PadRight(16) + drX817RX.X817_SubIns.PadRight(1);
                        _strIniEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX817RX.X817_IniPer);
                        _strFinEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX817RX.X817_FinPer);
                        _strSimulazione = drX817RX.X817_Simulazione ? "X" : " ";
                        shrTipoDichFile = CS.Base.Serv_Utility_v3.Calcoli.ValShort(drX817RX.X817_TipoDich);
                        break;
                    case "IS-EXP":
                        strQuadro = "EX ";
                        dsTmpTraSP.X818IRAPRow drX818IRAP = (dsTmpTraSP.X818IRAPRow)dr;
                        strCodFis = drX818IRAP.X818_CodFis.TrimStart(null).PadRight(16) + drX818IRAP.X818_SubIns.PadRight(1);
                        _strIniEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX818IRAP.X818_IniPer);
                        _strFinEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX818IRAP.X818_FinPer);
                        _strSimulazione = drX818IRAP.X818_Simulazione ? "X" : " ";
                        shrTipoDichFile = CS.Base.Serv_Utility_v3.Calcoli.ValShort(drX818IRAP.X818_TipoDich);
                        break;
                }
                // If the record carried no period dates, the previous year as set in the
                // environment is used. Ambient.Anno_Prec = "2022" gives 01012022 to 31122022.
                if (String.IsNullOrEmpty(_strIniEs) || String.IsNullOrEmpty(_strFinEs))
                {
                    // _strIniEs and _strFinEs are fields assigned inside the switch. An
                    // unrecognised file name leaves last record's values in place.
                    _strIniEs = "0101" + CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Prec;
                    _strFinEs = "3112" + CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Prec;
                }
                _strCurrCodFis = strCodFis;
                // A return is only updated in Variazione mode. In Inserimento mode the code writes
                // just a log message, and nothing is created.
                if (_RecuperoDichiarazione(swFileLog, strCodFis, strQuadro, shrTipoDichFile, out dleMod, ref bolDaConv, ref bolDichBloccata))
                {
                    switch (dleMod)
                    {
                        #region INSERIMENTO
                        case Modalita.Inserimento:
                            _Message(swFileLog, "", 5, strQuadro, strCodFis, "");
                            break;
                        #endregion
                        #region VARIAZIONE
                        case Modalita.Variazione:
                            _strCurrDich750 = _drAnagragrafica750.KeyDic;
                            // Return type precedence: the main type first, then the IRAP type,
                            // then the type from the file. If all of these are 0, the default is
                            // 1.
                            _shrTipoDichiarazione = _drAnagragrafica750.TipoDich != 0 ? _drAnagragrafica750.TipoDich : _drAnagragrafica750.TipoDich_IRAP;

                            _objDsContanier.DichCorr = _strCurrDich750;
                            if (_shrTipoDichiarazione == 0)
                                _shrTipoDichiarazione = shrTipoDichFile;
                            if (_shrTipoDichiarazione == 0)
                                _shrTipoDichiarazione = 1;

                            if (bolDaConv)
                            {
                                _shrmTipoDich = 0;
                                _shrmTipoDich_Irap = _drAnagragrafica750.TipoDich_IRAP;

                                //CONVERSIONE//
                                _bolFlagConversione = _drQuadriCompilati750.ChkLst_ConvYes == "X";
                                _bolFlagConvDaFileTelem = (_drQuadriCompilati750.ChkLst_ConvYes == "X" && _drQuadriCompilati750.ProvConv == 1);
                                _bolFlagDaFileTelem = (_drQuadriCompilati750.ProvConv == 1);

                                // A return marked "X" in PronSta is treated as already
                                // transmitted. It is never written and is logged with code 4.
                                if (_drQuadriCompilati750.PronSta != "X")
                                {
                                    bool bDaScrivere = true;
                                    if (bolLockUpdate)
                                    {
                                        // A lock taken for a return is remembered in
                                        // lstLockedDich, so later files touching the same return
                                        // skip LockRecord. When the lock fails, the record is
                                        // logged as blocked with code 2.
                                        if (!_objDsContanier.lstLockedDich.Contains(_strCurrDich750))
                                        {
                                            SHRGestioneUtenti.Procedure proc = SHRGestioneUtenti.Procedure.BNOPZIONIARC;
                                            SHRGestioneUtenti.ProcedureAnno proc_anno = SHRGestioneUtenti.ProcedureAnno.CORRENTE;

                                            if (SHRGestioneUtenti.LockRecord(_strCurrDich750, (short)pen750Stato.InModifica, true, "ARC", false, _strNumArc750, proc, proc_anno))
                                            {
                                                _objDsContanier.lstLockedDich.Add(_strCurrDich750);
                                                bDaScrivere = true;
                                            }
                                            else
                                                bDaScrivere = false;
                                        }
                                    }
                                    if (bDaScrivere)
                                    {
                                        SHRGestioneUtenti.Procedure proc = SHRGestioneUtenti.Procedure.BNOPZIONIARC;
                                        SHRGestioneUtenti.ProcedureAnno proc_anno = SHRGestioneUtenti.ProcedureAnno.CORRENTE;


                                        // The ColorId tracker must be created before the section
                                        // writers run and saved and cleared after them. Every
                                        // section write in this method is therefore wrapped by the
                                        // tracker.
                                        _objTrasferimentiEventHandler.create_ColorId("CTB", proc, proc_anno, _strNumArc750, _strCurrDich750, _dsCodCampiPrincipale, null);
                                        _objTrasferimentiEventHandler.ColorId.ClrLoadXML(true);

                                        bool blErrFinCT = false;
                                        string strLogger = "";

                                        // The section writers may set _intFlagQuadroChiuso. A
                                        // non-zero value replaces the success code 1 in the log
                                        // message.
                                        _intFlagQuadroChiuso = 0;
                                        string strQuadChiusoChiave = "";

                                        switch (strNameFile)
                                        {
                                            case "750-F":
                                                _QuaRF(dr, strBil, strProsp);
                                                break;
                                            case "750-G":
                                                _QuaRG(dr);
                                                break;
                                            case "750-E":
                                                _QuaRE(dr);
                                                break;
                                            case "750-IRAP":
                                                // Once the IRAP section of a return cannot be
                                                // written (_QuaIQ clears _bolWriteQuaIrap), the
                                                // return goes into _lstIrapBlock. Later IRAP and IS
                                                // records for that return are skipped.
                                                if (!_lstIrapBlock.Contains(_strCurrDich750))
                                                {
                                                    _bolWriteQuaIrap = true;
                                                    _QuaIQ(dr); //conv
                                                    if (!_bolWriteQuaIrap)
                                                    {
                                                        // A non-empty strLogger suppresses the success
                                                        // message for this record.
                                                        strLogger += "I ";
                                                        if (!_lstIrapBlock.Contains(_strCurrDich750))
                                                            _lstIrapBlock.Add(_strCurrDich750);
                                                    }
                                                }
                                                break;
                                            case "750-AC1":
                                                // A parent asset row needs the parent tax code.
                                                // Without it nothing is written, and blErrFinCT
                                                // skips the update, the save and the log.
                                                if (!String.IsNullOrEmpty(((dsTmpTraSP.X808ACRow)dr).X808_CodFisC.Trim()))
                                                    _QuaACPadre(dr);//conv
                                                else
                                                    blErrFinCT = true;
                                                break;
                                            case "750-AC2":
                                                // A child row needs both the parent and child tax
                                                // codes.
                                                if (!String.IsNullOrEmpty(((dsTmpTraSP.X809ACForRow)dr).X809_CodFisC.Trim())
                                                 && !String.IsNullOrEmpty(((dsTmpTraSP.X809ACForRow)dr).X809_CodFisF.Trim()))
                                                    _QuaACFiglio(dr);//conv
                                                else
                                                    blErrFinCT = true;
                                                break;
                                            case "750-EC":
                                                _QuaEC(dr);
                                                break;
                                            case "750-OP":
                                                _SezOper(dr);
                                                _QuaRFAltS(dr);
                                                break;
                                            case "750-ACC":
                                                _QuadroAcc(dr);
                                                break;
                                            case "750-D":
                                                _QuaRD(dr);//conv
                                                break;
                                            case "750-IS":
                                                if (!_lstIrapBlock.Contains(_strCurrDich750))
                                                {
                                                    if (!_QuadroChiusoIrap())
                                                    {
                                                        // Existing IS child rows (816) are cleared only once
                                                        // per return and file, and only when the IRAP
                                                        // section is not closed. The key is the return key
                                                        // joined with the file name, so later records add to
                                                        // the section instead of wiping it.
                                                        strQuadChiusoChiave = _strCurrDich750 + strNameFile;
                                                        if (!_lstDichDelete.Contains(strQuadChiusoChiave))
                                                        {
                                                            _lstDichDelete.Add(strQuadChiusoChiave);
                                                            _AzzeraFigliQua(816, 0);
                                                        }
                                                    }
                                                    _QuaISGeie(dr);
                                                }
                                                break;
                                            case "750-RX":
                                                _QuaRX(dr);
                                                break;
                                            case "IS-EXP":
                                                _QuaIS_SD(dr);
                                                break;
                                        }

                                        _objTrasferimentiEventHandler.ColorId.ClrSaveXml();
                                        _objTrasferimentiEventHandler.ColorId = null;

                                        if (!blErrFinCT)
                                        {
                                            _AggDatiUltVarDich(_drQuadriCompilati750);

                                            // The header row is saved only when locking is in use.
                                            if (bolLockUpdate)
                                                _W_UpdAnagrafica();
                                            if (_intFlagQuadroChiuso == 0)
                                            {
                                                if (strLogger.Trim() != "")
                                                { }
                                                else
                                                    _Message(swFileLog, _strCurrDich750, 1, strQuadro, strCodFis, "");
                                            }
                                            else
                                            {
                                                _Message(swFileLog, _strCurrDich750, _intFlagQuadroChiuso, strQuadro, strCodFis, "");
                                            }
                                        }
                                    }
                                    else
                                    {
                                        //Dich Bloccata//
                                        _Message(swFileLog, _strCurrDich750, 2, strQuadro, strCodFis, "");
                                    }
                                }
                                else
                                {
                                    //Dich Trasm//
                                    _Message(swFileLog, _strCurrDich750, 4, strQuadro, strCodFis, "");
                                }
                            }
                            else
                            {
                                //DICH NON CONVERTIBILE//
                                _Message(swFileLog, _strCurrDich750, 11, strQuadro, strCodFis, "");
                            }
                            break;
                            #endregion
                    }
                }
            }
            // The staging table is emptied, so the shared dataset can be reused for the next file.
            _dsTmpTraSP.Tables[strTableName].Clear();
        }

        /// <summary>
        /// _s the <see cref="DoapTra750"/> class.
        /// </summary>
        /// <param name="dr">The dr.</param>
        private void _QuaACPadre(DataRow dr)
        {
            Conditions CondIn;
            string strOp;
            dsTmpTraSP.X808ACRow dr808AC = (dsTmpTraSP.X808ACRow)dr;
            dsTmpTraSP.X808ACDataTable dt808AC = _dsTmpTraSP.X808AC;
            ds750_049 ds049 = new ds750_049();
            ds750_049._750_049DataTable dt049;
            dt049 = ds049._750_049;

            _PrepareCondition(ds049._750_049.TableName, out CondIn, out strOp);
            DataRow[] drResult;
            // The parent table is loaded through the shared container. If a row with this parent
            // tax code already exists, the record is ignored and no field is overwritten.
            ds049 = (ds750_049)_objDsContanier.Load(ds049, ds049._750_049.TableName, CondIn, strOp, out drResult, true);
            if (drResult != null && drResult.Length > 0)
            {
                // The tax code is put straight into the filter expression, so a quote in it breaks
                // the Select.
                DataRow[] drResult049 = ds049._750_049.Select("KeyCodFis='" + dr808AC.X808_CodFisC + "'");
                if (drResult049 != null && drResult049.Length > 0)
                {
                    return;
                }
            }

            ds750_049._750_049Row dr049;
            dr049 = _RetACPadreNewRow(ds049, dr808AC.X808_CodFisC);

            dr049.Denominazione = dr808AC.X808_Denominazione;
            dr049.AC2_CodCom = dr808AC.X808_AC2_CodCom;
            dr049.AC2_FlagLoc = CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr808AC.X808_AC2_FlagLoc);
            dr049.AC2_Comune = dr808AC.X808_AC2_Comune;
            dr049.AC2_TerUrb = CS.Base.Serv_Utility_v3.Calcoli.ValShort(dr808AC.X808_AC2_TerUrb.ToString());
            dr049.AC2_UrbCom = dr808AC.X808_AC2_UrbCom;
            dr049.AC2_Foglio = dr808AC.X808_AC2_Foglio;
            dr049.AC2_PartC1 = dr808AC.X808_AC2_PartC1;
            dr049.AC2_PartC2 = dr808AC.X808_AC2_PartC2;
            dr049.AC2_SubAlt = dr808AC.X808_AC2_SubAlt;
            dr049.AC3_AccData = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr808AC.X808_AC3_AccData);
            dr049.AC3_AccNum = dr808AC.X808_AC3_AccNum;
            dr049.AC3_AccCodPro = dr808AC.X808_AC3_AccCodPro;
            dr049.AC3_AccDesPro = _RetDatiProvincia(dr808AC.X808_AC3_AccDesPro);

            // AreaUpd decides whether the new row has data worth saving. A detached row is added
            // only then, and only then are the checklist flags set.
            if (dr049.AreaUpd)
            {
                if (dr049.RowState == DataRowState.Detached)
                    ds049._750_049.Add_750_049Row(dr049);
                //XCHK List//
                _drQuadriCompilati750.RichAC = "X";
                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";

                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
            // The data checklist is refreshed even when nothing was added.
            _WriteDataChkListContab();
        }

        /// <summary>
        /// _s the <see cref="DoapTra750"/> class.
        /// </summary>
        /// <param name="dr">The dr.</param>
        private void _QuaACFiglio(DataRow dr)
        {
            Conditions CondIn;
            string strOp;
            dsTmpTraSP.X809ACForRow dr809AC = (dsTmpTraSP.X809ACForRow)dr;
            dsTmpTraSP.X809ACForDataTable dt809AC = _dsTmpTraSP.X809ACFor;

            ds750_049 ds049 = new ds750_049();
            ds750_049._750_049DataTable dt049;
            dt049 = ds049._750_049;

            _PrepareCondition(ds049._750_049.TableName, out CondIn, out strOp);
            DataRow[] drResult;
            ds750_049._750_049Row ds049AC750Row = null;
            ds049 = (ds750_049)_objDsContanier.Load(ds049, ds049._750_049.TableName, CondIn, strOp, out drResult, true);
            // If the parent does not exist yet, a detached parent row is prepared. It is attached
            // only if the child turns out to have data.
            if (drResult != null && drResult.Length > 0)
            {
                DataRow[] drResult749049 = ds049._750_049.Select("KeyCodFis='" + dr809AC.X809_CodFisC + "'");
                if (drResult749049 != null && drResult749049.Length > 0)
                    ds049AC750Row = (ds750_049._750_049Row)drResult749049[0]; //padre
                else
                {
                    ds049AC750Row = _RetACPadreNewRow(ds049, dr809AC.X809_CodFisC);
                }
            }
            else
            {
                ds049AC750Row = _RetACPadreNewRow(ds049, dr809AC.X809_CodFisC);
            }

            //gestione figlio//
            ds750_050 ds050 = new ds750_050();
            ds750_050._750_050DataTable dt050;
            ds750_050._750_050Row ds050AC750Row = null;
            dt050 = ds050._750_050;

            _PrepareConditionSon(ds050._750_050.TableName, out CondIn, out strOp);
            ds050 = (ds750_050)_objDsContanier.Load(ds050, ds050._750_050.TableName, CondIn, strOp, out drResult, false);
            if (drResult != null && drResult.Length > 0)
            {
                DataRow[] drResult749050 = ds050._750_050.Select("KeyCodFis='" + dr809AC.X809_CodFisF + "'");
                if (drResult749050 != null && drResult749050.Length > 0)
                    ds050AC750Row = (ds750_050._750_050Row)drResult749050[0];
                else
                    ds050AC750Row = _RetACFiglioNewRow(ds050, dr809AC.X809_CodFisF, ds049AC750Row);
            }
            else
                ds050AC750Row = _RetACFiglioNewRow(ds050, dr809AC.X809_CodFisF, ds049AC750Row);

            // Personal data is filled only on a newly created child. An existing child keeps bridator
            // personal data and gets only bridator ImpAcq updated.
            if (ds050AC750Row.RowState == DataRowState.Detached)
            {
                ds050AC750Row.CodFis = dr809AC.X809_CodFisF;
                ds050AC750Row.Cognome = dr809AC.X809_Cognome;
                ds050AC750Row.Nome = dr809AC.X809_Nome;
                ds050AC750Row.Sesso = dr809AC.X809_Sesso;
                ds050AC750Row.DatNas = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr809AC.X809_DatNas);
                ds050AC750Row.CodComNas = dr809AC.X809_CodComNas;
                ds050AC750Row.ComNas = dr809AC.X809_ComNas;
                ds050AC750Row.ProNas = dr809AC.X809_ProNas;
                if (!String.IsNullOrEmpty(dr809AC.X809_CodEst.Trim()))
                    ds050AC750Row.CodEst = dr809AC.X809_CodEst.Trim().PadLeft(dr809AC.X809_CodEst.Length, '0');
            }
            ds050AC750Row.ImpAcq = CS.Base.Serv_Utility_v3.Calcoli.ValLong(dr809AC.X809_ImpAcq.ToString());

            if (ds050AC750Row.AreaUpd)
            {
                // The parent is added before the child so that the child's link to it is already
                // valid.
                if (ds049AC750Row.RowState == DataRowState.Detached)
                    ds049._750_049.Add_750_049Row(ds049AC750Row);

                if (ds050AC750Row.RowState == DataRowState.Detached)
                    ds050._750_050.Add_750_050Row(ds050AC750Row);

                //XCHK List//
                _drQuadriCompilati750.RichAC = "X";
                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";

                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
            _WriteDataChkListContab();
        }

        /// <summary>
        /// _s the <see cref="DoapTra750"/> class.
        /// </summary>
        /// <param name="ds049">The ds049.</param>
        /// <param name="pK_CodFis">The p k_ cod fis.</param>
        /// <returns>ds750_049._750_049Row.</returns>
        private ds750_049._750_049Row _RetACPadreNewRow(ds750_049 ds049, string pK_CodFis)
        {
            ds750_049._750_049Row ret = ds049._750_049.New_750_049Row();

            ret.ChiavePadre = _drAnagragrafica750.KeyDic;
            ret.ChiaveCustom = "049";
            string filter;

            filter = String.Format("ChiavePadre='{0}' AND Sys_NumArc='{1}'", _drAnagragrafica750.KeyDic,
                _drAnagragrafica750.Sys_NumArc);
            // ChiaveMov continues the highest existing key for this return and archive, formatted
            // as four digits. After a last key of 7 the next is "0008".
            long lastCHMov = CS.Base.Serv_Utility_v3.Utils.LastKeyMovFilter(ds049, filter,
                ds049._750_049.ChiaveMovColumn.ColumnName);
            ret.ChiaveMov = String.Format("{0:D4}", ++lastCHMov);
            ret.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
            // ChiavePadre is the return key and must be numeric, or int.Parse throws.
            ret.Sys_NumDic = int.Parse(ret.ChiavePadre);
            ret.KeyCodFis = pK_CodFis;
            ret.CodFis = pK_CodFis;
            return ret;
        }
    }
}
