/*
 * Tra760 runs an import of fixed-length text export files into the 760 archive, driven entirely by
 * its launch arguments. It parses those arguments into instance fields (drives, export path,
 * archive number), builds the shared CommonLibrary.Path folders, and obtains user access through
 * SHRGestioneUtenti before touching any data. When a user number is set, it checks each export
 * file's line length, writes a log header, and, only if every check passed, transfers the
 * personal-data file first and then every quadro file. The transfer ends by writing the datasets
 * back and releasing the locked records. The log can then be shown, and the method waits for an
 * optional parallel TraImpMini task before returning.
 */
namespace RALNELIA.p760.Base.Doap_Tra760 {
    using System;
    using System.IO;
    using System.Data;
    using System.Diagnostics;
    using System.Threading.Tasks;
    using System.Windows.Forms;
    using Bridator.Framework.Base.Serv_NLog;
    using Bridator.Framework.Base.Serv_Utility;
    using Bridator.Framework.Base.Pres_Utenti;
    using RALNELIA.Framework.CS.Base.Serv_Utility;
    using System.Linq;
    using Bridator.p760.Base.Serv_Persistenza;
    using RALNELIA.p760.Base.Serv_PerSysTracont;
    using Bridator.Framework.Base.Acda_Accesso;

    public partial class DoapTra760 {
        public bool Tra760(string[] aCommandLine) {
            var bRetOk = false;
            var bIsQuatelor = false; // Chiamato da QuateLor
            if (aCommandLine.Contains("-ONLINE")) {
                bIsQuatelor = true;
                // Only the first "-ONLINE" is removed, and the later arguments shift down one
                // place, so every index used below counts positions without the flag. For example
                // {"P","-ONLINE","D:"} becomes {"P","D:"}.
                var nIndex = Array.IndexOf(aCommandLine, "-ONLINE");
                aCommandLine = aCommandLine.Where((e, i) => i != nIndex).ToArray();
            }

            // Positions 0 to 8 are required, and 9 and 10 (company code and provenance) are
            // optional. This check comes after the flag is removed, so "-ONLINE" never counts
            // toward the nine.
            if (aCommandLine.Length < 9) {
                MessageBox.Show("Non sono stati indicati tutti i parametri di lancio");
                return false;
            }

            if (!Profile.IsDebugActive) {
                // The profile file path takes bridator drive letter from the archive drive argument
                // (position 2).
                Profile.SetProfile(aCommandLine[2].Left(1) + @":\EVOL-STD\2023\760-2023\TrasferimentiMAP.xml");
            }

            // Every timed step below follows the same pattern: a StackFrameTmr with OpType.Ini
            // before the step and a StackFrameLog with a description after it. All of these run
            // only when debugging is active.
            if (Profile.IsDebugActive) Profile.StackFrameTmr(new StackFrame(true));
            if (Profile.IsDebugActive) Profile.StackFrameTmr(new StackFrame(true), Profile.OpType.Ini);

            // Only the first character of the program and archive drive arguments is kept, with a
            // colon appended, so "D:\ANY" becomes "D:".
            _strDrvPrg760 = aCommandLine[1].Left(1) + ":";
            _strDrvArc760 = aCommandLine[2].Left(1) + ":";
            _strDCon = aCommandLine[3];
            // A tilde stands for a space in the export-location argument, so a path with spaces
            // can travel as one command-line token: "E:\MY~EXP" becomes "E:\MY EXP".
            _strDCon = _strDCon.Replace('~', ' ');

            // This splits the export location into a drive letter and a path. For "E:\EXP\IN", the
            // backslash is at index 2, so _strPCon becomes "\EXP\IN" and _strDCon becomes "E". A
            // value with no backslash, or one that starts with a backslash, gets the path "\".
            var iNumDrv = _strDCon.IndexOf(@"\"); // Controllando la presenza del path
            if (iNumDrv > 0) _strPCon = _strDCon.Substring(iNumDrv, _strDCon.Length - iNumDrv);
            else _strPCon = @"\";
            _strDCon = _strDCon.Left(1); // elimino eventuale path  "aCommandLine[3];"
            _strNumArc760 = aCommandLine[4];
            var strOpAnalisi = aCommandLine[5];
            var strOpSezioni = aCommandLine[6];
            var strOpStampa = aCommandLine[7];
            // Only the exact string "1" turns the attachment option on; any other value leaves it
            // off.
            var strOpPresAllega = aCommandLine[8] == "1";

            // Provenienza
            short nCodImp = 0;
            short nProvenienza = 0;
            // When the company code or provenance is absent, it stays 0. A 0 company code selects
            // temporary-user access further down.
            if (aCommandLine.Length >= 10) nCodImp = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValShort(aCommandLine[9]);
            if (aCommandLine.Length >= 11) nProvenienza = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValShort(aCommandLine[10]);
            if (Profile.IsDebugActive) Profile.StackFrameLog(new StackFrame(true), Profile.OpType.Ini, "Recupero CommandLine");
            if (Profile.IsDebugActive) Profile.StackFrameTmr(new StackFrame(true), Profile.OpType.Ini);
            // The defaults are full loading, column-origin flag "0" and the third-party source.
            // The branches below can override each of them.
            bool bLoadinAll = true;
            string sOpColOrig = "0";
            _eProvenienza = Provenienza.CTB_Terzi;
            // Both a provenance of 2 and the -ONLINE flag select the Quatelor source and partial
            // loading. The non-short-circuit | makes no difference here because both operands are
            // plain values.
            if (nProvenienza == 2 | bIsQuatelor) {
                bLoadinAll = false;
                sOpColOrig = "1";
                _eProvenienza = Provenienza.CTB_Quatelor;
            }
            else if (nProvenienza == 1 && nCodImp != 0) bLoadinAll = false;
            // Any non-zero company code forces the Quatelor source, whatever the provenance value.
            if (nCodImp != 0) {
                sOpColOrig = "1";
                _eProvenienza = Provenienza.CTB_Quatelor;
            }

            // An empty setup root ends the method with false and shows no message.
            var strPathRootSetup = SHRGestioneUtenti.GetPathRootSetup(_strDrvArc760);
            if (string.IsNullOrEmpty(strPathRootSetup)) return false;
            // Prg has no drive letter. With root R and year A it is "\R\A\760-A", and each folder
            // below hangs under its ARCHIVI subfolder. Callers prefix a drive themselves: the
            // program drive for setup files, the archive drive for the archives.
            CommonLibrary.Path.Prg = @"\" + strPathRootSetup + @"\" + CommonLibrary.Ambient.Anno_Corr + @"\760-" + CommonLibrary.Ambient.Anno_Corr;
            CommonLibrary.Path.Tab = Path.Combine(CommonLibrary.Path.Prg, @"ARCHIVI");
            CommonLibrary.Path.Log = Path.Combine(CommonLibrary.Path.Tab, @"LOG");
            CommonLibrary.Path.Elab = Path.Combine(CommonLibrary.Path.Tab, @"ELAB");
            CommonLibrary.Path.Tmp = Path.Combine(CommonLibrary.Path.Tab, @"TMP");
            CommonLibrary.Path.Cfg = Path.Combine(CommonLibrary.Path.Tab, @"CFG");
            CommonLibrary.Path.Arc = Path.Combine(CommonLibrary.Path.Tab, @"xxx");

            // TOUCH ALLA DIRECTORY PER CONTROLLARE SE ESISTE D:\Prog o D:\Arch
            RALNELIA.Framework.CS.Base.Serv_Utility.Utils.CreatePath(_strDrvArc760, _strNumArc760);

            // Both setup locations are built on the program drive. Messages come from the Prg
            // folder, and the database configuration comes from the setup root.
            _PrepareMessaggiXML(_strDrvPrg760 + CommonLibrary.Path.Prg);
            _PrepareDBConfig(Path.Combine(_strDrvPrg760 + @"\", strPathRootSetup));
            if (Profile.IsDebugActive) Profile.StackFrameLog(new StackFrame(true), Profile.OpType.Ini, "Imposto percorsi + _PrepareMessaggiXML + _PrepareDBConfig");
            if (Profile.IsDebugActive) Profile.StackFrameTmr(new StackFrame(true), Profile.OpType.Ini);

            // Ora verifico se esiste l'arciviovia  gestione utenti temporanea e se è correlata all'anno corrente/annoprec
            bool bRetOlut = false;
            // The access calls below run only after both years have been set on SHRGestioneUtenti.
            SHRGestioneUtenti.ANNO_PREC = CommonLibrary.Ambient.Anno_Prec;
            SHRGestioneUtenti.ANNO_CORR = CommonLibrary.Ambient.Anno_Corr;
            // A company code selects access by user number. Without one, temporary-user access is
            // used and the user configuration must also be prepared. A failure in either path ends
            // the method with false.
            if (nCodImp != 0) bRetOlut = SHRGestioneUtenti.Accesso_NumUtente(_strDrvArc760, nCodImp, SHRGestioneUtenti.Procedure.PROCEDURA_760, SHRGestioneUtenti.ProcedureAnno.ATTUALE);
            else {
                bRetOlut = SHRGestioneUtenti.Accesso_UtenteTemp(_strDrvArc760, strPathRootSetup, SHRGestioneUtenti.Procedure.PROCEDURA_760, SHRGestioneUtenti.ProcedureAnno.ATTUALE);
                if (!RALNELIA.Framework.CS.Base.Serv_Utility.Configuration.PrepareUtenti(SHRGestioneUtenti.UtentiInterface, SHRGestioneUtenti.Procedure.PROCEDURA_760, SHRGestioneUtenti.ProcedureAnno.ATTUALE)) {
                    return false;
                }
            }
            if (!bRetOlut) return false;

            // ora leggo la gestione utenti
            _objProgram = SHRGestioneUtenti.GetProg(SHRGestioneUtenti.Procedure.PROCEDURA_760, SHRGestioneUtenti.ProcedureAnno.ATTUALE, "");
            if (Profile.IsDebugActive) Profile.StackFrameLog(new StackFrame(true), Profile.OpType.Ini, "Leggo Gestione Utenti");
            if (Profile.IsDebugActive) Profile.StackFrameTmr(new StackFrame(true), Profile.OpType.Ini);

            if (!RALNELIA.Framework.CS.Base.Serv_Utility.Utils.CopiaFilesDaInstallazioneInArchivi(_objProgram.Drive, _objProgram.ArchiveDrive, _objProgram.CompletePath)) return false;
            if (Profile.IsDebugActive) Profile.StackFrameLog(new StackFrame(true), Profile.OpType.Ini, "Copio le tabelle dalla directory setup alla directory archivi");
            if (Profile.IsDebugActive) Profile.StackFrameTmr(new StackFrame(true), Profile.OpType.Ini);

            string[] arrCodCampi = { "Tabella", "NomeCampo" };
            // CODCAMPI.XML is read from the program-drive Prg folder using the Tabella and
            // NomeCampo columns.
            _dsCodCampiPrincipale = RALNELIA.Framework.CS.Base.Serv_Utility.Utils.ReaddsCodCampi(Path.Combine(_strDrvPrg760 + CommonLibrary.Path.Prg, "CODCAMPI.XML"), arrCodCampi);
            if (Profile.IsDebugActive) Profile.StackFrameLog(new StackFrame(true), Profile.OpType.Ini, "Leggo CodCampi Programma Unico");
            if (Profile.IsDebugActive) Profile.StackFrameTmr(new StackFrame(true), Profile.OpType.Ini);

            bool bRetCrPath = true;
            if (bRetCrPath) {
                // If the ARCHIVI folder is missing on the archive drive, a coded message is shown
                // with %1 replaced by "ARCHIVI" and %2 by the full path, and the method returns
                // false.
                if (!RALNELIA.Framework.CS.Base.Serv_Utility.Utils.QppDirExist(_strDrvArc760 + CommonLibrary.Path.Tab)) {
                    MessageBox.Show(_objConf.GetStringa("95149").Replace("%1", @"ARCHIVI").Replace("%2", _strDrvArc760 + CommonLibrary.Path.Tab));
                    bRetCrPath = false;
                }
            }
            if (!bRetCrPath)
            {
                return false;
            }

            if (Profile.IsDebugActive) Profile.StackFrameLog(new StackFrame(true), Profile.OpType.Ini, "Controllo parametri di lancio");

            /************  Estetica file di stampa LOG *************/
            string strFileLog = RALNELIA.Framework.CS.Base.Serv_Utility.Utils.CreateFullNameFile(FileTypeForCreate.FileFisico, "IMPOR", ".TXT");
            Task tskTraImpMini = null;
            // A user number of 0 skips all checking and transfer, and control goes straight to the
            // print and wait steps.
            if (SHRGestioneUtenti.User.Number != 0) {
                dsAnagrafica760 = new dsAnagrafica760();
                if (Profile.IsDebugActive) Profile.StackFrameTmr(new StackFrame(true), Profile.OpType.Ini);
                // The archive number is normalised to three digits: "7" becomes "007", while
                // "1000" or non-numeric text falls back to "001".
                if (Int32.TryParse(_strNumArc760, out var nNumArc)) {
                    if (nNumArc <= 999) _strNumArc760 = nNumArc.ToString().PadLeft(3, '0');
                    else _strNumArc760 = "001";
                }
                else _strNumArc760 = "001";
                // If ArchivioVuoto reports true for the 760_001 table of this archive number, a
                // coded message with %1 set to the current year is shown and the method returns
                // false.
                if (RALNELIA.Framework.CS.Base.Serv_Utility.Utils.ArchivioVuoto(dsAnagrafica760._760_001.TableName, dsAnagrafica760._760_001.NomeDatabase, _strNumArc760, false)) {
                    MessageBox.Show(_objConf.GetStringa("972").Replace("%1", CommonLibrary.Ambient.Anno_Corr));
                    return false;
                }
                if (Profile.IsDebugActive) Profile.StackFrameLog(new StackFrame(true), Profile.OpType.Ini, "Verifico presenza DB Unico");
                if (Profile.IsDebugActive) Profile.StackFrameTmr(new StackFrame(true), Profile.OpType.Ini);

                // Controllo del file ASCII 760-ANA.*
                int x = 0;

                // This fresh dsTmpTraSC supplies each file's table metadata: RetLenTab for the
                // length checks and TableName for the transfers.
                _dsTmpTraSC = new dsTmpTraSC();
                // Each export file is checked against bridator fixed record length: the table's
                // RetLenTab plus 2, presumably for the CR/LF line terminator. For example, a
                // RetLenTab of 300 means 302-byte lines. Failures are reported through the shared
                // x.
                _CheckFile(_strDCon, _strPCon, @"760-ANA", _dsTmpTraSC.X801Anagra.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"RF-QUA", _dsTmpTraSC.X802RFSoc.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"IC-SOC", _dsTmpTraSC.X803IQSoc.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"IC2-SOC", _dsTmpTraSC.X804IQ2Soc.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"EC-SOC", _dsTmpTraSC.X812ECSoc.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"ACP-SOC", _dsTmpTraSC.X814ACPSoc.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"ACF-SOC", _dsTmpTraSC.X815ACFSoc.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"RN-OPE", _dsTmpTraSC.X827FOSoc.RetLenTab + 2, ref x);

                _CheckFile(_strDCon, _strPCon, @"RG-ENTI", _dsTmpTraSC.X806RGEnti.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"RE-ENTI", _dsTmpTraSC.X807REEnti.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"RD-ENTI", _dsTmpTraSC.X818RDEnti.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"IE-ENTI", _dsTmpTraSC.X808IQEnti.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"EC-ENTI", _dsTmpTraSC.X813ECEnti.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"ACP-ENTI", _dsTmpTraSC.X816ACPEnti.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"ACF-ENTI", _dsTmpTraSC.X817ACFEnti.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"IR-PUBBL", _dsTmpTraSC.X830IRPubb.RetLenTab + 2, ref x);

                _CheckFile(_strDCon, _strPCon, @"RF-ALTA", _dsTmpTraSC.X831RFAltA.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"RF-EROG", _dsTmpTraSC.X833ErogSoc.RetLenTab + 2, ref x);

                _CheckFile(_strDCon, _strPCon, @"RN-ACC", _dsTmpTraSC.X823RNAcc.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"IS-QUA", _dsTmpTraSC.X832ISQua.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"RX-QUA", _dsTmpTraSC.X834RXQua.RetLenTab + 2, ref x);
                _CheckFile(_strDCon, _strPCon, @"IS-EXP", _dsTmpTraSC.X835ISExp.RetLenTab + 2, ref x);

                _CheckFile(_strDCon, _strPCon, @"RS-AGG", _dsTmpTraSC.X836RSAgg.RetLenTab + 2, ref x);

                if (Profile.IsDebugActive) Profile.StackFrameLog(new StackFrame(true), Profile.OpType.Ini, "Controllo correttezza file ASCII");
                if (Profile.IsDebugActive) Profile.StackFrameTmr(new StackFrame(true), Profile.OpType.Ini);

                // added for conversion
                if (_CheckConversione(dsAnagrafica760._760_001.TableName)) {
                    x = 3;
                    if (strOpStampa != "1")
                        MessageBox.Show(_objConf.GetStringa("95213"));
                }

                if (Profile.IsDebugActive) Profile.StackFrameLog(new StackFrame(true), Profile.OpType.Ini, "Verifico se è già stata eseguita la conversione");
                // This coded title string is handed to every transfer call.
                string strTitle = _objConf.GetStringa("1349");

                /* Staffetta per  esecuzione programma TraImpMini  */
                if (strOpPresAllega) {
                    if (Profile.IsDebugActive) Profile.StackFrameTmr(new StackFrame(true), Profile.OpType.Ini);

                    // The DLL is looked for under the program drive at root\year\IMP-year. It is
                    // started only if the file exists, and it gets the argument array with
                    // "-ONLINE" already removed.
                    var strFileTraImpMini = _strDrvPrg760 + @"\" + Path.Combine(strPathRootSetup, CommonLibrary.Ambient.Anno_Corr, "IMP-" + CommonLibrary.Ambient.Anno_Corr) + @"\";
                    strFileTraImpMini += @"RALNELIA.Imp.Base.Doap_TraImpMini.dll";
                    if (File.Exists(strFileTraImpMini)) {
                        // This task runs alongside the transfer below and is awaited only at the
                        // end of the method.
                        tskTraImpMini = _RunTraImpMini_Async(strFileTraImpMini, aCommandLine);
                    }
                    if (Profile.IsDebugActive) Profile.StackFrameLog(new StackFrame(true), Profile.OpType.Ini, "Esecuzione TRAIMPMINI se necessario _RunTraImpMini_Async=" + strFileTraImpMini);
                }

                if (Profile.IsDebugActive) Profile.StackFrameTmr(new StackFrame(true), Profile.OpType.Ini);
                // The log is overwritten rather than appended and written in the system default
                // encoding. The writer is also kept in _swFileLog for other methods to use.
                var swLog = new StreamWriter(strFileLog, false, System.Text.Encoding.Default);
                _swFileLog = swLog;
                // Message code 0 writes the header. Code 7 marks an archive that is already
                // converted (x = 3), and code 8 is written when x is 2. Both are padded with 17
                // spaces.
                _Message(swLog, "", 0, "", "", "", "", "");
                if (x == 3) _Message(swLog, "", 7, "  ", new string(' ', 17), " ", "", "");
                if (x == 2) _Message(swLog, "", 8, "  ", new string(' ', 17), " ", "", "");
                if (Profile.IsDebugActive) Profile.StackFrameLog(new StackFrame(true), Profile.OpType.Ini, "Preparazione file di log");
                if (Profile.IsDebugActive) Profile.StackFrameTmr(new StackFrame(true), Profile.OpType.Ini);

                // _RetElencoDich runs here and again after the personal-data table is written.
                // _RdTab070 fills form070Row before any transfer.
                _RetElencoDich();
                form070Row = _RdTab070();
                // The data transfer runs only when every file check left x at 0. If the archive
                // was already converted (x = 3) or a file check set x, only the log header and bridator
                // warning line are written.
                if (x == 0) {
                    _objTrasferimentiEventHandler = new TrasferimentiEventHandler();
                    int y;
                    // The earlier example "E" with "\EXP\IN" gives the source folder "E:\EXP\IN\",
                    // and each file name is appended to it.
                    string strCon = _strDCon + ":" + _strPCon + @"\";

                    // The region and province tables are loaded before any record is transferred.
                    _LoadTabRegioni();
                    _LoadTabProvince();

                    // Both lock flags go by ref only to _TrasAnagrafica, so any change it makes is
                    // what each _TrasQuadri call then receives by value.
                    var boLockedColl = true;
                    var bLockedDich = false;
                    try {

                        // Personal data is written and merged back into dsAnagrafica760 before any
                        // quadro, so the quadri start from the stored result.
                        _TrasAnagrafica(swLog, strCon + "760-ANA", bLoadinAll, ref boLockedColl, ref bLockedDich, strTitle); dsAnagrafica760 = (dsAnagrafica760)GestioneDataSet.EseguiMerge(dsAnagrafica760, (dsAnagrafica760)AcdaBase.ScriviDati(dsAnagrafica760));
                        // Each call passes its own y value: 2 or 0 for the company files and 1 for
                        // most ENTI files.
                        _RetElencoDich(); y = 2; _TrasQuadri(swLog, strCon, @"RF-QUA", _dsTmpTraSC.X802RFSoc.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 0; _TrasQuadri(swLog, strCon, @"IC-SOC", _dsTmpTraSC.X803IQSoc.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 0; _TrasQuadri(swLog, strCon, @"IC2-SOC", _dsTmpTraSC.X804IQ2Soc.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 0; _TrasQuadri(swLog, strCon, @"ACP-SOC", _dsTmpTraSC.X814ACPSoc.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 0; _TrasQuadri(swLog, strCon, @"ACF-SOC", _dsTmpTraSC.X815ACFSoc.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 0; _TrasQuadri(swLog, strCon, @"EC-SOC", _dsTmpTraSC.X812ECSoc.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 2; _TrasQuadri(swLog, strCon, @"RN-OPE", _dsTmpTraSC.X827FOSoc.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 1; _TrasQuadri(swLog, strCon, @"RD-ENTI", _dsTmpTraSC.X818RDEnti.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 1; _TrasQuadri(swLog, strCon, @"RE-ENTI", _dsTmpTraSC.X807REEnti.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 1; _TrasQuadri(swLog, strCon, @"RG-ENTI", _dsTmpTraSC.X806RGEnti.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 1; _TrasQuadri(swLog, strCon, @"IE-ENTI", _dsTmpTraSC.X808IQEnti.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 1; _TrasQuadri(swLog, strCon, @"ACP-ENTI", _dsTmpTraSC.X814ACPSoc.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 1; _TrasQuadri(swLog, strCon, @"ACF-ENTI", _dsTmpTraSC.X815ACFSoc.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 1; _TrasQuadri(swLog, strCon, @"EC-ENTI", _dsTmpTraSC.X812ECSoc.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 1; _TrasQuadri(swLog, strCon, @"IR-PUBBL", _dsTmpTraSC.X830IRPubb.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 0; _TrasQuadri(swLog, strCon, @"RF-ALTA", _dsTmpTraSC.X831RFAltA.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 0; _TrasQuadri(swLog, strCon, @"RF-EROG", _dsTmpTraSC.X833ErogSoc.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);

                        y = 2; _TrasQuadri(swLog, strCon, @"RN-ACC", _dsTmpTraSC.X823RNAcc.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 2; _TrasQuadri(swLog, strCon, @"IS-QUA", _dsTmpTraSC.X832ISQua.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 2; _TrasQuadri(swLog, strCon, @"RX-QUA", _dsTmpTraSC.X834RXQua.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 2; _TrasQuadri(swLog, strCon, @"IS-EXP", _dsTmpTraSC.X835ISExp.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);
                        y = 0; _TrasQuadri(swLog, strCon, @"RS-AGG", _dsTmpTraSC.X836RSAgg.TableName, bLoadinAll, y, strOpSezioni, strOpAnalisi, boLockedColl, bLockedDich, strTitle);

                        // After all quadri, the personal-data dataset is written and merged a
                        // second time.
                        dsAnagrafica760 = (dsAnagrafica760)GestioneDataSet.EseguiMerge(dsAnagrafica760, (dsAnagrafica760)AcdaBase.ScriviDati(dsAnagrafica760));

                        // After that, every non-null dataset collected in the container is written
                        // in turn. Null entries are skipped.
                        foreach (var v in _objDsContanier.colContainer.Values) {
                            if (v != null) {
                                AcdaBase.ScriviDati(v);
                            }
                        }
                    }
                    catch (Exception ex) {
                        // For third-party input the error is only shown, and execution continues
                        // to close the log and finish normally. For Quatelor it propagates to the
                        // caller.
                        if (_eProvenienza == Provenienza.CTB_Terzi) {
                            MessageBox.Show(ex.Message);
                        }
                        else {
                            throw ex;
                        }
                    }
                    finally {
                        // This runs on success and on error alike. It unlocks every record listed
                        // in lstLockedDich for this archive number.
                        foreach (var s in _objDsContanier.lstLockedDich) {
                            SHRGestioneUtenti.UnLockRecord(s, 1, true, "ARC", _strNumArc760, SHRGestioneUtenti.Procedure.PROCEDURA_760, SHRGestioneUtenti.ProcedureAnno.ATTUALE);
                        }
                    }
                }

                if (Profile.IsDebugActive) Profile.StackFrameLog(new StackFrame(true), Profile.OpType.Ini, "_TrasQuadri (Trasferimento dati)");
                // The writer is closed only on the normal path through this branch.
                swLog.Close();
            }

            if (Profile.IsDebugActive) Profile.StackFrameTmr(new StackFrame(true), Profile.OpType.Ini);
            // The log is opened for viewing only when the print option is "1", using the same file
            // name created earlier.
            if (strOpStampa == "1") RALNELIA.Framework.CS.Base.Serv_Utility.Utils.PrintFile_Async(strFileLog, true, _strDrvPrg760); // Visualizzazione del LOG
            if (Profile.IsDebugActive) Profile.StackFrameLog(new StackFrame(true), Profile.OpType.Ini, "PrintFile_Async (view LOG)");

            if (Profile.IsDebugActive) Profile.StackFrameTmr(new StackFrame(true), Profile.OpType.Ini);
            // This blocks until the TraImpMini task finishes, so the method never returns while
            // that task is still running.
            if (tskTraImpMini != null) Task.WaitAll(tskTraImpMini);
            if (Profile.IsDebugActive) Profile.StackFrameLog(new StackFrame(true), Profile.OpType.Ini, "Task.WaitAll(tskTraImpMini)");

            if (Profile.IsDebugActive) Profile.StackFrameLog(new StackFrame(true), "End");

            return bRetOk;
        }
    }
}
