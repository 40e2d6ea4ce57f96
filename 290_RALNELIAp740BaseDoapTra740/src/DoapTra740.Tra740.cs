/*
 * Reads a fixed-length ASCII file of EC section records, matches each record to a 740 return in
 * the archive by its tax code, and runs the section for that return. Tra740 parses the arguments,
 * sets the paths and the user access, checks the file length with _CheckFile, then drives
 * _TrasQuadri and writes back the returns and every data set held in _objDsContanier. For each
 * record, _RecuperoDichiarazione and _CercaByKeyCodFis set _drAnagragrafica740 and
 * _drQuadriCompilati740. This must happen before _PrepareCondition, the checklist stamps or _QuaEC
 * run, because those read the two rows. Every outcome is written to the log through _Message, and
 * returns locked during the run are unlocked in a finally block.
 */
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using Bridator.Framework.Base.Acda_Accesso;
using Bridator.Framework.Base.Pres_Utenti;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Serv_Utility;
using Bridator.p740.Base.Serv_Persistenza;
using RALNELIA.p740.Base.Serv_PerSysTracont;
using System;
using System.Data;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace RALNELIA.p740.Base.Doap_Tra740
{
    /// <summary>
    /// Transfer of the accounting data into the 740 returns: the entry point Tra740 that the
    /// command-line program runs, and what _QuaEC reads (the current return, its compiled-sections
    /// row, the container of the data sets read, the event handler and the checklist stamps).
    /// It follows the 750 transfer; the 740 files hold the EC section alone, so the file
    /// 740-EC (data set dsTmpTraPF, table X810EC) is the one transferred.
    /// </summary>
    public partial class DoapTra740
    {
        /// <summary>
        /// Inserimento means no usable return was found for the tax code; such records get message
        /// 5 and are skipped, while Variazione goes on to the section.
        /// </summary>
        private enum Modalita
        {
            Inserimento,    // = 0;
            Variazione      // = 1;
        }

        /// <summary>
        /// Decides what happens to an exception during the transfer: with CTB_Terzi it is shown in
        /// a message box, with CTB_Quatelor it is rethrown to the caller.
        /// </summary>
        private enum Provenienza
        {
            CTB_Quatelor, // = 0;
            CTB_Terzi     // = 1;
        }

        private TrasferimentiEventHandler _objTrasferimentiEventHandler;
        private object _objProgram;
        private DbConfig _objDbConfig;
        private Configuration _objConf = null;
        /// <summary>
        /// Holds the records read from the file; the table is cleared after every record has been
        /// processed.
        /// </summary>
        private dsTmpTraPF _dsTmpTraPF;
        /// <summary>
        /// Read from CODCAMPI.XML keyed by Tabella and NomeCampo, and passed to create_ColorId for
        /// every return processed.
        /// </summary>
        private DataSet _dsCodCampiPrincipale = null;
        private Provenienza _eProvenienza;

        /// <summary>
        /// Gathers, by merge, the returns found for all records of the run; it is written back
        /// once, after the loop.
        /// </summary>
        public dsAnagrafica740 dsAnagrafica740 = null;
        private dsAnagrafica740._740_001Row _drAnagragrafica740 = null;
        private dsAnagrafica740._740_088Row _drQuadriCompilati740 = null;

        /// <summary>
        /// Normalised to three digits (see _NormalizzaNumArc) before any lookup or lock uses it.
        /// </summary>
        private string _strNumArc740 = "";
        private string _strCurrDich740 = "";
        private string _strCurrCodFis = "";
        private string _strDrvPrg740 = "";
        private string _strDrvArc740 = "";
        /// <summary>
        /// After Tra740 splits the folder argument, _strDCon keeps only the drive letter and
        /// _strPCon the path from the first backslash.
        /// </summary>
        private string _strDCon = "";
        private string _strPCon = "";
        /// <summary>
        /// Period dates of the current record; when either is empty, both fall back to the first
        /// and last day of the previous year.
        /// </summary>
        private string _strIniEs = "";
        private string _strFinEs = "";
        private string _strSimulazione = "";
        private bool _bolFlagConversione = false;
        private bool _bolFlagConvDaFileTelem = false;
        /// <summary>
        /// _shrTipoDichiarazione (1..5) selects the letter in the log's T column; _shrmTipoDich is
        /// a type a section may set, reset to 0 around every record.
        /// </summary>
        private short _shrTipoDichiarazione = 0;
        private short _shrmTipoDich = 0;

        /// <summary>
        /// One container serves the whole run; its DichCorr is switched per record so each data set
        /// is read again for every return.
        /// </summary>
        private DSContainer _objDsContanier = new DSContainer();

        public DoapTra740()
        {
        }

        /// <summary>
        /// Arguments as the 750 transfer takes them (index 0 is the program path): 1 program
        /// drive, 2 archive drive, 3 folder of the accounting files (spaces as '~'), 4 archive
        /// number, 5 and 6 dates of the caller, 7 "1" to print the log, 8 companion flag, 9 user
        /// number (optional), 10 caller (optional). "-ONLINE" may stand anywhere.
        /// </summary>
        public bool Tra740(string[] aCommandLine)
        {
            // "-ONLINE" is removed before the positional checks, so the indices below count as if
            // it were absent.
            bool ONLINE = false;
            if (aCommandLine.Contains("-ONLINE"))
            {
                ONLINE = true;
                int index = Array.IndexOf(aCommandLine, "-ONLINE");
                aCommandLine = aCommandLine.Where((e, i) => i != index).ToArray();
            }

            // Indices 0..8 are required; 9 (user number) and 10 (caller) are read only when
            // present.
            if (aCommandLine.Length < 9)
            {
                MessageBox.Show("Non sono stati indicati tutti i parametri di lancio");
                return false;
            }

            // Only the first character of each drive argument is kept, so "D:\PRG" gives "D:".
            _strDrvPrg740 = aCommandLine[1].Left(1) + ":";
            _strDrvArc740 = aCommandLine[2].Left(1) + ":";
            _strDCon = aCommandLine[3].Replace('~', ' ');
            _strNumArc740 = aCommandLine[4];
            string strStampa = aCommandLine[7];

            short NumUt = 0;
            if (aCommandLine.Length >= 10)
                NumUt = Calcoli.ValShort(aCommandLine[9]);
            // A missing caller counts as 0, which leaves the returns locked unless a user number
            // or -ONLINE changes it.
            short lndFrom = 0;
            if (aCommandLine.Length >= 11)
                lndFrom = Calcoli.ValShort(aCommandLine[10]);

            // Same provenance rules as the 750 transfer: the returns are locked while written
            // only when launched by the program itself.
            bool bLock = true;
            // Worked cases: caller 2 or -ONLINE gives no lock and CTB_Quatelor; caller 1 with a
            // user gives no lock and CTB_Quatelor; caller 0 with user 5 keeps the lock but still
            // gives CTB_Quatelor.
            _eProvenienza = Provenienza.CTB_Terzi;
            if (lndFrom == 2 || ONLINE)
            {
                bLock = false;
                _eProvenienza = Provenienza.CTB_Quatelor;
            }
            else if (lndFrom == 1 && NumUt != 0)
                bLock = false;
            if (NumUt != 0)
                _eProvenienza = Provenienza.CTB_Quatelor;

            // "D:\CONT\DATI" gives Pos 2, _strPCon "\CONT\DATI" and _strDCon "D"; a folder with no
            // backslash after its first character gives the root "\".
            int Pos = _strDCon.IndexOf("\\");
            if (Pos > 0)
                _strPCon = _strDCon.Substring(Pos, _strDCon.Length - Pos);
            else
                _strPCon = @"\";
            _strDCon = _strDCon.Left(1);

            // An empty root path ends the transfer with no message and no log.
            string strRootPath = SHRGestioneUtenti.GetPathRootSetup(_strDrvArc740);
            if (string.IsNullOrEmpty(strRootPath))
                return false;
            // These paths have no drive; each use below puts _strDrvPrg740 or _strDrvArc740 in
            // front of them.
            CommonLibrary.Path.Prg = @"\" + strRootPath + @"\" + CommonLibrary.Ambient.Anno_Corr + @"\740-" + CommonLibrary.Ambient.Anno_Corr;
            CommonLibrary.Path.Tab = Path.Combine(CommonLibrary.Path.Prg, "ARCHIVI");
            CommonLibrary.Path.Log = Path.Combine(CommonLibrary.Path.Tab, "LOG");
            CommonLibrary.Path.Elab = Path.Combine(CommonLibrary.Path.Tab, "ELAB");
            CommonLibrary.Path.Tmp = Path.Combine(CommonLibrary.Path.Tab, "TMP");
            CommonLibrary.Path.Cfg = Path.Combine(CommonLibrary.Path.Tab, "CFG");
            CommonLibrary.Path.Arc = Path.Combine(CommonLibrary.Path.Tab, "xxx");
            Utils.CreatePath(_strDrvArc740, _strNumArc740);

            // Messages must be loaded here, before any GetStringa call on _objConf, which stays
            // null until this runs.
            _PrepareMessaggiXML(_strDrvPrg740 + CommonLibrary.Path.Prg);
            _PrepareDBConfig(Path.Combine(_strDrvPrg740 + Path.DirectorySeparatorChar, strRootPath));

            bool result;
            // Both years are set on SHRGestioneUtenti before either access call below uses it.
            SHRGestioneUtenti.ANNO_PREC = CommonLibrary.Ambient.Anno_Prec;
            SHRGestioneUtenti.ANNO_CORR = CommonLibrary.Ambient.Anno_Corr;
            // A user number gives access by number; otherwise a temporary user is opened and the
            // user list prepared, and a failure in either ends the transfer.
            if (NumUt != 0)
                result = SHRGestioneUtenti.Accesso_NumUtente(_strDrvArc740, NumUt, SHRGestioneUtenti.Procedure.ADRATE, SHRGestioneUtenti.ProcedureAnno.inAnnoCorrente);
            else
            {
                result = SHRGestioneUtenti.Accesso_UtenteTemp(_strDrvArc740, strRootPath, SHRGestioneUtenti.Procedure.ADRATE, SHRGestioneUtenti.ProcedureAnno.inAnnoCorrente);
                if (!Configuration.PrepareUtenti(SHRGestioneUtenti.UtentiInterface, SHRGestioneUtenti.Procedure.ADRATE, SHRGestioneUtenti.ProcedureAnno.inAnnoCorrente))
                    return false;
            }
            if (!result)
                return false;
            _objProgram = SHRGestioneUtenti.GetProg(SHRGestioneUtenti.Procedure.ADRATE, SHRGestioneUtenti.ProcedureAnno.inAnnoCorrente, "");

            string[] strArray = { "Tabella", "NomeCampo" };
            _dsCodCampiPrincipale = Utils.ReaddsCodCampi(Path.Combine(_strDrvPrg740 + CommonLibrary.Path.Prg, "CODCAMPI.XML"), strArray);

            // Message 95149 names the missing ARCHIVI folder and its full path.
            if (!Utils.QppDirExist(_strDrvArc740 + CommonLibrary.Path.Tab))
            {
                MessageBox.Show(_objConf.GetStringa("95149").Replace("%1", "ARCHIVI").Replace("%2", _strDrvArc740 + CommonLibrary.Path.Tab));
                return false;
            }

            string strFileLog = Utils.CreateFullNameFile(FileTypeForCreate.Scarico, "IMPOR", ".TXT");
            int iError = 0;
            // With user number 0, nothing is transferred and no log is written; iError is still 0,
            // so the method returns true.
            if (SHRGestioneUtenti.User.Number != 0)
            {
                _strNumArc740 = _NormalizzaNumArc(_strNumArc740);
                _dsTmpTraPF = new dsTmpTraPF();
                // Each record is expected to take two bytes beyond the table's record length; only
                // the 740-EC file is checked.
                _CheckFile(_strDCon, _strPCon, "740-EC", _dsTmpTraPF.X810EC.RetLenTab + 2, ref iError);

                using (var finalLog = new StreamWriter(strFileLog, false, Encoding.Default))
                {
                    // The header is always written; error 2 adds message 8, while error 1 leaves
                    // only the header, since _CheckFile has already shown a message box.
                    _Message(finalLog, "", 0, "", "");
                    if (iError == 2)
                        _Message(finalLog, "", 8, "  ", new string(' ', 17));

                    if (iError == 0)
                    {
                        // The event handler exists only when the file passed the check, and
                        // _TrasQuadri relies on it.
                        _objTrasferimentiEventHandler = new TrasferimentiEventHandler();
                        // For example, "D" + ":" + "\CONT\DATI" + "\" gives "D:\CONT\DATI\", the
                        // folder the file is read from.
                        string strDrvDatiPatch = _strDCon + ":" + _strPCon + "\\";
                        try
                        {
                            _TrasQuadri(finalLog, strDrvDatiPatch, "740-EC", _dsTmpTraPF.X810EC.TableName, bLock);

                            // The returns read (their compiled-sections rows were stamped) are
                            // written first, then every data set the sections filled.
                            if (dsAnagrafica740 != null)
                                dsAnagrafica740 = GestioneDataSet.EseguiMerge(dsAnagrafica740, AcdaBase.ScriviDati(dsAnagrafica740) as dsAnagrafica740) as dsAnagrafica740;
                            // Written after the returns; null entries of the container are
                            // skipped.
                            foreach (DataSetBase dsItem in _objDsContanier.colContainer.Values)
                            {
                                if (dsItem != null)
                                    AcdaBase.ScriviDati(dsItem);
                            }
                        }
                        catch (Exception exc)
                        {
                            // The finally block still runs whether the exception is shown or
                            // rethrown.
                            if (_eProvenienza == Provenienza.CTB_Terzi)
                                MessageBox.Show(exc.Message);
                            else
                                throw;
                        }
                        finally
                        {
                            // Every return locked in this run is released, even after an
                            // exception.
                            foreach (var item in _objDsContanier.lstLockedDich)
                                SHRGestioneUtenti.UnLockRecord(item, 1, true, "ARC", _strNumArc740, SHRGestioneUtenti.Procedure.ADRATE, SHRGestioneUtenti.ProcedureAnno.inAnnoCorrente);
                        }
                    }
                }
            }

            // The log is printed only when argument 7 is exactly "1".
            if (strStampa == "1")
                Utils.PrintFile(strFileLog, true, _strDrvPrg740);

            // The result reflects only the file check; records skipped for lock, tax code or type
            // errors still give true.
            return iError == 0;
        }

        /// <summary>
        /// "7" becomes "007"; text that is not a number up to 999 becomes "001".
        /// </summary>
        private static string _NormalizzaNumArc(string strNumArc)
        {
            // "7" gives "007" and "12" gives "012", while "1000" or "abc" give "001".
            if (int.TryParse(strNumArc, out int Num) && Num <= 999)
                return Num.ToString().PadLeft(3, '0');
            return "001";
        }

        private void _PrepareMessaggiXML(string strDir)
        {
            // Loaded once per instance; later calls keep the first messages.
            if (_objConf == null)
            {
                _objConf = new Configuration();
                _objConf.LoadMsgFromXml(Path.Combine(strDir, "MESSAGGI.XML"));
            }
        }

        private void _PrepareDBConfig(string strDir)
        {
            // Initialised only on the first call.
            if (_objDbConfig == null) _objDbConfig = Configuration.InitializeDbConfig(strDir);
        }

        /// <summary>
        /// The file must be a whole number of records of lngLenRec bytes (one extra Ctrl-Z byte
        /// allowed); a wrong length sets intErrore 1, a file found only with an extension sets 2.
        /// A missing file leaves intErrore as it is.
        /// </summary>
        private void _CheckFile(string strDCon, string strPCon, string strNomeFile, long lngLenRec, ref int intErrore)
        {
            string strDir = strDCon + ":" + strPCon + "\\";
            // Only the first file matching "740-EC.*" is examined.
            string[] strList = Directory.GetFiles(strDir, strNomeFile + ".*");
            // When no file is found, intErrore is left untouched and the caller goes on to the
            // transfer.
            if (strList.Length == 0)
                return;
            // A name with any dot is reported as a file with an extension (message 8 in the log).
            if (Path.GetFileName(strList[0]).Contains('.'))
            {
                intErrore = 2;
                return;
            }
            long lngLenFile = new FileInfo(strList[0]).Length;
            // With 100-byte records, a 300-byte file passes, 301 passes only if its last byte is
            // 0x1A, and 302 fails.
            long lngResto = lngLenFile % lngLenRec;
            if (lngResto == 0)
                return;
            if (lngResto == 1)
            {
                using (BinaryReader objFileStreamIn = new BinaryReader(File.Open(strList[0], FileMode.Open, FileAccess.Read)))
                {
                    objFileStreamIn.BaseStream.Seek(lngLenFile - 1, SeekOrigin.Begin);
                    if (objFileStreamIn.ReadByte() == 0x1A)
                        return;
                }
            }
            // Message 95147 has %1 replaced by the file name.
            intErrore = 1;
            MessageBox.Show(_objConf.GetStringa("95147").Replace("%1", strNomeFile));
        }

        /// <summary>
        /// Reads the file into its table of dsTmpTraPF and, for each record whose return is
        /// found in the archive, runs the section (only EC here) under the event handler.
        /// </summary>
        private void _TrasQuadri(StreamWriter swFileLog, string strDirFile, string strNameFile, string strTableName, bool bolLockUpdate)
        {
            // Fills the table named by strTableName with the file's records, which the loop then
            // casts to X810ECRow.
            Tracont.FileAsciiToDs(_dsTmpTraPF, strDirFile + strNameFile, strTableName);
            foreach (DataRow dr in _dsTmpTraPF.Tables[strTableName].Rows)
            {
                // The padded "EC " is trimmed again by _Message, which logs it as "Ex quadro EC".
                string strQuadro = "EC ";
                dsTmpTraPF.X810ECRow drX810EC = (dsTmpTraPF.X810ECRow)dr;
                // The tax code loses leading blanks, is padded to 16, and gets the one-character
                // sub-entry appended, giving the 17 characters _CheckCF_PI requires.
                string strCodFis = drX810EC.X810_CodFis.TrimStart(null).PadRight(16) + drX810EC.X810_SubIns.PadRight(1);
                _strIniEs = Tracont.DateTimeToString(drX810EC.X810_ImpDal);
                _strFinEs = Tracont.DateTimeToString(drX810EC.X810_ImpAl);
                // Shown in the log's S column as "X" or a blank.
                _strSimulazione = drX810EC.X810_Simulazione ? "X" : " ";
                short shrTipoDichFile = Calcoli.ValShort(drX810EC.X810_TipoDich);
                if (String.IsNullOrEmpty(_strIniEs) || String.IsNullOrEmpty(_strFinEs))
                {
                    _strIniEs = "0101" + CommonLibrary.Ambient.Anno_Prec;
                    _strFinEs = "3112" + CommonLibrary.Ambient.Anno_Prec;
                }
                _strCurrCodFis = strCodFis;

                // A false result skips the record before any lock; every case except a blank tax
                // code has already logged a line.
                if (!_RecuperoDichiarazione(swFileLog, strCodFis, strQuadro, shrTipoDichFile, out Modalita dleMod))
                    continue;
                if (dleMod == Modalita.Inserimento)
                {
                    _Message(swFileLog, "", 5, strQuadro, strCodFis);
                    continue;
                }

                // The return key becomes DichCorr, so DSContainer.Load reads data sets again for
                // this return instead of reusing another return's rows.
                _strCurrDich740 = _drAnagragrafica740.KeyDic;
                _objDsContanier.DichCorr = _strCurrDich740;
                // Fallback order: the archive's type, then the file's, then 1; for example archive
                // 0 and file 3 give 3.
                _shrTipoDichiarazione = _drAnagragrafica740.TipoDich;
                if (_shrTipoDichiarazione == 0)
                    _shrTipoDichiarazione = shrTipoDichFile;
                if (_shrTipoDichiarazione == 0)
                    _shrTipoDichiarazione = 1;
                _shrmTipoDich = 0;
                // ChkLst_ConvYes "X" marks a converted return; with ProvConv 1 it also counts as
                // converted from a telematic file.
                _bolFlagConversione = _drQuadriCompilati740.ChkLst_ConvYes == "X";
                _bolFlagConvDaFileTelem = _drQuadriCompilati740.ChkLst_ConvYes == "X" && _drQuadriCompilati740.ProvConv == 1;

                // A return already transmitted is not written.
                if (_drQuadriCompilati740.PronSta == "X")
                {
                    // Checked before locking, so a transmitted return is never locked.
                    _Message(swFileLog, _strCurrDich740, 4, strQuadro, strCodFis);
                    continue;
                }
                // A return is locked at most once per run; a later record for the same return
                // reuses the lock. A failed lock logs message 2 and skips the record.
                if (bolLockUpdate && !_objDsContanier.lstLockedDich.Contains(_strCurrDich740))
                {
                    if (!SHRGestioneUtenti.LockRecord(_strCurrDich740, 1, true, "ARC", false, _strNumArc740, SHRGestioneUtenti.Procedure.ADRATE, SHRGestioneUtenti.ProcedureAnno.inAnnoCorrente))
                    {
                        _Message(swFileLog, _strCurrDich740, 2, strQuadro, strCodFis);
                        continue;
                    }
                    _objDsContanier.lstLockedDich.Add(_strCurrDich740);
                }

                // ColorId is built per return, loaded before the section, saved after it and then
                // cleared, so the next record starts fresh.
                _objTrasferimentiEventHandler.create_ColorId("CTB", SHRGestioneUtenti.Procedure.ADRATE, SHRGestioneUtenti.ProcedureAnno.inAnnoCorrente, _strNumArc740, _strCurrDich740, _dsCodCampiPrincipale, null);
                _objTrasferimentiEventHandler.ColorId.ClrLoadXML(true);
                _QuaEC(dr);
                _objTrasferimentiEventHandler.ColorId.ClrSaveXml();
                _objTrasferimentiEventHandler.ColorId = null;

                // The return type set by a section is kept on the return.
                if (_shrmTipoDich != 0)
                    _drAnagragrafica740.TipoDich = _shrmTipoDich;
                // Reset so a type from this return cannot carry over to the next one.
                _shrmTipoDich = 0;
                _Message(swFileLog, _strCurrDich740, 1, strQuadro, strCodFis);
            }
            _dsTmpTraPF.Tables[strTableName].Clear();
        }

        /// <summary>
        /// False (with its log line) for a blank or malformed tax code or a return type outside
        /// 0..5; otherwise true, with Variazione and the current return set when the archive holds
        /// a return for the tax code.
        /// </summary>
        private bool _RecuperoDichiarazione(StreamWriter swFileLog, string strCodFis, string strQua, int intTipoDich, out Modalita eModalita)
        {
            // Every false path leaves Inserimento.
            eModalita = Modalita.Inserimento;
            // A blank tax code is rejected without a log line.
            if (strCodFis.Trim() == "")
                return false;
            if (!_CheckCF_PI(strCodFis, out int nSeqError))
            {
                _Message(swFileLog, "", nSeqError, strQua, strCodFis);
                return false;
            }
            // Types 0..5 pass; anything else logs message 10.
            if (intTipoDich < 0 | intTipoDich > 5)
            {
                _Message(swFileLog, "", 10, strQua, strCodFis);
                return false;
            }
            // True is returned even when nothing is found, and Inserimento is then reported by the
            // caller.
            if (_CercaByKeyCodFis(strCodFis))
                eModalita = Modalita.Variazione;
            return true;
        }

        /// <summary>
        /// 17 characters with the sub-entry last: a leading digit means a VAT number of 11
        /// characters, anything else a tax code of 16. A wrong length gives message 3.
        /// </summary>
        private bool _CheckCF_PI(string strCodFis, out int intNumMsg)
        {
            // "12345678901" plus five blanks plus a sub-entry starts with a digit, needs 11 and
            // passes; "ABC" plus 13 blanks plus a sub-entry needs 16, has 3 and gets message 3.
            intNumMsg = 0;
            if (strCodFis.Length != 17)
            {
                intNumMsg = 3;
                return false;
            }
            string sTemp = strCodFis.Left(16).Trim();
            if (sTemp.Length == 0)
                return false;
            int intLen = char.IsDigit(sTemp[0]) ? 11 : 16;
            if (sTemp.Length == intLen)
                return true;
            intNumMsg = 3;
            return false;
        }

        /// <summary>
        /// Reads the returns of the archive with this tax code (with their compiled-sections
        /// rows) and makes current the first one not yet transmitted, else the last one.
        /// </summary>
        private bool _CercaByKeyCodFis(string strCodFis)
        {
            dsAnagrafica740 ds = new dsAnagrafica740();
            Conditions conditions = new Conditions();
            // The tax code is padded to 17 characters to match the stored key, and the search is
            // limited to the current archive number.
            conditions.AddNewCondition("", ds._740_001.TableName, ds._740_001.KeyCodFisColumn.ColumnName, "=", strCodFis.PadRight(17));
            conditions.AddNewCondition("AND", ds._740_001.TableName, ds._740_001.Sys_NumArcColumn.ColumnName, "=", _strNumArc740);
            ds = (dsAnagrafica740)AcdaGenerico.FindByGerarchico(ds, ds._740_001.TableName, conditions);
            if (ds == null || ds._740_001.Count == 0)
                return false;

            // Merged into the run-wide set, so returns found for earlier records stay there and
            // are all written at the end.
            dsAnagrafica740 = dsAnagrafica740 == null ? ds : (dsAnagrafica740)GestioneDataSet.EseguiMerge(dsAnagrafica740, ds);
            string strKeyDic = "";
            // Stops at the first return whose 088 row is missing or not transmitted. If every one
            // is transmitted, the last key read stays; for example A(X), B(X) gives B.
            foreach (dsAnagrafica740._740_001Row dr001 in ds._740_001)
            {
                strKeyDic = dr001.KeyDic;
                dsAnagrafica740._740_088Row dr088 = ds._740_088.FindByKey(dr001.KeyDic, "088", dr001.Sys_NumArc);
                if (dr088 == null || dr088.PronSta != "X")
                    break;
            }
            // The lookup runs on the merged set, which now holds the rows just read.
            _SetCurrRecordsAna(dsAnagrafica740, strKeyDic, _strNumArc740);
            // A missing main or compiled-sections row makes the record count as Inserimento.
            return _drAnagragrafica740 != null && _drQuadriCompilati740 != null;
        }

        private void _SetCurrRecordsAna(dsAnagrafica740 objDsAnagrafica740, string strKeyDic, string strNumArc)
        {
            _drAnagragrafica740 = objDsAnagrafica740._740_001.FindByKey(strKeyDic, strNumArc);
            _drQuadriCompilati740 = objDsAnagrafica740._740_088.FindByKey(strKeyDic, "088", strNumArc);
        }

        private void _PrepareCondition(string strTableName, out Conditions objConditions, out string strQuery4Ds)
        {
            objConditions = new Conditions();
            // The same filter is built twice: as conditions for the database read and as a Select
            // string for the rows already cached in DSContainer.
            objConditions.AddNewCondition("", strTableName, "ChiavePadre", " = ", _drAnagragrafica740.KeyDic);
            objConditions.AddNewCondition("AND", strTableName, "Sys_NumArc", " = ", _drAnagragrafica740.Sys_NumArc);
            // The key and archive number are placed inside single quotes in the Select expression.
            strQuery4Ds = string.Format("ChiavePadre='{0}' AND Sys_NumArc='{1}'", _drAnagragrafica740.KeyDic, _drAnagragrafica740.Sys_NumArc);
        }

        void _WriteChkListContab()
        {
            // Marks the accounting transfer as done by clearing the other two choices.
            _drQuadriCompilati740.ChkLst_TraContYes = "X";
            _drQuadriCompilati740.ChkLst_TraContNo = " ";
            _drQuadriCompilati740.ChkLst_TraContUnNec = " ";
        }

        void _WriteDataChkListContab()
        {
            // Stamps the current date and time of the accounting transfer.
            _drQuadriCompilati740.Var_DataContab = Calcoli.RetCurDate();
            _drQuadriCompilati740.Var_OraContab = Calcoli.RetCurTime();
        }

        /// <summary>
        /// One line of the transfer log; message 0 writes the header.
        /// </summary>
        void _Message(StreamWriter objStreamWriter, string strWDich, int intNumMsg, string strQuadro, string strCodFis)
        {
            const int impLen = 57;
            // The key is padded on the right with zeros, so "12" is logged as "1200"; most
            // messages replace it with "----".
            strWDich = strWDich.PadRight(4, '0');
            string strVuoto = string.IsNullOrEmpty(_strIniEs) ? new string(' ', 10) : Calcoli.FormattaDato(_strIniEs, "##/##/####");
            string strVuoto1 = string.IsNullOrEmpty(_strFinEs) ? new string(' ', 10) : Calcoli.FormattaDato(_strFinEs, "##/##/####");
            string wSimulaz = _strSimulazione.Trim().PadRight(1, ' ');
            // Type 1..5 maps to O, C, I, R, A (3 gives "I"); any other value shows a blank.
            string wTipoDic = _shrTipoDichiarazione >= 1 && _shrTipoDichiarazione <= 5 ? "OCIRA".Substring(_shrTipoDichiarazione - 1, 1) : " ";
            if (strQuadro.Trim() == "EC")
                strQuadro = "Ex quadro EC";
            strQuadro = strQuadro.PadRight(17, ' ');

            string strDich = strWDich, strX = " ", strTesto;
            // Message numbers without a case, 6, 7 and 9 among them, write nothing.
            switch (intNumMsg)
            {
                case 0:
                    string strRiga = "+------+----------+----------+-+-+-----------------+------------------+-+--------------------------------------------------------+";
                    objStreamWriter.WriteLine(" RECUPERO DEI DATI DA CONTABILITA' " + new string(' ', 67) + "  DATA: " + DateTime.Now.ToString());
                    objStreamWriter.WriteLine(" * = DATI RECUPERATI  X = RECUPERO DATI ESEGUITO  S = SIMULAZIONE");
                    objStreamWriter.WriteLine(" T = TIPO DICHIARAZIONE (O =ORDINARIA; C =CORRETTIVA NEI TERMINI; I =INTEGRATIVA; R =RETTIFICATIVA; A =INTEGRATIVA ART.2 C.8)");
                    objStreamWriter.WriteLine(strRiga);
                    objStreamWriter.WriteLine("|  PF  | INI. ES. | FIN. ES. |T|S|CODICE FISCALE   |*                 |X|MANCATO RECUPERO: QUADRI NON INSERITI/NON AGGIORNATI    |");
                    objStreamWriter.WriteLine(strRiga);
                    return;
                case 1: strX = "X"; strTesto = ""; break;
                case 2: strDich = "----"; strTesto = "Altro utente attivo"; break;
                case 3: strDich = "----"; strTesto = "Codice fiscale errato"; break;
                case 4: strTesto = "Dichiarazione chiusa"; break;
                case 5: strDich = "----"; strTesto = "Dichiarazione inesistente in archivio Redditi PF"; break;
                case 8: strDich = "----"; strTesto = "Nome file sequenziali con estensione"; break;
                case 10: strDich = "----"; strTesto = "Tipo dichiarazione non ammesso"; break;
                default: return;
            }
            // One row per record, in the columns of the header: return, period start and end,
            // type, simulation, tax code, section, done mark and reason padded to 57 characters.
            objStreamWriter.WriteLine(string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", strDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, strX, strTesto.PadRight(impLen)));
        }
    }
}
