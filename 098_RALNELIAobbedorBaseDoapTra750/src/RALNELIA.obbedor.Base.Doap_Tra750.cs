/*
 * Helpers for the partial DoapTra750 class. They lazily load the message and database
 * configuration, check a fixed-record data file, decide whether a conversion may start, and query
 * the return list. They also load a single return into a cached dataset, look up region and
 * province descriptions, and cast row fields. Shared state ties them together: _CheckFile uses
 * _objConf for its error message, and the lookup-table loaders and _strPrepareTable read
 * _objDbConfig, so the matching _Prepare method must run first. Description lookups return an
 * empty string until their table has been loaded.
 */
using System; 
using System.Data; 
using System.Linq; 
using System.IO; 
using System.Windows.Forms; 
using Bridator.Framework.Base.Acda_Accesso; 
using Bridator.Framework.Base.Pres_Utenti;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Acda_AccessoBase; 
using Bridator.obbedor.Base.Serv_Persistenza;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using Bridator.Framework.Base.Serv_Utility;
using static System.String;

namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    public partial class DoapTra750
    {
    #region chiamate XML/config 

        /// <summary>
        /// Loads the messages only once, so a later call with another directory keeps the
        /// configuration from the first call.
        /// </summary>
        private void _PrepareMessaggiXML(string strDir)
        {
            if (_objConf == null)
            {
                _objConf = new Configuration();
                _objConf.LoadMsgFromXml(Path.Combine(strDir, "MESSAGGI.XML"));
            }
        }

        private void _PrepareDBConfig(string strDir)
        {
            // Same load-once rule as the messages, applied to the database configuration.
            if (_objDbConfig == null) _objDbConfig = Configuration.InitializeDbConfig(strDir);
        }

        /// <summary>
        /// Checks the first file named strNomeFile in the given folder. It sets intErrore to 2 if
        /// the name has an extension and to 1 if the length is wrong. Otherwise intErrore is left
        /// untouched, including when no file is found. A length is accepted when it is a multiple
        /// of lngLenRec, or one byte more when that byte is 0x1A. A zero lngLenRec makes the long
        /// modulo throw DivideByZeroException.
        /// </summary>
        private void _CheckFile(string strDCon, string strPCon, string strNomeFile, long lngLenRec, ref int intErrore)
        {
            string strDir;  //'comprende drive + percorso
            string strNome;  //'comprende nome file + ext
            string[] strList;
            FileInfo fI;
            long lngLenFile;
            long lngResto;
            byte[] aByte = new byte[1];   //'Define size of buffer array.
            char chrChar;

            // For example, "C" and "DATI" give "C:DATI\". No separator is added after the colon.
            strDir = strDCon + ":" + strPCon + "\\";
            strNome = strNomeFile + ".*";
            // Directory.GetFiles returns an empty array, not null, when nothing matches. Only the
            // first entry returned is examined.
            strList = Directory.GetFiles(strDir, strNome);

            if (strList != null && strList.Length > 0)  //'trovato file
            {
                // The pattern "name.*" can also match a bare "name". Only such a file, with no dot
                // in its name, goes on to the length check.
                if (Path.GetFileName(strList[0]).Contains('.'))  //'estensione diversa da quella cercata
                {
                    intErrore = 2;
                    return;
                }
                fI = new FileInfo(strList[0]);
                lngLenFile = fI.Length;
                // Worked example with lngLenRec 100: 300 bytes leaves remainder 0 and passes, 301
                // leaves 1 and the last byte is read, and 305 leaves 5 and fails at once.
                lngResto = lngLenFile % lngLenRec;  //'verifico divisiblità per lunghezza rec
                if (lngResto > 0)  //'non divisibile per lunghezza rec
                {
                    if (lngResto == 1)  //'Potrebbe esserci l'EOF
                    {
                        using (BinaryReader objFileStreamIn = new BinaryReader(File.Open(strList[0], FileMode.Open)))
                        {
                            long lngEOF = fI.Length - 1;
                            objFileStreamIn.BaseStream.Seek(lngEOF, SeekOrigin.Begin);
                            objFileStreamIn.Read(aByte, 0, 1);
                            // Convert.ToChar(byte) keeps the byte value, so this compares the raw
                            // last byte with 0x1A (Ctrl-Z).
                            chrChar = Convert.ToChar(aByte[0]);

                            if (chrChar != 0x1A)  //'NO EOF
                            {
                                intErrore = 1;  //'Error code passato da casacall
                                // Message 95147 has its %1 placeholder replaced by the file name.
                                MessageBox.Show(_objConf.GetStringa("95147").Replace("%1", strNomeFile));
                            }
                        }
                    }
                    else  //'Non divisibile e resto diverso da 1
                    {
                        intErrore = 1;
                        MessageBox.Show(_objConf.GetStringa("95147").Replace("%1", strNomeFile));
                    }
                }
            }
        }
        #endregion


        /// <summary>
        /// Each test runs only while the earlier ones passed. It returns false if FLAGCONV.TXT
        /// exists under the archive drive and tab path, if _GetTabParamOK fails, if a non-external
        /// analytic archive file is missing, or if the _750_001 table of dsAnagrafica750Prec is
        /// empty.
        /// </summary>
        private bool _CheckConversione(string strTableName)
        {
            bool bOK = true;
            //'*******************Verifica se in corso conversione
            if (bOK)
            {
                if (System.IO.File.Exists((string)(_objProgram.ArchiveDrive + CommonLibrary.Path.Tab + "\\FLAGCONV.TXT"))) bOK = false;
            }
            //'*******************Verifica se il database è stato aggiornato
            if (bOK) bOK = _GetTabParamOK();

            // GetProg is called even when bOK is already false. Its result is dynamic, so
            // External, Drive, CompletePath and FileName are resolved only at run time.
            dynamic oDisegnoAna = SHRGestioneUtenti.GetProg(SHRGestioneUtenti.Procedure.Analitico, SHRGestioneUtenti.ProcedureAnno.AnnoAna, "");
            //'*******************Verifica file Anagrafica
            if (bOK)
            {
                if (!oDisegnoAna.External)
                {
                    string strFileAna = oDisegnoAna.Drive + oDisegnoAna.CompletePath + "\\" + oDisegnoAna.FileName;
                    if (!System.IO.File.Exists(strFileAna)) bOK = false;        
                }
            }
            if (bOK)
            {
                dsAnagrafica750Prec dsPrec = new dsAnagrafica750Prec();
                if (RALNELIA.Framework.CS.Base.Serv_Utility_v3.Utils.ArchivioVuoto(dsPrec._750_001.TableName, dsPrec._750_001.NomeDatabase, "TAB", true)) bOK = false;
            }
            return bOK;
        }
        /// <summary>
        /// Replaces _dsElencoDich with the listed _750_001 columns plus PronSta from _750_088. Rows
        /// are restricted to archive _strNumArc750 and sorted by TipoDich, then PrgTipoDichRed.
        /// </summary>
        private void _RetElencoDich()  //'usata sulla rientrata nella cerca
        {
            dsAnagrafica750 ds = new dsAnagrafica750();
            ComandiDB objDball = new ComandiDB();
            // This empty dataset is overwritten by the query result at the end of the method.
            _dsElencoDich = new DataSetBase();

            //'costruisco sql codice
            SQLHelper.SelectColumns objSelCol = new SQLHelper.SelectColumns();
            objSelCol.AddColumnPrinc(ds._750_001.KeyDicColumn.ColumnName);
            objSelCol.AddColumnPrinc(ds._750_001.KeyCodFisColumn.ColumnName);
            objSelCol.AddColumnPrinc(ds._750_001.ReddIrapColumn.ColumnName);
            objSelCol.AddColumnPrinc(ds._750_001.TipoDichColumn.ColumnName);
            objSelCol.AddColumnPrinc(ds._750_001.TipoDich_IRAPColumn.ColumnName);
            objSelCol.AddColumnPrinc(ds._750_001.TipoDichCNMColumn.ColumnName);
            objSelCol.AddColumnPrinc(ds._750_001.TipoDichSemp770Column.ColumnName);
            objSelCol.AddColumnPrinc(ds._750_001.CorrIntParz770Column.ColumnName);
            objSelCol.AddColumnPrinc(ds._750_001.IniPerColumn.ColumnName);
            objSelCol.AddColumnPrinc(ds._750_001.FinPerColumn.ColumnName);
            objSelCol.AddColumnPrinc(ds._750_001.SimulazioneColumn.ColumnName);
            objSelCol.AddColumnPrinc(ds._750_001.PrgTipoDichCNMColumn.ColumnName);
            objSelCol.AddColumnPrinc(ds._750_001.PrgTipoDichIrapColumn.ColumnName);
            objSelCol.AddColumnPrinc(ds._750_001.PrgTipoDichRedColumn.ColumnName);
            objSelCol.AddColumn(ds._750_088.TableName, ds._750_088.PronStaColumn.ColumnName);

            SQLHelper objSel = new SQLHelper(0, ds._750_001.TableName, objSelCol);
            // _750_088 rows pair with a return through ChiavePadre equal to KeyDic.
            int iJoin = objSel.NewJoinStatement(ds._750_088.TableName, ds._750_001.KeyDicColumn.ColumnName, ds._750_088.ChiavePadreColumn.ColumnName);
            // The archive number must also match in the join, so rows with the same key from
            // another archive do not pair.
            objSel.AddJoinOtherCondition(iJoin, ds._750_001.Sys_NumArcColumn.ColumnName, ds._750_088.Sys_NumArcColumn.ColumnName);
            objSel.AddConfCampoValore("", ds._750_001.TableName, ds._750_001.Sys_NumArcColumn.ColumnName, SQLHelper.TipoConfronto.UGUALE, _strNumArc750);
            objSel.AddOrderByPrinc(ds._750_001.TipoDichColumn.ColumnName);
            objSel.AddOrderByPrinc(ds._750_001.PrgTipoDichRedColumn.ColumnName);

            _dsElencoDich = objDball.EseguiAggregazione(ds._750_001.NomeDatabase, objSel.CreateSQL());
        }

        /// <summary>
        /// Accepts only a 17-character value, whose first 16 characters are trimmed. A leading
        /// digit means the trimmed value must be 11 long; otherwise it must be 16. For example,
        /// eleven digits plus six spaces gives true. A wrong total or inner length sets intNumMsg
        /// to 3. Sixteen blanks give false with intNumMsg still 0.
        /// </summary>
        private bool _CheckCF_PI(string strCodFis, out int intNumMsg)
        {
            string sTemp = "";
            intNumMsg = 0;
            bool functionReturnValue = false;

            // tolgo l'eventuale final separator
            if (strCodFis.Length == 17) sTemp = strCodFis.Left(16).Trim();
            else
            {
                intNumMsg = 3;
                return false;
            }

            if (sTemp.Length > 0)
            {
                if (Int16.TryParse(sTemp.Left(1), out var bTest))
                {
                    // controllo Partita Iva
                    if (sTemp.Length == 11) return true;
                    else
                    {
                        intNumMsg = 3;
                    }
                }
                else
                {
                    // controllo Codice Fiscale
                    if (sTemp.Length == 16) return true;
                    else
                    {
                        intNumMsg = 3;
                    }
                }
            }

            return functionReturnValue;
        }

        private void _GetDsAnagrafica(string strKeyDic, string strNumArc)
        {

            // dsAnagrafica750 works as a cache. A return already loaded for the same key and
            // archive is reused; otherwise bridator hierarchy is read and merged in, so the cache keeps
            // growing.
            if (dsAnagrafica750 != null) 
            {
                if (dsAnagrafica750._750_001.FindByKey(strKeyDic, strNumArc) != null)
                {
                    _SetCurrRecordsAna(dsAnagrafica750, strKeyDic, strNumArc);
                    return;
                }
            }   
            else dsAnagrafica750 = new dsAnagrafica750();

           
            // Reads into a fresh dataset so the query does not run against the cache; the result
            // is then merged into the cache.
            dsAnagrafica750 ds = new dsAnagrafica750();
            Conditions conditions = new Conditions();
            conditions.AddNewCondition("", ds._750_001.TableName, ds._750_001.KeyDicColumn.ColumnName, "=", strKeyDic);
            conditions.AddNewCondition("AND", ds._750_001.TableName, ds._750_001.Sys_NumArcColumn.ColumnName, "=", strNumArc);

            ds = (dsAnagrafica750)AcdaGenerico.FindByGerarchico(ds, ds._750_001.TableName, conditions);

            dsAnagrafica750 = (dsAnagrafica750)Bridator.Framework.Base.Serv_Utility.GestioneDataSet.EseguiMerge(dsAnagrafica750, ds);

            // Reached only after a load. The cache-hit path makes the same call itself and returns
            // early.
            _SetCurrRecordsAna(dsAnagrafica750, strKeyDic, strNumArc);
        }

        /// <summary>
        /// Loads the whole T130Regioni table into _dsT130Regioni for later in-memory lookups by the
        /// region methods.
        /// </summary>
        private void _LoadTabRegioni()
        {
            string strSql = "SELECT * FROM " + _strPrepareTable("ITBD2004TAB", "T130Regioni");
            ComandiDB objDball = new ComandiDB();
            // With a single database every lookup table lives in NomeDbUnico; otherwise it lives
            // in bridator own ITBD2004TAB database.
            string strDb = (_objDbConfig.DbUnico) ? _objDbConfig.NomeDbUnico : "ITBD2004TAB";
            _dsT130Regioni = objDball.EseguiAggregazione(strDb, strSql);
        }

        /// <summary>
        /// Selects rows whose T130_NumeroRegione equals strCodReg, e.g. "05" gives the filter
        /// T130_NumeroRegione = '05'. It returns the first match's description, or "" when the
        /// table is empty or nothing matches.
        /// </summary>
        private string _RetDatiRegione(string strCodReg)
        {

            if (_dsT130Regioni == null || _dsT130Regioni.Tables.Count <= 0 || _dsT130Regioni.Tables[0].Rows.Count <= 0) return "";
            string sT130_descriz = "";
            string sFiltro = string.Format("T130_NumeroRegione = '{0}'", strCodReg);
            DataRow[] foundRows = _dsT130Regioni.Tables[0].Select(sFiltro);

            if (foundRows.Length > 0) sT130_descriz = foundRows[0]["T130_Descrizione"].ToString();

            return sT130_descriz;
        }

        /// <summary>
        /// Same load as the regions, but for T181Province into _dsT181Province.
        /// </summary>
        private void _LoadTabProvince()
        {
            string strSql = "SELECT * FROM " + _strPrepareTable("ITBD2004TAB", "T181Province");
            ComandiDB objDball = new ComandiDB();
            string strDb = (_objDbConfig.DbUnico) ? _objDbConfig.NomeDbUnico : "ITBD2004TAB";
            _dsT181Province = objDball.EseguiAggregazione(strDb, strSql);
        }

        /// <summary>
        /// Same in-memory filter as the region lookup, matching PK_CodiceProvincia and returning
        /// T181_Descrizione.
        /// </summary>
        private string _RetDatiProvincia(string strProv)
        {

            if (_dsT181Province == null || _dsT181Province.Tables.Count <= 0 || _dsT181Province.Tables[0].Rows.Count <= 0) return "";

            string sT130_descriz = "";
            string sFiltro = string.Format("PK_CodiceProvincia = '{0}'", strProv);

            DataRow[] foundRows = _dsT181Province.Tables[0].Select(sFiltro);

            if (foundRows.Length > 0) sT130_descriz = foundRows[0]["T181_Descrizione"].ToString()?? "";

            return sT130_descriz;
        }

        /// <summary>
        /// Uses the same filter and result as _RetDatiRegione.
        /// </summary>
        private string _RetDesRegione(string strCodReg)
        {

            if (_dsT130Regioni == null || _dsT130Regioni.Tables.Count <= 0 || _dsT130Regioni.Tables[0].Rows.Count <= 0) return "";

            string sT130_descriz = "";
            string sFiltro = string.Format("T130_NumeroRegione = '{0}'", strCodReg);

            DataRow[] foundRows = _dsT130Regioni.Tables[0].Select(sFiltro);

            if (foundRows.Length > 0) sT130_descriz = foundRows[0]["T130_Descrizione"].ToString()?? "";

            return sT130_descriz;
        }

        /// <summary>
        /// Prefixes the database only for separate databases on SQL Server. For example,
        /// ("ITBD2004TAB", "T130Regioni") gives "[ITBD2004TAB]..T130Regioni". Every other
        /// combination returns the bare table name.
        /// </summary>
        internal string _strPrepareTable(string strDatabase, string strTable)
        {
            string functionReturnValue = "";
            if (!_objDbConfig.DbUnico && _objDbConfig.TipoSql == DbConfig.enSupportedSql.SQLServer)
            {
                //No Dbunico & Database => SQLSERVER la tabella è '[DATABASE]..NOMETABELLA'
                functionReturnValue = @"[" + strDatabase + "]" + @"..";
            }
            else if ((_objDbConfig.DbUnico && _objDbConfig.TipoSql == DbConfig.enSupportedSql.Access) || (_objDbConfig.DbUnico && _objDbConfig.TipoSql == DbConfig.enSupportedSql.Postgre))
            {
                functionReturnValue = "";
            }
            return functionReturnValue + strTable;
        }

        /// <summary>
        /// Returns the _750_070 row whose ChiavePadre is "070". When there is none, it builds a new
        /// row with that key, which the typed New…Row method does not add to the table. AreaUpd is
        /// reset to false in both cases.
        /// </summary>
        private ds750_070._750_070Row _RdTab070()
        {
            ds750_070._750_070Row rd;
            ds750_070 ds = new ds750_070();
            Conditions conds = new Conditions();

            conds.AddNewCondition("", ds._750_070.TableName, ds._750_070.ChiavePadreColumn.ColumnName, "=", "070");
            ds = (ds750_070)AcdaGenerico.FindBySingola(ds, ds._750_070.TableName, conds);
            if (ds._750_070.Count == 0)
            {
                rd = ds._750_070.New_750_070Row();
                rd.ChiavePadre = "070";
                rd.AreaUpd = false;
            }
            else
            {
                rd = ds._750_070[0];
                rd.AreaUpd = false;
            }

            return rd;
        }
  #region Utili x casting
        /// <summary>
        /// Each wrapper casts the object returned by _OkCampo. The numeric casts are unboxing
        /// casts, so they throw InvalidCastException unless _OkCampo returns a boxed value of
        /// exactly that type.
        /// </summary>
        private string OkCampoString(DataRow drRD, DataColumn dcRD)
        {
            return (string) _OkCampo(TypeCode.String, drRD, dcRD);
        }
        private Int16 OkCampoShort(DataRow drRD, DataColumn dcRD)
        {
            return (Int16) _OkCampo(TypeCode.Int16, drRD, dcRD);
        }
        private int OkCampoInt(DataRow drRD, DataColumn dcRD)
        {
            return (int) _OkCampo(TypeCode.Int32, drRD, dcRD);
        }

        private long OkCampoLong(DataRow drRD, DataColumn dcRD)
        {
            return (long) _OkCampo(TypeCode.Int64, drRD, dcRD);
        }
        #endregion

    }
}
