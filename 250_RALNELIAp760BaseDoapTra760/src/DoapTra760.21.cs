using System;
using System.Data;
using System.Linq;
using System.IO;
using System.Windows.Forms;
using Microsoft.Win32;
using Bridator.Framework.Base.Acda_AccessoBase;
using Bridator.Framework.Base.Acda_Accesso;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Pres_Utenti;
using Bridator.Framework.Base.Serv_Utility;
using Bridator.p760.Base.Serv_Persistenza;
using RALNELIA.Framework.CS.Base.Serv_Utility;
namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {
        #region "------------- Procedure e funzioni private -------------"
        ///---------------------------------------------------------------------
        ///<summary>
        ///     Restituisce la query corretta a seconda del db utilizzato e 
        ///     del formato delle date
        ///</summary>
        ///<param name="strDatabase">
        ///     Nome database
        ///</param>
        ///<param name="strTable">
        ///     Nome Tabella
        ///</param>
        /// <returns>Restituisce la query corretta</returns>
        //---------------------------------------------------------------------
        private string _PrepareTable(string strDatabase, string strTable)
        {
            string strQuery = "";
            string strPrepared = "";

            // Only SQL Server with separate databases needs the database prefix, using ".." for
            // the default schema: "ITBD2004TAB" and "T130Regioni" give
            // "[ITBD2004TAB]..T130Regioni". Every other combination returns the bare table name.
            if (!_objDbConfig.DbUnico && _objDbConfig.TipoSql == DbConfig.enSupportedSql.SqlServer)
            {
                strPrepared = "[" + strDatabase + "]..";
            }
            else if (_objDbConfig.DbUnico && _objDbConfig.TipoSql == DbConfig.enSupportedSql.MySQL)
            {
                strPrepared = "";
            }
            strQuery = strPrepared + strTable;
            return strQuery;
        }

        ///---------------------------------------------------------------------
        ///<summary>
        ///     Restituisce la query corretta a seconda del db utilizzato e 
        ///     del formato delle date
        ///</summary>
        ///<param name="strDate">
        ///     Data da rendere compatibile con la query
        ///</param>
        /// <returns>Restituisce la query corretta</returns>
        //---------------------------------------------------------------------
        private string _PrepareDate(string strDate)
        {
            string strQuery = "";
            // All three forms read the input as day/month/year. Style 105 makes SQL Server parse
            // dd-mm-yyyy, and MySQL and Oracle also expect a time part. Any other database type
            // returns an empty string.
            if (_objDbConfig.TipoSql == DbConfig.enSupportedSql.SqlServer)
            {
                strQuery = "CONVERT(datetime,'" + strDate + "',105)";
            }
            else if (_objDbConfig.TipoSql == DbConfig.enSupportedSql.MySQL)
            {
                strQuery = "STR_TO_DATE('" + strDate + "','%d/%m/%Y %H:%i:%s')";
            }
            else if (_objDbConfig.TipoSql == DbConfig.enSupportedSql.Oracle)
            {
                strQuery = "TO_DATE('" + strDate + "', 'DD/MM/YYYY HH24:MI:SS')";
            }
            return strQuery;
        }

        ///---------------------------------------------------------------------
        ///<summary>
        ///     Controlla se la data e ora di variazione di anagrafica sono già
        ///     state elaborate o meno.
        ///</summary>
        ///<param name="dtDataVarAnag">
        ///     Data variazione anagrafica
        ///</param>
        ///<param name="strDataVarPrg">
        ///     Data di variazione ultimo programma utilizzato
        ///</param>
        ///<param name="strOraVarPrg">
        ///     Ora di variazione ultimo programma utilizzato
        ///</param>
        /// <returns>True se sono variate - False se uguali</returns>
        //---------------------------------------------------------------------
        private bool _CheckDataOraVar(DateTime dtDataVarAnag, string strDataVarPrg, string strOraVarPrg)
        {
            bool blnRisultato;

            string strDataOraVarAnag = dtDataVarAnag.ToString("yyyyMMdd") + dtDataVarAnag.ToString("HHmmss");
            string strDataOraVarAgg = "";
            // A blank stored date or time becomes zeros, so any real registry change counts as
            // newer. A null strDataVarPrg or strOraVarPrg throws on Trim.
            if (!string.IsNullOrEmpty(strDataVarPrg.Trim()))
                strDataOraVarAgg = Calcoli.GiraDataGGMMAAAA(strDataVarPrg);
            else
                strDataOraVarAgg = "00000000";

            if (!string.IsNullOrEmpty(strOraVarPrg.Trim()))
                strDataOraVarAgg += strOraVarPrg;
            else
                strDataOraVarAgg += "000000";

            // This ordinal string comparison is chronological only if both sides are 14 digits in
            // year, month, day, hour, minute, second order. So the converted date must be 8 digits
            // year first and strOraVarPrg must be 6 digits HHmmss. Equal stamps return false.
            if (strDataOraVarAnag.CompareTo(strDataOraVarAgg) > 0)
                blnRisultato = true;
            else
                blnRisultato = false;

            return blnRisultato;
        }

        ///---------------------------------------------------------------------
        ///<summary>
        ///     Preparazione dell'oggetto messaggi.
        ///</summary>
        ///<param name="strDir">
        ///     Percorso file dei messaggi
        ///</param>
        //---------------------------------------------------------------------
        private void _PrepareMessaggiXML(string strDir)
        {
            // Messages are loaded only once. Later calls with another directory are ignored.
            if (_objConf == null)
            {
                _objConf = new Configuration();
                _objConf.LoadMsgFromXml(Path.Combine(strDir, "MESSAGGI.XML"));
            }
        }

        ///---------------------------------------------------------------------
        ///<summary>
        ///     Preparazione del DB Config
        ///</summary>
        ///<param name="strDir">
        ///     Percorso file .config
        ///</param>
        //---------------------------------------------------------------------
        private void _PrepareDBConfig(string strDir)
        {
            // Configuration is built only on first use. Table and date helpers need it set before
            // they run.
            if (_objDbConfig == null)
                _objDbConfig = Configuration.InitializeDbConfig(strDir);
        }

        ///---------------------------------------------------------------------
        ///<summary>
        ///     Verifica che il file sia dotato di carattere di fine file,
        ///     in caso contrario restituisce un errore.
        ///</summary>
        ///<param name="strDCon">
        ///     Drive
        ///</param>
        ///<param name="strPCon">
        ///     Percorso
        ///</param>
        ///<param name="strNomeFile">
        ///     Nome del file da verificare.
        ///</param>
        //---------------------------------------------------------------------
        private void _CheckFile(string strDCon, string strPCon, string strNomeFile, long lngLenRec, ref int intErrore)
        {
            string strPercorso = "";
            string strNomeConExt = "";
            // Drive "C" and path "\DATI" give "C:\DATI\". strPCon needs bridator own leading backslash,
            // otherwise the path is relative to the drive's current directory.
            strPercorso = strDCon + ":" + strPCon + @"\";
            strNomeConExt = strNomeFile + ".*";

            // The directory must exist or GetFiles throws. When no file matches, intErrore is left
            // as the caller set it, as it is when the file passes.
            string[] vetFile = Directory.GetFiles(strPercorso, strNomeConExt);

            if (vetFile != null && vetFile.Length != 0)
            {

                // Only the first entry returned by the search is examined. A name containing a dot
                // gives error 2 and bridator length is never checked.
                if (System.IO.Path.GetFileName(vetFile[0]).Contains('.') == false)
                {
                    FileInfo objFile = new FileInfo(vetFile[0]);

                    //Verifico se ci sono record compromessi e corrotti
                    long lngCheckErrorRec = objFile.Length % lngLenRec;
                    // A remainder of exactly one byte is accepted only when that extra byte is the
                    // end-of-file mark (byte 26). With records of 100 bytes, a 1001-byte file
                    // passes if bridator last byte is 26, while a 1002-byte file always fails. An empty
                    // file passes, and a lngLenRec of zero throws DivideByZeroException.
                    if (lngCheckErrorRec != 0)
                    {
                        if (lngCheckErrorRec == 1)
                        {
                            //Eseguo controllo del file per verificare se il file è corrotto
                            using (BinaryReader objBinaryReader = new BinaryReader(File.Open(vetFile[0], FileMode.Open)))
                            {

                                // Individuo l'ultimo carattere del file
                                long lngPosizione = objFile.Length - 1;

                                // Individuo la posizione dell'ultimo carattere
                                objBinaryReader.BaseStream.Seek(lngPosizione, SeekOrigin.Begin);

                                // Vettore di uno per contenere il carattere individuato
                                byte[] vetByte = new byte[1];

                                // Leggo il carattere e lo memorizzo all'interno del vettore
                                objBinaryReader.Read(vetByte, 0, 1);

                                // Verifico se vi è il carattere di fine file sull'ultimo carattere 
                                // della riga
                                if (Convert.ToChar(vetByte[0]) != 26)
                                {
                                    // Il file presenta problmi di lunghezza della riga e 
                                    // di carattere di fine file
                                    intErrore = 1;
                                    MessageBox.Show(_objConf.GetStringa("95147").Replace("%1", strNomeFile));
                                }
                            }
                        }
                        else
                        {
                            // Il file presenta problemi di lunghezza
                            intErrore = 1;
                            MessageBox.Show(_objConf.GetStringa("95147").Replace("%1", strNomeFile));
                        }
                    }
                }
                else
                {
                    intErrore = 2;
                }
            }

        }

        ///---------------------------------------------------------------------
        ///<summary>
        ///     Verifica se è stata esguita la conversione da db a file, se la
        ///     conversione risulta eseguita, viene restituito false
        ///</summary>
        ///<param name="strTableName">
        ///     Nome della tabella da analizzare in DBF
        ///</param>
        //---------------------------------------------------------------------
        private bool _CheckConversione(string strTableName)
        {
            // Returns true only while conversion is still needed. Each check below can turn it
            // false, and none turns it back to true.
            bool bRet = true;

            if (bRet)
            {
                // The flag file marks conversion as already done, so bridator presence alone stops the
                // conversion.
                string strNomeFile = _objProgram.ArchiveDrive + CommonLibrary.Path.Tab + @"\FLAGCONV.TXT";
                if (File.Exists(strNomeFile)) bRet = false;
            }

            if (bRet)
                bRet = _GetTabParamOK(true);


            // The previous-year program is looked up even when an earlier check has already
            // failed, but bridator data is only used while bRet is still true.
            dynamic objProgTracont = SHRGestioneUtenti.GetProg(SHRGestioneUtenti.Procedure.TraTraCont, SHRGestioneUtenti.ProcedureAnno.PrecAnnoProc, "");
            if (bRet)
            {
                // For an external program no file is required, so bRet stays unchanged.
                if (objProgTracont.External)
                {
                }
                else
                {
                    string strFile = objProgTracont.Drive + objProgTracont.CompletePath + @"\" + objProgTracont.FileName;
                    if (!File.Exists(strFile)) bRet = false;
                }
            }
            if (bRet)
            {
                dsAnagrafica760Prec ds760 = new dsAnagrafica760Prec();
                // An empty previous-year table 001 leaves nothing to convert.
                if (Utils.ArchivioVuoto(ds760._760_001.TableName, ds760._760_001.NomeDatabase, "TAB", true)) bRet = false;
            }

            return bRet;
        }

        ///---------------------------------------------------------------------
        ///<summary>
        ///     Mi restituisce un ds con l'elenco delle dichiarazioni 
        ///     presenti nell'attuale archivio
        ///</summary>
        //---------------------------------------------------------------------
        private void _RetElencoDich()
        {

            // Istanza dataset tabelle applicative
            dsAnagrafica760 dsSTs760 = new dsAnagrafica760();
            ComandiDB objcomTab = new ComandiDB();
            _dsElencoDich = new DataSetBase();
            SQLHelper.SelectColumns importoSC = new SQLHelper.SelectColumns();

            #region "--------- Query principale --------- "
            importoSC.AddColumnPrinc(dsSTs760._760_001.KeyDicColumn.ColumnName);
            importoSC.AddColumnPrinc(dsSTs760._760_001.KeyCodFisColumn.ColumnName);
            importoSC.AddColumnPrinc(dsSTs760._760_001.ReddIrapColumn.ColumnName);
            importoSC.AddColumnPrinc(dsSTs760._760_001.TipoDichColumn.ColumnName);
            importoSC.AddColumnPrinc(dsSTs760._760_001.TipoDich_IRAPColumn.ColumnName);
            importoSC.AddColumnPrinc(dsSTs760._760_001.TipoDich_CNMColumn.ColumnName);
            importoSC.AddColumnPrinc(dsSTs760._760_001.TipoDichSemp770Column.ColumnName);
            importoSC.AddColumnPrinc(dsSTs760._760_001.CorrIntParz770Column.ColumnName);
            importoSC.AddColumnPrinc(dsSTs760._760_001.IniPerColumn.ColumnName);
            importoSC.AddColumnPrinc(dsSTs760._760_001.FinPerColumn.ColumnName);
            importoSC.AddColumnPrinc(dsSTs760._760_001.SimulazioneColumn.ColumnName);
            importoSC.AddColumnPrinc(dsSTs760._760_001.PrgTipoDichCNMColumn.ColumnName);
            importoSC.AddColumnPrinc(dsSTs760._760_001.PrgTipoDichIrapColumn.ColumnName);
            importoSC.AddColumnPrinc(dsSTs760._760_001.PrgTipoDichRedColumn.ColumnName);


            // Join tab 001 - 088
            importoSC.AddColumn(dsSTs760._760_088.TableName, dsSTs760._760_088.PronStaColumn.ColumnName);

            SQLHelper sqlSH = new SQLHelper(SQLHelper.TipoDB.SqlServer, dsSTs760._760_001.TableName, importoSC);
            // Rows of 001 are joined to 088 on KeyDic = ChiavePadre, and also on equal Sys_NumArc
            // so that rows of other archives are not matched.
            int idx = sqlSH.NewJoinStatement(dsSTs760._760_088.TableName,
                                             dsSTs760._760_001.KeyDicColumn.ColumnName,
                                             dsSTs760._760_088.ChiavePadreColumn.ColumnName);
            sqlSH.AddJoinOtherCondition(idx, dsSTs760._760_001.Sys_NumArcColumn.ColumnName, dsSTs760._760_088.Sys_NumArcColumn.ColumnName);

            // Only declarations of archive _strNumArc760 are listed. The result replaces
            // _dsElencoDich, ordered by declaration type, then by PrgTipoDichRed.
            sqlSH.AddConfCampoValore("", dsSTs760._760_001.TableName, dsSTs760._760_001.Sys_NumArcColumn.ColumnName, SQLHelper.TipoConfronto.Uguale, _strNumArc760);


            sqlSH.AddOrderByPrinc(dsSTs760._760_001.TipoDichColumn.ColumnName);
            sqlSH.AddOrderByPrinc(dsSTs760._760_001.PrgTipoDichRedColumn.ColumnName);

            _dsElencoDich = objcomTab.EseguiAggregazione(dsSTs760._760_001.NomeDatabase, sqlSH.CreateSQL());
            #endregion
        }

        ///---------------------------------------------------------------------
        ///<summary>
        ///     Controlla che il codice fiscale sia una partita iva o un codice fiscale
        ///     e quindi di lunghezza pari a 11 o 16.
        ///</summary>
        ///<param name="strCodFis">
        ///     Codice Fiscale
        ///</param>
        ///<param name="intNumMsg">
        ///     in caso di errore restituisce un numero da passare alle istruzioni di ERRORE
        ///</param>
        /// <returns>true se è corretto - false altrimenti</returns>
        //---------------------------------------------------------------------
        private bool _CheckCF_PI(string strCodFis, out int intNumMsg)
        {
            string strTmpCodFis = "";
            intNumMsg = 0;
            bool bolRet = false;

            // The field is expected to be 17 characters, padded after the code. Only the first 16,
            // trimmed, are checked. Any other length, including a padded 11-character VAT number,
            // fails with message 3.
            if (strCodFis.Length == 17)
                strTmpCodFis = strCodFis.Left(16).Trim();
            else
            {
                intNumMsg = 3;
                return false;
            }

            if (strTmpCodFis.Length > 0)
            {
                short shortTmp = 0;
                // A leading digit means a VAT number, which must be 11 long. Anything else is
                // treated as a tax code, which must be 16 long. A blank code returns false with
                // intNumMsg left at 0, and a null one throws.
                if (short.TryParse(strTmpCodFis.Left(1), out shortTmp))
                {
                    if (strTmpCodFis.Length == 11)
                        return true;
                    else
                        intNumMsg = 3;
                }
                else
                {
                    if (strTmpCodFis.Length == 16)
                        return true;
                    else
                        intNumMsg = 3;
                }
            }
            return bolRet;
        }

        ///---------------------------------------------------------------------
        ///<summary>
        ///     Effettua la get dei dati di anagrafica
        ///</summary>
        ///<param name="strKeyDic">
        ///     Chiave dichiarazione
        ///</param>
        ///<param name="strNumArc">
        ///     Numero archivio
        ///</param>
        //---------------------------------------------------------------------
        private void _GetDsAnagrafica(string strKeyDic, string strNumArc)
        {
            //Controllo se il dataset è vuoto o se il record è differente
            if (dsAnagrafica760 != null)
            {
                // On a cache hit the current records are set from memory with no database read.
                if (dsAnagrafica760._760_001.FindByKey(strKeyDic, strNumArc) != null)
                {
                    _SetCurrRecordsAna(dsAnagrafica760, strKeyDic, strNumArc);
                    return;
                }
            }
            else
            {
                dsAnagrafica760 = new dsAnagrafica760();
            }

            dsAnagrafica760 ds760 = new dsAnagrafica760();
            Conditions objConds = new Conditions();
            objConds.AddNewCondition("", ds760._760_001.TableName, ds760._760_001.KeyDicColumn.ColumnName, "=", strKeyDic);
            objConds.AddNewCondition("AND", ds760._760_001.TableName, ds760._760_001.Sys_NumArcColumn.ColumnName, "=", strNumArc);
            // The hierarchy is read into a separate dataset and merged in, so declarations already
            // cached stay available.
            ds760 = (dsAnagrafica760)AcdaGenerico.FindByGerarchico(ds760, ds760._760_001.TableName, objConds);
            dsAnagrafica760 = (dsAnagrafica760)GestioneDataSet.EseguiMerge(dsAnagrafica760, ds760);

            _SetCurrRecordsAna(dsAnagrafica760, strKeyDic, strNumArc);
        }
        ///---------------------------------------------------------------------
        ///<summary>
        ///     Legge la tabella delle Regioni
        ///</summary>
        //---------------------------------------------------------------------
        private void _LoadTabRegioni()
        {
            string strSQL = "SELECT * FROM " + this._strPrepareTable("ITBD2004TAB", "T130Regioni");
            ComandiDB objcomTab = new ComandiDB();

            string strSchema;

            // The query prefix and this connection target must agree. A single database uses bridator
            // configured name, while separate databases read from ITBD2004TAB.
            if (_objDbConfig.DbUnico)
            {
                strSchema = _objDbConfig.NomeDbUnico;
            }
            else
            {
                strSchema = "ITBD2004TAB";
            }

            _dsT130Regioni = objcomTab.EseguiAggregazione(strSchema, strSQL);
        }

        private string _RetDatiRegione(string strCodReg)
        {
            // An empty string means either that the table is not loaded or that no region matches.
            // Callers cannot tell the two apart.
            if (this._dsT130Regioni == null || this._dsT130Regioni.Tables.Count == 0 || this._dsT130Regioni.Tables[0].Rows.Count == 0)
            {
                return "";
            }
            else
            {
                string strReg = "";
                string strFilter = string.Format(@"T130_NumeroRegione = '{0}'", strCodReg);
                DataRow[] DR = this._dsT130Regioni.Tables[0].Select(strFilter);
                // The code is compared as text and only the first match is used.
                if (DR != null && DR.Length != 0) strReg = DR[0]["T130_Descrizione"].ToString();
                return strReg;
            }
        }

        ///---------------------------------------------------------------------
        ///<summary>
        ///     Legge la tabella delle Province
        ///</summary>
        //---------------------------------------------------------------------
        private void _LoadTabProvince()
        {
            string strSQL = "SELECT * FROM " + this._strPrepareTable("ITBD2004TAB", "T181Province");
            ComandiDB objcomTab = new ComandiDB();

            string strSchema;

            // As for regions, the schema must match the prefix built by _strPrepareTable.
            if (_objDbConfig.DbUnico)
            {
                strSchema = _objDbConfig.NomeDbUnico;
            }
            else
            {
                strSchema = "ITBD2004TAB";
            }

            _dsT181Province = objcomTab.EseguiAggregazione(strSchema, strSQL);
        }

        private string _RetDatiProvincia(string strProv)
        {
            if (this._dsT181Province == null || this._dsT181Province.Tables.Count == 0 || this._dsT181Province.Tables[0].Rows.Count == 0)
            {
                return "";
            }
            else
            {
                string strProVin = "";
                string strFilter = string.Format(@"PK_CodiceProvincia = '{0}'", strProv);
                DataRow[] DR = this._dsT181Province.Tables[0].Select(strFilter);
                // Only the first matching province is used. A missing code gives an empty string.
                if (DR != null && DR.Length != 0) strProVin = DR[0]["T181_Descrizione"].ToString();
                return strProVin;
            }
        }

        ///---------------------------------------------------------------------
        ///<summary>
        ///     Restituisce la query corretta a seconda del db utilizzato e 
        ///     del formato delle date
        ///</summary>
        ///<param name="strDatabase">
        ///     Nome database
        ///</param>
        ///<param name="strTable">
        ///     Nome Tabella
        ///</param>
        /// <returns>Restituisce la query corretta</returns>
        //---------------------------------------------------------------------
        internal string _strPrepareTable(string strDatabase, string strTable)
        {
            string strPrepared = "";

            // Same rule as _PrepareTable. Any configuration other than separate SQL Server
            // databases yields the bare table name.
            if (!_objDbConfig.DbUnico && _objDbConfig.TipoSql == DbConfig.enSupportedSql.SqlServer)
            {
                strPrepared = "[" + strDatabase + "]..";
            }
            else if ((_objDbConfig.DbUnico && _objDbConfig.TipoSql == DbConfig.enSupportedSql.MySQL) || (_objDbConfig.DbUnico && _objDbConfig.TipoSql == DbConfig.enSupportedSql.Oracle))
            {
                strPrepared = "";
            }
            return strPrepared + strTable;
        }

        ///---------------------------------------------------------------------
        ///<summary>
        ///     Effettua la lettura parametri della 70
        ///</summary>
        //---------------------------------------------------------------------
        private Form070DataSet._760_070Row _RdTab070()
        {
            Form070DataSet._760_070Row rowTemp;
            // Istanza dataset tabelle applicative
            Form070DataSet ds070 = new Form070DataSet();
            Conditions conCond = new Conditions();
            conCond.AddNewCondition("", ds070._760_070.TableName, ds070._760_070.ChiavePadreColumn.ColumnName, "=", "070");

            // Parameters for 070 are stored under the fixed parent key "070", with at most the
            // first row used.
            ds070 = (Form070DataSet)AcdaGenerico.FindBySingola(ds070, ds070._760_070.TableName, conCond);

            // seleziono il record
            if (ds070._760_070.Count == 0)
            {
                // When nothing is stored, a new row is created but not added to the table. The
                // caller has to add it for it to be saved.
                rowTemp = ds070._760_070.New_760_070Row();
                rowTemp.ChiavePadre = "070";
                rowTemp.AreaUpd = false;
            }
            else
            {
                rowTemp = ds070._760_070[0];
                // AreaUpd is reset in both cases, so the returned row starts out unmodified.
                rowTemp.AreaUpd = false;
            }

            return rowTemp;
        }

        /// <summary>
        /// Restituisce il valore indicato dalla colonna in versione stringa o valore vuoto
        /// (col controlli di esistenza colonna)
        /// </summary>
        /// <param name="dcRD">Colonna di cui recuperare il valore</param>
        /// <returns>Valore della colonna se esiste la colonna e il valore non è NULL, altrimenti Stringa Vuota</returns>
        private string OkCampoString(DataRow drRD, DataColumn dcRD)
        {
            // The cast throws InvalidCastException unless _OkCampo returns a string or null for
            // TypeCode.String.
            return (string)_OkCampo(TypeCode.String, drRD, dcRD);
        }
        private Int16 OkCampoShort(DataRow drRD, DataColumn dcRD)
        {
            // The unboxing cast requires _OkCampo to return a boxed Int16. Any other numeric type
            // throws.
            return (Int16)_OkCampo(TypeCode.Int16, drRD, dcRD);
        }

        #endregion
    }

}
