using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using Bridator.Framework.Base.Acda_Accesso;
using Bridator.Framework.Base.Pres_Utenti;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Serv_Utility;
using Bridator.obbedor.Base.Serv_Persistenza;
using System;
using System.Data;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Text;
using System.Threading.Tasks;
using RALNELIA.obbedor.Base.Serv_PerSysTracont;
using System.Windows.Forms;

namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    public partial class DoapTra750
    {
        public bool Tra750(string[] aCommandLine)
        {
            bool returnValue = false;

            bool ONLINE = false;

            // Drop "-ONLINE" wherever it appears so the positional parameters keep the same
            // indexes whether or not the flag was passed.
            if (aCommandLine.Contains("-ONLINE"))
            {
                ONLINE = true;
                int index = Array.IndexOf(aCommandLine, "-ONLINE");
                aCommandLine = aCommandLine.Where((e, i) => i != index).ToArray();
            }


            // Counted after "-ONLINE" is removed. Index 0 is never read, so eight real parameters
            // are needed at indexes 1 to 8; 9 and 10 are optional.
            if (aCommandLine.Length < 9)
            {
                MessageBox.Show("Non sono stati indicati tutti i parametri di lancio");
                return false;

            }

            // Only the first character of each drive parameter is kept, plus a colon: "D:\PRG"
            // becomes "D:".
            _strDrvPrg750 = aCommandLine[1].Left(1) + ":";
            _strDrvArc750 = aCommandLine[2].Left(1) + ":";
            _strDCon = aCommandLine[3];
            _strDCon.Replace('~', ' ');
            _strNumArc750 = aCommandLine[4];
            string strDtVar = aCommandLine[5];
            string strDtAgg = aCommandLine[6];
            string strStampa = aCommandLine[7];
            var isNum = aCommandLine[8] == "1";

            // Serve per poter accedere anche per utente singolo, se richiamato da M750, NumUt
            // vale 0; altrimenti contiene il numero utente di chi richiama M750
            short NumUt = 0;
            if(aCommandLine.Length >= 10)
            {
                NumUt = Calcoli.ValShort(aCommandLine[9]);
            }

            // Parametro che indica se viene lanciato da M750, da T750 o da Client Server
            short lndFrom = 0;
            if (aCommandLine.Length >= 11)
                lndFrom = Calcoli.ValShort(aCommandLine[10]);


            // Provenance rules: lndFrom 2 or "-ONLINE" marks a client-server launch (bnew750
            // false). lndFrom 1 with a user number clears only bnew750. Any non-zero NumUt forces
            // the Quatelor format regardless of lndFrom.
            var bnew750 = true;
            _eProvenienza = Provenienza.CTB_Terzi;
            if(lndFrom == 2 || ONLINE)
            {
                // Lanciato da Client Server
                bnew750 = false;
                _eProvenienza = Provenienza.CTB_Quatelor;
            }
            else if (lndFrom == 1 && NumUt != 0)
            {
                // Lanciato da T750.exe
                bnew750 = false;
            }
            if(NumUt != 0)
            {
                // Se provengono da files in formato Quatelor
                _eProvenienza = Provenienza.CTB_Quatelor;
            }
         

            // Split the source parameter into drive and folder. "C:\DATI\EXP" gives Pos 2,
            // _strPCon "\DATI\EXP" and _strDCon "C". With no backslash, or one at index 0, the
            // folder falls back to the root "\".
            int Pos = _strDCon.IndexOf("\\");
            if (Pos > 0)
                _strPCon = _strDCon.Substring(Pos, _strDCon.Length - Pos);
            else
                _strPCon = @"\";

            _strDCon = _strDCon.Left(1);

            // Without a root setup no paths or database configuration can be built, so stop here.
            string strRootPath = SHRGestioneUtenti.GetPathRootSetup(_strDrvArc750);
            // Se non c'e' root setup e' inutile proseguire
            if (string.IsNullOrEmpty(strRootPath))
                return false;
            // percorso completo di dati    X:\2015            
            CommonLibrary.Path.Prg = @"\" + strRootPath + @"\" + CommonLibrary.Ambient.Anno_Corr + @"\750-" + CommonLibrary.Ambient.Anno_Corr;
            CommonLibrary.Path.Tab = Path.Combine(CommonLibrary.Path.Prg, "ARCHIVI");
            CommonLibrary.Path.Log = Path.Combine(CommonLibrary.Path.Tab, "LOG");
            CommonLibrary.Path.Elab = Path.Combine(CommonLibrary.Path.Tab, "ELAB");
            CommonLibrary.Path.Tmp = Path.Combine(CommonLibrary.Path.Tab, "TMP");
            CommonLibrary.Path.Cfg = Path.Combine(CommonLibrary.Path.Tab, "CFG");
            CommonLibrary.Path.Arc = Path.Combine(CommonLibrary.Path.Tab, "xxx");

            // Dato che le directory per gli splitter escono ora xxxduro.
            // controllo se non ci sono, me le faccio tutte
            Utils.CreatePath(_strDrvArc750, _strNumArc750);

            _PrepareMessaggiXML(_strDrvPrg750 + CommonLibrary.Path.Prg);

            #region Settaggio Configurazione Database
            string strDatabaseConfigFilePath = Path.Combine(_strDrvPrg750 + Path.DirectorySeparatorChar,
                strRootPath);

            _PrepareDBConfig(strDatabaseConfigFilePath);
            #endregion Settaggio Configurazione Database

            #region Gestione Utenti
            Console.WriteLine("Leggo Gestione Utenti....");
            var osw = new Stopwatch();
            osw.Reset();
            osw.Start();
            var result = false;
            SHRGestioneUtenti.ANNO_PREC = CommonLibrary.Ambient.Anno_Prec;
            SHRGestioneUtenti.ANNO_CORR = CommonLibrary.Ambient.Anno_Corr;
            if (NumUt != 0)
            {
                result = SHRGestioneUtenti.Accesso_NumUtente(_strDrvArc750, NumUt, SHRGestioneUtenti.Procedure.SOCIETA, SHRGestioneUtenti.ProcedureAnno.CORR);
            }
            else
            {
                result = SHRGestioneUtenti.Accesso_UtenteTemp(_strDrvArc750, strRootPath, SHRGestioneUtenti.Procedure.SOCIETA, SHRGestioneUtenti.ProcedureAnno.CORR);
                var objUtenti = SHRGestioneUtenti.UtentiInterface;
                if (!Configuration.PrepareUtenti(objUtenti, SHRGestioneUtenti.Procedure.SOCIETA, SHRGestioneUtenti.ProcedureAnno.CORR))
                    return false;
            }

            if (!result)
                return false;

            _objProgram = SHRGestioneUtenti.GetProg(SHRGestioneUtenti.Procedure.SOCIETA, SHRGestioneUtenti.ProcedureAnno.CORR, "");

            osw.Stop();
            #endregion Gestione Utenti
            _PrepareProfile();
            _objProfile.BeginTime_Net();

            Console.WriteLine("CopiaFilesDaInstallazioneInArchivi....");
            // The program object is accessed late-bound, so a missing member fails only at run
            // time.
            if (!Utils.CopiaFilesDaInstallazioneInArchivi(((dynamic)_objProgram).Drive, ((dynamic)_objProgram).ArchiveDrive, ((dynamic)_objProgram).CompletePath))
                return false;

            Console.WriteLine("Leggo _dsCodCampiPrincipale....");
            // The field-code table is read with these two columns.
            string[] strArray ={ "Tabella","NomeCampo"};       
            _dsCodCampiPrincipale = Utils.ReaddsCodCampi(Path.Combine(_strDrvPrg750 + CommonLibrary.Path.Prg, "CODCAMPI.XML"), strArray);

            bool bRestoTra = true;
            if (bRestoTra)
            {
                // The archive folder must already exist on the archive drive before the transfer
                // starts.
                if (!Utils.QppDirExist(_strDrvArc750 + CommonLibrary.Path.Tab))
                {
                    MessageBox.Show(_objConf.GetStringa("95149").Replace("%1", "ARCHIVI").Replace("%2",_strDrvArc750 + CommonLibrary.Path.Tab));
                    bRestoTra = false;
                }
            }
         
            if (!bRestoTra)
                return false;


	        var strFileLog = Utils.CreateFullNameFile(FileTypeForCreate.Scarico, "IMPOR", ".TXT");
            Task otmp = null;
            // User number 0 skips the whole check and transfer block; only the print and wait
            // steps follow.
            if(SHRGestioneUtenti.User.Number != 0)
            {
                // Solo lavoro: per recuperare il NumArc
                dsAnagrafica750 = new dsAnagrafica750();

                // Controllo i databases 
                int Num = 0;

                // The archive number is normalised to three digits, "7" -> "007". Text that is not
                // an integer, or a value above 999, falls back to "001".
                if (int.TryParse(_strNumArc750, out Num) && Num <= 999)
                        _strNumArc750 = Num.ToString().PadLeft(3, '0');
        
                else
                    _strNumArc750 = "001";

                // Vedo se ci sono gia' dati
                Console.WriteLine("Test ArchivioVuoto....");
                // When this check returns true the transfer stops with message 972.
                if (Utils.ArchivioVuoto(dsAnagrafica750._750_001.TableName,
                    dsAnagrafica750._750_001.NomeDatabase, _strNumArc750))
                {
          
                    MessageBox.Show(_objConf.GetStringa("972").Replace("%1", CommonLibrary.Ambient.Anno_Corr));
                    return false;
                }


      
                // An outdated database stops the transfer; the data must be updated first.
                if (Utils.DbNonAggiornato(_strDrvPrg750, CommonLibrary.Path.Prg, SHRGestioneUtenti.GetKeyProcedura(SHRGestioneUtenti.Procedure.SOCIETA, SHRGestioneUtenti.ProcedureAnno.CORR)))
                {
                    // Lanciare AGGIDATI
                    MessageBox.Show(_objConf.GetStringa("2175"));
                    return false;
                }

       
                _objProfile.BeginTime_Net();
                int iError = 0;

                _dsTmpTraSP = new dsTmpTraSP();
                // Each file is checked against bridator table's record length plus two bytes. Any
                // failure leaves iError non-zero, and only iError 0 lets the transfer run.
                _CheckFile(_strDCon, _strPCon, "750-ANA", _dsTmpTraSP.X801Anagra.RetLenTab + 2, ref iError);
                _CheckFile(_strDCon, _strPCon, "750-F", _dsTmpTraSP.X802RF.RetLenTab + 2, ref iError);
                _CheckFile(_strDCon, _strPCon, "750-G", _dsTmpTraSP.X803RG.RetLenTab + 2, ref iError);
                _CheckFile(_strDCon, _strPCon, "750-E", _dsTmpTraSP.X804RE.RetLenTab + 2, ref iError);
                _CheckFile(_strDCon, _strPCon, "750-IRAP", _dsTmpTraSP.X805IP.RetLenTab + 2, ref iError);
                // The file names passed here must match the ones used for the same section in the
                // transfer below.
                _CheckFile(_strDCon, _strPCon, "750-AC1", _dsTmpTraSP.X808AC.RetLenTab + 2, ref iError); // Questo 750-AC1 è in realtà il file 750-C
                _CheckFile(_strDCon, _strPCon, "750-AC2", _dsTmpTraSP.X809ACFor.RetLenTab + 2, ref iError); // Questo 750-AC2 è in realtà il file 750-CF
                _CheckFile(_strDCon, _strPCon, "750-EC", _dsTmpTraSP.X810EC.RetLenTab + 2, ref iError);
                _CheckFile(_strDCon, _strPCon, "750-OP", _dsTmpTraSP.X813RN.RetLenTab + 2, ref iError); // Questo 750-OP è in realtà il file 750-N
                _CheckFile(_strDCon, _strPCon, "750-ACC", _dsTmpTraSP.X814ACC.RetLenTab + 2, ref iError);
                _CheckFile(_strDCon, _strPCon, "750-D", _dsTmpTraSP.X815RD.RetLenTab + 2, ref iError);
                _CheckFile(_strDCon, _strPCon, "750-IS", _dsTmpTraSP.X816IS.RetLenTab + 2, ref iError);
                _CheckFile(_strDCon, _strPCon, "750-RX", _dsTmpTraSP.X817RX.RetLenTab + 2, ref iError);
                _CheckFile(_strDCon, _strPCon, "IS-EXP", _dsTmpTraSP.X818IRAP.RetLenTab + 2, ref iError);

                //# tutti i controlli dei files #
                _objProfile.EndTime_Net("Controllo correttezza file ASCII");

                Console.WriteLine("_CheckConversione....");
                // A positive conversion check sets iError 3: the report gets the record-layout
                // line and no section is transferred. The message box is skipped when printing is
                // requested.
                if (_CheckConversione(dsAnagrafica750._750_001.TableName))
                {
                    iError = 3;

                    if (strStampa != "1")
                        MessageBox.Show(_objConf.GetStringa("95213"));
                }
                // Lancio del traimpmini se necessario


                Console.WriteLine("Esecuzione TRAIMPMINI se necessario....");
                // The companion import runs in parallel with this transfer. It gets the command
                // line without "-ONLINE" and is awaited just before returning.
                if (isNum)
                {
                    var strDrvPrg = _strDrvPrg750 + "\\" + Path.Combine(strRootPath, CommonLibrary.Ambient.Anno_Corr, @"IMP-" + CommonLibrary.Ambient.Anno_Corr);
                    strDrvPrg += "\\RALNELIA.Imp.Base.Doap_TraImpMini.dll";
                    if (File.Exists(strDrvPrg))
                       otmp = _RunTraImpMini_Async(strDrvPrg, aCommandLine);
                }
                // Creo il file per la stampa

                var finalLog = new StreamWriter(strFileLog, false, Encoding.Default);
                _swFileLog = finalLog;

                _Message(finalLog, "", 0, "", "", "");

                // 110030 -  \r\nTracciato Record 750 non corretto                                              \r\n
                if (iError == 3)
                    _Message(finalLog, "",9, "  ", new string(' ', 17), " ");
                // 95136  -  Trasferimento sospeso. Controllare Bollino di Manutenzione!                        \r\n
                if (iError == 2)
                    _Message(finalLog, "",8, "  ", new string(' ', 17), " ");


                Console.WriteLine("_RetElencoDich....");
                _RetElencoDich();
                _dr070 = _RdTab070();

                // With any error the report still contains the header and error lines, but nothing
                // is written to the database.
                if (iError == 0)
                {

                    _objTrasferimentiEventHandler = new TrasferimentiEventHandler();
                    string strDrvDatiPatch = _strDCon + ":" + _strPCon + "\\";

                    // Preliminari

                    // Carica la tabella dei caratteri regione presenti su agid

                    _LoadTabRegioni();

                    // Carica la tabella dei caratteri province presenti su agid
                    _LoadTabProvince();
                    try
                    {
                        // 
                        //    Trattamento Files
                        // 

                        // 750-Anagra
                        _objProfile.BeginTime_Net();
                        Console.WriteLine("_TrasAnagrafica....");
                        _TrasAnagrafica(finalLog, strDrvDatiPatch + "750-ANA", bnew750);

                        // The registry is written and merged back before any section is
                        // transferred. _RetElencoDich is then rebuilt so the sections see the
                        // returns just created.
                        dsAnagrafica750 = GestioneDataSet.EseguiMerge(dsAnagrafica750, AcdaBase.ScriviDati(dsAnagrafica750) as dsAnagrafica750) as dsAnagrafica750;

                        Console.WriteLine("_TrasQuadri....");
                        _RetElencoDich();
                        _objProfile.EndTime_Net("750-ANA");

                        // 750-F
                        _objProfile.BeginTime_Net();
                        _TrasQuadri(finalLog, strDrvDatiPatch, "750-F", _dsTmpTraSP.X802RF.TableName, bnew750, strDtAgg, strDtVar);
                        _objProfile.EndTime_Net("750-F");

                        // 750-G
                        _objProfile.BeginTime_Net();
                        _TrasQuadri(finalLog, strDrvDatiPatch, "750-G", _dsTmpTraSP.X803RG.TableName, bnew750, strDtAgg, strDtVar);
                        _objProfile.EndTime_Net("750-G");

                        // 750-E
                        _objProfile.BeginTime_Net();
                        _TrasQuadri(finalLog, strDrvDatiPatch, "750-E", _dsTmpTraSP.X804RE.TableName, bnew750, strDtAgg, strDtVar);
                        _objProfile.EndTime_Net("750-E");

                    
                        // 750-D
                        _objProfile.BeginTime_Net();
                        _TrasQuadri(finalLog, strDrvDatiPatch, "750-D", _dsTmpTraSP.X815RD.TableName, bnew750, strDtAgg, strDtVar);
                        _objProfile.EndTime_Net("750-D");

                        // 750-IRAP
                        _objProfile.BeginTime_Net();
                        _TrasQuadri(finalLog, strDrvDatiPatch, "750-IRAP", _dsTmpTraSP.X805IP.TableName, bnew750, strDtAgg, strDtVar);
                        _objProfile.EndTime_Net("750-IRAP");

                        // 750-C
                        _objProfile.BeginTime_Net();
                        _TrasQuadri(finalLog, strDrvDatiPatch, "750-AC1", _dsTmpTraSP.X808AC.TableName, bnew750, strDtAgg, strDtVar);
                        _objProfile.EndTime_Net("750-AC1");

                        // 750-CR
                        _objProfile.BeginTime_Net();
                        _TrasQuadri(finalLog, strDrvDatiPatch, "750-AC2", _dsTmpTraSP.X809ACFor.TableName, bnew750, strDtAgg, strDtVar);
                        _objProfile.EndTime_Net("750-AC2");

                        // 750-EC
                        _objProfile.BeginTime_Net();
                        _TrasQuadri(finalLog, strDrvDatiPatch, "750-EC", _dsTmpTraSP.X810EC.TableName, bnew750, strDtAgg, strDtVar);
                        _objProfile.EndTime_Net("750-EC");

                        // 750-N
                        _objProfile.BeginTime_Net();
                        _TrasQuadri(finalLog, strDrvDatiPatch, "750-OP", _dsTmpTraSP.X813RN.TableName, bnew750, strDtAgg, strDtVar);
                        _objProfile.EndTime_Net("750-OP");

                        // 750-ACC
                        _objProfile.BeginTime_Net();
                        _TrasQuadri(finalLog, strDrvDatiPatch, "750-ACC", _dsTmpTraSP.X814ACC.TableName, bnew750, strDtAgg, strDtVar);
                        _objProfile.EndTime_Net("750-ACC");


                        // 750-IS
                        _objProfile.BeginTime_Net();
                        _TrasQuadri(finalLog, strDrvDatiPatch, "750-IS", _dsTmpTraSP.X816IS.TableName, bnew750, strDtAgg, strDtVar);
                        _objProfile.EndTime_Net("750-IS");

                        // 750-RX
                        _objProfile.BeginTime_Net();
                        _TrasQuadri(finalLog, strDrvDatiPatch, "750-RX", _dsTmpTraSP.X817RX.TableName, bnew750, strDtAgg, strDtVar);
                        _objProfile.EndTime_Net("750-RX");

                        _objProfile.BeginTime_Net();
                        _TrasQuadri(finalLog, strDrvDatiPatch, "IS-EXP", _dsTmpTraSP.X818IRAP.TableName, bnew750, strDtAgg, strDtVar);
                        _objProfile.EndTime_Net("IS-EXP");

                        // Scrittura dei dati in DB
                        Console.WriteLine("ScriviDati....");
                        // The registry is written again after all sections, then each dataset in
                        // the container; null entries are skipped.
                        dsAnagrafica750 = GestioneDataSet.EseguiMerge(dsAnagrafica750, AcdaBase.ScriviDati(dsAnagrafica750) as dsAnagrafica750) as dsAnagrafica750;
                        foreach (DataSetBase dsItem in _objDsContanier.colContainer.Values)
                        {
                            if (dsItem != null)
                            {
                                AcdaBase.ScriviDati(dsItem);
                            }
                        }

                    }
                    catch(Exception exc)
                    {
                        // Third-party sources only show the error and carry on to the unlock,
                        // report and print steps. Quatelor sources propagate the exception to the
                        // caller.
                        if (_eProvenienza == Provenienza.CTB_Terzi)
                            MessageBox.Show(exc.Message);
                        else
                            throw exc;
                    }
                    finally
                    {
                        Console.WriteLine("Unlock....");
                        // Runs even when a section fails, so every return locked during the
                        // transfer is released.
                        foreach (var item in _objDsContanier.lstLockedDich)
                        {
                            SHRGestioneUtenti.UnLockRecord(item, 1, true, "ARC", _strNumArc750, SHRGestioneUtenti.Procedure.SOCIETA, SHRGestioneUtenti.ProcedureAnno.CORR);
                        }
                    }


                }

                finalLog.Close();
            }

            if (strStampa == "1")
                // Stampa il file se richiesto
                Utils.PrintFile(strFileLog, true, _strDrvPrg750);

            _objProfile.EndTime_Net("Tempo Totale TRACONT");

            // Wait for the companion import so the process does not end while it is still running.
            if (otmp != null)
                Task.WaitAll(otmp);

            Console.WriteLine("Finito, premere invio");

            return returnValue;
        }

        /// <summary>
        /// The timing profile is created only once and shared by later calls.
        /// </summary>
        private static void _PrepareProfile()
        {

            if (_objProfile == null)
            {
                _objProfile = new Profile();

                _objProfile.EnableLogTiming_Net(null);
            }
        }

        private string _PrepareTable(string strDatabase, string strTable)
        {
            string strReturn = "";
            string strTmpVar = "";

            // With separate databases on SQL Server the table is qualified as "[db]..TABLE". In
            // every other case the bare table name is returned.
            if ((_objDbConfig.DbUnico == false) && _objDbConfig.TipoSql == DbConfig.enSupportedSql.SqlServer)
            {
                strTmpVar = "[" + strDatabase + "]..";
            }
            else if ((_objDbConfig.DbUnico == true) && _objDbConfig.TipoSql == DbConfig.enSupportedSql.MySql || (_objDbConfig.DbUnico == true) && _objDbConfig.TipoSql == DbConfig.enSupportedSql.Oracle)
            {
                strTmpVar = "";
            }
            strReturn = strTmpVar + strTable;

            return strReturn;
        }
        /// <summary>
        /// Builds the dialect-specific SQL expression for a "dd/mm/yyyy hh:mm:ss" string; SQL
        /// Server style 105 is day-month-year. Unsupported engines get an empty string.
        /// </summary>
        private string _PrepareDate(string strDate)
        {
            string strReturn = "";

            if (_objDbConfig.TipoSql == DbConfig.enSupportedSql.SqlServer)
            {
                strReturn = "CONVERT(datetime,'" + strDate + "',105)";
            }
            else if (_objDbConfig.TipoSql == DbConfig.enSupportedSql.MySql)
            {
                strReturn = "STR_TO_DATE('" + strDate + "','%d/%m/%Y %H:%i:%s')";
            }
            else if (_objDbConfig.TipoSql == DbConfig.enSupportedSql.Oracle)
            {
                strReturn = "TO_DATE('" + strDate + "', 'DD/MM/YYYY HH24:MI:SS')";
            }

            return strReturn;
        }

        /// <summary>
        /// Both sides become fixed-width yyyyMMddHHmmss strings compared as text, so both parts
        /// must have exactly those widths. For example, "20240315093000" against "20240314180000"
        /// returns true.
        /// </summary>
        private bool _CheckDataOraVar(DateTime dtDataVarAnag, string strDataVarPrg, string strOraVarPrg)
        {
            string strDataOraAnag = dtDataVarAnag.ToString("yyyyMMdd") + dtDataVarAnag.ToString("HHmmss");
            string strDataOraDich = "";
            // A blank date or time becomes zeros, so any real registry date counts as later and
            // the return is treated as changed.
            if (!string.IsNullOrEmpty(strDataVarPrg.Trim()))
                strDataOraDich = Calcoli.GiraDataGGMMAAAA(strDataVarPrg);
            else
                strDataOraDich = "00000000";
            if (!string.IsNullOrEmpty(strOraVarPrg.Trim()))
                strDataOraDich += strOraVarPrg;
            else
                strDataOraDich += "000000";

            bool bVariato;

            bVariato = strDataOraAnag.CompareTo(strDataOraDich) > 0;
            return bVariato;
        }

      
    }
}
