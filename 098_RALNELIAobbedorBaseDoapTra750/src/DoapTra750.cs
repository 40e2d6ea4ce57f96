/*
 * Imports fixed-length ASCII transfer files into tax-return datasets, and can also pass a single
 * loaded return to an external export form. Tra750 parses the launch arguments and prepares paths,
 * users, database settings and input-file checks. It then runs _TrasAnagrafica to create or update
 * return headers, and _TrasQuadri once per section file; both find the target return through
 * _RecuperoDichiarazione and log every outcome through _Message. Section writers load rows through
 * the shared DSContainer, attach the ColorId change handler, copy fields and set 088 checklist
 * flags, and Tra750 finally writes every dataset and releases the locks. Per-row state such as
 * _drAnagragrafica750, _strCurrDich750, _strIniEs and the queued types lives in fields, so the
 * call order matters.
 */
using System;
using System.Data;
using System.IO;
using System.Windows.Forms;

using System.Collections.Generic;

using Bridator.Framework.Base.Serv_DefBase;
using Bridator.obbedor.Base.Serv_Persistenza;

using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using Bridator.Framework.Base.Pres_Utenti;

using RALNELIA.obbedor.Base.Serv_PerSysTracont;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using Bridator.Framework.Base.Serv_Utility;

namespace RALNELIA.obbedor.Base.Doap_Tra750
{
	/// <summary>
	/// Summary description for DoapTra750.
	/// </summary>
	public partial class DoapTra750
	{
		/// <summary>
		/// Private Obj Delegate.
		/// </summary>
		private TrasferimentiEventHandler _objTrasferimentiEventHandler;
		/// <summary>
		/// Private object Program
		/// </summary>
		private dynamic _objProgram;

        /// <summary>
        /// Archive number of the returns. Every new row gets it as Sys_NumArc and every lookup
        /// filters on it. Tra750 takes it from launch argument 4 and, for a logged user, rewrites a
        /// numeric value up to 999 to three digits: "7" becomes "007", while "1234" or a
        /// non-numeric value becomes "001".
        /// </summary>
        private string _strNumArc750 = "";

		/// <summary>
		/// Private CurrKeyDich
		/// </summary>
		private string _strCurrDich750 = "";

		/// <summary>
		/// Private object Config db
		/// </summary>
		private DbConfig _objDbConfig;
		/// <summary>
		/// Private object DataSetBase of Tabtrak
		/// </summary>
		private DataSetBase _objDsTabTrak;
		/// <summary>
		/// Private object DataSet of Tmp
		/// </summary>
        private dsTmpTraSP _dsTmpTraSP;
		/// <summary>
		/// Private variabile string company
		/// </summary>
		private string _strAzienda;

		/// <summary>
		/// Utente autorizzato aoa accedere alla dichuarazione
		/// </summary>
        private bool _bolUtenteAutorizzato = false;

		/// <summary>
		/// Contiene la struttura dsAnagrafica750
		/// </summary>
		public dsAnagrafica750 dsAnagrafica750 = null;

		/// <summary>
		/// Contiene il record 750_001 della corrente Dichiarazione
		/// </summary>
		private dsAnagrafica750._750_001Row _drAnagragrafica750 = null;

		/// <summary>
		/// Contiene il record 750_088 della corrente Dichiarazione
		/// </summary>
		private dsAnagrafica750._750_088Row _drQuadriCompilati750 = null;

		/// <summary>
		/// Contiene le Informazioni relative alla dichiarazione da trasferire
		/// </summary>
		private DataSetBase _dsElencoDich;

		/// <summary>
		/// Rappresenta la struttura del 750_070
		/// </summary>
		private ds750_070._750_070Row _dr070;


		/// <summary>
		/// Variabile utilizzata per identificare la provenienza del processo
		/// </summary>
		private Provenienza _eProvenienza;

		// Contiene le informazioni relative all'utente loggato
		static private RALNELIA.Framework.CS.Base.Serv_Utility_v3.Profile _objProfile;

		//Nuova versione 8 – 750_088 Quadri compilati______________________________________
		/// <summary>
		/// 18/04/2005
		/// Relativi controlli sui quadri compilati
		/// </summary>
		private DataSet _dsCodCampiPrincipale = null;

		/// <summary>
		/// 18/04/2005
		/// Indica il numero di finestre di trasferimento all'interno di DasmComp
		/// </summary>
        private Int16 _shrFormCount = 0;

		/// <summary>
		/// Public flag that the parameterised constructor sets to false and ElabStart sets to true
		/// once both of its form calls have returned, whether or not either call reported an error.
		/// </summary>
		public bool Eseguito = false;
		
		/// <summary>
		/// Questo dataset viene valorizzato da _ExtCercaDichCTB
		/// </summary>
		private DataSetBase _dsResult_ExtCercaCTB = null;

		/// <summary>
		/// Questo dataset viene valorizzato da _ControlloAziendaCTB
		/// </summary>
		private DataSetBase _dsResult_ControlloAziendaCTB = null;

		/// <summary>
		/// Questo dataset viene valorizzato da _CercaEsercizioCTB
		/// </summary>
		private DataSetBase _dsResult_CercaEsercizioCTB = null;

		/// <summary>
		/// Fornisce l'accesso alle risorse di Itsnet.ini
		/// </summary>
		private RALNELIA.Framework.CS.Base.Serv_Utility_v3.Configuration _objConf = null;

		/// <summary>
		/// Late-bound helper received by the constructor. ElabStart asks it for the parameter
		/// collection and for each parameter object. When it is null, _ExtCercaDichCTB returns an
		/// empty company code at once, which makes ControlliPreventivi return false.
		/// </summary>
		private dynamic _clsNet = null;

		/// <summary>
		/// Indica come valorizzato l'handle della form principale
		/// </summary>
        private int _FormHwnd = 0;

		/// <summary>
		/// Key, made of fiscal code and sub-code, of the row _TrasQuadri is handling. _CheckValNeg
		/// reads it so that a negative-value line in the report names the right taxpayer without
		/// the key being passed along.
		/// </summary>
		private string _strCurrCodFis = "";

		/// <summary>
		/// Variabile boolean che identifica se l'azione è Conversione(True) o Trasferimento(False) di tracciato
		/// </summary>
		private bool _bolFlagConversione = false;

		/// <summary>
		/// Variabile boolean che identifica se l'azione è Conversione Automatica di un file telematico(True) 
		/// da File Ext.per conto di Riconversione
		/// </summary>
		private bool _bolFlagConvDaFileTelem = false;

		/// <summary>
		/// Variabile boolean che identifica se accedo al Doasm da Trasferimenti o da DocNova
		/// </summary>
		private bool _bolFlagDaFileTelem = false;

		/// <summary>
		/// Variabile boolean ...
		/// </summary>
		private bool _bolWriteQuaIrap = false;

		/// <summary>
		/// Intero per identificare se il quadRo che sto per trasferire è chiuso  l'anno di origine
		/// </summary>
		private int _intFlagQuadroChiuso = 0;

		/// <summary>
		/// List di stringhe elenco delle dichiarazioni da eliminare
		/// </summary>
		private System.Collections.Generic.List<string> _lstDichDelete = new System.Collections.Generic.List<string>();

		/// <summary>
		/// List di stringhe elenco dei Codici identificativi dei dipendenti di provenienza
		/// </summary>
		private System.Collections.Generic.List<string> _lstIrapBlock = new System.Collections.Generic.List<string>();

		/// <summary>
		/// Variabile utilizzata per identificare la provenienza del processo
		/// </summary>
		private string _strDrvPrg750 = "";

		/// <summary>
		/// Variabile utilizzata per identificare la provenienza del processo
		/// </summary>
		private string _strDrvArc750 = "";

		/// <summary>
		/// Variabile utilizzata per identificare la cartella di Origine
		/// </summary>
		private string _strDCon = "";

		/// <summary>
		/// Variabile utilizzata per identificare la cartella di Destinazione
		/// </summary>
		private string _strPCon = "";

		/// <summary>
		/// Period start of the current file row, in the same day-month-year layout as the default
		/// "0101" followed by the previous year. _Message prints it through the "##/##/####" mask,
		/// _FindKeyUnivoca and _Fronte reorder it with Calcoli.GiraDataGGMMAAAA, and the attachment
		/// name built in _TrasAnagrafica embeds it.
		/// </summary>
		private string _strIniEs = "";

		/// <summary>
		/// Period end in the same layout; its default is "3112" followed by the previous year. Both
		/// callers replace the two values together, so the pair never mixes a date from the file
		/// with a default.
		/// </summary>
		private string _strFinEs = "";

		/// <summary>
		/// Simulation marker of the current row: "X" when the row's Simulazione flag is set and a
		/// single space otherwise. It feeds the unique-key search in _FindKeyUnivoca and the S
		/// column of the report.
		/// </summary>
		private string _strSimulazione = "";

        // "" OPZIONE???????????
        // Dichiarazione fatta con il supporto ad hoc
		private Int16 _shrTipoDichiarazione = 0;

		// Copiato dalla vecchia gestione, "Flag" (Manuale=0/Supporto=1/WinTelemacoPersonal=2)
		private Int16 _shrmTipoDich = 0;

		// Copiato dalla vecchia gestione, "Flag" (Manuale=0/Supporto=1/WinTelemacoPersonal=2)
		private Int16 _shrmTipoDich_Irap = 0;

		// nuova gestione percorso log catena TraSp
		private StreamWriter _swFileLog = null;

		#region metodi aggiunti per le personalizzazioni
        /// <summary>
        /// Cache shared by every section writer. It holds one dataset per section type, the return
        /// now being processed (DichCorr) and the return numbers locked during this run. At the end
        /// Tra750 saves each cached dataset and unlocks each entry of lstLockedDich in its finally
        /// block.
        /// </summary>
        private DSContainer _objDsContanier = new DSContainer();

		/// <summary>
		/// Tabella regioni
		/// </summary>
		private DataSetBase _dsT130Regioni = null;

		/// <summary>
		/// Tabella province
		/// </summary>
		private DataSetBase _dsT181Province = null;

		#endregion getter e setter
		#region metodi aggiunti private
        /// <summary>
        /// Imposta i valori correnti per la dichiarazione all'interno del dataset fornito.
        /// </summary>
        /// <param name="objDsAnagrafica750"></param>
        /// <param name="strKeyDic">Facolatativo: se impostato insieme allo strNumArc posiziona il puntatore sul record corretto, altrimenti prende la prima riga della tabella</param>
        /// <param name="strNumArc">Facolatativo: se impostato insieme allo strKeyDic posiziona il puntatore sul record corretto, altrimenti prende la prima riga della tabella</param>
        private void _SetCurrRecordsAna(dsAnagrafica750 objDsAnagrafica750, string strKeyDic = "", string strNumArc = "")
        {
            // With both keys given, looks up the 001 row by return and archive, and the 088 row by
            // return, the fixed section code "088" and archive. _Fronte relies on this to make a
            // return it has just added the current one before loading the related sections.
            if ((strKeyDic != "") && (strNumArc != ""))
            {
                this._drAnagragrafica750 = objDsAnagrafica750._750_001.FindByKey(strKeyDic, strNumArc);
                this._drQuadriCompilati750 = objDsAnagrafica750._750_088.FindByKey(strKeyDic, "088", strNumArc);
            }
            else
            {
                // Without keys the first row of each table is used. If 001 is empty, neither field
                // is assigned. If only 088 is empty, the 088 field keeps whatever it held before,
                // so an empty dataset does not clear the previous current rows.
                if (objDsAnagrafica750._750_001.Rows.Count > 0)
                {
                    this._drAnagragrafica750 = objDsAnagrafica750._750_001[0];
                    if (objDsAnagrafica750._750_088.Rows.Count > 0)
                        this._drQuadriCompilati750 = objDsAnagrafica750._750_088[0];
                }
            }
        }
		#endregion metodi aggiunti private

		#region metodi aggiunti pubblici	
		/// <summary>
		/// 21/05/2004
		/// Costruttore ovverloadizzato
		/// </summary>
		public DoapTra750()
		{
		}

		/// <summary>
		/// 21/05/2004
		/// Costruttore ovverloadizzato
		/// </summary>
		public DoapTra750( dsAnagrafica750 objdsAnagrafica750,
			string strNumArc,
			DataSet dsCodCampiPrincipale,
			bool bolUtenteAutorizzato,
			Int16 shrFormCount,
			DbConfig objDbConfig,
			RALNELIA.Framework.CS.Base.Serv_Utility_v3.Configuration objConf,
			object clsNET,
			int FormHwnd
			)
		{
			// The archive number and dataset are stored first because _SetCurrRecordsAna, called
			// right after without keys, makes the first 001 and 088 rows current, and
			// ControlliPreventivi and ElabStart read only those rows.
			_strNumArc750 = strNumArc;
			this.dsAnagrafica750 = objdsAnagrafica750;

            this._SetCurrRecordsAna(this.dsAnagrafica750);

			// The remaining arguments are kept as given. They are the field-code table for the
			// ColorId handler, the authorisation flag tested by ControlliPreventivi, the window
			// count tested by _ExtCercaDichCTB, and the database configuration, configuration
			// reader, late-bound helper and window handle used by the company lookup and by
			// ElabStart.
			_dsCodCampiPrincipale = dsCodCampiPrincipale;
			_bolUtenteAutorizzato = bolUtenteAutorizzato;
			_shrFormCount = shrFormCount;

			_objDbConfig = objDbConfig;
			_objConf = objConf;
			_clsNet = clsNET;
			_FormHwnd = FormHwnd;

			// Starts unset so the caller can tell whether ElabStart has run on this instance.
			Eseguito = false;

			// Program: Program -Trasferimenti 750
			_objProgram = Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.GetProg(
				(Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.Procedure) 3,
                (Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.ProcedureAnno)1, "");
		}
		#endregion metodi aggiunti pubblici

		#region Metodi aggiunti per gestione controlli preventivi (TRASFERIMENTI QUADRI  77 E 88)
        /// <summary>
        /// 04/04/2005
        /// </summary>
        /// <returns></returns>
        public bool ControlliPreventivi()
        {
            // Returns true only when every check passes: both current rows exist, ImmSeqEse is not
            // "X", _ExtCercaDichCTB finds a company code, the user is authorised and the 088 row's
            // PronSta is not "X". A successful run also leaves the code in _strAzienda, which
            // ElabStart sends on, so this method has to run first.
            bool bolOutput = false;

            #region Check Esistenza e pronta_trasferimento Quadro
            // Check esistenza Quadro 88
            if (this._drQuadriCompilati750 == null || this._drAnagragrafica750 == null)
                return false;

            // 29/01/07: Se la dichiarazione è cessata automaticamente X esci start.
            if (this._drAnagragrafica750.ImmSeqEse == "X")
                return false;

            #endregion

            // The company lookup stores its query results in fields of this instance, so a second
            // call reuses the first answers. A blank code, including the one returned when _clsNet
            // is null, ends the check with false.
            this._strAzienda = this._ExtCercaDichCTB();
            if (String.IsNullOrEmpty(this._strAzienda.Trim()))
                return false;

            // 18/04/05: Aggiunto utente autorizzato
            if (this._bolUtenteAutorizzato)
            {
                // Procede solo se Pronta_trasferimento non è già impostata
                if (this._drQuadriCompilati750.PronSta != "X")
                    bolOutput = true;
            }
            // bolOutput stays false for a user who is not authorised, even when every other check
            // passes.
            return bolOutput;
        }

        #endregion
    }
}

// ---- DoapTra750.2.cs ----
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    using System;
    using System.Data.SqlClient;
    using System.Windows.Forms;
    using Bridator.Framework.Base.Pres_Utenti;
    using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
    using RALNELIA.obbedor.Base.Serv_PerSysTracont;
    public partial class DoapTra750
    {

        /// <summary>
        /// Builds the parameter list for the external export form from this instance's state, opens
        /// the form modally and then brings the main window forward. It reads _strAzienda, so
        /// ControlliPreventivi must have succeeded first. It always returns true: Esito is never
        /// changed, and a failure of either form call is only shown in a message box.
        /// </summary>
        public Boolean ElabStart()
        {
            Boolean Esito = true;
            String Riga;
            // Each parameter is a new object from _clsNet, given a field name (Campo) and a value
            // (Valore), and appended to the collection in this order.
            dynamic Parametri = _clsNet.GetEmptyCollection;
            dynamic Parametro;

            Parametro = _clsNet.GetClsNetParameter;
            Parametro.Campo = "NumAzienda";
            Parametro.Valore = _strAzienda;
            Parametri.Add(Parametro);

            Parametro = _clsNet.GetClsNetParameter;
            Parametro.Campo = "Procedura";
            // The procedure key sent here comes from SHRGestioneUtenti.GetKeyProcedura for the
            // current year of the procedure.
            Parametro.Valore = SHRGestioneUtenti.GetKeyProcedura(SHRGestioneUtenti.Procedure.LGF_SAP, SHRGestioneUtenti.ProcedureAnno.CORRENTE);
            Parametri.Add(Parametro);

            Parametro = _clsNet.GetClsNetParameter;
            Parametro.Campo = "AnnoProcedura";
            Parametro.Valore = CommonLibrary.Ambient.Anno_Corr;
            Parametri.Add(Parametro);

            Parametro = _clsNet.GetClsNetParameter;
            Parametro.Campo = "NumArchivio";
            Parametro.Valore = _strNumArc750;
            Parametri.Add(Parametro);

            Parametro = _clsNet.GetClsNetParameter;
            Parametro.Campo = "LenArchivio";
            // Record length and paths come from the program descriptor fetched in the constructor
            // and kept in _objProgram.
            Parametro.Valore = _objProgram.CatLenght;
            Parametri.Add(Parametro);

            Parametro = _clsNet.GetClsNetParameter;
            Parametro.Campo = "PathProcedura";
            // Drive and path are joined, and a trailing backslash is added only when it is
            // missing: "C:" plus "\PRG" becomes "C:\PRG\", while "C:\PRG\" stays as it is.
            Parametro.Valore = _objProgram.Drive + _objProgram.CompletePath;
            if (!Parametro.Valore.EndsWith("\\"))
            {
                Parametro.Valore += "\\";
            }
            Parametri.Add(Parametro);

            Parametro = _clsNet.GetClsNetParameter;
            Parametro.Campo = "DriveArchivi";
            // Substring(0) returns the whole ArchiveDrive string unchanged.
            Parametro.Valore = _objProgram.ArchiveDrive.Substring(0);
            Parametri.Add(Parametro);

            Parametro = _clsNet.GetClsNetParameter;
            // Sent as the text "True" only when the 088 field ChkLst_TraImpCalc equals 2; any
            // other value sends "False".
            Parametro.Campo = "TrasfFiscSoloStudi";
            Parametro.Valore = "False";
            if (_drQuadriCompilati750.ChkLst_TraImpCalc == 2)
            {
                Parametro.Valore = "True";
            }
            Parametri.Add(Parametro);

            // The simulation parameters are added only for a return marked "X" in Simulazione, and
            // only when _CercaEsercizioCTB finds exactly one fiscal year for the return's period.
            // Otherwise the form gets neither Simulazione nor Esercizio.
            if (_drAnagragrafica750.Simulazione == "X")
            {
                Riga = _CercaEsercizioCTB(_strAzienda);
                if (!string.IsNullOrEmpty(Riga))
                {
                    Parametro = _clsNet.GetClsNetParameter;
                    Parametro.Campo = "Simulazione";
                    Parametro.Valore = "True";
                    Parametri.Add(Parametro);

                    Parametro = _clsNet.GetClsNetParameter;
                    Parametro.Campo = "Esercizio";
                    Parametro.Valore = Riga;
                    Parametri.Add(Parametro);
                }
            }

            // Riga is cleared before each call and receives the error text through the out
            // parameter. A false result shows that text but does not stop the next step.
            Riga = "";
            if (!Utils.ItalMenu_LoadModalForm(_clsNet, "AziOpaExpUnico2", SHRGestioneUtenti.GetKeyProcedura(SHRGestioneUtenti.Procedure.UNICO, SHRGestioneUtenti.ProcedureAnno.CORRENTE), 1, Parametri, _FormHwnd, out Riga))
            {
                MessageBox.Show(Riga);
            }

            Riga = "";
            if (!Utils.Italmenu_BringToFrontMdiVb6(_clsNet, out Riga))
            {
                MessageBox.Show(Riga);
            }

            // Set after both calls whatever their outcome.
            Eseguito = true;
            return Esito;
        }
    }
}

// ---- DoapTra750.3.cs ----
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    public partial class DoapTra750
    {
        /// <summary>
        /// Reads the anagrafica file into the temporary X801Anagra table and handles its rows in
        /// file order. For each row it finds the target return, creates a new one (_Fronte) or
        /// updates an existing one (_VarFro), logs one report line and copies the row's XML
        /// attachment into the archive folder. bolLockUpdate only decides whether existing returns
        /// are locked before update; a new return is always locked.
        /// </summary>
        private void _TrasAnagrafica(System.IO.StreamWriter swFileLog, string strFileIn, bool bolLockUpdate)
        {
            // Section code "A " is mapped to the label Frontespizio in _Message, which trims it
            // first.
            string strQua = "A ";
            RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.FileAsciiToDs(_dsTmpTraSP, strFileIn, _dsTmpTraSP.X801Anagra.TableName);
            string strDichKey = "";
            foreach (RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X801AnagraRow dr in _dsTmpTraSP.X801Anagra)
            {
                // Builds the 17-character key used for every lookup: the fiscal code with leading
                // whitespace removed and padded to 16, then the one-character sub-code. For
                // example "12345678901" with a blank sub-code becomes the eleven digits followed
                // by six spaces.
                strDichKey = dr.X801_CodFis.TrimStart(new char[0]).PadRight(16) + dr.X801_SubIns.PadRight(1);
                _strIniEs = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr.X801_IniPer);
                _strFinEs = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr.X801_FinPer);
                // When either period date is missing, both default to the whole previous year,
                // 0101 to 3112. A row never ends up with only one of bridator two dates taken from the
                // file.
                if (string.IsNullOrEmpty(_strIniEs) || string.IsNullOrEmpty(_strFinEs))
                {
                    _strIniEs = "0101" + RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Prec;
                    _strFinEs = "3112" + RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Prec;
                }

                // These values are instance state read later by _FindKeyUnivoca and _Message for
                // this same row, so they are set before _RecuperoDichiarazione runs.
                _strSimulazione = dr.X801_Simulazione ? "X" : " ";
                short shrTipoDich = 0;
                // A type that is not a valid short leaves shrTipoDich at 0, which makes
                // _RecuperoDichiarazione search by key only.
                short.TryParse(dr.X801_TipoDich, out shrTipoDich);
                // bolRec receives whether a matching return may be updated. bolFor receives
                // whether the matches had PronSta set, and is only filled when a typed search
                // falls back to the key-only search. bolAna records that the attachment should be
                // copied.
                bool bolRec = false;
                bool bolFor = false;
                bool bolAna = false;
                DoapTra750.Modalita eMod = DoapTra750.Modalita.Inserimento;
                // False means the key was blank, the fiscal-code check failed or the type was
                // outside 0 to 5. The row is then skipped, with a report line in the last two
                // cases.
                if (_RecuperoDichiarazione(swFileLog, strDichKey, strQua, shrTipoDich, out eMod, ref bolRec, ref bolFor))
                {
                    // A new return is created when no match was found, or when bolFor reports that
                    // the matches had PronSta set. The non-short-circuit | gives the same result
                    // as || here.
                    if (eMod == DoapTra750.Modalita.Inserimento | bolFor)
                    {
                        // A type of 0 from the file is stored as 1.
                        _shrTipoDichiarazione = shrTipoDich == 0 ? (short)1 : shrTipoDich;
                        int curd = 0;
                        int cur = 0;
                        // The new return number is one more than the larger of two values: the
                        // KeyDic value the aggregate query returns for this archive in the
                        // database, and the largest KeyDic already in dsAnagrafica750. The
                        // in-memory value is needed because new headers stay in memory until
                        // Tra750 writes them after the whole file.
                        Bridator.Framework.Base.Acda_AccessoBase.ComandiDB objCmd = new Bridator.Framework.Base.Acda_AccessoBase.ComandiDB();
                        Bridator.Framework.Base.Acda_Accesso.SQLHelper.SelectColumns objSelCol = new Bridator.Framework.Base.Acda_Accesso.SQLHelper.SelectColumns();
                        objSelCol.AddColumnPrinc(dsAnagrafica750._750_001.KeyDicColumn.ColumnName, true);
                        Bridator.Framework.Base.Acda_Accesso.SQLHelper objSQLH = new Bridator.Framework.Base.Acda_Accesso.SQLHelper(0, dsAnagrafica750._750_001.TableName, objSelCol);
                        // The query is limited to rows whose Sys_NumArc equals the archive of this
                        // run.
                        objSQLH.AddConfCampoValore("", dsAnagrafica750._750_001.TableName, dsAnagrafica750._750_001.Sys_NumArcColumn.ColumnName, Bridator.Framework.Base.Acda_Accesso.SQLHelper.TipoConfronto.Uguale, _strNumArc750);
                        Bridator.Framework.Base.Serv_DefBase.DataSetBase objRetTable = objCmd.EseguiAggregazione(dsAnagrafica750._750_001.NomeDatabase, objSQLH.CreateSQL());
                        // A null result, for an archive with no returns yet, leaves cur at 0.
                        if (objRetTable.Tables[0].Rows[0][0] != System.Convert.DBNull) cur = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.ValInt(objRetTable.Tables[0].Rows[0][0].ToString());
                        // Compute over the in-memory table also covers returns created earlier in
                        // this same loop.
                        object oTemp = dsAnagrafica750._750_001.Compute("Max(KeyDic)", "Sys_NumArc = '" + _strNumArc750 + "'");
                        int iVal = 0;
                        if (oTemp != System.DBNull.Value) iVal = System.Convert.ToInt16(oTemp);
                        // Example: database value 12 and in-memory maximum 15 give curd 16 and the
                        // key "0016". With both at 0, the first return becomes "0001".
                        if (iVal > cur) curd = iVal; else curd = cur;
                        curd += 1;
                        _strCurrDich750 = string.Format("{0:D4}", curd);
                        // Keys have four digits, so a computed number above 9999 creates nothing
                        // and writes no report line.
                        if (curd > 0 && curd <= 9999)
                        {
                            bool bolCLL = true;
                            // A return already locked in this run is not locked again. Otherwise
                            // LockRecord must succeed, and the key is remembered so that the
                            // finally block in Tra750 releases it.
                            if ((_objDsContanier.lstLockedDich.Contains(_strCurrDich750.ToString()) == false))
                            {
                                if (Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.LockRecord(_strCurrDich750, 1, true, "ARC", false, _strNumArc750, Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.Procedure.DichiarazioneSp, Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.ProcedureAnno.Corrente))
                                {
                                    _objDsContanier.lstLockedDich.Add(_strCurrDich750.ToString());
                                    bolCLL = true;
                                }
                                else
                                    bolCLL = false;
                            }

                            // A failed lock skips the return without a report line. On success the
                            // ColorId handler is created for this return, loaded from its XML,
                            // used while _Fronte fills the rows, saved, and then set to null so
                            // the next return gets its own.
                            if (bolCLL)
                            {
                                _objTrasferimentiEventHandler.create_ColorId("CTB", Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.Procedure.DichiarazioneSp, Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.ProcedureAnno.Corrente, _strNumArc750, _strCurrDich750, _dsCodCampiPrincipale, null);
                                _objTrasferimentiEventHandler.ColorId.ClrLoadXML(true);
                                // _Fronte receives the key again as curd.ToString().PadLeft(4,
                                // '0'), which gives the same text as the "{0:D4}" format above.
                                _Fronte(dr, curd.ToString().PadLeft(4, '0'));
                                bolAna = true;
                                // Message 1 writes the return number with an "X" in the recovered
                                // column.
                                _Message(swFileLog, _strCurrDich750, 1, strQua, strDichKey, "");
                                _objTrasferimentiEventHandler.ColorId.ClrSaveXml();
                                _objTrasferimentiEventHandler.ColorId = null;
                            }
                        }
                    }
                    else
                    {
                        // An existing return keeps bridator own number. Bridator type falls back in order:
                        // the stored type, the IRAP type, the type from the file, and finally 1.
                        _strCurrDich750 = _drAnagragrafica750.KeyDic;
                        _shrTipoDichiarazione = _drAnagragrafica750.TipoDich != 0 ? _drAnagragrafica750.TipoDich : _drAnagragrafica750.TipoDich_IRAP;
                        if (_shrTipoDichiarazione == 0) _shrTipoDichiarazione = shrTipoDich;
                        if (_shrTipoDichiarazione == 0) _shrTipoDichiarazione = 1;
                        if (bolRec)
                        {
                            // Only third-party imports change an existing return. From any other
                            // source the return is accepted unchanged, but bridator attachment is still
                            // copied.
                            if (_eProvenienza == DoapTra750.Provenienza.CTB_Terzi)
                            {
                                // A return whose 088 PronSta is "X" is not changed and gets
                                // message 4, "Dichiarazione chiusa".
                                if (_drQuadriCompilati750.PronSta != "X")
                                {
                                    bool bolCLL = true;
                                    // With bolLockUpdate false the update goes ahead without
                                    // taking any lock.
                                    if (bolLockUpdate)
                                    {
                                        if (_objDsContanier.lstLockedDich.Contains(_strCurrDich750) == false)
                                        {
                                            if (Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.LockRecord(_strCurrDich750, 1, true, "ARC", false, _strNumArc750, Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.Procedure.DichiarazioneSp, Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.ProcedureAnno.Corrente))
                                            {
                                                _objDsContanier.lstLockedDich.Add(_strCurrDich750);
                                                bolCLL = true;
                                            }
                                            else
                                                bolCLL = false;
                                        }
                                    }

                                    if (bolCLL)
                                    {
                                        _objTrasferimentiEventHandler.create_ColorId("CTB", Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.Procedure.DichiarazioneSp, Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.ProcedureAnno.Corrente, _strNumArc750, _strCurrDich750, _dsCodCampiPrincipale, null);
                                        _objTrasferimentiEventHandler.ColorId.ClrLoadXML(true);
                                        // _VarFro rewrites only the blocks that the file row asks
                                        // for, leaving the other header fields as stored.
                                        _VarFro(dr);
                                        bolAna = true;
                                        _Message(swFileLog, _strCurrDich750, 1, strQua, strDichKey, "");
                                        _objTrasferimentiEventHandler.ColorId.ClrSaveXml();
                                        _objTrasferimentiEventHandler.ColorId = null;
                                    }
                                }
                                else
                                {
                                    // The ready return is still not marked with bolAna, so its
                                    // attachment is not copied.
                                    _Message(swFileLog, _strCurrDich750, 4, strQua, strDichKey, "");
                                }
                            }

                            else
                            {
                                // No data is changed here, but bolAna still lets the attachment be
                                // copied.
                                bolAna = true;
                            }
                        }

                        else
                        {
                            // Message 11 writes "Tipo dichiarazione incongruente" for the return.
                            _Message(swFileLog, _strCurrDich750, 11, strQua, strDichKey, "");
                        }
                    }

                    if (bolAna)
                    {
                        // Attachment name is the key, period start and period end followed by
                        // ".XML", with every space turned into an underscore. For "12345678901", a
                        // blank sub-code and the default period, the name is the digits, six
                        // underscores, "0101" and the previous year, "3112" and the previous year,
                        // and ".XML".
                        string strFileOut = (strDichKey + _strIniEs + _strFinEs + ".XML").Replace(' ', '_');
                        // The source folder is rebuilt from the drive letter and path that Tra750
                        // split apart, so "D" plus ":" plus "\IN" gives "D:\IN\" followed by the
                        // name.
                        string strFileSR = _strDCon + ":" + _strPCon + "\\" + strFileOut;
                        string strPathOut = _strDrvArc750 + "\\";
                        // The target is drive, root, current year, "750-" plus current year,
                        // ARCHIVI, archive number and name. The copy runs only when the source
                        // exists, and it overwrites an earlier copy.
                        strPathOut = System.IO.Path.Combine(strPathOut, Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.GetPathRootSetup(_strDrvArc750), RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Corr, "750-" + RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Corr, "ARCHIVI", _strNumArc750, strFileOut);
                        if (System.IO.File.Exists(strFileSR)) System.IO.File.Copy(strFileSR, strPathOut, true);
                    }
                }
            }

            // Emptying the temporary table lets the same dataset be reused by later calls;
            // _TrasQuadri clears its own table the same way.
            _dsTmpTraSP.X801Anagra.Clear();
        }

        /// <summary>
        /// Returns true when the current return's sections carry one of three source markers. It
        /// checks the first 072 row for Provenienza 3, then the first 044 row for Provenienza 3,
        /// then the first 040 row for TipoIns 1, and returns at the first match. It returns false
        /// when none matches or a section has no rows.
        /// </summary>
        private bool _ProvenienzaDaImposte()
        {
            Bridator.Framework.Base.Serv_DefBase.Conditions tConditions;
            string strJoin;
            var ds072 = new Bridator.obbedor.Base.Serv_Persistenza.ds750_072();
            // Each section is loaded through the shared container with bolFirst true and filtered
            // on the current return and archive, so _drAnagragrafica750 and DichCorr must already
            // point at that return.
            _PrepareCondition(ds072._750_072.TableName, out tConditions, out strJoin);
            System.Data.DataRow[] drsResult;
            ds072 = (Bridator.obbedor.Base.Serv_Persistenza.ds750_072)_objDsContanier.Load(ds072, ds072._750_072.TableName, tConditions, strJoin, out drsResult, true);
            if ((drsResult) != null && drsResult.Length != 0)
            {
                if (((Bridator.obbedor.Base.Serv_Persistenza.ds750_072._750_072Row)drsResult[0]).Provenienza == 3) return true;
            }

            var ds044 = new Bridator.obbedor.Base.Serv_Persistenza.ds750_044();
            _PrepareCondition(ds044._750_044.TableName, out tConditions, out strJoin);
            System.Data.DataRow[] drsResult44;
            ds044 = (Bridator.obbedor.Base.Serv_Persistenza.ds750_044)_objDsContanier.Load(ds044, ds044._750_044.TableName, tConditions, strJoin, out drsResult44, true);
            if ((drsResult44) != null && drsResult44.Length != 0)
            {
                if (((Bridator.obbedor.Base.Serv_Persistenza.ds750_044._750_044Row)drsResult44[0]).Provenienza == 3) return true;
            }

            var ds040 = new Bridator.obbedor.Base.Serv_Persistenza.ds750_040();
            _PrepareCondition(ds040._750_040.TableName, out tConditions, out strJoin);
            System.Data.DataRow[] drsResult40;
            ds040 = (Bridator.obbedor.Base.Serv_Persistenza.ds750_040)_objDsContanier.Load(ds040, ds040._750_040.TableName, tConditions, strJoin, out drsResult40, true);
            if ((drsResult40) != null && drsResult40.Length != 0)
            {
                if (((Bridator.obbedor.Base.Serv_Persistenza.ds750_040._750_040Row)drsResult40[0]).TipoIns == 1) return true;
            }

            return false;
        }

        /// <summary>
        /// Checks a row's key and type and looks for an existing return to update. It returns false
        /// for a blank key, a failing fiscal-code check or a type outside 0 to 5. Otherwise it
        /// returns true, with eModalita Variazione and the return loaded as current when one was
        /// found, or Inserimento when none was.
        /// </summary>
        private bool _RecuperoDichiarazione(System.IO.StreamWriter swFileLog, string strCodFis, string strQua, int intTipoDich, out DoapTra750.Modalita eModalita, ref bool bolAggiorna, ref bool bolDivPront)
        {
            // _CheckCF_PI supplies the message number to log when the code fails its check.
            int nSeqError = 0;
            eModalita = DoapTra750.Modalita.Inserimento;
            // A blank key is skipped without a report line.
            if (strCodFis.Trim() == "")
                return false;
            else if (!_CheckCF_PI(strCodFis, out nSeqError))
            {
                // The row has no return number yet, so the number passed to _Message is empty and
                // prints as zeros or dashes depending on the message.
                _Message(swFileLog, "", nSeqError, strQua, strCodFis, "");
                return false;
            }

            else if (intTipoDich < 0 | intTipoDich > 5)
            {
                _Message(swFileLog, "", 10, strQua, strCodFis, "");
                return false;
            }

            else
            {
                // With no declared type, a return with the same key is taken and bolDivPront is
                // left untouched.
                if (intTipoDich == 0)
                {
                    if (_CercaByKeyCodFis(strCodFis, ref eModalita, false, ref bolDivPront)) bolAggiorna = true;
                }

                else
                {
                    // With a declared type, an exact match on key, period, simulation and type
                    // wins. Only when none exists does the key-only search run, and this time it
                    // also reports through bolDivPront whether the matches had PronSta set.
                    if (_FindKeyUnivoca(strCodFis, intTipoDich))
                    {
                        eModalita = DoapTra750.Modalita.Variazione;
                        bolAggiorna = true;
                    }

                    else bolAggiorna = _CercaByKeyCodFis(strCodFis, ref eModalita, true, ref bolDivPront);
                }

                return true;
            }
        }

        /// <summary>
        /// Searches the list of returns (_dsElencoDich, rebuilt by _RetElencoDich) for rows with
        /// this key and, if there are any, loads one as current. It walks the matches in order and
        /// stops at the first whose PronSta is null. When all of them have PronSta set, the last
        /// one is used.
        /// </summary>
        private bool _CercaByKeyCodFis(string strCodFis, ref DoapTra750.Modalita eModalita, bool bolAbilitaControlloDivPront, ref bool bolDivPront)
        {
            // Keys built by the callers already have 17 characters, so PadRight(17) changes
            // nothing for them.
            System.Data.DataRow[] drsResult = _dsElencoDich.Tables[0].Select("KeyCodFis = '" + strCodFis.PadRight(17) + "'");
            System.Data.DataRow drObj = null;
            bool bolRet = false;
            if ((drsResult) != null && drsResult.Length != 0)
            {
                eModalita = DoapTra750.Modalita.Variazione;
                for (int i = 0; i <= drsResult.Length - 1; i++)
                {
                    drObj = drsResult[i];
                    // Example with matches A (PronSta set) and B (PronSta null): A raises
                    // bolDivPront when the check is enabled, then B stops the loop and becomes
                    // drObj. With A and B both set, the flag is raised and B, the last, is used.
                    if (drObj["PronSta"] == System.DBNull.Value)
                    {
                        break;
                    }

                    if (bolAbilitaControlloDivPront) bolDivPront = true;
                }
            }

            // eModalita becomes Variazione only when rows were found above, because the callers
            // pass it in as Inserimento; drObj is then never null.
            if (eModalita == DoapTra750.Modalita.Variazione)
            {
                // _GetDsAnagrafica makes the chosen return current for the section writers that
                // follow.
                _GetDsAnagrafica(drObj["KeyDic"].ToString(), _strNumArc750);
                bolRet = true;
            }

            return bolRet;
        }

        /// <summary>
        /// Tries four variants of the unique key in order against the list of returns and loads the
        /// first match. They are IRAP flag 2 with both types, flag 0 with only TipoDich, flag 1
        /// with only TipoDich_IRAP, and flag 0 with no type. The flag values follow
        /// _W_UpdAnagrafica, which stores 0 when only TipoDich is set, 1 for IRAP only and 2 for
        /// both.
        /// </summary>
        private bool _FindKeyUnivoca(string strCodFis, int intTipoDich)
        {
            System.Data.DataRow drVar;
            var objCU = new ChiaveUnivoca();
            objCU.KeyCodFis = strCodFis;
            // The period strings are reordered with Calcoli.GiraDataGGMMAAAA before they go into
            // the key, and the simulation marker is copied as it is.
            objCU.IniPer = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.GiraDataGGMMAAAA(_strIniEs);
            objCU.FinPer = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.GiraDataGGMMAAAA(_strFinEs);
            objCU.Simulazione = _strSimulazione;
            objCU.ReddIrap = 2;
            objCU.TipoDich = intTipoDich;
            objCU.TipoDich_IRAP = intTipoDich;
            objCU.TipoDich_CNM = 0;
            // GetQuery4Dataset turns the key into a DataTable.Select filter, and FirstOrDefault
            // yields null when nothing matches.
            drVar = System.Linq.Enumerable.FirstOrDefault(_dsElencoDich.Tables[0].Select(objCU.GetQuery4Dataset()));
            if (drVar != null)
            {
                _GetDsAnagrafica(drVar["KeyDic"].ToString(), _strNumArc750);
                return true;
            }

            // Second attempt: a return stored with only the main type.
            objCU.ReddIrap = 0;
            objCU.TipoDich = intTipoDich;
            objCU.TipoDich_IRAP = 0;
            objCU.TipoDich_CNM = 0;
            drVar = System.Linq.Enumerable.FirstOrDefault(_dsElencoDich.Tables[0].Select(objCU.GetQuery4Dataset()));
            if (drVar != null)
            {
                _GetDsAnagrafica(drVar["KeyDic"].ToString(), _strNumArc750);
                return true;
            }

            // Third attempt: a return stored with only the IRAP type.
            objCU.ReddIrap = 1;
            objCU.TipoDich = 0;
            objCU.TipoDich_IRAP = intTipoDich;
            objCU.TipoDich_CNM = 0;
            drVar = System.Linq.Enumerable.FirstOrDefault(_dsElencoDich.Tables[0].Select(objCU.GetQuery4Dataset()));
            if (drVar != null)
            {
                _GetDsAnagrafica(drVar["KeyDic"].ToString(), _strNumArc750);
                return true;
            }

            // Last attempt: a return stored without any type.
            objCU.ReddIrap = 0;
            objCU.TipoDich = 0;
            objCU.TipoDich_IRAP = 0;
            objCU.TipoDich_CNM = 0;
            drVar = System.Linq.Enumerable.FirstOrDefault(_dsElencoDich.Tables[0].Select(objCU.GetQuery4Dataset()));
            if (drVar != null)
            {
                _GetDsAnagrafica(drVar["KeyDic"].ToString(), _strNumArc750);
                return true;
            }

            // False leaves the current return unchanged and lets the caller fall back to the
            // key-only search.
            return false;
        }

        /// <summary>
        /// Creates a new return. It adds the 001 header and 088 checklist rows, plus new rows for
        /// sections 027, 034, 035 and 450, all keyed by strKeyDic and the archive, and fills the
        /// header from the file row. Only the 001 and 088 rows are watched by the ColorId handler,
        /// and the key columns KeyCodFis and KeyRagSoc are written after it is removed.
        /// </summary>
        private void _Fronte(RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X801AnagraRow dr801, string strKeyDic)
        {
            Bridator.Framework.Base.Serv_DefBase.Conditions tConditions;
            string strJoin;
            Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_001Row dr001 = dsAnagrafica750._750_001.New_750_001Row();
            dr001.KeyDic = strKeyDic;
            dr001.Sys_NumArc = _strNumArc750;
            dsAnagrafica750._750_001.Add_750_001Row(dr001);
            Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_088Row dr088 = dsAnagrafica750._750_088.New_750_088Row();
            dr088.ChiavePadre = strKeyDic;
            dr088.ChiaveCustom = "088";
            dr088.Sys_NumArc = _strNumArc750;
            // Sys_NumDic is the numeric form of the key: "0016" gives 16.
            dr088.Sys_NumDic = int.Parse(dr088.ChiavePadre);
            dsAnagrafica750._750_088.Add_750_088Row(dr088);
            // The current records and DichCorr must point to the new key before the related tables
            // are loaded, since _PrepareCondition builds bridator filters from them.
            _SetCurrRecordsAna(dsAnagrafica750, dr001.KeyDic, _strNumArc750);
            _objDsContanier.DichCorr = dr001.KeyDic;
            // Each section loads through the container with bolFirst true, filtered on the new
            // key, and then gets a new row added to it.
            var ds027 = new Bridator.obbedor.Base.Serv_Persistenza.ds750_027();
            _PrepareCondition(ds027._750_027.TableName, out tConditions, out strJoin);
            Bridator.obbedor.Base.Serv_Persistenza.ds750_027._750_027Row dr027;
            System.Data.DataRow[] drsResult;
            ds027 = (Bridator.obbedor.Base.Serv_Persistenza.ds750_027)_objDsContanier.Load(ds027, ds027._750_027.TableName, tConditions, strJoin, out drsResult, true);
            dr027 = ds027._750_027.New_750_027Row();
            dr027.ChiavePadre = strKeyDic;
            dr027.ChiaveCustom = "027";
            dr027.Sys_NumArc = _strNumArc750;
            dr027.Sys_NumDic = int.Parse(dr027.ChiavePadre);
            ds027._750_027.Add_750_027Row(dr027);
            var ds034 = new Bridator.obbedor.Base.Serv_Persistenza.ds750_034();
            _PrepareCondition(ds034._750_034.TableName, out tConditions, out strJoin);
            Bridator.obbedor.Base.Serv_Persistenza.ds750_034._750_034Row dr034;
            System.Data.DataRow[] drsResult34;
            ds034 = (Bridator.obbedor.Base.Serv_Persistenza.ds750_034)_objDsContanier.Load(ds034, ds034._750_034.TableName, tConditions, strJoin, out drsResult34, true);
            dr034 = ds034._750_034.New_750_034Row();
            dr034.ChiavePadre = strKeyDic;
            dr034.ChiaveCustom = "034";
            dr034.Sys_NumArc = _strNumArc750;
            dr034.Sys_NumDic = int.Parse(dr034.ChiavePadre);
            ds034._750_034.Add_750_034Row(dr034);
            var ds035 = new Bridator.obbedor.Base.Serv_Persistenza.ds750_035();
            _PrepareCondition(ds035._750_035.TableName, out tConditions, out strJoin);
            Bridator.obbedor.Base.Serv_Persistenza.ds750_035._750_035Row dr035;
            System.Data.DataRow[] drsResult35;
            ds035 = (Bridator.obbedor.Base.Serv_Persistenza.ds750_035)_objDsContanier.Load(ds035, ds035._750_035.TableName, tConditions, strJoin, out drsResult35, true);
            dr035 = ds035._750_035.New_750_035Row();
            dr035.ChiavePadre = strKeyDic;
            dr035.ChiaveCustom = "035";
            dr035.Sys_NumArc = _strNumArc750;
            dr035.Sys_NumDic = int.Parse(dr035.ChiavePadre);
            ds035._750_035.Add_750_035Row(dr035);
            var ds450 = new Bridator.obbedor.Base.Serv_Persistenza.ds750_450();
            _PrepareCondition(ds450._750_450.TableName, out tConditions, out strJoin);
            Bridator.obbedor.Base.Serv_Persistenza.ds750_450._750_450Row dr450;
            System.Data.DataRow[] drsResult450;
            ds450 = (Bridator.obbedor.Base.Serv_Persistenza.ds750_450)_objDsContanier.Load(ds450, ds450._750_450.TableName, tConditions, strJoin, out drsResult450, true);
            dr450 = ds450._750_450.New_750_450Row();
            dr450.ChiavePadre = strKeyDic;
            dr450.ChiaveCustom = "450";
            dr450.Sys_NumArc = _strNumArc750;
            dr450.Sys_NumDic = int.Parse(dr450.ChiavePadre);
            ds450._750_450.Add_750_450Row(dr450);
            // From here on, changes to the header and checklist rows go through the handler,
            // except inside the SuspendHandler blocks.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(new Bridator.Framework.Base.Serv_DefBase.DataRowBase[] { dr001, dr088 });
            string tmpIni = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_IniPer);
            string tmpFin = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_FinPer);
            // The period uses the file dates when both are present and the row values otherwise.
            // _TrasAnagrafica already set the row values to those same dates or to the
            // previous-year default.
            if (string.IsNullOrEmpty(tmpIni) || string.IsNullOrEmpty(tmpFin))
            {
                dr001.IniPer = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.GiraDataGGMMAAAA(_strIniEs);
                dr001.FinPer = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.GiraDataGGMMAAAA(_strFinEs);
            }

            else
            {
                dr001.IniPer = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.GiraDataGGMMAAAA(tmpIni);
                dr001.FinPer = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.GiraDataGGMMAAAA(tmpFin);
            }

            // OkBarr turns the simulation boolean into the marker stored in Simulazione.
            dr001.Simulazione = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_Simulazione);
            // CodFis is padded only to 11 characters, while the KeyCodFis built at the end pads to
            // 16 and adds the sub-code.
            dr001.CodFis = dr801.X801_CodFis.TrimStart(new char[0]).PadRight(11);
            // EveNat and SubIns are written with the handler suspended.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            dr001.EveNat = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.ValShort(dr801.X801_EveNat.ToString());
            dr001.SubIns = dr801.X801_SubIns;
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            dr001.CodAnag = dr801.X801_CodAnaEvol;
            dr001.ParIva = dr801.X801_ParIva;
            dr001.Denom1 = dr801.X801_Denom1;
            dr001.Denom2 = dr801.X801_Denom2;
            dr001.TelefonoS = dr801.X801_TelefonoS;
            dr001.Fax = dr801.X801_Fax;
            // Upper-casing is switched off only for the e-mail, so bridator case is kept, and then
            // switched back on for the remaining fields.
            dsAnagrafica750.UcaseString = false;
            dr001.EMail = dr801.X801_EMail;
            dsAnagrafica750.UcaseString = true;
            // The legal and fiscal address blocks are copied unconditionally for a new return,
            // while _VarFro copies them only when the row fills their month or year fields.
            _ScriviDatiLeg(dr001, dr801);
            _ScriviDatiFis(dr001, dr801);
            dr001.StatoPost = dr801.X801_StatoPost;
            dr001.Stato = dr801.X801_Stato;
            dr001.Natura = dr801.X801_Natura;
            dr001.Situaz = dr801.X801_Situaz;
            dr001.FiscFus = dr801.X801_FiscFus.ToString();
            dr001.DatEffGiu = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_DatEffGiu);
            // GrandiContr and CanoneRAI are also written with the handler suspended.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            dr001.GrandiContr = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_GrandiContr);
            dr001.CanoneRAI = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.ValShort(dr801.X801_CanoneRAI.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            _ScriviDatiAtt(dr001, dr801);
            dr001.CodFisR = dr801.X801_CodFisR;
            dr001.CognomeR = dr801.X801_CognomeR;
            dr001.NomeR = dr801.X801_NomeR;
            dr001.SessoR = dr801.X801_SessoR;
            dr001.DatNasR = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_DatNasR);
            dr001.CodComNasR = dr801.X801_CodComNasR;
            dr001.ComNasR = dr801.X801_ComNasR;
            dr001.ProNasR = dr801.X801_ProNasR;
            dr001.CodCarR = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.ValShort(dr801.X801_CodCarR.ToString());
            dr001.DatCarR = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_DatCarR);
            dr001.CodFisSocDic_IRAP = dr801.X801_CodFisSocDic_IRAP.ToString();
            _ScriviDatiRapRes(dr001, dr801);
            dr001.DatIniProc_IRAP = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_DatIniProc_IRAP);
            dr001.DatFinProc_IRAP = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_DatFinProc_IRAP);
            dr001.NoTerm_IRAP = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_NoTerm_IRAP);
            // All four Rich flags start as "X" on a new return.
            dr088.RichO_II = "X";
            dr088.RichN = "X";
            dr088.RichX = "X";
            dr088.RichAcconti = "X";
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            // Checklist defaults, usage period and the two error flags are set with the handler
            // suspended. The usage period is written as year followed by month, from month 01 of
            // the previous year to month 06 of the current one.
            _InsDatiDefaultCheckList(dr088);
            dr088.PeriodoUtDal = RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Prec + "01";
            dr088.PeriodoUtAl = RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Corr + "06";
            dr088.IntErroriCont = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_IntErroriCont);
            dr088.IntErroriContIRAP = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_IntErroriContIRAP);
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            // Stamps the date, time and operator of this change on the 088 row while the handler
            // is still attached.
            _AggDatiUltVarDich(dr088);
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler();
            // Example: CodFis "12345678901" and a blank SubIns give the eleven digits, five spaces
            // and one more space, the same 17-character layout as the search key. KeyRagSoc is the
            // first name line padded to 40.
            dr001.KeyCodFis = dr001.CodFis.PadRight(16) + dr001.SubIns.PadRight(1);
            dr001.KeyRagSoc = dr001.Denom1.PadRight(40);
        }

        /// <summary>
        /// Updates the current existing return from a file row. It changes only the blocks the row
        /// asks for, then stamps the change, applies any forced-section setting and detaches the
        /// handler.
        /// </summary>
        private void _VarFro(RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X801AnagraRow dr801)
        {
            Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_001Row dr001 = _drAnagragrafica750;
            Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_088Row dr088 = _drQuadriCompilati750;
            // The handler watches the current 001 and 088 rows for the whole update.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(new Bridator.Framework.Base.Serv_DefBase.DataRowBase[] { dr001, dr088 });
            // && binds tighter than ||, so the legal address is copied when either the month or
            // the year field is non-null and non-blank; the fiscal address below follows the same
            // rule.
            if (dr801.X801_MMLeg != null && dr801.X801_MMLeg.Trim() != "" || dr801.X801_AALeg != null && dr801.X801_AALeg.Trim() != "") _ScriviDatiLeg(dr001, dr801);
            if (dr801.X801_MMFis != null && dr801.X801_MMFis.Trim() != "" || dr801.X801_AAFis != null && dr801.X801_AAFis.Trim() != "") _ScriviDatiFis(dr001, dr801);
            // The representative's phone is rewritten only when OkBarr of X801_VarResR gives "X",
            // and the IRAP period block only when OkBarr of X801_RipDatiIrap does.
            if (RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_VarResR) == "X") _ScriviDatiRapRes(dr001, dr801);
            if (RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_RipDatiIrap) == "X")
            {
                dr001.DatIniProc_IRAP = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_DatIniProc_IRAP);
                dr001.DatFinProc_IRAP = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_DatFinProc_IRAP);
                dr001.NoTerm_IRAP = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_NoTerm_IRAP);
            }

            _AggDatiUltVarDich(dr088);
            // Applies the stored ForzaQuadro setting of the header to the anagrafica dataset
            // before the handler is removed.
            _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(_drAnagragrafica750.ForzaQuadro, dsAnagrafica750);
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler();
        }

        /// <summary>
        /// Writes the current date, time and operator alias on the 088 row. _Fronte, _VarFro and
        /// _TrasQuadri call it after each change to a return.
        /// </summary>
        private void _AggDatiUltVarDich(Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_088Row dr088)
        {
            dr088.Var_Data = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.RetCurDate();
            dr088.Var_Ora = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.RetCurTime();
            dr088.Var_SiglaOp = Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.User.Alias;
        }
    }
}

// ---- DoapTra750.4.cs ----
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    using System;
    using System.Data;
    using System.IO;
    using System.Windows.Forms;
    using Bridator.Framework.Base.Acda_AccessoBase;
    using Bridator.Framework.Base.Pres_Utenti;
    using Bridator.Framework.Base.Serv_Utility;
    using Bridator.obbedor.Base.Serv_Persistenza;
    using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
    public partial class DoapTra750
    {
        #region "Funzioni Private"
        /// <summary>
        /// Initial checklist state for a new return. Most items are first marked "No". The six
        /// items Conv, Anag, Rapp, Amm, Soci and Part are then cleared and marked unnecessary, so
        /// their final "No" is blank, and ImpCaFi and ImpPDS are also marked unnecessary.
        /// </summary>
        void _InsDatiDefaultCheckList(Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_088Row dr088)
        {
            dr088.ChkLst_LettNo = "X";
            dr088.ChkLst_DocNo = "X";
            dr088.ChkLst_ConvNo = "X";
            dr088.ChkLst_AnagNo = "X";
            dr088.ChkLst_RappNo = "X";
            dr088.ChkLst_AmmNo = "X";
            dr088.ChkLst_SociNo = "X";
            dr088.ChkLst_PartNo = "X";
            dr088.ChkLst_TraDaF24No = "X";
            dr088.ChkLst_GetImmoNo = "X";
            dr088.ChkLst_TraIvaNo = "X";
            dr088.ChkLst_TraImpNo = "X";
            dr088.ChkLst_TraBilNo = "X";
            dr088.ChkLst_TraContNo = "X";
            dr088.ChkLst_PagheNo = "X";
            dr088.ChkLst_QuaRFRGNo = "X";
            dr088.ChkLst_ISANo = "X";
            dr088.ChkLst_AnomNo = "X";
            dr088.ChkLst_CompNo = "X";
            dr088.ChkLst_TraInF24No = "X";
            dr088.ChkLst_QuaVerNo = "X";
            dr088.ChkLst_TraRH740No = "X";
            dr088.ChkLst_StRipUtNo = "X";
            dr088.ChkLst_ImpTelNo = "X";
            dr088.ChkLst_ImpTel_INo = "X";
            dr088.ChkLst_LettSalNo = "X";
            dr088.ChkLst_LettAccNo = "X";
            dr088.ChkLst_AbLasNo = "X";
            dr088.ChkLst_FornTempNo = "X";
            dr088.ChkLst_FTmp_IRPNo = "X";
            dr088.ChkLst_FornNo = "X";
            dr088.ChkLst_FornIRAPNo = "X";

            // This second block overrides some of the assignments above, so it has to stay after
            // them.
            dr088.ChkLst_ConvYes = " ";
            dr088.ChkLst_ConvNo = " ";
            dr088.ChkLst_ConvUnNec = "X";
            dr088.ChkLst_AnagYes = " ";
            dr088.ChkLst_AnagNo = " ";
            dr088.ChkLst_AnagUnNec = "X";
            dr088.ChkLst_RappYes = " ";
            dr088.ChkLst_RappNo = " ";
            dr088.ChkLst_RappUnNec = "X";
            dr088.ChkLst_AmmYes = " ";
            dr088.ChkLst_AmmNo = " ";
            dr088.ChkLst_AmmUnNec = "X";
            dr088.ChkLst_SociYes = " ";
            dr088.ChkLst_SociNo = " ";
            dr088.ChkLst_SociUnNec = "X";
            dr088.ChkLst_PartYes = " ";
            dr088.ChkLst_PartNo = " ";
            dr088.ChkLst_PartUnNec = "X";

            // With GestF24 equal to 1, the in-F24 transfer item moves from "No" to unnecessary;
            // any other value leaves it at "No".
            if (dr088.GestF24 == 1)
            {
                dr088.ChkLst_TraInF24No = " ";
                dr088.ChkLst_TraInF24UnNec = "X";
            }

            dr088.ChkLst_ImpCaFiYes = " ";
            dr088.ChkLst_ImpCaFiNo = " ";
            dr088.ChkLst_ImpCaFiUnNec = "X";
            dr088.ChkLst_ImpPDSYes = " ";
            dr088.ChkLst_ImpPDSNo = " ";
            dr088.ChkLst_ImpPDSUnNec = "X";

            // Copied from the class field _dr070 (the 070 row), not from dr088, so that row has to be in
            // place before this method runs.
            dr088.ConsideraVersato = _dr070.F24SoloVers;
        }

        #region Scrive dati rapp. rapp.
        /// <summary>
        /// Copies only the representative's phone. _Fronte always calls it, and _VarFro calls it
        /// only when the row's X801_VarResR flag is set.
        /// </summary>
        void _ScriviDatiRapRes(Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_001Row dr001, RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X801AnagraRow dr801)
        {
            dr001.TelefonoR = dr801.X801_TelefonoR;
        }
        #endregion
        #region Scrive dati Attività
        /// <summary>
        /// Copies the activity code and description when the header row is still detached, or when
        /// the file row asks for the code (X801_RipCodif) and brings a non-blank one. An empty code
        /// therefore never overwrites a stored one.
        /// </summary>
        void _ScriviDatiAtt(Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_001Row dr001, RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X801AnagraRow dr801)
        {
            if (dr001.RowState == DataRowState.Detached || dr801.X801_RipCodif && !string.IsNullOrEmpty(dr801.X801_Codif.Trim()))
            {
                dr001.Codif = dr801.X801_Codif;
                dr001.DesAt = dr801.X801_DesAt;
            }
        }
        #endregion
        #region Scrive dati domicilio fiscale.
        /// <summary>
        /// Copies the fiscal-address block field for field, then handles the region.
        /// </summary>
        void _ScriviDatiFis(Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_001Row dr001, RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X801AnagraRow dr801)
        {
            dr001.MMFis = dr801.X801_MMFis;
            dr001.AAFis = dr801.X801_AAFis;
            dr001.CodComFis = dr801.X801_CodComFis;
            dr001.ComFis = dr801.X801_ComFis;
            dr001.ProFis = dr801.X801_ProFis;
            dr001.CapFis = dr801.X801_CapFis;
            dr001.IndFis = dr801.X801_IndFis;
            // A non-blank region code is trimmed and left-padded with zeros back to its original
            // length, so " 5" becomes "05". A blank code keeps the stored one, and the description
            // is always recomputed from whatever code the row now holds.
            if (!string.IsNullOrEmpty(dr801.X801_CodReg_Irap.Trim()))
                dr001.CodReg_Irap = dr801.X801_CodReg_Irap.Trim().PadLeft(dr801.X801_CodReg_Irap.Length, '0');
            dr001.DesReg_Irap = _RetDesRegione(dr001.CodReg_Irap);
        }
        #endregion
        #region Scrive dati sede legale.
        /// <summary>
        /// Copies the legal-address block field for field.
        /// </summary>
        void _ScriviDatiLeg(Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_001Row dr001, RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X801AnagraRow dr801)
        {
            dr001.MMLeg = dr801.X801_MMLeg;
            dr001.AALeg = dr801.X801_AALeg;
            dr001.CodComLeg = dr801.X801_CodComLeg;
            dr001.ComLeg = dr801.X801_ComLeg;
            dr001.ProLeg = dr801.X801_ProLeg;
            dr001.CapLeg = dr801.X801_CapLeg;
            dr001.IndLeg = dr801.X801_IndLeg;
        }
        #endregion
        /// <summary>
        /// Applies the declaration types that the section writers queued in _shrmTipoDich and
        /// _shrmTipoDich_Irap to the current header, recomputes ReddIrap and clears both queues.
        /// ReddIrap becomes 0 when only TipoDich is set or neither is, 1 when only TipoDich_IRAP is
        /// set, and 2 when both are. For example, types 1 and 0 give 0, while 1 and 3 give 2.
        /// </summary>
        void _W_UpdAnagrafica()
        {
            short shr = 0;
            if (_shrmTipoDich != 0)
                _drAnagragrafica750.TipoDich = _shrmTipoDich;
            if (_shrmTipoDich_Irap != 0)
                _drAnagragrafica750.TipoDich_IRAP = _shrmTipoDich_Irap;
            if (_drAnagragrafica750.TipoDich != 0)
                shr = 0;
            if (_drAnagragrafica750.TipoDich_IRAP != 0)
                shr = 1; ;
            if (_drAnagragrafica750.TipoDich != 0 & _drAnagragrafica750.TipoDich_IRAP != 0)
                shr = 2;
            _drAnagragrafica750.ReddIrap = shr;
            // Clearing the queues stops one return's pending types from reaching the next return.
            _shrmTipoDich = 0;
            _shrmTipoDich_Irap = 0;
        }
        /// <summary>
        /// Marks the accounting-transfer checklist item as done: Yes "X", No and Unnecessary blank.
        /// Every section writer calls it when its section changed.
        /// </summary>
        void _WriteChkListContab()
        {
            _drQuadriCompilati750.ChkLst_TraContYes = "X";
            _drQuadriCompilati750.ChkLst_TraContNo = " ";
            _drQuadriCompilati750.ChkLst_TraContUnNec = " ";
        }
        /// <summary>
        /// Stamps the date and time of the last RE, RF or RG change on the 088 row.
        /// </summary>
        void _AggDatiUltVarQuaRERFRG()
        {
            _drQuadriCompilati750.DatVarRERFRG = Calcoli.RetCurDate();
            _drQuadriCompilati750.OraVarRERFRG = Calcoli.RetCurTime();
        }
        /// <summary>
        /// Stamps the accounting-transfer date and time. _ControlloAziendaCTB compares these with
        /// the accounting export date to decide whether the accounting data is newer.
        /// </summary>
        void _WriteDataChkListContab()
        {
            _drQuadriCompilati750.Var_DataContab = Calcoli.RetCurDate();
            _drQuadriCompilati750.Var_OraContab = Calcoli.RetCurTime();
        }

        /// <summary>
        /// Writes one line of the fixed-width transfer report. Message 0 writes the six-line
        /// header. The other handled numbers write a table row with the return number, period, type
        /// letter, simulation marker, key, section label, recovered marker and a 57-character text.
        /// Numbers without a case, such as 6 or 12, write nothing.
        /// </summary>
        void _Message(StreamWriter objStreamWriter, string strWDich, int intNumMsg, string strQuadro, string strCodFis, string strValue = "")
        {
            string
                strMessaggio1 = "",
                strMessaggio2 = "",
                strMessaggio3 = "",
                strMessaggio4 = "";
            string strMessaggio
                = "",
                wIniEs = "",
                wFinEs = "",
                wTipoDic = " ",
                wSimulaz = " ";
            string impLine = "";

            string strVuoto = new string(' ', 10);
            string strVuoto1 = new string(' ', 10);

            // The return number is padded on the right with zeros to four characters, so an empty
            // number prints as "0000". Keys built by this class already have four digits.
            strWDich = strWDich.PadRight(4, '0');
            // A non-empty period string is printed through the mask as two digits, slash, two
            // digits, slash and four digits. An empty one stays as ten spaces, so the columns
            // still line up.
            if (!string.IsNullOrEmpty(_strIniEs))
                strVuoto = Calcoli.FormattaDato(_strIniEs, "##/##/####");
            if (!string.IsNullOrEmpty(_strFinEs))
                strVuoto1 = Calcoli.FormattaDato(_strFinEs, "##/##/####");

            // The simulation marker is trimmed and padded to exactly one character.
            wSimulaz = _strSimulazione.Trim().PadRight(1, ' ');
            // Maps declaration types 1 to 5 to the letters O, C, I, R and A explained in the
            // header; any other value leaves a single space.
            switch (_shrTipoDichiarazione)
            {
                case 1:
                    {
                        wTipoDic = "O";
                        break;
                    }

                case 2:
                    {
                        wTipoDic = "C";
                        break;
                    }

                case 3:
                    {
                        wTipoDic = "I";
                        break;
                    }

                case 4:
                    {
                        wTipoDic = "R";
                        break;
                    }

                case 5:
                    {
                        wTipoDic = "A";
                        break;
                    }
            }

            // Maps the trimmed section code to the label printed in the report. A code that is not
            // listed, such as the "Q" used by _CheckValNeg, is printed as it is.
            switch (strQuadro.Trim())
            {
                case "A":
                    {
                        strQuadro = "Frontespizio";
                        break;
                    }

                case "D":
                    {
                        strQuadro = "Quadro RD";
                        break;
                    }

                case "E":
                    {
                        strQuadro = "RE/Dati x ISA";
                        break;
                    }

                case "F":
                    {
                        strQuadro = "RF/Dati x ISA";
                        break;
                    }

                case "G":
                    {
                        strQuadro = "RG/Dati x ISA";
                        break;
                    }

                case "I":
                    {
                        strQuadro = "Quadro IP";
                        break;
                    }

                case "C1":
                    {
                        strQuadro = "Quadro AC";
                        break;
                    }

                case "C2":
                    {
                        strQuadro = "Quadro AC-For";
                        break;
                    }

                case "EC":
                    {
                        strQuadro = "Ex quadro EC";
                        break;
                    }

                case "AC":
                    {
                        strQuadro = "Acconti";
                        break;
                    }

                case "OP":
                    {
                        strQuadro = "Soc. no op.";
                        break;
                    }

                case "IS":
                    {
                        strQuadro = "Quadro IS Sez. X";
                        break;
                    }

                case "RX":
                    {
                        strQuadro = "Quadro RX";
                        break;
                    }

                case "EX":
                    {
                        strQuadro = "Quadro IS I/II";
                        break;
                    }
            }

            // Every label is padded to 17 characters to fill the section column.
            strQuadro = strQuadro.PadRight(17, ' ');

            // Width of the message column; every text is padded to it so that the closing bar
            // lines up.
            int impLen = 57;
            string wMessaggio;
            switch (intNumMsg)
            {
                case 0:
                    {
                        // The header carries the current date and time, and its legend explains
                        // the *, X, S and T columns of the rows below.
                        strMessaggio1 = " RECUPERO DEI DATI DA CONTABILITA'/PAGHE " + new string(' ', 61) + "  DATA: " + DateTime.Now.ToString();
                        strMessaggio2 = " * = DATI RECUPERATI  X = RECUPERO DATI ESEGUITO  S = SIMULAZIONE";
                        strMessaggio4 = " T = TIPO DICHIARAZIONE (O =ORDINARIA; C =CORRETTIVA NEI TERMINI; I =INTEGRATIVA; R =RETTIFICATIVA; A =INTEGRATIVA ART.2 C.8)";
                        strMessaggio3 = "+------+----------+----------+-+-+-----------------+------------------+-+--------------------------------------------------------+";
                        strMessaggio = "|  SP  | INI. ES. | FIN. ES. |T|S|CODICE FISCALE   |*                 |X|MANCATO RECUPERO: QUADRI NON INSERITI/NON AGGIORNATI    |";
                        objStreamWriter.WriteLine(strMessaggio1);
                        objStreamWriter.WriteLine(strMessaggio2);
                        objStreamWriter.WriteLine(strMessaggio4);
                        objStreamWriter.WriteLine(strMessaggio3);
                        objStreamWriter.WriteLine(strMessaggio);
                        objStreamWriter.WriteLine(strMessaggio3);
                        break;
                    }

                case 1:
                    {
                        // A successful transfer: the return number, an "X" in the recovered column
                        // and an empty message.
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, "X", new string(' ', impLen) });

                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 2:
                    {
                        // Messages 2, 3, 5, 8 and 10 print "----" in place of the return number.
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { "----", strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Altro utente attivo".PadRight(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 3:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { "----", strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Codice fiscale errato".PadRight(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 4:
                    {
                        // Messages 4, 9, 11 and 13 to 17 print the return number with a blank
                        // recovered column.
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Dichiarazione chiusa".PadRight(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 5:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { "----", strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Dichiarazione inesistente in archivio Redditi SP".PadRight(impLen) });

                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 8:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { "----", strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Nome file sequenziali con estensione".PadRight(impLen) });

                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 9:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "E' necessario eseguire la conversione".PadRight(impLen) });

                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 10:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { "----", strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Tipo dichiarazione non ammesso".PadRight(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 11:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Tipo dichiarazione incongruente".PadRight(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 13:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Quadro RF bloccato".PadRight(impLen) });

                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 14:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Quadro RG bloccato".PadRight(impLen) });

                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 15:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Quadro IRAP bloccato".PadRight(impLen) });

                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 16:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Quadro RE bloccato".PadRight(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 17:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Dati gia' recuperati da Calcolo Imposte".PadRight(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }
                case 22:
                    {
                        // Message 22 names the field whose value was negative, using the column
                        // description passed as strValue. The text is padded and then cut to 57
                        // characters with Left, so a long field name is truncated.
                        impLine = ("Campo '" + strValue.Trim() + "' negativo.'").PadRight(impLen);
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", impLine.Left(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

            }
        }
        #endregion
    }
}

// ---- DoapTra750.5.cs ----
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    using System;
    using System.Data.SqlClient;
    using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
    using System.Windows.Forms;
    using Bridator.Framework.Base.Pres_Utenti;
    using Bridator.Framework.Base.Acda_Accesso;
    using Bridator.obbedor.Base.Serv_Persistenza;
	public partial class DoapTra750
	{
		#region ExtCercaCTB
		/// <summary>
		/// Returns the accounting company code for the current return, or an empty string. The
		/// search in _ExtCercaCTB runs only when several conditions hold: the accounting program is
		/// visible and neither PathRoot nor External, or is External with more than two transfer
		/// windows; its folder exists; the user may use it; and the company table or company
		/// database exists.
		/// </summary>
		private string _ExtCercaDichCTB()
		{
			string strCodAzienda = "";
			bool toReturn = true;
            // Without the late-bound helper nothing further is attempted.
            if (_clsNet == null) return "";
			
			if (toReturn)
				toReturn = _GetTabParamOK();

			if(toReturn)
				toReturn = _drAnagragrafica750.KeyCodFis.Trim().Length > 0;

			// Descriptor of the accounting program; the window count compared with it is the one
			// passed to the constructor.
			dynamic objFormProg = SHRGestioneUtenti.GetProg(SHRGestioneUtenti.Procedure.Gestione_CONTAB, 0, "");
			if((objFormProg.Show && !objFormProg.PathRoot && !objFormProg.External) || (objFormProg.External && _shrFormCount > 2))
				toReturn = true;
			else
				toReturn = false;

			// Utils.QppDirExist is given the drive and path of that program.
			if(toReturn)
				toReturn = Utils.QppDirExist(objFormProg.Drive + objFormProg.CompletePath);

			if(toReturn)
				toReturn = SHRGestioneUtenti.ProgUtenteAbilitato(SHRGestioneUtenti.Procedure.Gestione_CONTAB, 0, false);

			if(toReturn)
			{
				// In single-database mode the company table is looked up by name in that database;
				// otherwise the whole company database must exist.
				if (_objDbConfig.DbUnico)
				{
					toReturn = AcdaDataBase.ExistTable("T001Aziende", _objDbConfig.NomeDbUnico);
				}
				else
				{
					toReturn = AcdaDataBase.ExistDataBase("ITCONTABTAB");
				}
			}

			if (toReturn)
				strCodAzienda = _ExtCercaCTB();

			return strCodAzienda;
		}

		/// <summary>
		/// Finds the accounting company whose anagrafica has the same fiscal code and sub-code as
		/// the current return. The query runs once per instance and its rows are kept in
		/// _dsResult_ExtCercaCTB. Exactly one matching row is required, and that company must also
		/// pass _ControlloAziendaCTB.
		/// </summary>
		private string _ExtCercaCTB()
		{
			string strCodAzienda = "";
			string strSQL;
			bool toReturn = true;
			// Padding to 17 makes sure that the code part (the first 16 characters) and the
			// sub-code (character 17) can be cut apart below.
			string strCodFisRic = _drAnagragrafica750.KeyCodFis.PadRight(17);

			if(_dsResult_ExtCercaCTB == null)
			{

				// Single quotes in the code are doubled before they are placed in the SQL text.
				// _PrepareTable adds the database prefix when the databases are separate.
				strSQL = "SELECT TabAna.*, TabCtb.* FROM " 
					   + _PrepareTable("ITANAGRAARC", "A001DatiAnagrafica")
					   + " AS TabAna INNER JOIN " 
					   + _PrepareTable("ITCONTABTAB", "T001Aziende")
					   + " AS TabCtb ON TabAna.PK_NumIdAna = TabCtb.T001_NumIdAna "
					   + "WHERE TabAna.A001_CodFis = '" + strCodFisRic.Left(16).Replace("'", "''") + "' ";

				// A non-blank sub-code must match exactly. A blank one matches rows whose sub-code
				// is a space or NULL.
				if (strCodFisRic.Right(1) != " ")
					strSQL += "AND TabAna.A001_SubIns = '" + strCodFisRic.Right(1).Replace("'", "''") + "'";
				else
					strSQL += "AND (TabAna.A001_SubIns = ' ' OR TabAna.A001_SubIns IS NULL)";


				// The query runs against the single database or against the anagrafica database.
				_dsResult_ExtCercaCTB = new Bridator.Framework.Base.Acda_AccessoBase.ComandiDB().EseguiAggregazione(_objDbConfig.DbUnico ? _objDbConfig.NomeDbUnico : "ITANAGRAARC", strSQL);
			}

			// No result, no table or no row gives an empty code, and so does more than one row.
			if(_dsResult_ExtCercaCTB == null || _dsResult_ExtCercaCTB.Tables.Count == 0 || _dsResult_ExtCercaCTB.Tables[0].Rows.Count == 0)
				toReturn = false;

			if(toReturn)
				toReturn = _dsResult_ExtCercaCTB.Tables[0].Rows.Count == 1;

			if(toReturn)
			{
				// PK_CodiceAzienda of the single row is the candidate. It is discarded when the
				// company fails the fiscal-year checks.
				strCodAzienda = _dsResult_ExtCercaCTB.Tables[0].Rows[0]["PK_CodiceAzienda"].ToString();
				// -> verifica che l'azienda sia stata elaborata entro il termine di termine della dichiarazione dei redditi
				if (!_ControlloAziendaCTB(strCodAzienda)) strCodAzienda = "";
			}
					

			return strCodAzienda;
		}

		/// <summary>
		/// Accepts a company only when exactly one of its fiscal years ends between "01/05/" plus
		/// the previous year and "30/12/" plus the current year. That year must also have
		/// A050_ExpAutoSC set and model "5". Where the relevant export date is filled, it must be
		/// later than the accounting stamp on the current 088 row. The query result is kept per
		/// instance, like the company search.
		/// </summary>
		private bool _ControlloAziendaCTB(string strAzienda)
		{
			bool toReturn = true;
            string strSQL;

            if (_dsResult_ControlloAziendaCTB == null)
			{

				// Date literals are built as DD/MM/YYYY and wrapped by _PrepareDate for the
				// configured SQL dialect. In single-database mode the company is also filtered by
				// Pk_IdArc.
				strSQL = "SELECT A050_ExpAutoSC, A050_Modello, A050_ExpExecuteCIData, A050_ExpAutoSCData "
						+"FROM " + _PrepareTable("ITCONTABARC-"+strAzienda, "A050Esercizi")
					    +" AS Tab50 WHERE Tab50.A050_DataFine >= " 
						+ _PrepareDate("01/05/" +CommonLibrary.Ambient.Anno_Prec)
						+" AND Tab50.A050_DataFine <= "
						+ _PrepareDate("30/12/" +CommonLibrary.Ambient.Anno_Corr)
						+ (_objDbConfig.DbUnico ? " AND Tab50.Pk_IdArc = "+strAzienda : "");

                _dsResult_ControlloAziendaCTB = new Bridator.Framework.Base.Acda_AccessoBase.ComandiDB().EseguiAggregazione(_objDbConfig.DbUnico ? _objDbConfig.NomeDbUnico : "ITCONTABARC-"+strAzienda, strSQL);
			}

			// No row gives false, and so do two or more rows.
			if(_dsResult_ControlloAziendaCTB == null || _dsResult_ControlloAziendaCTB.Tables.Count == 0 || _dsResult_ControlloAziendaCTB.Tables[0].Rows.Count == 0)
				toReturn = false;

			if(toReturn)
				toReturn = _dsResult_ControlloAziendaCTB.Tables[0].Rows.Count == 1;

			if(toReturn)
			{
				// A false A050_ExpAutoSC rejects the company before the model is checked.
				toReturn = (bool)_dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_ExpAutoSC"];
			}

			if(toReturn)
			{
				toReturn = _dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_Modello"].ToString() == "5";
			}

			if(toReturn)
			{
				// With ChkLst_TraImpCalc equal to 2 the CI export date is compared; otherwise the
				// automatic export date is.
				if(_drQuadriCompilati750.ChkLst_TraImpCalc == (short)2)
				{
					// varifica anche la data ultimo invio
					String strData = _dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_ExpExecuteCIData"].ToString();
					// An empty date, or one that is not after DateTime.MinValue, skips the
					// comparison, and the company is accepted.
					if (!string.IsNullOrEmpty(strData.Trim()))
					{
						// _CheckDataOraVar returns true only when the accounting date and time are
						// strictly later than the stamp written by _WriteDataChkListContab.
						if ((DateTime)_dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_ExpExecuteCIData"] > DateTime.MinValue)
						toReturn = _CheckDataOraVar((DateTime)_dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_ExpExecuteCIData"], _drQuadriCompilati750.Var_DataContab, _drQuadriCompilati750.Var_OraContab);
					}								
							

				}
				else
				{
					String strData = _dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_ExpAutoSCData"].ToString();
					if (!string.IsNullOrEmpty(strData.Trim()))
					{
						if ((DateTime)_dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_ExpAutoSCData"] > DateTime.MinValue)
						toReturn = _CheckDataOraVar((DateTime)_dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_ExpAutoSCData"], _drQuadriCompilati750.Var_DataContab, _drQuadriCompilati750.Var_OraContab);
					}	

				}
			}

			return toReturn;
		}
		#endregion




	}
}

// ---- DoapTra750.6.cs ----
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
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
    /// <summary>
    /// Class DoapTra750.
    /// </summary>
    public partial class DoapTra750
    {


        //CONVERSIONE//
        //CONVERSIONE//



        //RALNELIA SIP//
        //RALNELIA SIP//


        #region METODO CONVERSIONE

        /// <summary>
        /// _s the <see cref="DoapTra750"/> class.
        /// </summary>
        /// <param name="strAzienda">The string azienda.</param>
        /// <returns>System.String.</returns>
        private string _CercaEsercizioCTB(string strAzienda)
        {
            // Returns the single fiscal year (PK_Esercizio) of the company whose end date lies
            // within the current return's period. It returns an empty string when there is no such
            // year or more than one.
            string strRet = "";
            string strSQL = "";
            // IniPer and FinPer are read as eight characters, day, month and year, and cut into
            // DD/MM/YYYY; Substring throws when either is shorter than eight characters.
            string strDateIni = "'" + _drAnagragrafica750.IniPer.Substring(0, 2) + "/" + _drAnagragrafica750.IniPer.Substring(2, 2) + "/" + _drAnagragrafica750.IniPer.Substring(4, 4) + "'";
            string strDateFin = "'" + _drAnagragrafica750.FinPer.Substring(0, 2) + "/" + _drAnagragrafica750.FinPer.Substring(2, 2) + "/" + _drAnagragrafica750.FinPer.Substring(4, 4) + "'";

            // The result is kept in _dsResult_CercaEsercizioCTB, so the query runs only on the
            // first call made on this instance.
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
            // No result, no table or no row gives an empty string.
            if (!(_dsResult_CercaEsercizioCTB != null && _dsResult_CercaEsercizioCTB.Tables.Count > 0 && _dsResult_CercaEsercizioCTB.Tables[0].Rows.Count > 0))
                return strRet;
            // Exactly one row is required; two fiscal years ending inside the period give an empty
            // string.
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
            // Reads the CheckConversione column of the 070 table; a null value counts as 0.
            short shrRik = 0;
            ds750_070 ds = new ds750_070();

            ComandiDB dbSelect = new ComandiDB();
            DataSetBase dsSelect;

            SQLHelper.SelectColumns sqlSelectColumns = new SQLHelper.SelectColumns();
            sqlSelectColumns.AddColumnPrinc(ds._750_070.CheckConversioneColumn.ColumnName);

            SQLHelper sqlHelper = new SQLHelper((short)SQLHelper.TypeQuery.Select, ds._750_070.TableName, sqlSelectColumns);
            // The first cell of the first returned row is the value read.
            dsSelect = dbSelect.EseguiAggregazione(ds._750_070.NomeDatabase, sqlHelper.CreateSQL());
            if (dsSelect.Tables[0].Rows[0][0] != System.DBNull.Value)
                shrRik = (short)dsSelect.Tables[0].Rows[0][0];
            // True only for 0.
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
            // Loads one section file into its temporary table and handles each row. It reads the
            // key, period, simulation marker and declared type from the row and finds the target
            // return. When the return exists, may be updated, is not ready and can be locked, the
            // row goes to the writer for that file and the outcome is logged. Rows for returns
            // that are not found are only logged, because new returns come only from the
            // anagrafica file.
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
                // Every case reads the same items from a different typed row. The section code it
                // picks, such as "F " or "C1 ", becomes the report label after _Message trims it.
                switch (strNameFile)
                {
                    case "750-F":
                        strQuadro = "F ";
                        dsTmpTraSP.X802RFRow drX802RF = (dsTmpTraSP.X802RFRow)dr;
                        strCodFis = drX802RF.X802_CodFis.TrimStart(null).PadRight(16) + drX802RF.X802_SubIns.PadRight(1);
                        _strIniEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX802RF.X802_IniPer);
                        _strFinEs = CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(drX802RF.X802_FinPer);
                        _strSimulazione = drX802RF.X802_Simulazione ? "X" : " ";
                        // The declared type is parsed with Calcoli.ValShort, which turns it from
                        // text into a short.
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
                // Missing dates default to the whole previous year, as in _TrasAnagrafica.
                if (String.IsNullOrEmpty(_strIniEs) || String.IsNullOrEmpty(_strFinEs))
                {
                    _strIniEs = "0101" + CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Prec;
                    _strFinEs = "3112" + CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Prec;
                }
                // Kept for _CheckValNeg, which logs negative values without receiving the key.
                _strCurrCodFis = strCodFis;
                // bolDaConv receives the permission to update the matched return.
                if (_RecuperoDichiarazione(swFileLog, strCodFis, strQuadro, shrTipoDichFile, out dleMod, ref bolDaConv, ref bolDichBloccata))
                {
                    switch (dleMod)
                    {
                        #region INSERIMENTO
                        case Modalita.Inserimento:
                            // Message 5 reports a return that is not in the archive.
                            _Message(swFileLog, "", 5, strQuadro, strCodFis, "");
                            break;
                        #endregion
                        #region VARIAZIONE
                        case Modalita.Variazione:
                            // The matched return becomes the one all writers below act on; its
                            // type falls back to the IRAP type, then the file type, then 1, as in
                            // _TrasAnagrafica.
                            _strCurrDich750 = _drAnagragrafica750.KeyDic;
                            _shrTipoDichiarazione = _drAnagragrafica750.TipoDich != 0 ? _drAnagragrafica750.TipoDich : _drAnagragrafica750.TipoDich_IRAP;

                            // DichCorr must name the return before any section load, because
                            // DSContainer.Load keys its cache on dataset name plus DichCorr.
                            _objDsContanier.DichCorr = _strCurrDich750;
                            if (_shrTipoDichiarazione == 0)
                                _shrTipoDichiarazione = shrTipoDichFile;
                            if (_shrTipoDichiarazione == 0)
                                _shrTipoDichiarazione = 1;

                            if (bolDaConv)
                            {
                                // The main-type queue is cleared and the IRAP queue is preloaded
                                // with the stored IRAP type, so _W_UpdAnagrafica keeps that type
                                // unless a writer queues another.
                                _shrmTipoDich = 0;
                                _shrmTipoDich_Irap = _drAnagragrafica750.TipoDich_IRAP;

                                //CONVERSIONE//
                                _bolFlagConversione = _drQuadriCompilati750.ChkLst_ConvYes == "X";
                                // The three flags steer the writers. Conversion mode follows
                                // ChkLst_ConvYes, a telematic source follows ProvConv 1, and
                                // conversion from a telematic file needs both. Most writers copy
                                // prior-year fields only when not converting, or when converting
                                // from a telematic file.
                                _bolFlagConvDaFileTelem = (_drQuadriCompilati750.ChkLst_ConvYes == "X" && _drQuadriCompilati750.ProvConv == 1);
                                _bolFlagDaFileTelem = (_drQuadriCompilati750.ProvConv == 1);

                                // A return whose PronSta is "X" is never changed; it gets message
                                // 4.
                                if (_drQuadriCompilati750.PronSta != "X")
                                {
                                    bool bDaScrivere = true;
                                    if (bolLockUpdate)
                                    {
                                        if (!_objDsContanier.lstLockedDich.Contains(_strCurrDich750))
                                        {
                                            SHRGestioneUtenti.Procedure proc = SHRGestioneUtenti.Procedure.BNOPZIONIARC;
                                            SHRGestioneUtenti.ProcedureAnno proc_anno = SHRGestioneUtenti.ProcedureAnno.CORRENTE;

                                            // This lock uses procedure BNOPZIONIARC and the
                                            // InModifica state. A return already in lstLockedDich
                                            // is not locked again, and a failed lock gives message
                                            // 2, "Altro utente attivo".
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


                                        // For each row the handler is created and loaded for this
                                        // return before the writer runs, then saved and released
                                        // after it.
                                        _objTrasferimentiEventHandler.create_ColorId("CTB", proc, proc_anno, _strNumArc750, _strCurrDich750, _dsCodCampiPrincipale, null);
                                        _objTrasferimentiEventHandler.ColorId.ClrLoadXML(true);

                                        bool blErrFinCT = false;
                                        string strLogger = "";

                                        // Writers set _intFlagQuadroChiuso to a message number
                                        // when they find their section closed. It is reset for
                                        // every row, so one closed section does not mark the next
                                        // row.
                                        _intFlagQuadroChiuso = 0;
                                        string strQuadChiusoChiave = "";

                                        switch (strNameFile)
                                        {
                                            case "750-F":
                                                _QuaRF(dr, strBil, strProsp);
                                                break;
                                            case "750-G":
                                                SaveTransferRowToForm750(dr);
                                                break;
                                            case "750-E":
                                                _QuaRE(dr);
                                                break;
                                            case "750-IRAP":
                                                // Returns listed in _lstIrapBlock skip all further
                                                // IRAP and IS rows in this run. _bolWriteQuaIrap is
                                                // raised before _QuaIQ; if it is false afterwards,
                                                // the return joins the list and strLogger suppresses
                                                // the success line.
                                                if (!_lstIrapBlock.Contains(_strCurrDich750))
                                                {
                                                    _bolWriteQuaIrap = true;
                                                    _QuaIQ(dr); //conv
                                                    if (!_bolWriteQuaIrap)
                                                    {
                                                        strLogger += "I ";
                                                        if (!_lstIrapBlock.Contains(_strCurrDich750))
                                                            _lstIrapBlock.Add(_strCurrDich750);
                                                    }
                                                }
                                                break;
                                            case "750-AC1":
                                                // An AC row without the code X808_CodFisC is not
                                                // written, and blErrFinCT then leaves it without a
                                                // change stamp or report line.
                                                if (!String.IsNullOrEmpty(((dsTmpTraSP.X808ACRow)dr).X808_CodFisC.Trim()))
                                                    _QuaACPadre(dr);//conv
                                                else
                                                    blErrFinCT = true;
                                                break;
                                            case "750-AC2":
                                                // A child row needs both the parent code and its own
                                                // code.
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
                                                // The same row feeds two writers: section 027
                                                // through _SezOper and child section 327 through
                                                // _QuaRFAltS.
                                                _QuaRFAltS(dr);
                                                break;
                                            case "750-ACC":
                                                _QuadroAcc(dr);
                                                break;
                                            case "750-D":
                                                ProcessRdQuadro(dr);//conv
                                                break;
                                            case "750-IS":
                                                if (!_lstIrapBlock.Contains(_strCurrDich750))
                                                {
                                                    // Before the first IS row of a return in this run,
                                                    // unless _QuadroChiusoIrap reports true, the 290
                                                    // rows with Provenienza 2 are deleted.
                                                    // _lstDichDelete records the return plus the file
                                                    // name, so later rows of the same return add to the
                                                    // section instead of deleting it again.
                                                    if (!_QuadroChiusoIrap())
                                                    {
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
                                                ProcessRxQuadro(dr);
                                                break;
                                            case "IS-EXP":
                                                _QuaIS_SD(dr);
                                                break;
                                        }

                                        // The handler state is saved for every dispatched row,
                                        // including rows rejected through blErrFinCT.
                                        _objTrasferimentiEventHandler.ColorId.ClrSaveXml();
                                        _objTrasferimentiEventHandler.ColorId = null;

                                        // blErrFinCT skips the stamp, the type update and the
                                        // report line for rows rejected above.
                                        if (!blErrFinCT)
                                        {
                                            _AggDatiUltVarDich(_drQuadriCompilati750);

                                            // Queued declaration types reach the header only when
                                            // updates are enabled.
                                            if (bolLockUpdate)
                                                _W_UpdAnagrafica();
                                            // A closed section logs its own message number instead
                                            // of message 1, and a non-empty strLogger logs
                                            // nothing.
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
            // Clearing the table lets the next call reuse the temporary dataset.
            _dsTmpTraSP.Tables[strTableName].Clear();
        }

        /// <summary>
        /// _s the <see cref="DoapTra750"/> class.
        /// </summary>
        /// <param name="dr">The dr.</param>
        private void _QuaACPadre(DataRow dr)
        {
            // Adds a parent row to section 049 for the code in X808_CodFisC. If the current return
            // already has one with that KeyCodFis, nothing changes and not even the accounting
            // stamp is written.
            Conditions CondIn;
            string strOp;
            dsTmpTraSP.X808ACRow dr808AC = (dsTmpTraSP.X808ACRow)dr;
            dsTmpTraSP.X808ACDataTable dt808AC = _dsTmpTraSP.X808AC;
            ds750_049 ds049 = new ds750_049();
            ds750_049._750_049DataTable dt049;
            dt049 = ds049._750_049;

            _PrepareCondition(ds049._750_049.TableName, out CondIn, out strOp);
            DataRow[] drResult;
            // Loaded through the cache with bolFirst true, so this parent dataset is placed ahead
            // of its 050 children in the container.
            ds049 = (ds750_049)_objDsContanier.Load(ds049, ds049._750_049.TableName, CondIn, strOp, out drResult, true);
            if (drResult != null && drResult.Length > 0)
            {
                // The lookup compares the code from the file, unpadded, with the stored KeyCodFis.
                DataRow[] drResult049 = ds049._750_049.Select("KeyCodFis='" + dr808AC.X808_CodFisC + "'");
                if (drResult049 != null && drResult049.Length > 0)
                {
                    return;
                }
            }

            ds750_049._750_049Row dr049;
            // The new parent gets the next movement number of this return and the code as its key.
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
            // The province description goes through _RetDatiProvincia instead of being copied
            // straight from the file.
            dr049.AC3_AccDesPro = _RetDatiProvincia(dr808AC.X808_AC3_AccDesPro);

            // The row is added, and the checklist flags and queued type are set, only when AreaUpd
            // is true after the assignments. The accounting stamp below is written either way.
            if (dr049.AreaUpd)
            {
                if (dr049.RowState == DataRowState.Detached)
                    ds049._750_049.Add_750_049Row(dr049);
                //XCHK List//
                _drQuadriCompilati750.RichAC = "X";
                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";

                // Queues the current declaration type for _W_UpdAnagrafica.
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
            _WriteDataChkListContab();
        }

        /// <summary>
        /// _s the <see cref="DoapTra750"/> class.
        /// </summary>
        /// <param name="dr">The dr.</param>
        private void _QuaACFiglio(DataRow dr)
        {
            // Adds or updates a child row of section 050 for X809_CodFisF under the parent with
            // X809_CodFisC. The parent is created in memory when it is missing, and parent and
            // child are attached to their tables only when the child ends with AreaUpd set.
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
            if (drResult != null && drResult.Length > 0)
            {
                // The parent is found by its code among the 049 rows loaded for this return, or a
                // new one is prepared.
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
            // Child rows are loaded with _PrepareConditionSon and bolFirst false, which appends
            // the dataset after the parents in the container.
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
            // The purchase amount is rewritten on every row, new or existing.
            ds050AC750Row.ImpAcq = CS.Base.Serv_Utility_v3.Calcoli.ValLong(dr809AC.X809_ImpAcq.ToString());

            if (ds050AC750Row.AreaUpd)
            {
                // A parent created above is added only here, so an unchanged child leaves no
                // parent behind.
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
            // Builds a new 049 parent row for the current return without adding it. Its movement
            // number is one above the last one under this return and archive, formatted to four
            // digits: if LastKeyMovFilter returns 3, the row gets "0004".
            ds750_049._750_049Row ret = ds049._750_049.New_750_049Row();

            ret.ChiavePadre = _drAnagragrafica750.KeyDic;
            ret.ChiaveCustom = "049";
            string filter;

            filter = String.Format("ChiavePadre='{0}' AND Sys_NumArc='{1}'", _drAnagragrafica750.KeyDic,
                _drAnagragrafica750.Sys_NumArc);
            long lastCHMov = CS.Base.Serv_Utility_v3.Utils.LastKeyMovFilter(ds049, filter,
                ds049._750_049.ChiaveMovColumn.ColumnName);
            ret.ChiaveMov = String.Format("{0:D4}", ++lastCHMov);
            ret.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
            // Sys_NumDic is the numeric return key, for example 16 for "0016".
            ret.Sys_NumDic = int.Parse(ret.ChiavePadre);
            ret.KeyCodFis = pK_CodFis;
            ret.CodFis = pK_CodFis;
            return ret;
        }
    }
}

// ---- DoapTra750.7.cs ----
#region V_812_T_K_BDR
#endregion
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    using System;
    using System.Data;
    using System.Windows.Forms;
    using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
    using RALNELIA.obbedor.Base.Serv_PerSysTracont;
    using Bridator.Framework.Base.Serv_DefBase;
    using Bridator.obbedor.Base.Serv_Persistenza;
    using Bridator.Framework.Base.Acda_AccessoBase;
    using Bridator.Framework.Base.Pres_Utenti;
    public partial class DoapTra750
    {
        #region Metodi Privati
		/// <summary>
		/// Builds a 050 child row without adding it. It is keyed by the current return, the parent
		/// custom code "049" and the parent's ChiaveMov, with the child's fiscal code as both key
		/// and value.
		/// </summary>
		private ds750_050._750_050Row _RetACFiglioNewRow(ds750_050 ds050, string pK_CodFis, ds750_049._750_049Row dr049)
		{
			ds750_050._750_050Row dr050 = ds050._750_050.New_750_050Row();
			dr050.ChiavePadreDic = _drAnagragrafica750.KeyDic;
			dr050.ChiavePadreCustom = "049";
			dr050.ChiavePadreMov = dr049.ChiaveMov;
			dr050.ChiaveCustom = "050";
			dr050.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
			dr050.Sys_NumDic = int.Parse(dr050.ChiavePadreDic);
			dr050.KeyCodFis = pK_CodFis;
			dr050.CodFis = pK_CodFis;
			return dr050;
		}

		/// <summary>
		/// Copies the credit and advance figures of an ACC row into four sections, 040, 023, 109
		/// and 034, one after the other. Each section loads or creates its row, attaches the
		/// handler, copies fields unless X814_TraCre or X814_TraAcc says to keep them, adds the row
		/// and sets flags only if AreaUpd is true, and detaches the handler.
		/// </summary>
		private void _QuadroAcc(DataRow dr)
		{
			#region Variabili locali
			dsTmpTraSP.X814ACCRow drQuadro814;
			dsTmpTraSP.X814ACCDataTable dtQuadro814;

			#region Quadro 40
			ds750_040 dsQuadro040;
			ds750_040._750_040Row dr040;
			DataRow[] drs040;
			ds750_040._750_040DataTable dt040;


			dsQuadro040 = new ds750_040();
			dt040 = dsQuadro040._750_040;
			Conditions conditions;
			string filter;
			_PrepareCondition(dsQuadro040._750_040.TableName, out conditions, out filter);

			// All four loads run before any write, each filtered on the current return.
			dsQuadro040 = (ds750_040)_objDsContanier.Load(dsQuadro040, dsQuadro040._750_040.TableName, conditions, filter, out drs040, true);

			#endregion
			#region Quadro 23
			ds750_023 dsQuadro023;
			ds750_023._750_023Row dr023;
			DataRow[] drs023;
			ds750_023._750_023DataTable dt023;


			dsQuadro023 = new ds750_023();
			dt023 = dsQuadro023._750_023;
			_PrepareCondition(dsQuadro023._750_023.TableName, out conditions, out filter);

			dsQuadro023 = (ds750_023)_objDsContanier.Load(dsQuadro023, dsQuadro023._750_023.TableName, conditions, filter, out drs023, true);
			#endregion

			#region Quadro 109
			ds750_109 dsQuadro109;
			ds750_109._750_109Row dr109;
			DataRow[] drs109;
			ds750_109._750_109DataTable dt109;


			dsQuadro109 = new ds750_109();
			dt109 = dsQuadro109._750_109;
			_PrepareCondition(dsQuadro109._750_109.TableName, out conditions, out filter);

			dsQuadro109 = (ds750_109)_objDsContanier.Load(dsQuadro109, dsQuadro109._750_109.TableName, conditions, filter, out drs109, true);
			#endregion

			#region Quadro 34
			ds750_034 dsQuadro034;
			ds750_034._750_034Row dr034;
			DataRow[] drs034;
			ds750_034._750_034DataTable dt034;


			dsQuadro034 = new ds750_034();
			dt034 = dsQuadro034._750_034;
			_PrepareCondition(dsQuadro034._750_034.TableName, out conditions, out filter);

			dsQuadro034 = (ds750_034)_objDsContanier.Load(dsQuadro034, dsQuadro034._750_034.TableName, conditions, filter, out drs034, true);
			#endregion
			#endregion

			drQuadro814 = (dsTmpTraSP.X814ACCRow)dr;

			dtQuadro814 = _dsTmpTraSP.X814ACC;

            #region Quadro 40
			// A new row starts with AreaUpd false, so it is added only if the assignments below
			// turn AreaUpd on.
			if (drs040 == null || drs040.Length == 0)
			{
				//Crea nuovo rigo 040
				dr040 = dsQuadro040._750_040.New_750_040Row();
				dr040.ChiavePadre = _drAnagragrafica750.KeyDic;
				dr040.ChiaveCustom = "040";
				dr040.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
				dr040.Sys_NumDic = int.Parse(dr040.ChiavePadre);
                ((DataRowBase) dr040).AreaUpd = false;
			}
			else
				dr040 = (ds750_040._750_040Row)drs040[0];
			
			_objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] { dr040 });
            #region IR24
		    // X814_TraCre set means the credits are not transferred, and the field keeps bridator
		    // stored value.
		    if (!drQuadro814.X814_TraCre) 
                dr040.IR24 = Calcoli.ValLong(drQuadro814.X814_IR24.ToString());
            #endregion
            #region Acconti
			// X814_TraAcc set keeps the stored advance figures.
			if (!drQuadro814.X814_TraAcc)
			{
				dr040.IAccDovIR = drQuadro814.X814_IQ_ImpVer_1;
				dr040.IIAccDovIR = drQuadro814.X814_IQ_ImpVer_2;
				// From a telematic source the paid advances are set equal to the amounts due.
				if (_bolFlagDaFileTelem)
				{
					dr040.IAccVerIR = drQuadro814.X814_IQ_ImpVer_1;
					dr040.IIAccVerIR = drQuadro814.X814_IQ_ImpVer_2;
				}
				dr040.AltRegImposta = Calcoli.ValLong(drQuadro814.X814_IQ_RidAcc_1.ToString());
				dr040.AltRegTotImpo = Calcoli.ValLong(drQuadro814.X814_IQ_RidAcc_2.ToString());
				dr040.AltRegAccoRid = Calcoli.ValLong(drQuadro814.X814_IQ_RidAcc_3.ToString());

			}
            #endregion

			if (((DataRowBase)dr040).AreaUpd)
			{
				if (dr040.RowState == DataRowState.Detached)
				{
					// TipoIns 2 marks a 040 row created by this transfer; _QuaIQ writes the same
					// value.
					dr040.TipoIns = 2;
						dsQuadro040._750_040.Add_750_040Row(dr040);
				}

				// The row's own ForzaQuadro value is applied to its dataset.
				_objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr040.ForzaQuadro, dsQuadro040);
				_drQuadriCompilati750.RichIrap = "X";
				_drQuadriCompilati750.Ricalcola750 = "X";
				// The 040 section queues the IRAP type; the other three queue the main type.
				_shrmTipoDich_Irap = _shrTipoDichiarazione;

				_WriteChkListContab();
			}
			_objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] { dr040 });
            #endregion

            #region Quadro 23
		    if (drs023 == null || drs023.Length == 0)
		    {
		        //Crea nuovo rigo 023
		        dr023 = dsQuadro023._750_023.New_750_023Row();
		        dr023.ChiavePadre = _drAnagragrafica750.KeyDic;
		        dr023.ChiaveCustom = "023";
		        dr023.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
		        dr023.Sys_NumDic = int.Parse(dr023.ChiavePadre);
                ((DataRowBase) dr023).AreaUpd = false;
		    }
		    else
		        dr023 = (ds750_023._750_023Row) drs023[0];

		    _objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] {dr023});
		    #region F24
		    // X814_TraCre set keeps the stored F24 excess, as for IR24 above.
		    if (!drQuadro814.X814_TraCre) 
                dr023.Q49EccF24 = Calcoli.ValLong(drQuadro814.X814_Q49EccF24.ToString());
		    #endregion
		    #region Acconti
		    if (!drQuadro814.X814_TraAcc)
		    {
		        dr023.Q49IAccdovuto = drQuadro814.X814_Q49IAccdovuto;
		        dr023.Q49IIAccdovuto = drQuadro814.X814_Q49IIAccdovuto;
		        if (_bolFlagDaFileTelem)
		        {
		            dr023.Q49IAccver = drQuadro814.X814_Q49IAccdovuto;
		            dr023.Q49IIAccver = drQuadro814.X814_Q49IIAccdovuto;
		        }
		    }
		    #endregion

		    if (((DataRowBase) dr023).AreaUpd)
		    {
		        if (dr023.RowState == DataRowState.Detached)
		            dsQuadro023._750_023.Add_750_023Row(dr023);

		        _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr023.ForzaQuadro, dsQuadro023);
		        _drQuadriCompilati750.RichQ = "X";
		        _drQuadriCompilati750.Ricalcola750 = "X";
		        _shrmTipoDich = _shrTipoDichiarazione;
		        _WriteChkListContab();
		    }
		    _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] {dr023});
            #endregion

            #region Quadro 109
		    if (drs109 == null || drs109.Length == 0)
		    {
		        //Crea nuovo rigo 109
		        dr109 = dsQuadro109._750_109.New_750_109Row();
		        dr109.ChiavePadre = _drAnagragrafica750.KeyDic;
		        dr109.ChiaveCustom = "109";
		        dr109.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
		        dr109.Sys_NumDic = int.Parse(dr109.ChiavePadre);
                ((DataRowBase) dr109).AreaUpd = false;
		    }
		    else
		        dr109 = (ds750_109._750_109Row) drs109[0];

		    _objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] {dr109});
		    if (!drQuadro814.X814_TraCre) 
                dr109.T103c1 = Calcoli.ValLong(drQuadro814.X814_T103c1.ToString());


		    if (((DataRowBase) dr109).AreaUpd)
		    {
		        if (dr109.RowState == DataRowState.Detached)
		            dsQuadro109._750_109.Add_750_109Row(dr109);

		        _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr109.ForzaQuadro, dsQuadro109);
		        _drQuadriCompilati750.RichT = "X";
		        _drQuadriCompilati750.Ricalcola750 = "X";
		        _shrmTipoDich = _shrTipoDichiarazione;
		        _WriteChkListContab();
		    }

		    _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] {dr109});
            #endregion

            #region Quadro 34
		    if (drs034 == null || drs034.Length == 0)
		    {
		        //Crea nuovo rigo 034
		        dr034 = dsQuadro034._750_034.New_750_034Row();
		        dr034.ChiavePadre = _drAnagragrafica750.KeyDic;
		        dr034.ChiaveCustom = "034";
		        dr034.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
		        dr034.Sys_NumDic = int.Parse(dr034.ChiavePadre);
                ((DataRowBase) dr034).AreaUpd = false;
            }
		    else
		        dr034 = (ds750_034._750_034Row) drs034[0];

		    _objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] {dr034});

		    if (!drQuadro814.X814_TraCre) 
                dr034.X51DiCui = Calcoli.ValLong(drQuadro814.X814_X51DiCui.ToString());


		    if (((DataRowBase) dr034).AreaUpd)
		    {
		        if (dr034.RowState == DataRowState.Detached)
		            dsQuadro034._750_034.Add_750_034Row(dr034);

		        _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr034.ForzaQuadro, dsQuadro034);
		        _drQuadriCompilati750.RichX = "X";
		        _drQuadriCompilati750.Ricalcola750 = "X";
		        _shrmTipoDich = _shrTipoDichiarazione;
		        _WriteChkListContab();
		    }
		    _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] {dr034});
		    #endregion
            
			// The accounting stamp is written once, whatever happened in the four sections.
			_WriteDataChkListContab();
		}
		/// <summary>
		/// Copies the single RX flag straight to the 088 row, with no handler, no AreaUpd check and
		/// no stamp.
		/// </summary>
		private void ProcessRxQuadro(DataRow dr)
		{
			dsTmpTraSP.X817RXRow drQuadroRX;

			drQuadroRX = (dsTmpTraSP.X817RXRow)dr;
			_drQuadriCompilati750.CompVO = Tracont.OkBarr(drQuadroRX.X817_CompVO);
		}

		/// <summary>
		/// Writes an RD row into section 110. The activity code is copied only for a new row or on
		/// request with a non-blank code, six amounts follow with the handler suspended, and the
		/// checklist flags are set if the row changed.
		/// </summary>
		private void ProcessRdQuadro(DataRow dr)
		{
			#region Variabili locali
			dsTmpTraSP.X815RDRow drQuadro815;
			dsTmpTraSP.X815RDDataTable dtQuadro815;

			#region Quadro D
			ds750_110 dsQuadro110;
			ds750_110._750_110Row dr110;
			DataRow[] drs110;
			ds750_110._750_110DataTable dt110;

			Conditions conditions;
			string filter;
			dsQuadro110 = new ds750_110();
			dt110 = dsQuadro110._750_110;
			_PrepareCondition(dsQuadro110._750_110.TableName, out conditions, out filter);

			dsQuadro110 = (ds750_110)_objDsContanier.Load(dsQuadro110, dsQuadro110._750_110.TableName, conditions, filter, out drs110, true);
			#endregion
		
			#endregion

			drQuadro815 = (dsTmpTraSP.X815RDRow)dr;
			dtQuadro815 = _dsTmpTraSP.X815RD;
            #region Quadro.110
		    if (drs110 == null || drs110.Length == 0)
            {
                //Crea nuovo rigo 110
                dr110 = dsQuadro110._750_110.New_750_110Row();
                dr110.ChiavePadre = _drAnagragrafica750.KeyDic;
                dr110.ChiaveCustom = "110";
                dr110.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                dr110.Sys_NumDic = int.Parse(dr110.ChiavePadre);
                ((DataRowBase) dr110).AreaUpd = false;

            }
            else
            {
                dr110 = (ds750_110._750_110Row)drs110[0];
            }
			_objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] { dr110 });
			// Same rule as the header activity code: a new row always takes the code, an existing
			// one only when X815_RipCodif is set and the code is not blank.
			if (dr110.RowState == DataRowState.Detached ||
				drQuadro815.X815_RipCodif && !string.IsNullOrEmpty(drQuadro815.X815_CodifNew.Trim()))
			{
				dr110.DesAtNew = drQuadro815.X815_DesAtNew;
				dr110.CodifNew = drQuadro815.X815_CodifNew;
			}
			_objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
			dr110.D10Prod = Calcoli.ValLong(drQuadro815.X815_D10Prod.ToString());
			dr110.D10Forn = Calcoli.ValLong(drQuadro815.X815_D10Forn.ToString());
			dr110.D10EnergiaRinnov = Calcoli.ValLong(drQuadro815.X815_D10EnergiaRinnov.ToString());
			dr110.D10EnoOleo = Calcoli.ValLong(drQuadro815.X815_D10EnoOleo.ToString());
			dr110.RitAcc = Calcoli.ValLong(drQuadro815.X815_RitAcc.ToString());
			dr110.D10Agri = Calcoli.ValLong(drQuadro815.X815_D10Agri.ToString());
			_objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

			if (((DataRowBase)dr110).AreaUpd)
			{
				if (dr110.RowState == DataRowState.Detached)
					dsQuadro110._750_110.Add_750_110Row(dr110);

				// This section's forcing flag is the field named Forza.
				_objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr110.Forza, dsQuadro110);
				_drQuadriCompilati750.RichD = "X";
				_drQuadriCompilati750.CompRedd = "X";
				_drQuadriCompilati750.Ricalcola750 = "X";
				_shrmTipoDich = _shrTipoDichiarazione;
			_WriteChkListContab();
			}
			_objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] { dr110 });
            #endregion

			_WriteDataChkListContab();

		}
        #endregion
    }
}

// ---- DoapTra750.8.cs ----
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    using System;
    using System.Data;
    using System.Windows.Forms;
    using Bridator.Framework.Base.Serv_DefBase;
    using Bridator.Framework.Base.Serv_Utility;
    using Bridator.Framework.Base.Pres_Utenti;
    using Bridator.Framework.Base.Acda_Accesso;
    using Bridator.Framework.Base.Acda_AccessoBase;
    using Bridator.obbedor.Base.Serv_Persistenza;
    using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
    using RALNELIA.obbedor.Base.Serv_PerSysTracont;
	#region DoapTra750

	public partial class DoapTra750
	{
		//TMP_X804_QuaR_E
		#region Gestione quadro TMP_X804_QuaR_E

		private void _QuaRE(DataRow dr)
		{
			// Writes an RE row into section 015 and then its S24 and S25 figures into section 007.
			// A closed 015 section stops the method before any change and sets flag 16, which
			// _TrasQuadri logs as "Quadro RE bloccato".
			dsTmpTraSP.X804RERow objTmp_X804_QuaR_ERow;
			dsTmpTraSP.X804REDataTable objdsTmpTraSP_TMP_X804_QuaR_ETable;

			objTmp_X804_QuaR_ERow = (dsTmpTraSP.X804RERow)dr;
			objdsTmpTraSP_TMP_X804_QuaR_ETable = this._dsTmpTraSP.X804RE;

			#region 750_015
			Conditions objConditions;
			string strTable;
			DataRow[] dataRows;

			ds750_015 objds750_015 = new ds750_015();
			ds750_015._750_015Row ds750_015_015Row;
			ds750_015._750_015DataTable dsds750_015_015Table = objds750_015._750_015;

			this._PrepareCondition(objds750_015._750_015.TableName, out objConditions, out strTable);
			objds750_015 = (ds750_015)this._objDsContanier.Load(objds750_015, objds750_015._750_015.TableName, objConditions, strTable, out dataRows, true);

			if ((dataRows == null) || (dataRows.Length == 0))
			{
				ds750_015_015Row = objds750_015._750_015.New_750_015Row();
				ds750_015_015Row.ChiavePadre = this._drAnagragrafica750.KeyDic;
				ds750_015_015Row.ChiaveCustom = "015";
				ds750_015_015Row.Sys_NumArc = this._drAnagragrafica750.Sys_NumArc;
				ds750_015_015Row.Sys_NumDic = Int32.Parse(ds750_015_015Row.ChiavePadre);
				ds750_015_015Row.AreaUpd = false;
			}
			else
				ds750_015_015Row = (ds750_015._750_015Row)dataRows[0];

            // The check runs before the handler is attached, so a closed section leaves the row
            // and the checklist untouched, and no accounting stamp is written.
            if(ds750_015_015Row.QuadroChiuso == "X")
            {
                this._intFlagQuadroChiuso=16;
                return;
            }

            // ConOrd is set before the handler is attached, so this write never goes through it.
            if (ds750_015_015Row.RowState == DataRowState.Detached || objTmp_X804_QuaR_ERow.X804_VarConOrd) ds750_015_015Row.ConOrd = Tracont.OkBarr(objTmp_X804_QuaR_ERow.X804_VarConOrd);
			this._objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] { ds750_015_015Row });

			// An existing row keeps bridator activity description and code unless the record asks for
			// them to be copied and brings a non-blank code. This keeps an empty code from wiping
			// out a stored one. Trim throws if X804_E1Codif is null.
			if (ds750_015_015Row.RowState == DataRowState.Detached || (objTmp_X804_QuaR_ERow.X804_RipCodif && !string.IsNullOrEmpty(objTmp_X804_QuaR_ERow.X804_E1Codif.Trim())))
			{
				ds750_015_015Row.E1DesAt = objTmp_X804_QuaR_ERow.X804_E1DesAt;
				ds750_015_015Row.E1Codif = objTmp_X804_QuaR_ERow.X804_E1Codif;
			}
			this._objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
			// E1CauseStu, copied for a new row or with X804_TraStudi, and E5Altro are written with
			// the handler suspended.
			if (ds750_015_015Row.RowState == DataRowState.Detached || objTmp_X804_QuaR_ERow.X804_TraStudi) ds750_015_015Row.E1CauseStu = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_E1CauseStu.ToString());
			ds750_015_015Row.E5Altro = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E5Altro.ToString());
			this._objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
			// The activity address is copied for a new row or when the row's X804_VarAttE flag is
			// set.
			if (ds750_015_015Row.RowState == DataRowState.Detached || objTmp_X804_QuaR_ERow.X804_VarAttE)
			{
				ds750_015_015Row.CodComAt = objTmp_X804_QuaR_ERow.X804_CodComAt;
				ds750_015_015Row.ComAt = objTmp_X804_QuaR_ERow.X804_ComAt;
				ds750_015_015Row.ProAt = objTmp_X804_QuaR_ERow.X804_ProAt;
				ds750_015_015Row.IndAt = objTmp_X804_QuaR_ERow.X804_IndAt;
				ds750_015_015Row.CapAt = objTmp_X804_QuaR_ERow.X804_CapAt;
			}
			ds750_015_015Row.AmmRit = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_AmmRit.ToString());
			ds750_015_015Row.E2 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E2.ToString());
			ds750_015_015Row.E3 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E3.ToString());
			ds750_015_015Row.E4 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E4.ToString());
			ds750_015_015Row.E7QuoteAmm = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E7QuoteAmm.ToString());
			ds750_015_015Row.E7Magg = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E7Magg.ToString());
			ds750_015_015Row.E7Magg_29 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E7Magg_29.ToString());
			ds750_015_015Row.E8Canoni = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E8Canoni.ToString());
			ds750_015_015Row.E8Magg = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E8Magg.ToString());
			ds750_015_015Row.E8Magg_29 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E8Magg_29.ToString());
			ds750_015_015Row.E9 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E9.ToString());
			ds750_015_015Row.E10Altre = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E10Altre.ToString());
			ds750_015_015Row.E10Amm = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E10Amm.ToString());
			ds750_015_015Row.E11 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E11.ToString());
			ds750_015_015Row.E11CoCoCo = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E11CoCoCo.ToString());
			ds750_015_015Row.E12 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E12.ToString());
			ds750_015_015Row.E12DiCui = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E12DiCui.ToString());
			ds750_015_015Row.E13 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E13.ToString());
			ds750_015_015Row.E14 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E14.ToString());
			ds750_015_015Row.E15Altre = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E15Altre.ToString());
			ds750_015_015Row.E15c2 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E15c2.ToString());
			ds750_015_015Row.E16Alb = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E16Alb.ToString());
			ds750_015_015Row.E16Altre = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E16Altre.ToString());
			ds750_015_015Row.E17 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E17.ToString());
			ds750_015_015Row.E17AlbMan = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E17AlbMan.ToString());
			ds750_015_015Row.E17ServMan = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E17ServMan.ToString());
			ds750_015_015Row.E18 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E18.ToString());
			ds750_015_015Row.E18A = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E18A.ToString());
			ds750_015_015Row.E19CostiCarb = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E19CostiCarb.ToString());
			ds750_015_015Row.E19Altre = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E19Altre.ToString());
			ds750_015_015Row.E19c3 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E19c3.ToString());

			// C_TipoTras decides how period data is copied. 0 copies nothing; 1 copies only the
			// _23 cost and expense; 2 copies the days, costs and expenses of each year according
			// to the conversion flags. Any other value copies nothing.
			switch (Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_TipoTras))
			{
				case 0:
					break;
				case 1:
					ds750_015_015Row.C_Cos5_23 = objTmp_X804_QuaR_ERow.X804_C_Cos5_23;
					ds750_015_015Row.C_Spe5_23 = objTmp_X804_QuaR_ERow.X804_C_Spe5_23;
					break;
				case 2:
					// Only for a conversion that does not come from a telematic file. Where the
					// record's X804_C_GGCalc flag is 0, the stored days come from the record.
					// Where it is 1, a new row gets a default length of 365 days, or 366 for _19,
					// and an existing row keeps bridator days.
					if (this._bolFlagConversione && !this._bolFlagConvDaFileTelem)
					{
						switch (Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGCalc_18.ToString()))
						{
							case 0:
								ds750_015_015Row.C_GGPeriodo_18 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_18);
								break;
							case 1:
								if (ds750_015_015Row.RowState == DataRowState.Detached) ds750_015_015Row.C_GGPeriodo_18 = 365;
								break;
						}
						switch (Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGCalc_19.ToString()))
						{
							case 0:
								ds750_015_015Row.C_GGPeriodo_19 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_19);
								break;
							case 1:
								if (ds750_015_015Row.RowState == DataRowState.Detached) ds750_015_015Row.C_GGPeriodo_19 = 366;
								break;
						}
						switch (Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGCalc_20.ToString()))
						{
							case 0:
								ds750_015_015Row.C_GGPeriodo_20 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_20);
								break;
							case 1:
								if (ds750_015_015Row.RowState == DataRowState.Detached) ds750_015_015Row.C_GGPeriodo_20 = 365;
								break;
						}
						switch (Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGCalc_21.ToString()))
						{
							case 0:
								ds750_015_015Row.C_GGPeriodo_21 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_21);
								break;
							case 1:
								if (ds750_015_015Row.RowState == DataRowState.Detached) ds750_015_015Row.C_GGPeriodo_21 = 365;
								break;
						}
						switch (Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGCalc_22.ToString()))
						{
							case 0:
								ds750_015_015Row.C_GGPeriodo_22 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_22);
								break;
							case 1:
								if (ds750_015_015Row.RowState == DataRowState.Detached) ds750_015_015Row.C_GGPeriodo_22 = 365;
								break;
						}
					}
					// Outside conversion, or when converting from a telematic file, every year's
					// days, costs and expenses come from the record.
					if (!this._bolFlagConversione || this._bolFlagConvDaFileTelem)
					{
						ds750_015_015Row.C_GGPeriodo_18 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_18);
						ds750_015_015Row.C_GGPeriodo_19 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_19);
						ds750_015_015Row.C_GGPeriodo_20 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_20);
						ds750_015_015Row.C_GGPeriodo_21 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_21);
						ds750_015_015Row.C_GGPeriodo_22 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_22);
						ds750_015_015Row.C_Cos5_18 = objTmp_X804_QuaR_ERow.X804_C_Cos5_18;
						ds750_015_015Row.C_Cos5_19 = objTmp_X804_QuaR_ERow.X804_C_Cos5_19;
						ds750_015_015Row.C_Cos5_20 = objTmp_X804_QuaR_ERow.X804_C_Cos5_20;
						ds750_015_015Row.C_Cos5_21 = objTmp_X804_QuaR_ERow.X804_C_Cos5_21;
						ds750_015_015Row.C_Cos5_22 = objTmp_X804_QuaR_ERow.X804_C_Cos5_22;
						ds750_015_015Row.C_Spe5_18 = objTmp_X804_QuaR_ERow.X804_C_Spe5_18;
						ds750_015_015Row.C_Spe5_19 = objTmp_X804_QuaR_ERow.X804_C_Spe5_19;
						ds750_015_015Row.C_Spe5_20 = objTmp_X804_QuaR_ERow.X804_C_Spe5_20;
						ds750_015_015Row.C_Spe5_21 = objTmp_X804_QuaR_ERow.X804_C_Spe5_21;
						ds750_015_015Row.C_Spe5_22 = objTmp_X804_QuaR_ERow.X804_C_Spe5_22;
					}
					// After either branch, the _22 and _23 costs and expenses are always taken
					// from the record.
					ds750_015_015Row.C_Cos5_22 = objTmp_X804_QuaR_ERow.X804_C_Cos5_22;
					ds750_015_015Row.C_Spe5_22 = objTmp_X804_QuaR_ERow.X804_C_Spe5_22;
					ds750_015_015Row.C_Cos5_23 = objTmp_X804_QuaR_ERow.X804_C_Cos5_23;
					ds750_015_015Row.C_Spe5_23 = objTmp_X804_QuaR_ERow.X804_C_Spe5_23;
					break;
			}

			ds750_015_015Row.H_ValBeniStr = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_H_ValBeniStr.ToString());
			ds750_015_015Row.EsenteIva = Tracont.OkBarr(objTmp_X804_QuaR_ERow.X804_EsenteIva);
			// VAT figures are skipped when the checklist says the VAT transfer was already done
			// (ChkLst_TraIvaYes "X").
			if (this._drQuadriCompilati750.ChkLst_TraIvaYes != "X")
			{
				ds750_015_015Row.VolAff = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_VolAff.ToString());
				ds750_015_015Row.AltreOp = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_AltreOp.ToString());
				ds750_015_015Row.Iva = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_Iva.ToString());
				ds750_015_015Row.AltraIva = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_AltraIva.ToString());
			}
			ds750_015_015Row.SplitPayment = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_SplitPayment.ToString());
			ds750_015_015Row.IvaDiCuiAnniPrec = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_IvaDiCuiAnniPrec.ToString());
			ds750_015_015Row.IvaDiCuiAnnoCorr = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_IvaDiCuiAnnoCorr.ToString());
			ds750_015_015Row.G17_StudiB = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_G17_StudiB.ToString());
			ds750_015_015Row.G19_StudiC = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_G19_StudiC.ToString());
			if (ds750_015_015Row.AreaUpd)
			{
				// A new row has to be added to bridator table before it is saved; a row that was loaded
				// is already in the table.
				if (ds750_015_015Row.RowState == DataRowState.Detached) objds750_015._750_015.Add_750_015Row(ds750_015_015Row);

				this._objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(ds750_015_015Row.ForzaQuadro, objds750_015);
				this._drQuadriCompilati750.RichE = "X";
				this._drQuadriCompilati750.CompRedd = "X";
				this._drQuadriCompilati750.Ricalcola750 = "X";
				this._shrmTipoDich = this._shrTipoDichiarazione;
				this._WriteChkListContab();
				// Stamps the RE, RF and RG change time on the 088 row.
				this._AggDatiUltVarQuaRERFRG();
			}
			this._objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] { ds750_015_015Row });
			#endregion

			#region 750_007
			// Second part: section 007 S24 and S25 figures, loaded and created the same way as
			// 015.
			ds750_007 objds750_007 = new ds750_007();
			ds750_007._750_007Row ds750_007_027Row;
			ds750_007._750_007DataTable dsds750_007_027Table = objds750_007._750_007;

			this._PrepareCondition(objds750_007._750_007.TableName, out objConditions, out strTable);
			objds750_007 = (ds750_007)this._objDsContanier.Load(objds750_007, objds750_007._750_007.TableName, objConditions, strTable, out dataRows, true);

			if ((dataRows == null) || (dataRows.Length == 0))
			{
				ds750_007_027Row = objds750_007._750_007.New_750_007Row();
				ds750_007_027Row.ChiavePadre = this._drAnagragrafica750.KeyDic;
				ds750_007_027Row.ChiaveCustom = "007";
				ds750_007_027Row.Sys_NumArc = this._drAnagragrafica750.Sys_NumArc;
				ds750_007_027Row.Sys_NumDic = Int32.Parse(ds750_007_027Row.ChiavePadre);
				ds750_007_027Row.AreaUpd = false;
			}
			else
				ds750_007_027Row = (ds750_007._750_007Row)dataRows[0];

			this._objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] { ds750_007_027Row });

			ds750_007_027Row.S24_c1Num = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_S24_c1Num);
			ds750_007_027Row.S24_c2Imp = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_S24_c2Imp.ToString());
			ds750_007_027Row.S24_c3Num = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_S24_c3Num);
			ds750_007_027Row.S24_c4Imp = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_S24_c4Imp.ToString());
			ds750_007_027Row.S25_c1Num = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_S25_c1Num);
			ds750_007_027Row.S25_c2Imp = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_S25_c2Imp.ToString());
			ds750_007_027Row.S25_c3Num = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_S25_c3Num);
			ds750_007_027Row.S25_c4Imp = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_S25_c4Imp.ToString());
			
			if (ds750_007_027Row.AreaUpd)
			{
				if (ds750_007_027Row.RowState == DataRowState.Detached) objds750_007._750_007.Add_750_007Row(ds750_007_027Row);

				this._objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(ds750_007_027Row.ForzaQuadro, objds750_007);
				this._drQuadriCompilati750.RichS = "X";
				this._drQuadriCompilati750.CompRedd = "X";
				this._drQuadriCompilati750.Ricalcola750 = "X";
				this._shrmTipoDich = this._shrTipoDichiarazione;
				this._WriteChkListContab();
			}
			this._objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] { ds750_007_027Row });
			#endregion

			// One accounting stamp covers both sections.
			this._WriteDataChkListContab();
		}
		#endregion
	}
	#endregion
}

// ---- DoapTra750.9.cs ----
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
    using RALNELIA.obbedor.Base.Serv_PerSysTracont;
    using Bridator.Framework.Base.Acda_Accesso;
    using Bridator.Framework.Base.Pres_Utenti;
    using Bridator.Framework.Base.Serv_DefBase;
    using Bridator.Framework.Base.Serv_Utility;
    using Bridator.obbedor.Base.Serv_Persistenza;
    using System.Data;
    public partial class DoapTra750
    {
        #region Private Fields










        #endregion Private Fields

        #region Private Methods

        /// <summary>
        /// Writes an EC row into section 031. Prior-period excess fields are copied only into a new
        /// row, and only outside conversion or from a telematic file; the other fields are copied
        /// every time. TipoInsSezI records whether any of three field ranges of the row was filled.
        /// </summary>
        private void _QuaEC(DataRow dr)
        {
            dsTmpTraSP.X810ECRow _drX810EC = (dsTmpTraSP.X810ECRow)dr;
            dsTmpTraSP.X810ECDataTable _dtX810EC = _dsTmpTraSP.X810EC;
            Conditions _conCondFilter;
            string _strFilterSql;

            ds750_031 _dsQuaEC750_031 = new ds750_031();
            ds750_031._750_031DataTable _dtQuaEC750_031 = _dsQuaEC750_031._750_031;
            _PrepareCondition(_dsQuaEC750_031._750_031.TableName, out _conCondFilter, out _strFilterSql);

            DataRow[] _drQuaEC750_031;
            _dsQuaEC750_031 = (ds750_031)_objDsContanier.Load(_dsQuaEC750_031, _dsQuaEC750_031._750_031.TableName, _conCondFilter, _strFilterSql, out _drQuaEC750_031, true);

            ds750_031._750_031Row _drQuaEC750Row;
            if (_drQuaEC750_031 == null || !(_drQuaEC750_031.Length > 0))
            {
                _drQuaEC750Row = _dsQuaEC750_031._750_031.New_750_031Row();
                _drQuaEC750Row.ChiavePadre = _drAnagragrafica750.KeyDic;
                _drQuaEC750Row.ChiaveCustom = "031";
                _drQuaEC750Row.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                _drQuaEC750Row.Sys_NumDic = int.Parse(_drQuaEC750Row.ChiavePadre);
                _drQuaEC750Row.AreaUpd = false;
            }
            else
            {
                _drQuaEC750Row = (ds750_031._750_031Row)_drQuaEC750_031[0];
            }

            // The handler is attached before any write, and SuspendHandler then decides which
            // groups reach it.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(_drQuaEC750Row);
            // From here on, SuspendHandler is toggled around groups of assignments. Fields set
            // while it is false go through the ColorId handler attached to this row; fields set
            // while it is true bypass it. Keep each assignment in bridator current group, or the
            // handler will run for different fields.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            _drQuaEC750Row.EC1_Bar = Tracont.OkBarr(_drX810EC.X810_EC1_Bar);
            _drQuaEC750Row.EC2_Bar = Tracont.OkBarr(_drX810EC.X810_EC2_Bar);
            _drQuaEC750Row.EC3_Bar = Tracont.OkBarr(_drX810EC.X810_EC3_Bar);
            _drQuaEC750Row.EC4_Bar = Tracont.OkBarr(_drX810EC.X810_EC4_Bar);
            _drQuaEC750Row.EC5_Bar = Tracont.OkBarr(_drX810EC.X810_EC5_Bar);
            _drQuaEC750Row.EC6_Bar = Tracont.OkBarr(_drX810EC.X810_EC6_Bar);

            // A Detached row was created above rather than loaded, so the prior-period excess
            // fields (EccPreg) are filled only for a new record. An existing record keeps bridator
            // stored values.
            if (_drQuaEC750Row.RowState == DataRowState.Detached)
            {
                // During a conversion that does not come from a telematic file, a new row keeps
                // the excess fields at their defaults.
                if (!_bolFlagConversione || _bolFlagConvDaFileTelem)
                {
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                    _drQuaEC750Row.EC1_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC1_EccPreg.ToString());
                    _drQuaEC750Row.EC2_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC2_EccPreg.ToString());
                    _drQuaEC750Row.EC3_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC3_EccPreg.ToString());
                    _drQuaEC750Row.EC4_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC4_EccPreg.ToString());
                    _drQuaEC750Row.EC5_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC5_EccPreg.ToString());
                    _drQuaEC750Row.EC6_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC6_EccPreg.ToString());
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                    _drQuaEC750Row.EC8_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC8_EccPreg.ToString());
                    _drQuaEC750Row.EC9_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC9_EccPreg.ToString());
                    _drQuaEC750Row.EC10_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC10_EccPreg.ToString());
                    _drQuaEC750Row.EC11_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC11_EccPreg.ToString());
                    _drQuaEC750Row.EC13_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC13_EccPreg.ToString());
                    _drQuaEC750Row.EC14_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC14_EccPreg.ToString());
                    _drQuaEC750Row.EC15_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC15_EccPreg.ToString());
                    _drQuaEC750Row.EC16_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC16_EccPreg.ToString());
                    _drQuaEC750Row.EC17_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC17_EccPreg.ToString());
                    _drQuaEC750Row.EC18_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC18_EccPreg.ToString());
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                }
            }

            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            _drQuaEC750Row.EC1_Dec = Calcoli.ValLong(_drX810EC.X810_EC1_Dec.ToString());
            _drQuaEC750Row.EC2_Dec = Calcoli.ValLong(_drX810EC.X810_EC2_Dec.ToString());
            _drQuaEC750Row.EC3_Dec = Calcoli.ValLong(_drX810EC.X810_EC3_Dec.ToString());
            _drQuaEC750Row.EC4_Dec = Calcoli.ValLong(_drX810EC.X810_EC4_Dec.ToString());
            _drQuaEC750Row.EC5_Dec = Calcoli.ValLong(_drX810EC.X810_EC5_Dec.ToString());
            _drQuaEC750Row.EC6_Dec = Calcoli.ValLong(_drX810EC.X810_EC6_Dec.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            _drQuaEC750Row.EC4_EccResMarchi = Calcoli.ValLong(_drX810EC.X810_EC4_EccResMarchi.ToString());
            _drQuaEC750Row.EC6_EccResMarchi = Calcoli.ValLong(_drX810EC.X810_EC6_EccResMarchi.ToString());
            _drQuaEC750Row.EC8_Bar = Tracont.OkBarr(_drX810EC.X810_EC8_Bar);
            _drQuaEC750Row.EC9_Bar = Tracont.OkBarr(_drX810EC.X810_EC9_Bar);
            _drQuaEC750Row.EC10_Bar = Tracont.OkBarr(_drX810EC.X810_EC10_Bar);
            _drQuaEC750Row.EC11_Bar = Tracont.OkBarr(_drX810EC.X810_EC11_Bar);
            _drQuaEC750Row.EC8_Dec = Calcoli.ValLong(_drX810EC.X810_EC8_Dec.ToString());
            _drQuaEC750Row.EC9_Dec = Calcoli.ValLong(_drX810EC.X810_EC9_Dec.ToString());
            _drQuaEC750Row.EC10_Dec = Calcoli.ValLong(_drX810EC.X810_EC10_Dec.ToString());
            _drQuaEC750Row.EC11_Dec = Calcoli.ValLong(_drX810EC.X810_EC11_Dec.ToString());
            _drQuaEC750Row.EC13_Bar = Tracont.OkBarr(_drX810EC.X810_EC13_Bar);
            _drQuaEC750Row.EC14_Bar = Tracont.OkBarr(_drX810EC.X810_EC14_Bar);
            _drQuaEC750Row.EC15_Bar = Tracont.OkBarr(_drX810EC.X810_EC15_Bar);
            _drQuaEC750Row.EC16_Bar = Tracont.OkBarr(_drX810EC.X810_EC16_Bar);
            _drQuaEC750Row.EC17_Bar = Tracont.OkBarr(_drX810EC.X810_EC17_Bar);
            _drQuaEC750Row.EC18_Bar = Tracont.OkBarr(_drX810EC.X810_EC18_Bar);
            _drQuaEC750Row.EC13_Dec = Calcoli.ValLong(_drX810EC.X810_EC13_Dec.ToString());
            _drQuaEC750Row.EC14_Dec = Calcoli.ValLong(_drX810EC.X810_EC14_Dec.ToString());
            _drQuaEC750Row.EC15_Dec = Calcoli.ValLong(_drX810EC.X810_EC15_Dec.ToString());
            _drQuaEC750Row.EC16_Dec = Calcoli.ValLong(_drX810EC.X810_EC16_Dec.ToString());
            _drQuaEC750Row.EC17_Dec = Calcoli.ValLong(_drX810EC.X810_EC17_Dec.ToString());
            _drQuaEC750Row.EC18_Dec = Calcoli.ValLong(_drX810EC.X810_EC18_Dec.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

            _drQuaEC750Row.EC1_ValCiv = Calcoli.ValLong(_drX810EC.X810_EC1_ValCiv.ToString());
            _drQuaEC750Row.EC1_ValFis = Calcoli.ValLong(_drX810EC.X810_EC1_ValFis.ToString());
            _drQuaEC750Row.EC2_ValCiv = Calcoli.ValLong(_drX810EC.X810_EC2_ValCiv.ToString());
            _drQuaEC750Row.EC2_ValFis = Calcoli.ValLong(_drX810EC.X810_EC2_ValFis.ToString());
            _drQuaEC750Row.EC3_ValCiv = Calcoli.ValLong(_drX810EC.X810_EC3_ValCiv.ToString());
            _drQuaEC750Row.EC3_ValFis = Calcoli.ValLong(_drX810EC.X810_EC3_ValFis.ToString());
            _drQuaEC750Row.EC4_ValCiv = Calcoli.ValLong(_drX810EC.X810_EC4_ValCiv.ToString());
            _drQuaEC750Row.EC4_ValFis = Calcoli.ValLong(_drX810EC.X810_EC4_ValFis.ToString());
            _drQuaEC750Row.EC5_ValCiv = Calcoli.ValLong(_drX810EC.X810_EC5_ValCiv.ToString());
            _drQuaEC750Row.EC5_ValFis = Calcoli.ValLong(_drX810EC.X810_EC5_ValFis.ToString());
            _drQuaEC750Row.EC6_ValCiv = Calcoli.ValLong(_drX810EC.X810_EC6_ValCiv.ToString());
            _drQuaEC750Row.EC6_ValFis = Calcoli.ValLong(_drX810EC.X810_EC6_ValFis.ToString());
            _drQuaEC750Row.EC8_Man = Calcoli.ValLong(_drX810EC.X810_EC8_Man.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            _drQuaEC750Row.EC8_ValFis = Calcoli.ValLong(_drX810EC.X810_EC8_ValFis.ToString());
            _drQuaEC750Row.EC9_Man = Calcoli.ValLong(_drX810EC.X810_EC9_Man.ToString());
            _drQuaEC750Row.EC9_ValFis = Calcoli.ValLong(_drX810EC.X810_EC9_ValFis.ToString());
            _drQuaEC750Row.EC10_Man = Calcoli.ValLong(_drX810EC.X810_EC10_Man.ToString());
            _drQuaEC750Row.EC10_ValFis = Calcoli.ValLong(_drX810EC.X810_EC10_ValFis.ToString());
            _drQuaEC750Row.EC11_Man = Calcoli.ValLong(_drX810EC.X810_EC11_Man.ToString());
            _drQuaEC750Row.EC11_ValFis = Calcoli.ValLong(_drX810EC.X810_EC11_ValFis.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            _drQuaEC750Row.EC13_Man = Calcoli.ValLong(_drX810EC.X810_EC13_Man.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            _drQuaEC750Row.EC13_ValFis = Calcoli.ValLong(_drX810EC.X810_EC13_ValFis.ToString());
            _drQuaEC750Row.EC14_Man = Calcoli.ValLong(_drX810EC.X810_EC14_Man.ToString());
            _drQuaEC750Row.EC14_ValFis = Calcoli.ValLong(_drX810EC.X810_EC14_ValFis.ToString());
            _drQuaEC750Row.EC15_Man = Calcoli.ValLong(_drX810EC.X810_EC15_Man.ToString());
            _drQuaEC750Row.EC15_ValFis = Calcoli.ValLong(_drX810EC.X810_EC15_ValFis.ToString());
            _drQuaEC750Row.EC16_Man = Calcoli.ValLong(_drX810EC.X810_EC16_Man.ToString());
            _drQuaEC750Row.EC16_ValFis = Calcoli.ValLong(_drX810EC.X810_EC16_ValFis.ToString());
            _drQuaEC750Row.EC17_Man = Calcoli.ValLong(_drX810EC.X810_EC17_Man.ToString());
            _drQuaEC750Row.EC17_ValFis = Calcoli.ValLong(_drX810EC.X810_EC17_ValFis.ToString());
            _drQuaEC750Row.EC18_Man = Calcoli.ValLong(_drX810EC.X810_EC18_Man.ToString());
            _drQuaEC750Row.EC18_ValFis = Calcoli.ValLong(_drX810EC.X810_EC18_ValFis.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

            bool _bSezEC = false;
            // Utils.CompSezione tests the row over each range passed to it, and any true result
            // sets _bSezEC. For example, a value only in the second range still gives TipoInsSezI
            // 2, while no value in any range gives 0.
            if (Utils.CompSezione(_dsTmpTraSP, _dsTmpTraSP.X810EC.TableName, _drX810EC, 10, 41))
                _bSezEC = true;

            if (Utils.CompSezione(_dsTmpTraSP, _dsTmpTraSP.X810EC.TableName, _drX810EC, 42, 61))
                _bSezEC = true;

            if (Utils.CompSezione(_dsTmpTraSP, _dsTmpTraSP.X810EC.TableName, _drX810EC, 62, 91))
                _bSezEC = true;

            if (_bSezEC)
                _drQuaEC750Row.TipoInsSezI = 2;
            else
                _drQuaEC750Row.TipoInsSezI = 0;

            // For this section the checklist flags set are CompRedd and Ricalcola750 only; no Rich
            // flag is set.
            if (_drQuaEC750Row.AreaUpd)
            {
                if (_drQuaEC750Row.RowState == DataRowState.Detached)
                    _dsQuaEC750_031._750_031.Add_750_031Row(_drQuaEC750Row);

                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(_drQuaEC750Row.ForzaQuadro, _dsQuaEC750_031);

                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";

                _shrmTipoDich = _shrTipoDichiarazione;

                _WriteChkListContab();
            }

            // Here the stamp is written before the handler is detached.
            _WriteDataChkListContab();
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(_drQuaEC750Row);
        }
        /// <summary>
        /// Writes an RF row. It loads section 072, stops with flag 13 when that section is closed,
        /// loads section 007, and calls four writers that share these rows. _WriteRF fills 072 and
        /// may add 072 and 007, _WriteRS fills 007, and _ErogazioniLiberali and
        /// _AltriDatiContabiliStudi fill child sections 302 and 280 and add 072 if it is still
        /// detached.
        /// </summary>
        private void _QuaRF(DataRow dr, string strBil, string strProsp)
        {
            Conditions _conCondFilter = new Conditions();
            string _strFilterSql;

            dsTmpTraSP.X802RFRow _drX802RF = (dsTmpTraSP.X802RFRow)dr;
            dsTmpTraSP.X802RFDataTable _dtX802RF = _dsTmpTraSP.X802RF;

            ds750_072 _dsQuaRF750_072 = new ds750_072();
            ds750_072._750_072DataTable _dtQuaRF750_072 = _dsQuaRF750_072._750_072;
            _PrepareCondition(_dsQuaRF750_072._750_072.TableName, out _conCondFilter, out _strFilterSql);

            DataRow[] _drQuaRF750_072;
            _dsQuaRF750_072 = (ds750_072)_objDsContanier.Load(_dsQuaRF750_072, _dsQuaRF750_072._750_072.TableName, _conCondFilter, _strFilterSql, out _drQuaRF750_072, true);

            ds750_072._750_072Row _drQuaRF750Row;
            if (_drQuaRF750_072 == null || !(_drQuaRF750_072.Length > 0))
            {
                _drQuaRF750Row = _dsQuaRF750_072._750_072.New_750_072Row();
                _drQuaRF750Row.ChiavePadre = _drAnagragrafica750.KeyDic;
                _drQuaRF750Row.ChiaveCustom = "072";
                _drQuaRF750Row.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                _drQuaRF750Row.Sys_NumDic = int.Parse(_drQuaRF750Row.ChiavePadre);
                _drQuaRF750Row.AreaUpd = false;
            }
            else
                _drQuaRF750Row = (ds750_072._750_072Row)_drQuaRF750_072[0];

            // A closed 072 section leaves everything untouched, including 007 and the children.
            if (_drQuaRF750Row.QuadroChiuso == "X")
            {
                _intFlagQuadroChiuso = 13;
                return;
            }

            ds750_007 _dsQuaRF750_007 = null;
            _dsQuaRF750_007 = new ds750_007();

            ds750_007._750_007Row _drQuaRF750_007Row = null;
            _dsQuaRF750_007 = new ds750_007();
            ds750_007._750_007DataTable _dtQuaRF750_007 = _dsQuaRF750_007._750_007;
            _PrepareCondition(_dsQuaRF750_007._750_007.TableName, out _conCondFilter, out _strFilterSql);

            DataRow[] _drQuaRF750_007;
            _dsQuaRF750_007 = (ds750_007)_objDsContanier.Load(_dsQuaRF750_007, _dsQuaRF750_007._750_007.TableName, _conCondFilter, _strFilterSql, out _drQuaRF750_007, true);

            if (_drQuaRF750_007 == null || !(_drQuaRF750_007.Length > 0))
            {
                _drQuaRF750_007Row = _dsQuaRF750_007._750_007.New_750_007Row();
                _drQuaRF750_007Row.ChiavePadre = _drAnagragrafica750.KeyDic;
                _drQuaRF750_007Row.ChiaveCustom = "007";
                _drQuaRF750_007Row.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                _drQuaRF750_007Row.Sys_NumDic = int.Parse(_drQuaRF750_007Row.ChiavePadre);
                _drQuaRF750_007Row.AreaUpd = false;
            }
            else
                _drQuaRF750_007Row = (ds750_007._750_007Row)_drQuaRF750_007[0];

            // strBil and strProsp come from launch arguments 5 and 6, named strDtVar and strDtAgg
            // in Tra750.
            _WriteRF(_dsQuaRF750_072, _dsQuaRF750_007, _drQuaRF750Row, _drQuaRF750_007Row, _drX802RF, _dtX802RF, strBil, strProsp);

            _WriteRS(_dsQuaRF750_007, _drQuaRF750_007Row, _drX802RF, _dtX802RF, strBil, strProsp);

            _ErogazioniLiberali(_dsQuaRF750_072, _drQuaRF750Row, _drX802RF, _dtX802RF);
            _AltriDatiContabiliStudi(_dsQuaRF750_072, _drQuaRF750Row, _drX802RF, _dtX802RF);

            // One accounting stamp after all four writers.
            _WriteDataChkListContab();
        }
        #endregion Private Methods
    }
}

// ---- DoapTra750.10.cs ----
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    using System.Data;
    using System.Linq;
    using Accesso = Bridator.Framework.Base.Acda_Accesso;
    using Amm = Bridator.Framework.Base.Pres_Utenti;
    using Anag = Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750;
    using ds750 = Bridator.obbedor.Base.Serv_Persistenza.ds750_007;
    using Tracont = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont;
    using TrasferimentiEventHandler = RALNELIA.Framework.CS.Base.Serv_Utility_v3.TrasferimentiEventHandler;
    using Calcoli = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli;
    using dsTrc750 = RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP;
    public partial class DoapTra750
    {
        /// <summary>
        /// Copies the RF fields of a transfer row into the 072 row, with a shadow copy opened when
        /// the handler is attached and closed at the end. Some fields are copied only for a new row
        /// or on request flags from the row; most amounts are copied every time through
        /// OkCampoLong. The row, and a detached 007 row, are added only if AreaUpd ends true.
        /// </summary>
        private void _WriteRF(
            Bridator.obbedor.Base.Serv_Persistenza.ds750_072 ds072,
            ds750 ds007,
            Bridator.obbedor.Base.Serv_Persistenza.ds750_072._750_072Row dr072,
            ds750._750_007Row dr007,
            dsTrc750.X802RFRow drX802,
            dsTrc750.X802RFDataTable dtX802,
            string strBil,
            string strProsp)
        {
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr072);
            _objTrasferimentiEventHandler.ColorId.CreateShadow();
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            if (
                dr072.RowState == DataRowState.Detached
                ||
                drX802.X802_TraStudi)
            {
                // The value is parsed from bridator string form through Calcoli.ValShort rather than
                // cast, so the result always fits the short column.
                dr072.CausaEsclStudi = Calcoli.ValShort(drX802.X802_CausaEsclStudi.ToString());
            }
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            // codif F1 da from
            if (
                dr072.RowState == DataRowState.Detached
                ||
                drX802.X802_RipCodif
                &&
                !string.IsNullOrEmpty(drX802.X802_F1Codif))
            {
                dr072.F1DesAt = drX802.X802_F1DesAt;
                dr072.F1Codif = drX802.X802_F1Codif;
            }

            // The activity address is copied for a new row or with X802_VarAttF, and then only
            // outside conversion or from a telematic file.
            if (dr072.RowState == DataRowState.Detached || drX802.X802_VarAttF)
            {
                if (!_bolFlagConversione || _bolFlagConvDaFileTelem)
                {
                    dr072.CodCom = drX802.X802_CodCom;
                    dr072.ComAt = drX802.X802_ComAt;
                    dr072.ProAt = drX802.X802_ProAt;
                    dr072.IndAt = drX802.X802_IndAt;
                    dr072.CapAt = drX802.X802_CapAt;
                }
                
            }
            // These three fields are set only on a new row, with the handler suspended.
            if (dr072.RowState == DataRowState.Detached)
            {
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr072.BarArt = Tracont.OkBarr(drX802.X802_BarArt);
                dr072.AV_CreFondC1 = OkCampoLong(drX802, dtX802.X802_AV_CreFondC1Column);
                dr072.AV_CreAltriC1 = OkCampoLong(drX802, dtX802.X802_AV_CreAltriC1Column);
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            }
            dr072.RitPrecC1 = drX802.X802_RitPrecC1;
            dr072.RitProvC1 = drX802.X802_RitProvC1;
            dr072.RitAttC1 = drX802.X802_RitAttC1;
            dr072.RitBonifici = drX802.X802_RitBonifici;
            // The signed result X802_F4F5 is split into two non-negative fields: 1500 gives profit
            // 1500 and loss 0, -1500 gives profit 0 and loss 1500, and 0 gives 0 for both.
            if (drX802.X802_F4F5 > 0)
            {
                dr072.UtileEserc = Calcoli.ValLong(drX802.X802_F4F5.ToString());
                dr072.PerditaEserc = 0;
            }
            else
            {
                dr072.UtileEserc = 0;
                dr072.PerditaEserc = (long)Calcoli.ValLong(drX802.X802_F4F5.ToString()) * -1;
            }


            // Long block written with the handler suspended; the handler resumes at SpeImmobili.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            dr072.RedDetAltro = OkCampoLong(drX802, dtX802.X802_RedDetAltroColumn);
            dr072.CorrIVA = OkCampoLong(drX802, dtX802.X802_CorrIVAColumn);
            dr072.RicAltro = OkCampoLong(drX802, dtX802.X802_RicAltroColumn);
            dr072.Rim92_92b_93_94 = OkCampoLong(drX802, dtX802.X802_Rim92_92b_93_94Column);
            dr072.MinusvNeg = OkCampoLong(drX802, dtX802.X802_MinusvNegColumn);
            dr072.AltreSpSost = OkCampoLong(drX802, dtX802.X802_AltreSpSostColumn);
            dr072.AltreSpese = OkCampoLong(drX802, dtX802.X802_AltreSpeseColumn);
            dr072.P_Rimanenza = OkCampoLong(drX802, dtX802.X802_P_RimanenzaColumn);
            dr072.P_Opere = OkCampoLong(drX802, dtX802.X802_P_OpereColumn);
            dr072.P_SedeMan = OkCampoLong(drX802, dtX802.X802_P_SedeManColumn);
            dr072.SpeTrasfContab = OkCampoLong(drX802, dtX802.X802_SpeTrasfContabColumn);

            dr072.VarAumVal10 = OkCampoLong(drX802, dtX802.X802_VarAumVal10Column);
            dr072.VarAumVal11 = OkCampoLong(drX802, dtX802.X802_VarAumVal11Column);
            dr072.VarAumVal24 = OkCampoLong(drX802, dtX802.X802_VarAumVal24Column);
            dr072.VarAumVal25 = OkCampoLong(drX802, dtX802.X802_VarAumVal25Column);
            dr072.VarAumVal29 = OkCampoLong(drX802, dtX802.X802_VarAumVal29Column);
            dr072.VarAumVal30 = OkCampoLong(drX802, dtX802.X802_VarAumVal30Column);
            dr072.VarAumVal31 = OkCampoLong(drX802, dtX802.X802_VarAumVal31Column);
            dr072.VarAumVal32 = OkCampoLong(drX802, dtX802.X802_VarAumVal32Column);
            dr072.VarAumVal33 = OkCampoLong(drX802, dtX802.X802_VarAumVal33Column);
            dr072.VarAumVal34 = OkCampoLong(drX802, dtX802.X802_VarAumVal34Column);
            dr072.VarAumVal35 = OkCampoLong(drX802, dtX802.X802_VarAumVal35Column);
            // VarAumVal39 is copied only for a new row or when X802_TraVal39 is set.
            if (
                dr072.RowState == DataRowState.Detached
                ||
                drX802.X802_TraVal39)
            {
                dr072.VarAumVal39 = OkCampoLong(drX802, dtX802.X802_VarAumVal39Column);
            }
            dr072.VarAumVal42 = OkCampoLong(drX802, dtX802.X802_VarAumVal42Column);
            dr072.VarAumVal43 = OkCampoLong(drX802, dtX802.X802_VarAumVal43Column);
            dr072.VarAumVal44 = OkCampoLong(drX802, dtX802.X802_VarAumVal44Column);
            dr072.AltreSpeseDim = OkCampoLong(drX802, dtX802.X802_AltreSpeseDimColumn);
            dr072.Util95c6 = OkCampoLong(drX802, dtX802.X802_Util95c6Column);
            dr072.PlusvPartEs_BlackLis = OkCampoLong(drX802, dtX802.X802_PlusvPartEs_BlackLisColumn);
            dr072.RimanenzaSC_SP = OkCampoLong(drX802, dtX802.X802_RimanenzaSC_SPColumn);
            dr072.CompNegSC_SP = OkCampoLong(drX802, dtX802.X802_CompNegSC_SPColumn);
            dr072.RimanOp_SP_ENC = OkCampoLong(drX802, dtX802.X802_RimanOp_SP_ENCColumn);
            dr072.BILANCI_Ric85 = OkCampoLong(drX802, dtX802.X802_BILANCI_Ric85Column);
            dr072.VarDimVal03 = OkCampoLong(drX802, dtX802.X802_VarDimVal03Column);
            // Each of these flags becomes 1 when its amount is non-zero and 0 otherwise, so a zero
            // amount also clears a flag set earlier.
            if (dr072.VarDimVal03 != 0)
                dr072.FlagCod03 = 1;
            else
                dr072.FlagCod03 = 0;

            dr072.VarDimVal12 = OkCampoLong(drX802, dtX802.X802_VarDimVal12Column);
            if (dr072.VarDimVal12 != 0)
                dr072.FlagIrapVirtuale10 = 1;
            else
                dr072.FlagIrapVirtuale10 = 0;


            dr072.VarDimVal15 = OkCampoLong(drX802, dtX802.X802_VarDimVal15Column);
            dr072.VarDimVal16 = OkCampoLong(drX802, dtX802.X802_VarDimVal16Column);
            dr072.VarDimVal17 = OkCampoLong(drX802, dtX802.X802_VarDimVal17Column);
            dr072.VarDimVal24 = OkCampoLong(drX802, dtX802.X802_VarDimVal24Column);
            dr072.VarDimVal30 = OkCampoLong(drX802, dtX802.X802_VarDimVal30Column);
            dr072.VarDimVal31 = OkCampoLong(drX802, dtX802.X802_VarDimVal31Column);
            dr072.VarDimVal32 = OkCampoLong(drX802, dtX802.X802_VarDimVal32Column);
            dr072.VarDimVal33 = OkCampoLong(drX802, dtX802.X802_VarDimVal33Column);

            if (dr072.VarDimVal33 != 0)
                dr072.FlagIrapCod33 = 1;
            else
                dr072.FlagIrapCod33 = 0;


            dr072.VarDimVal34 = OkCampoLong(drX802, dtX802.X802_VarDimVal34Column);
            dr072.VarDimVal40 = OkCampoLong(drX802, dtX802.X802_VarDimVal40Column);
            dr072.VarDimVal42 = OkCampoLong(drX802, dtX802.X802_VarDimVal42Column);
            dr072.ReddPart_TOT = OkCampoLong(drX802, dtX802.X802_ReddPart_TOTColumn);
            dr072.PerdPart_TOT = OkCampoLong(drX802, dtX802.X802_PerdPart_TOTColumn);
            dr072.ProvEse_c1 = OkCampoLong(drX802, dtX802.X802_ProvEse_c1Column);
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            dr072.SpeImmobili = OkCampoLong(drX802, dtX802.X802_SpeImmobiliColumn);
            dr072.AltriInt = OkCampoLong(drX802, dtX802.X802_AltriIntColumn);
            dr072.ImpIndedTOT = OkCampoLong(drX802, dtX802.X802_ImpIndedTOTColumn);
            dr072.OneriAltro = OkCampoLong(drX802, dtX802.X802_OneriAltroColumn);
            dr072.OneriInded = OkCampoLong(drX802, dtX802.X802_OneriIndedColumn);
            dr072.SpeseArt164 = OkCampoLong(drX802, dtX802.X802_SpeseArt164Column);

            dr072.AltreMinusv = OkCampoLong(drX802, dtX802.X802_AltreMinusvColumn);
            dr072.MinusvEsenti = OkCampoLong(drX802, dtX802.X802_MinusvEsentiColumn);

            dr072.AmmNoDedBeniMat = OkCampoLong(drX802, dtX802.X802_AmmNoDedBeniMatColumn);
            dr072.BeniInf516Euro = OkCampoLong(drX802, dtX802.X802_BeniInf516EuroColumn);
            dr072.AmmNoDedBeniNoMat = OkCampoLong(drX802, dtX802.X802_AmmNoDedBeniNoMatColumn);
            dr072.AmmNoDed104 = OkCampoLong(drX802, dtX802.X802_AmmNoDed104Column);

            dr072.AltriAmmoInded = OkCampoLong(drX802, dtX802.X802_AltriAmmoIndedColumn);
            dr072.CostiInd = OkCampoLong(drX802, dtX802.X802_CostiIndColumn);
            dr072.SpeRappInded = OkCampoLong(drX802, dtX802.X802_SpeRappIndedColumn);
            dr072.SpeRappDed100 = OkCampoLong(drX802, dtX802.X802_SpeRappDed100Column);
            dr072.SpeDedParziale = OkCampoLong(drX802, dtX802.X802_SpeDedParzialeColumn);
            // These two amounts are read as decimal through OkCampoDecimal; the others use
            // OkCampoLong.
            dr072.RicVendPrest = OkCampoDecimal(drX802, dtX802.X802_RicVendPrestColumn);
            dr072.AltriRicProv = OkCampoDecimal(drX802, dtX802.X802_AltriRicProvColumn);


            dr072.SpeAlb = OkCampoLong(drX802, dtX802.X802_SpeAlbColumn);
            dr072.Art105_c1 = OkCampoLong(drX802, dtX802.X802_Art105_c1Column);
            dr072.AltriAccSval = OkCampoLong(drX802, dtX802.X802_AltriAccSvalColumn);
            dr072.SpEccQuotaDed = OkCampoLong(drX802, dtX802.X802_SpEccQuotaDedColumn);
            dr072.DiffCambiAum = OkCampoLong(drX802, dtX802.X802_DiffCambiAumColumn);
            dr072.VarDivAum = OkCampoLong(drX802, dtX802.X802_VarDivAumColumn);
            dr072.QuoLeaseBk_03 = OkCampoLong(drX802, dtX802.X802_QuoLeaseBk_03Column);
            dr072.QuoPlusvCess = OkCampoLong(drX802, dtX802.X802_QuoPlusvCessColumn);

            dr072.AltriEsPrec = OkCampoLong(drX802, dtX802.X802_AltriEsPrecColumn);
            dr072.VarAumVal01 = OkCampoLong(drX802, dtX802.X802_VarAumVal01Column);
            dr072.VarAumVal03 = OkCampoLong(drX802, dtX802.X802_VarAumVal03Column);
            dr072.VarAumVal04 = OkCampoLong(drX802, dtX802.X802_VarAumVal04Column);
            dr072.VarAumVal05 = OkCampoLong(drX802, dtX802.X802_VarAumVal05Column);
            dr072.VarAumVal06 = OkCampoLong(drX802, dtX802.X802_VarAumVal06Column);
            dr072.VarAumVal07 = OkCampoLong(drX802, dtX802.X802_VarAumVal07Column);
            dr072.VarAumVal08 = OkCampoLong(drX802, dtX802.X802_VarAumVal08Column);
            dr072.VarAumVal13 = OkCampoLong(drX802, dtX802.X802_VarAumVal13Column);
            dr072.VarAumVal14 = OkCampoLong(drX802, dtX802.X802_VarAumVal14Column);
            dr072.VarAumVal15 = OkCampoLong(drX802, dtX802.X802_VarAumVal15Column);
            dr072.VarAumVal16 = OkCampoLong(drX802, dtX802.X802_VarAumVal16Column);
            dr072.VarAumVal17 = OkCampoLong(drX802, dtX802.X802_VarAumVal17Column);
            dr072.VarAumVal18 = OkCampoLong(drX802, dtX802.X802_VarAumVal18Column);
            dr072.VarAumVal41 = OkCampoLong(drX802, dtX802.X802_VarAumVal41Column);
            dr072.VarAumVal51 = OkCampoLong(drX802, dtX802.X802_VarAumVal51Column);
            dr072.VarAumVal56 = OkCampoLong(drX802, dtX802.X802_VarAumVal56Column);
            dr072.VarAumVal57 = OkCampoLong(drX802, dtX802.X802_VarAumVal57Column);
            dr072.VarAumVal58 = OkCampoLong(drX802, dtX802.X802_VarAumVal58Column);
            dr072.VarAumVal59 = OkCampoLong(drX802, dtX802.X802_VarAumVal59Column);
            dr072.VarAumVal67 = OkCampoLong(drX802, dtX802.X802_VarAumVal67Column);
            dr072.VarAumVal69 = OkCampoLong(drX802, dtX802.X802_VarAumVal69Column);
            dr072.VarAumVal70 = OkCampoLong(drX802, dtX802.X802_VarAumVal70Column);
            dr072.VarAumVal71 = OkCampoLong(drX802, dtX802.X802_VarAumVal71Column);

            dr072.UtiPar = OkCampoLong(drX802, dtX802.X802_UtiParColumn);
            dr072.ProvImmNoStrum = OkCampoLong(drX802, dtX802.X802_ProvImmNoStrumColumn);
            dr072.ProvNoCompAltro = OkCampoLong(drX802, dtX802.X802_ProvNoCompAltroColumn);
            dr072.DiffCambiDim = OkCampoLong(drX802, dtX802.X802_DiffCambiDimColumn);
            dr072.RicAgriturismo_SP = OkCampoLong(drX802, dtX802.X802_RicAgriturismo_SPColumn);
            dr072.RicEnoturismo_SP = OkCampoLong(drX802, dtX802.X802_RicEnoturismo_SPColumn);
            dr072.PlusvPartEs_DivSucc = OkCampoLong(drX802, dtX802.X802_PlusvPartEs_DivSuccColumn);
            dr072.DivIncassati = OkCampoLong(drX802, dtX802.X802_DivIncassatiColumn);
            dr072.DivEsclusi_DivSucc = OkCampoLong(drX802, dtX802.X802_DivEsclusi_DivSuccColumn);
            dr072.DivInc_BlackList = OkCampoLong(drX802, dtX802.X802_DivInc_BlackListColumn);
            dr072.DivEscl_BlackList = OkCampoLong(drX802, dtX802.X802_DivEscl_BlackListColumn);
            dr072.C08C1093 = OkCampoLong(drX802, dtX802.X802_C08C1093Column);
            dr072.C08C1094 = OkCampoLong(drX802, dtX802.X802_C08C1094Column);
            dr072.BonusCapEsente = OkCampoLong(drX802, dtX802.X802_BonusCapEsenteColumn);
            dr072.PatentBox_c2 = OkCampoLong(drX802, dtX802.X802_PatentBox_c2Column);
            dr072.EsenteDoc = OkCampoLong(drX802, dtX802.X802_EsenteDocColumn);
            dr072.EsenteNaviInt = OkCampoLong(drX802, dtX802.X802_EsenteNaviIntColumn);
            dr072.EsenteNaviIntPlus = OkCampoLong(drX802, dtX802.X802_EsenteNaviIntPlusColumn);
            dr072.EsNaviPescaC5 = OkCampoLong(drX802, dtX802.X802_EsNaviPescaC5Column);
            dr072.IMU_IMI_IMIS_Ded = OkCampoLong(drX802, dtX802.X802_ImuVersataColumn);
            // A non-zero deduction sets its flag, with the handler suspended for the flag only,
            // and then copies the amount. A zero deduction leaves both flag and amount as stored.
            if (drX802.X802_DedForfAut != 0)
            {
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr072.FlagDedArt66c5 = 1;
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr072.DedForfAut = OkCampoLong(drX802, dtX802.X802_DedForfAutColumn);
            }
            if (drX802.X802_DedAutoRegione != 0)
            {
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr072.FlagDedRegione = 1;
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr072.DedAutoRegione = OkCampoLong(drX802, dtX802.X802_DedAutoRegioneColumn);
            }

            dr072.VarDivSucc99 = OkCampoLong(drX802, dtX802.X802_VarDivSucc99Column);
            dr072.ImpIndirEsPrec = OkCampoLong(drX802, dtX802.X802_ImpIndirEsPrecColumn);
            dr072.CostiEsPrec = OkCampoLong(drX802, dtX802.X802_CostiEsPrecColumn);
            dr072.QuoLeaseBk_04 = OkCampoLong(drX802, dtX802.X802_QuoLeaseBk_04Column);

            dr072.VarDimVal01 = OkCampoLong(drX802, dtX802.X802_VarDimVal01Column);
            dr072.VarDimVal02 = OkCampoLong(drX802, dtX802.X802_VarDimVal02Column);
            dr072.VarDimVal04 = OkCampoLong(drX802, dtX802.X802_VarDimVal04Column);
            dr072.VarDimVal05 = OkCampoLong(drX802, dtX802.X802_VarDimVal05Column);
            dr072.VarDimVal14 = OkCampoLong(drX802, dtX802.X802_VarDimVal14Column);
            dr072.VarDimVal50 = OkCampoLong(drX802, dtX802.X802_VarDimVal50Column);
            dr072.VarDimVal51 = OkCampoLong(drX802, dtX802.X802_VarDimVal51Column);
            dr072.VarDimVal52 = OkCampoLong(drX802, dtX802.X802_VarDimVal52Column);
            dr072.VarDimVal55 = OkCampoLong(drX802, dtX802.X802_VarDimVal55Column);
            dr072.VarDimVal56 = OkCampoLong(drX802, dtX802.X802_VarDimVal56Column);
            dr072.VarDimVal57 = OkCampoLong(drX802, dtX802.X802_VarDimVal57Column);
            dr072.VarDimVal58 = OkCampoLong(drX802, dtX802.X802_VarDimVal58Column);
            dr072.VarDimVal59 = OkCampoLong(drX802, dtX802.X802_VarDimVal59Column);
            dr072.VarDimVal60 = OkCampoLong(drX802, dtX802.X802_VarDimVal60Column);
            dr072.VarDimVal61 = OkCampoLong(drX802, dtX802.X802_VarDimVal61Column);
            dr072.VarDimVal62 = OkCampoLong(drX802, dtX802.X802_VarDimVal62Column);
            dr072.VarDimVal63 = OkCampoLong(drX802, dtX802.X802_VarDimVal63Column);
            dr072.VarDimVal64 = OkCampoLong(drX802, dtX802.X802_VarDimVal64Column);
            dr072.VarDimVal75 = OkCampoLong(drX802, dtX802.X802_VarDimVal75Column);
            dr072.VarDimVal76 = OkCampoLong(drX802, dtX802.X802_VarDimVal76Column);
            dr072.VarDimVal79 = OkCampoLong(drX802, dtX802.X802_VarDimVal79Column);
            dr072.VarDimVal80 = OkCampoLong(drX802, dtX802.X802_VarDimVal80Column);
            dr072.VarDimVal81 = OkCampoLong(drX802, dtX802.X802_VarDimVal81Column);
            dr072.VarDimVal86 = OkCampoLong(drX802, dtX802.X802_VarDimVal86Column);
            dr072.VarDimVal89 = OkCampoLong(drX802, dtX802.X802_VarDimVal89Column);
            dr072.VarDimVal91 = OkCampoLong(drX802, dtX802.X802_VarDimVal91Column);
            dr072.VarDimVal92 = OkCampoLong(drX802, dtX802.X802_VarDimVal92Column);
            dr072.VarDimVal93 = OkCampoLong(drX802, dtX802.X802_VarDimVal93Column);
            dr072.VarDimVal94 = OkCampoLong(drX802, dtX802.X802_VarDimVal94Column);
            dr072.VarDimVal97 = OkCampoLong(drX802, dtX802.X802_VarDimVal97Column);

            // The CR and bad-debt block is copied only when strProsp is "1". The two CR_AmmComp
            // fields also need a new row or X802_RipSvalEsPrec, and no conversion.
            if (strProsp == "1")
            {

                if (dr072.RowState == DataRowState.Detached || drX802.X802_RipSvalEsPrec)
                {
                    if (!_bolFlagConversione)
                    {
                        dr072.CR_AmmCompC1 = OkCampoLong(drX802, dtX802.X802_CR_AmmCompC1Column);
                        dr072.CR_AmmCompC2 = OkCampoLong(drX802, dtX802.X802_CR_AmmCompC2Column);
                    }
                }
                dr072.CR_SvalC1 = OkCampoLong(drX802, dtX802.X802_CR_SvalC1Column);
                dr072.CR_RisFinC1 = OkCampoLong(drX802, dtX802.X802_CR_RisFinC1Column);
                dr072.CR_ValoreC1 = OkCampoLong(drX802, dtX802.X802_CR_ValoreC1Column);

                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr072.CR_RivCreC1 = OkCampoLong(drX802, dtX802.X802_CR_RivCreC1Column);
                dr072.CR_SvalC2 = OkCampoLong(drX802, dtX802.X802_CR_SvalC2Column);
                // The two CR flags follow their amounts: 1 for non-zero, 0 for zero.
                if (dr072.CR_SvalC2 != 0)
                    dr072.CR_SvalC2_flag = 1;
                else
                    dr072.CR_SvalC2_flag = 0;
                dr072.CR_RisFinC2 = OkCampoLong(drX802, dtX802.X802_CR_RisFinC2Column);
                if (dr072.CR_RisFinC2 != 0)
                    dr072.CR_RisFinC2_flag = 1;
                else
                    dr072.CR_RisFinC2_flag = 0;

                // CR_ValoreC2 is overwritten only when bridator flag is 0, so a value marked by that
                // flag survives the transfer.
                if (dr072.CR_ValoreC2_Flag == 0)
                    dr072.CR_ValoreC2 = OkCampoLong(drX802, dtX802.X802_CR_ValoreC2Column);

                // The previous-year construction expense is not copied during conversion; the
                // current-year one always is.
                if (!_bolFlagConversione)
                    dr072.SpNewCostEsPrec = OkCampoLong(drX802, dtX802.X802_SpNewCostEsPrecColumn);
                dr072.SpNewCostEsCorr = OkCampoLong(drX802, dtX802.X802_SpNewCostEsCorrColumn);
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;


                dr072.PerditaCrediti_Bil = OkCampoLong(drX802, dtX802.X802_PerditaCrediti_BilColumn);
                dr072.UtilFondo_Bil = OkCampoLong(drX802, dtX802.X802_UtilFondo_BilColumn);
                dr072.PerdNoRil_Bil = OkCampoLong(drX802, dtX802.X802_PerdNoRil_BilColumn);
                dr072.PerditaCrediti_Fis = OkCampoLong(drX802, dtX802.X802_PerditaCrediti_FisColumn);
                dr072.PerdNoRil_Fis = OkCampoLong(drX802, dtX802.X802_PerdNoRil_FisColumn);
            }
            dr072.TotOnPas = OkCampoLong(drX802, dtX802.X802_TotOnPasColumn);
            dr072.TotRicComp = OkCampoLong(drX802, dtX802.X802_TotRicCompColumn);
            dr072.TotRicNoTas = OkCampoLong(drX802, dtX802.X802_TotRicNoTasColumn);

            if (dr072.AreaUpd)
            {
                if (dr072.RowState == DataRowState.Detached)
                    ds072._750_072.Add_750_072Row(dr072);

                if (dr007.RowState == DataRowState.Detached)
                    ds007._750_007.Add_750_007Row(dr007);

                // Marks the row as coming from this transfer before it is checked for forcing.
                dr072.Provenienza = (short)Bridator.obbedor.Base.Serv_Persistenza.PersisTracont.ProvenienzaDatiTracont.Trasf;
                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr072.ForzaQuadro, ds072);

                _drQuadriCompilati750.RichF = "X";
                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";
               
               
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
                _AggDatiUltVarQuaRERFRG();
            }

            // The shadow is closed and the handler detached whether or not the row changed.
            _objTrasferimentiEventHandler.ColorId.CloseShadow();
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr072);
        }
    }
}

// ---- DoapTra750.11.cs ----
#region Using
#endregion
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    using System.Data;
    using RALNELIA.obbedor.Base.Serv_PerSysTracont;
    using Bridator.obbedor.Base.Serv_Persistenza;
    using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
    using Bridator.Framework.Base.Serv_DefBase;
    public partial class DoapTra750
    {
        #region Private Methods

        /// <summary>
        /// Copies the balance-sheet and income-statement fields of an RF row into the 007 row.
        /// strBil picks the columns: "0" copies column 2 values, "1" copies column 1 values outside
        /// conversion, and either also copies the income-statement block. Any other value copies
        /// only the fields outside those blocks.
        /// </summary>
        private void _WriteRS(Bridator.obbedor.Base.Serv_Persistenza.ds750_007 ds007, Bridator.obbedor.Base.Serv_Persistenza.ds750_007._750_007Row dr007, RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X802RFRow drX802, RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X802RFDataTable dtX802, string strBil, string strProsp)
        {
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr007);
            _objTrasferimentiEventHandler.ColorId.CreateShadow();

            dr007.S97ImmImmat = OkCampoLong(drX802, dtX802.X802_S97ImmImmatColumn);
            dr007.S98_c1FdoAmmort = OkCampoLong(drX802, dtX802.X802_S98_c1FdoAmmortColumn);
            dr007.S98_c2ImmMat = OkCampoLong(drX802, dtX802.X802_S98_c2ImmMatColumn);
            dr007.S99ImmFin = OkCampoLong(drX802, dtX802.X802_S99ImmFinColumn);
            dr007.S100Rimanenze = OkCampoLong(drX802, dtX802.X802_S100RimanenzeColumn);
            dr007.S101CrClienti = OkCampoLong(drX802, dtX802.X802_S101CrClientiColumn);
            dr007.S102AltriCred = OkCampoLong(drX802, dtX802.X802_S102AltriCredColumn);
            dr007.S103AttFinNoImm = OkCampoLong(drX802, dtX802.X802_S103AttFinNoImmColumn);
            dr007.S104DispLiq = OkCampoLong(drX802, dtX802.X802_S104DispLiqColumn);
            dr007.S105RatRiscAtt = OkCampoLong(drX802, dtX802.X802_S105RatRiscAttColumn);
            dr007.S107PN = OkCampoLong(drX802, dtX802.X802_S107PNColumn);
            dr007.S108FdoRisc = OkCampoLong(drX802, dtX802.X802_S108FdoRiscColumn);
            dr007.S109TFR = OkCampoLong(drX802, dtX802.X802_S109TFRColumn);
            dr007.S110DebEntro12 = OkCampoLong(drX802, dtX802.X802_S110DebEntro12Column);
            dr007.S111DebOltre12 = OkCampoLong(drX802, dtX802.X802_S111DebOltre12Column);
            dr007.S112DebFor = OkCampoLong(drX802, dtX802.X802_S112DebForColumn);
            dr007.S113AltriDeb = OkCampoLong(drX802, dtX802.X802_S113AltriDebColumn);
            dr007.S114RatRiscPass = OkCampoLong(drX802, dtX802.X802_S114RatRiscPassColumn);
            dr007.S116Ric = OkCampoLong(drX802, dtX802.X802_S116RicColumn);
            dr007.S117_c1CostiDip = OkCampoLong(drX802, dtX802.X802_S117_c1CostiDipColumn);
            dr007.S117_c2Costi = OkCampoLong(drX802, dtX802.X802_S117_c2CostiColumn);

            // From here to S119 the handler is suspended.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;

            if (strBil == "0")
            {
                dr007.S54_c2Immobili = OkCampoLong(drX802, dtX802.X802_S54_c2ImmobiliColumn);
                dr007.S55_c2AttiImmat = OkCampoLong(drX802, dtX802.X802_S55_c2AttiImmatColumn);
                dr007.S56_c2AltreAtt = OkCampoLong(drX802, dtX802.X802_S56_c2AltreAttColumn);
                dr007.S57_c2Partec = OkCampoLong(drX802, dtX802.X802_S57_c2PartecColumn);
                dr007.S58_c2AltreAttFin = OkCampoLong(drX802, dtX802.X802_S58_c2AltreAttFinColumn);
                dr007.S59_c2ImpDiff = OkCampoLong(drX802, dtX802.X802_S59_c2ImpDiffColumn);
                dr007.S60_c2InvImm = OkCampoLong(drX802, dtX802.X802_S60_c2InvImmColumn);
                dr007.S61_c2Rim = OkCampoLong(drX802, dtX802.X802_S61_c2RimColumn);
                dr007.S62_c2Crediti = OkCampoLong(drX802, dtX802.X802_S62_c2CreditiColumn);
                dr007.S63_c2AttFin = OkCampoLong(drX802, dtX802.X802_S63_c2AttFinColumn);
                dr007.S64_c2FondiLiq = OkCampoLong(drX802, dtX802.X802_S64_c2FondiLiqColumn);
                dr007.S65_c2LavCorso = OkCampoLong(drX802, dtX802.X802_S65_c2LavCorsoColumn);
                dr007.S66_c2CapSociale = OkCampoLong(drX802, dtX802.X802_S66_c2CapSocialeColumn);
                dr007.S66_c4CapSociale = OkCampoLong(drX802, dtX802.X802_S66_c4CapSocialeColumn);
                dr007.S67_c2Riserve = OkCampoLong(drX802, dtX802.X802_S67_c2RiserveColumn);
                dr007.S68_c2UtiliEsPrec = OkCampoLong(drX802, dtX802.X802_S68_c2UtiliEsPrecColumn);
                dr007.S69_c2UtiliEs = OkCampoLong(drX802, dtX802.X802_S69_c2UtiliEsColumn);
                dr007.S70_c2FinObblig = OkCampoLong(drX802, dtX802.X802_S70_c2FinObbligColumn);
                dr007.S71_c2Banche = OkCampoLong(drX802, dtX802.X802_S71_c2BancheColumn);
                dr007.S72_c2AltrePass = OkCampoLong(drX802, dtX802.X802_S72_c2AltrePassColumn);
                dr007.S73_c2ImpDiff = OkCampoLong(drX802, dtX802.X802_S73_c2ImpDiffColumn);
                dr007.S74_c2Fondi = OkCampoLong(drX802, dtX802.X802_S74_c2FondiColumn);
                dr007.S74_c4Fondi = OkCampoLong(drX802, dtX802.X802_S74_c4FondiColumn);
                dr007.S75_c2Debiti = OkCampoLong(drX802, dtX802.X802_S75_c2DebitiColumn);
                dr007.S76_c2Finanz = OkCampoLong(drX802, dtX802.X802_S76_c2FinanzColumn);
                dr007.S77_c2Anticipi = OkCampoLong(drX802, dtX802.X802_S77_c2AnticipiColumn);
                dr007.S78_c2Passivita = OkCampoLong(drX802, dtX802.X802_S78_c2PassivitaColumn);
            }
            if (strBil == "1")
            {
                //========================================================================
                // Se flag conversione Euro non compilo colonna 1
                //========================================================================
                if (!_bolFlagConversione)
                {
                    dr007.S54_c1Immobili = OkCampoLong(drX802, dtX802.X802_S54_c1ImmobiliColumn);
                    dr007.S55_c1AttiImmat = OkCampoLong(drX802, dtX802.X802_S55_c1AttiImmatColumn);
                    dr007.S56_c1AltreAtt = OkCampoLong(drX802, dtX802.X802_S56_c1AltreAttColumn);
                    dr007.S57_c1Partec = OkCampoLong(drX802, dtX802.X802_S57_c1PartecColumn);
                    dr007.S58_c1AltreAttFin = OkCampoLong(drX802, dtX802.X802_S58_c1AltreAttFinColumn);
                    dr007.S59_c1ImpDiff = OkCampoLong(drX802, dtX802.X802_S59_c1ImpDiffColumn);
                    dr007.S60_c1InvImm = OkCampoLong(drX802, dtX802.X802_S60_c1InvImmColumn);
                    dr007.S61_c1Rim = OkCampoLong(drX802, dtX802.X802_S61_c1RimColumn);
                    dr007.S62_c1Crediti = OkCampoLong(drX802, dtX802.X802_S62_c1CreditiColumn);
                    dr007.S63_c1AttFin = OkCampoLong(drX802, dtX802.X802_S63_c1AttFinColumn);
                    dr007.S64_c1FondiLiq = OkCampoLong(drX802, dtX802.X802_S64_c1FondiLiqColumn);
                    dr007.S65_c1LavCorso = OkCampoLong(drX802, dtX802.X802_S65_c1LavCorsoColumn);
                    dr007.S66_c1CapSociale = OkCampoLong(drX802, dtX802.X802_S66_c1CapSocialeColumn);
                    dr007.S66_c3CapSociale = OkCampoLong(drX802, dtX802.X802_S66_c3CapSocialeColumn);
                    dr007.S67_c1Riserve = OkCampoLong(drX802, dtX802.X802_S67_c1RiserveColumn);
                    dr007.S68_c1UtiliEsPrec = OkCampoLong(drX802, dtX802.X802_S68_c1UtiliEsPrecColumn);
                    dr007.S69_c1UtiliEs = OkCampoLong(drX802, dtX802.X802_S69_c1UtiliEsColumn);
                    dr007.S70_c1FinObblig = OkCampoLong(drX802, dtX802.X802_S70_c1FinObbligColumn);
                    dr007.S71_c1Banche = OkCampoLong(drX802, dtX802.X802_S71_c1BancheColumn);
                    dr007.S72_c1AltrePass = OkCampoLong(drX802, dtX802.X802_S72_c1AltrePassColumn);
                    dr007.S73_c1ImpDiff = OkCampoLong(drX802, dtX802.X802_S73_c1ImpDiffColumn);
                    dr007.S74_c1Fondi = OkCampoLong(drX802, dtX802.X802_S74_c1FondiColumn);
                    dr007.S74_c3Fondi = OkCampoLong(drX802, dtX802.X802_S74_c3FondiColumn);
                    dr007.S75_c1Debiti = OkCampoLong(drX802, dtX802.X802_S75_c1DebitiColumn);
                    dr007.S76_c1Finanz = OkCampoLong(drX802, dtX802.X802_S76_c1FinanzColumn);
                    dr007.S77_c1Anticipi = OkCampoLong(drX802, dtX802.X802_S77_c1AnticipiColumn);
                    dr007.S78_c1Passivita = OkCampoLong(drX802, dtX802.X802_S78_c1PassivitaColumn);
                }
            }
            // Column 2 values are copied for every strBil value, so with "0" they are written
            // twice with the same data.
            dr007.S54_c2Immobili = OkCampoLong(drX802, dtX802.X802_S54_c2ImmobiliColumn);
            dr007.S55_c2AttiImmat = OkCampoLong(drX802, dtX802.X802_S55_c2AttiImmatColumn);
            dr007.S56_c2AltreAtt = OkCampoLong(drX802, dtX802.X802_S56_c2AltreAttColumn);
            dr007.S57_c2Partec = OkCampoLong(drX802, dtX802.X802_S57_c2PartecColumn);
            dr007.S58_c2AltreAttFin = OkCampoLong(drX802, dtX802.X802_S58_c2AltreAttFinColumn);
            dr007.S59_c2ImpDiff = OkCampoLong(drX802, dtX802.X802_S59_c2ImpDiffColumn);
            dr007.S60_c2InvImm = OkCampoLong(drX802, dtX802.X802_S60_c2InvImmColumn);
            dr007.S61_c2Rim = OkCampoLong(drX802, dtX802.X802_S61_c2RimColumn);
            dr007.S62_c2Crediti = OkCampoLong(drX802, dtX802.X802_S62_c2CreditiColumn);
            dr007.S63_c2AttFin = OkCampoLong(drX802, dtX802.X802_S63_c2AttFinColumn);
            dr007.S64_c2FondiLiq = OkCampoLong(drX802, dtX802.X802_S64_c2FondiLiqColumn);
            dr007.S65_c2LavCorso = OkCampoLong(drX802, dtX802.X802_S65_c2LavCorsoColumn);
            dr007.S66_c2CapSociale = OkCampoLong(drX802, dtX802.X802_S66_c2CapSocialeColumn);
            dr007.S66_c4CapSociale = OkCampoLong(drX802, dtX802.X802_S66_c4CapSocialeColumn);
            dr007.S67_c2Riserve = OkCampoLong(drX802, dtX802.X802_S67_c2RiserveColumn);
            dr007.S68_c2UtiliEsPrec = OkCampoLong(drX802, dtX802.X802_S68_c2UtiliEsPrecColumn);
            dr007.S69_c2UtiliEs = OkCampoLong(drX802, dtX802.X802_S69_c2UtiliEsColumn);
            dr007.S70_c2FinObblig = OkCampoLong(drX802, dtX802.X802_S70_c2FinObbligColumn);
            dr007.S71_c2Banche = OkCampoLong(drX802, dtX802.X802_S71_c2BancheColumn);
            dr007.S72_c2AltrePass = OkCampoLong(drX802, dtX802.X802_S72_c2AltrePassColumn);
            dr007.S73_c2ImpDiff = OkCampoLong(drX802, dtX802.X802_S73_c2ImpDiffColumn);
            dr007.S74_c2Fondi = OkCampoLong(drX802, dtX802.X802_S74_c2FondiColumn);
            dr007.S74_c4Fondi = OkCampoLong(drX802, dtX802.X802_S74_c4FondiColumn);
            dr007.S75_c2Debiti = OkCampoLong(drX802, dtX802.X802_S75_c2DebitiColumn);
            dr007.S76_c2Finanz = OkCampoLong(drX802, dtX802.X802_S76_c2FinanzColumn);
            dr007.S77_c2Anticipi = OkCampoLong(drX802, dtX802.X802_S77_c2AnticipiColumn);
            dr007.S78_c2Passivita = OkCampoLong(drX802, dtX802.X802_S78_c2PassivitaColumn);

            // The income-statement block needs strBil "0" or "1".
            if (strBil == "0" || strBil == "1")
            {
                dr007.S79Ricavi = OkCampoLong(drX802, dtX802.X802_S79RicaviColumn);
                dr007.S80AltriRic = OkCampoLong(drX802, dtX802.X802_S80AltriRicColumn);
                dr007.S81VarRimanenze = OkCampoLong(drX802, dtX802.X802_S81VarRimanenzeColumn);
                dr007.S82MateriePrime = OkCampoLong(drX802, dtX802.X802_S82MateriePrimeColumn);
                dr007.S83CostiDip = OkCampoLong(drX802, dtX802.X802_S83CostiDipColumn);
                dr007.S84SvalAmm = OkCampoLong(drX802, dtX802.X802_S84SvalAmmColumn);
                dr007.S85AltriCosti = OkCampoLong(drX802, dtX802.X802_S85AltriCostiColumn);
                dr007.S86CostiTot = OkCampoLong(drX802, dtX802.X802_S86CostiTotColumn);
                dr007.S88RicaviDest = OkCampoLong(drX802, dtX802.X802_S88RicaviDestColumn);
                dr007.S89CostiDest = OkCampoLong(drX802, dtX802.X802_S89CostiDestColumn);
                dr007.S91AltriRicDest = OkCampoLong(drX802, dtX802.X802_S91AltriRicDestColumn);
                dr007.S92CostiDistrib = OkCampoLong(drX802, dtX802.X802_S92CostiDistribColumn);
                dr007.S93CostiAmm = OkCampoLong(drX802, dtX802.X802_S93CostiAmmColumn);
                dr007.S94AltriCostiOp = OkCampoLong(drX802, dtX802.X802_S94AltriCostiOpColumn);
            }

            dr007.S42_c4PossDoc = Tracont.OkBarr(drX802.X802_S42_c4PossDoc);
            dr007.S42_c5CompPos = OkCampoLong(drX802, dtX802.X802_S42_c5CompPosColumn);
            dr007.S42_c6CompNeg = OkCampoLong(drX802, dtX802.X802_S42_c6CompNegColumn);

            dr007.S118_c2Minusv = OkCampoLong(drX802, dtX802.X802_S118_c2MinusvColumn);
            dr007.S119_c2Minusv = OkCampoLong(drX802, dtX802.X802_S119_c2MinusvColumn);
            dr007.S119_c4Minusv = OkCampoLong(drX802, dtX802.X802_S119_c4MinusvColumn);
            dr007.S119_c5Dividendi = OkCampoLong(drX802, dtX802.X802_S119_c5DividendiColumn);

            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

            // The S24 and S25 counts use OkCampoShort and go through the handler.
            dr007.S24_c1Num = OkCampoShort(drX802, dtX802.X802_S24_c1NumColumn);
            dr007.S24_c2Imp = OkCampoLong(drX802, dtX802.X802_S24_c2ImpColumn);
            dr007.S24_c3Num = OkCampoShort(drX802, dtX802.X802_S24_c3NumColumn);
            dr007.S24_c4Imp = OkCampoLong(drX802, dtX802.X802_S24_c4ImpColumn);
            dr007.S25_c1Num = OkCampoShort(drX802, dtX802.X802_S25_c1NumColumn);
            dr007.S25_c2Imp = OkCampoLong(drX802, dtX802.X802_S25_c2ImpColumn);
            dr007.S25_c3Num = OkCampoShort(drX802, dtX802.X802_S25_c3NumColumn);
            dr007.S25_c4Imp = OkCampoLong(drX802, dtX802.X802_S25_c4ImpColumn);

            // S120 is overwritten only for a row not yet in the dataset, or when the transfer
            // record is flagged as a variation. An existing row otherwise keeps bridator current value.
            if (dr007.RowState == DataRowState.Detached || drX802.X802_TraVariazione)
            {
                dr007.S120VarCritVal = Tracont.OkBarr(drX802.X802_S120VarCritVal);
            }

            // The row, checklist flags and queued type change only when AreaUpd is true.
            if (dr007.AreaUpd)
            {
                if (dr007.RowState == DataRowState.Detached) ds007._750_007.Add_750_007Row(dr007);
                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr007.ForzaQuadro, ds007);
                _drQuadriCompilati750.RichS = "X";
                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";

                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
            _objTrasferimentiEventHandler.ColorId.CloseShadow();
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr007);
        }


        /// <summary>
        /// Copies the donation amounts into child section 302 of section 072, loading the existing
        /// row or preparing a new one.
        /// </summary>
        private void _ErogazioniLiberali(ds750_072 ds072, ds750_072._750_072Row dr072, dsTmpTraSP.X802RFRow drX802, dsTmpTraSP.X802RFDataTable dtX802)
        {
            Conditions objConditions = new Conditions();
            string strWhere;
            var dsEroLib = new ds750_302();
            var dtEroLib = dsEroLib._750_302;
            ds750_302._750_302Row drEroLib;
            DataRow[] drRows;
            _PrepareConditionSon(dtEroLib.TableName, out objConditions, out strWhere);
            // bolFirst false appends this child dataset after the parent sections in the
            // container.
            dsEroLib = (ds750_302)_objDsContanier.Load(dsEroLib, dtEroLib.TableName, objConditions, strWhere, out drRows, false);
            //----------------------------------------------------------------------------
            //Viene creata la riga se la tabella non esiste e non viene aggiunta al DS
            //sarà la funzione Update a gestire la vaidazione e l'inserimento sul DB
            //il parent è necessario per la ricostruzione dei campi unici (KeyModello)
            //----------------------------------------------------------------------------
            if (drRows == null || drRows.Length == 0)
            {
                drEroLib = dsEroLib._750_302.New_750_302Row();
                // The parent keys and custom codes must be set on a new row so bridator unique fields
                // can be rebuilt later. Sys_NumDic is parsed from the parent key, so a non-numeric
                // KeyDic throws FormatException here.
                drEroLib.ChiavePadreDic = _drAnagragrafica750.KeyDic;
                drEroLib.ChiavePadreCustom = "072";
                drEroLib.ChiaveCustom = "302";
                drEroLib.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                drEroLib.Sys_NumDic = int.Parse(drEroLib.ChiavePadreDic);
                drEroLib.AreaUpd = false;
            }
            else drEroLib = (ds750_302._750_302Row)drRows[0];
            // A shadow copy is opened with the handler and closed after the update block, as in
            // the other RF writers.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(drEroLib);
            _objTrasferimentiEventHandler.ColorId.CreateShadow();
            //----------------------
            //Assegnazione Colonne
            //----------------------
            drEroLib.TotaleErog = OkCampoLong(drX802, dtX802.X802_TotaleErogColumn);
            drEroLib.ErogLibLettA = OkCampoLong(drX802, dtX802.X802_ErogLibLettAColumn);
            drEroLib.ErogLibLettB = OkCampoLong(drX802, dtX802.X802_ErogLibLettBColumn);
            drEroLib.ErogLibLettD = OkCampoLong(drX802, dtX802.X802_ErogLibLettDColumn);
            drEroLib.ErogLibLettG = OkCampoLong(drX802, dtX802.X802_ErogLibLettGColumn);
            drEroLib.ErogLibLettH = OkCampoLong(drX802, dtX802.X802_ErogLibLettHColumn);
            drEroLib.ErogLibLettO = OkCampoLong(drX802, dtX802.X802_ErogLibLettOColumn);
            drEroLib.ErogLibLettO_ter = OkCampoLong(drX802, dtX802.X802_ErogLibLettO_terColumn);
            drEroLib.ErogLibLettDed = OkCampoLong(drX802, dtX802.X802_ErogLibLettDedColumn);
            //-----------------
            //Aggiornamento
            //-----------------
            if (drEroLib.AreaUpd)
            {
                if (drEroLib.RowState == DataRowState.Detached) dsEroLib._750_302.Add_750_302Row(drEroLib);
                // A detached parent must be attached along with bridator child. Otherwise the new 302
                // row would reference a 072 row that is never saved.
                if (dr072.RowState == DataRowState.Detached)
                {
                    dr072.AreaUpd = true;
                    ds072._750_072.Add_750_072Row(dr072);
                }
                // The 302 row's own ForzaQuadro value is applied to its dataset.
                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(drEroLib.ForzaQuadro, dsEroLib);
                // Flags this section, income computation and recalculation as pending, like
                // _WriteRS does for bridator own section.
                _drQuadriCompilati750.RichF = "X";
                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";

                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
                _AggDatiUltVarQuaRERFRG();
            }
            _objTrasferimentiEventHandler.ColorId.CloseShadow();
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(drEroLib);
        }

        #endregion


       

    }
}

// ---- DoapTra750.12.cs ----
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
    using RALNELIA.obbedor.Base.Serv_PerSysTracont;
    using Bridator.Framework.Base.Acda_Accesso;
    using Bridator.Framework.Base.Pres_Utenti;
    using Bridator.Framework.Base.Serv_DefBase;
    using Bridator.Framework.Base.Serv_Utility;
    using Bridator.obbedor.Base.Serv_Persistenza;
    using System.Data;
    using System.Windows.Forms;
    public partial class DoapTra750
    {
        /// <summary>
        /// Copies accounting and VAT figures from the imported row into section 280, a child of
        /// section 072. The parent row dr072 is supplied by the caller and is added to bridator table
        /// only if this section ends up filled.
        /// </summary>
        private void _AltriDatiContabiliStudi(ds750_072 ds072, ds750_072._750_072Row dr072, dsTmpTraSP.X802RFRow drX802, dsTmpTraSP.X802RFDataTable dtX802)
        {
            Conditions conditions = new Conditions();
            string colsFilter;

            ds750_280 ds = new ds750_280();
            _PrepareConditionSon(ds._750_280.TableName, out conditions, out colsFilter);

            // Loaded with _PrepareConditionSon, which filters on ChiavePadreDic, and with bolFirst
            // false.
            ds = (ds750_280)_objDsContanier.Load(ds, ds._750_280.TableName, conditions, colsFilter, out DataRow[] drs, false);
            ds750_280._750_280Row dr;

            if (drs == null || drs.Length == 0)
            {
                dr = ds._750_280.New_750_280Row();

                dr.ChiavePadreDic = _drAnagragrafica750.KeyDic;
                dr.ChiavePadreCustom = "072";
                dr.ChiaveCustom = "280";
                dr.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                dr.Sys_NumDic = int.Parse(dr.ChiavePadreDic);
                // A new row starts with AreaUpd false and is added only if AreaUpd turns true.
                dr.AreaUpd = false;
            }
            else
                dr = (ds750_280._750_280Row)drs[0];


            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr);


            _objTrasferimentiEventHandler.ColorId.CreateShadow();


            dr.FlagCassa = Tracont.OkBarr(drX802.X802_FlagCassa);

            // The four Z90x amounts are parsed with Calcoli.ValLong; the rest use OkCampoLong.
            dr.CompPosZ901 = Calcoli.ValLong(drX802.X802_CompPosZ901.ToString());
            dr.CompPosZ902 = Calcoli.ValLong(drX802.X802_CompPosZ902.ToString());
            dr.CompPosZ903 = Calcoli.ValLong(drX802.X802_CompPosZ903.ToString());
            dr.CompPosZ904 = Calcoli.ValLong(drX802.X802_CompPosZ904.ToString());
            dr.Ricavi = OkCampoLong(drX802, dtX802.X802_RicaviColumn);
            dr.RicaviLettF = OkCampoLong(drX802, dtX802.X802_RicaviLettFColumn);
            dr.AltriProvRic = OkCampoLong(drX802, dtX802.X802_AltriProvRicColumn);
            dr.IncrLavInt = OkCampoLong(drX802, dtX802.X802_IncrLavIntColumn);
            dr.AltriCompPosImp = OkCampoLong(drX802, dtX802.X802_AltriCompPosImpColumn);
            dr.RicAggioFisso = OkCampoLong(drX802, dtX802.X802_RicAggioFissoColumn);
            dr.EsIniAggFisso = OkCampoLong(drX802, dtX802.X802_EsIniAggFissoColumn);
            dr.RimFinAggFisso = OkCampoLong(drX802, dtX802.X802_RimFinAggFissoColumn);
            dr.CostiAggFisso = OkCampoLong(drX802, dtX802.X802_CostiAggFissoColumn);
            dr.BeniDistrAggio = OkCampoLong(drX802, dtX802.X802_BeniDistrAggioColumn);
            dr.EsIniMerci_Tot = OkCampoLong(drX802, dtX802.X802_EsIniMerci_TotColumn);
            dr.RimFinMerci_Tot = OkCampoLong(drX802, dtX802.X802_RimFinMerci_TotColumn);
            dr.CostiMatPrime = OkCampoLong(drX802, dtX802.X802_CostiMatPrimeColumn);
            dr.CostiProdServ = OkCampoLong(drX802, dtX802.X802_CostiProdServColumn);
            dr.ContrAmmSoci = OkCampoLong(drX802, dtX802.X802_ContrAmmSociColumn);
            dr.AltriCostiServ = OkCampoLong(drX802, dtX802.X802_AltriCostiServColumn);
            dr.LeasingBeniMob = OkCampoLong(drX802, dtX802.X802_LeasingBeniMobColumn);
            dr.GodBMobNoFin = OkCampoLong(drX802, dtX802.X802_GodBMobNoFinColumn);
            dr.CanoniB_Strum = OkCampoLong(drX802, dtX802.X802_CanoniB_StrumColumn);
            dr.AltriCostiGodBeni = OkCampoLong(drX802, dtX802.X802_AltriCostiGodBeniColumn);
            dr.AltreSpProfEst = OkCampoLong(drX802, dtX802.X802_AltreSpProfEstColumn);
            dr.AltreSpCoCoCo = OkCampoLong(drX802, dtX802.X802_AltreSpCoCoCoColumn);
            dr.AltreSpLavDip = OkCampoLong(drX802, dtX802.X802_AltreSpLavDipColumn);
            dr.AmmBeniStrum = OkCampoLong(drX802, dtX802.X802_AmmBeniStrumColumn);
            dr.SpBeni516Euro = OkCampoLong(drX802, dtX802.X802_SpBeni516EuroColumn);
            dr.AltreQuoteAmm = OkCampoLong(drX802, dtX802.X802_AltreQuoteAmmColumn);
            dr.Accantonamenti = OkCampoLong(drX802, dtX802.X802_AccantonamentiColumn);
            dr.AssSoloLavoro = OkCampoLong(drX802, dtX802.X802_AssSoloLavoroColumn);
            dr.Trasferimenti = OkCampoLong(drX802, dtX802.X802_TrasferimentiColumn);
            dr.MinusvalenzeF23 = OkCampoLong(drX802, dtX802.X802_MinusvalenzeF23Column);
            dr.AccTFRFondi = OkCampoLong(drX802, dtX802.X802_AccTFRFondiColumn);
            dr.ImpIndirEsCorr = OkCampoLong(drX802, dtX802.X802_ImpIndirEsCorrColumn);
            dr.ErogLibDaContab = OkCampoLong(drX802, dtX802.X802_ErogLibDaContabColumn);
            dr.CostiEsCorr = OkCampoLong(drX802, dtX802.X802_CostiEsCorrColumn);
            dr.AltriCompNeg = OkCampoLong(drX802, dtX802.X802_AltriCompNegColumn);
            dr.Ind_RicAltro = OkCampoLong(drX802, dtX802.X802_Ind_RicAltroColumn);
            dr.Ind_RicRemTit = OkCampoLong(drX802, dtX802.X802_Ind_RicRemTitColumn);
            dr.AltroGestFin = OkCampoLong(drX802, dtX802.X802_AltroGestFinColumn);
            dr.AltriIntOneriFin = OkCampoLong(drX802, dtX802.X802_AltriIntOneriFinColumn);
            dr.BeniLocFin = OkCampoLong(drX802, dtX802.X802_BeniLocFinColumn);
            dr.AltriBeniStrum = OkCampoLong(drX802, dtX802.X802_AltriBeniStrumColumn);
            dr.EsIniOpere = OkCampoLong(drX802, dtX802.X802_EsIniOpereColumn);
            dr.RimFinOpere = OkCampoLong(drX802, dtX802.X802_RimFinOpereColumn);
            dr.EsenteIva = OkCampoString(drX802, dtX802.X802_EsenteIvaColumn);
            // VAT figures are skipped when the VAT transfer is already done, as in _QuaRE.
            if (_drQuadriCompilati750.ChkLst_TraIvaYes != "X")
            {
                dr.VolAff = OkCampoLong(drX802, dtX802.X802_VolAffColumn);
                dr.AltreOp = OkCampoLong(drX802, dtX802.X802_AltreOpColumn);
                dr.Iva = OkCampoLong(drX802, dtX802.X802_IvaColumn);
                dr.AltraIva = OkCampoLong(drX802, dtX802.X802_AltraIvaColumn);
            }

            dr.SplitPayment = OkCampoLong(drX802, dtX802.X802_SplitPaymentColumn);

            dr.IvaDiCuiAnniPrec = OkCampoLong(drX802, dtX802.X802_IvaDiCuiAnniPrecColumn);
            dr.IvaDiCuiAnnoCorr = OkCampoLong(drX802, dtX802.X802_IvaDiCuiAnnoCorrColumn);
            dr.IvaIntrattenimento = OkCampoLong(drX802, dtX802.X802_IvaIntrattenimentoColumn);

            dr.F32_StudiB = OkCampoLong(drX802, dtX802.X802_F32_StudiBColumn);
            dr.F35_StudiC = OkCampoLong(drX802, dtX802.X802_F35_StudiCColumn);

            if (dr.AreaUpd)
            {
                if (dr.RowState == DataRowState.Detached)
                    ds._750_280.Add_750_280Row(dr);
                // The parent 072 row is added together with the child, so a filled 280 row never
                // exists without bridator parent section. It is marked AreaUpd before adding so it is
                // saved as well.
                if (dr072.RowState == DataRowState.Detached)
                {

                    dr072.AreaUpd = true;
                    ds072._750_072.Add_750_072Row(dr072);
                }

                // This section's forcing flag is ForzaDati.
                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr.ForzaDati, ds);

                _drQuadriCompilati750.RichF = "X";
                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
                _AggDatiUltVarQuaRERFRG();
            }

            _objTrasferimentiEventHandler.ColorId.CloseShadow();


            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr);
        }

        /// <summary>
        /// Writes the non-operating-company data of an OP row into section 027. X813_A_TipoTras
        /// sets how many years are copied: 1 copies the previous year only, 2 also copies the two
        /// older years outside conversion or from a telematic file, and 0 or any other value copies
        /// none of them. S19_Man is copied every time.
        /// </summary>
        private void _SezOper(DataRow dr)
        {

            Conditions conditions;
            string colsFilter;
            dsTmpTraSP.X813RNRow drX813 = (dsTmpTraSP.X813RNRow)dr;
            dsTmpTraSP.X813RNDataTable dtX813 = _dsTmpTraSP.X813RN;

            ds750_027 ds = new ds750_027();
            _PrepareCondition(ds._750_027.TableName, out conditions, out colsFilter);
            ds = (ds750_027)_objDsContanier.Load(ds, ds._750_027.TableName, conditions, colsFilter, out DataRow[] drs, true);
            ds750_027._750_027Row dr027;

            if (drs == null || drs.Length == 0)
            {
                dr027 = ds._750_027.New_750_027Row();

                dr027.ChiavePadre = _drAnagragrafica750.KeyDic;
                dr027.ChiaveCustom = "027";
                dr027.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                dr027.Sys_NumDic = int.Parse(dr027.ChiavePadre);
                dr027.AreaUpd = false;
            }
            else
                dr027 = (ds750_027._750_027Row)drs[0];

            // The handler is attached before the year blocks, so they all go through it.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr027);


            bool esegui = false;

            switch (Calcoli.ValShort(drX813.X813_A_TipoTras))
            {
                case 0:         //non conosciuto
                    break;
                case 1:         //Quadro RE o RS file telematico
                    esegui = true;
                    break;
                case 2:         //Source40
                    if (!_bolFlagConversione || _bolFlagConvDaFileTelem)
                    {
                        dr027.AnnoPrec3_GG = Calcoli.ValShort(drX813.X813_A2021_GG);
                        dr027.AnnoPrec3_Beni = Calcoli.ValLong(drX813.X813_A2021_Beni.ToString());
                        dr027.AnnoPrec3_Imm = Calcoli.ValLong(drX813.X813_A2021_Imm.ToString());
                        dr027.AnnoPrec3_ImmA10 = Calcoli.ValLong(drX813.X813_A2021_ImmA10.ToString());
                        dr027.AnnoPrec3_ImmAb = Calcoli.ValLong(drX813.X813_A2021_ImmAb.ToString());
                        dr027.AnnoPrec3_Altre = Calcoli.ValLong(drX813.X813_A2021_Altre.ToString());
                        dr027.AnnoPrec3_Comuni = Calcoli.ValLong(drX813.X813_A2021_Comuni.ToString());
                        dr027.AnnoPrec3_Ricavi = Calcoli.ValLong(drX813.X813_A2021_Ricavi.ToString());
                        dr027.AnnoPrec3_IncRim = Calcoli.ValLong(drX813.X813_A2021_IncRim.ToString());
                        dr027.AnnoPrec3_Prov = Calcoli.ValLong(drX813.X813_A2021_Prov.ToString());
                        dr027.AnnoPrec2_GG = Calcoli.ValShort(drX813.X813_A2022_GG);
                        dr027.AnnoPrec2_Beni = Calcoli.ValLong(drX813.X813_A2022_Beni.ToString());
                        dr027.AnnoPrec2_Imm = Calcoli.ValLong(drX813.X813_A2022_Imm.ToString());
                        dr027.AnnoPrec2_ImmA10 = Calcoli.ValLong(drX813.X813_A2022_ImmA10.ToString());
                        dr027.AnnoPrec2_ImmAb = Calcoli.ValLong(drX813.X813_A2022_ImmAb.ToString());
                        dr027.AnnoPrec2_Altre = Calcoli.ValLong(drX813.X813_A2022_Altre.ToString());
                        dr027.AnnoPrec2_Comuni = Calcoli.ValLong(drX813.X813_A2022_Comuni.ToString());
                        dr027.AnnoPrec2_Ricavi = Calcoli.ValLong(drX813.X813_A2022_Ricavi.ToString());
                        dr027.AnnoPrec2_IncRim = Calcoli.ValLong(drX813.X813_A2022_IncRim.ToString());
                        dr027.AnnoPrec2_Prov = Calcoli.ValLong(drX813.X813_A2022_Prov.ToString());
                    }
                    esegui = true;
                    break;
            }

            if (esegui)
            {
                dr027.AnnoPrec_GG = Calcoli.ValShort(drX813.X813_A2023_GG);
                dr027.AnnoPrec_Beni = Calcoli.ValLong(drX813.X813_A2023_Beni.ToString());
                dr027.AnnoPrec_Imm = Calcoli.ValLong(drX813.X813_A2023_Imm.ToString());
                dr027.AnnoPrec_ImmA10 = Calcoli.ValLong(drX813.X813_A2023_ImmA10.ToString());
                dr027.AnnoPrec_ImmAb = Calcoli.ValLong(drX813.X813_A2023_ImmAb.ToString());
                dr027.AnnoPrec_Altre = Calcoli.ValLong(drX813.X813_A2023_Altre.ToString());
                dr027.AnnoPrec_Comuni = Calcoli.ValLong(drX813.X813_A2023_Comuni.ToString());
                dr027.AnnoPrec_Ricavi = Calcoli.ValLong(drX813.X813_A2023_Ricavi.ToString());
                dr027.AnnoPrec_IncRim = Calcoli.ValLong(drX813.X813_A2023_IncRim.ToString());
                dr027.AnnoPrec_Prov = Calcoli.ValLong(drX813.X813_A2023_Prov.ToString());

            }

            dr027.S19_Man = Calcoli.ValLong(drX813.X813_S19_Man.ToString());

            // S11_Provenienza is set to 2 with the handler suspended, and only on a row that
            // changed.
            if (dr027.AreaUpd)
            {
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr027.S11_Provenienza = 2;
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

                if (dr027.RowState == DataRowState.Detached)
                    ds._750_027.Add_750_027Row(dr027);

                // This section's forcing flag is ForzaQuadroSocNoOp.
                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr027.ForzaQuadroSocNoOp, ds);

                _drQuadriCompilati750.RichN = "X";
                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
            }

            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr027);
            _WriteDataChkListContab();

        }

        /// <summary>
        /// Writes the current-year profit of an OP row into child section 327 of section 027. It
        /// adds the 072 and 007 rows when they are new, so the child has its parent sections. A
        /// closed 072 section stops the method with flag 13.
        /// </summary>
        private void _QuaRFAltS(DataRow dr)
        {
            Conditions conditions = new Conditions();
            string colsFilter;
            dsTmpTraSP.X813RNRow drX813 = (dsTmpTraSP.X813RNRow)dr;
            dsTmpTraSP.X813RNDataTable dtX813 = _dsTmpTraSP.X813RN;

            ds750_027 ds = new ds750_027();
            _PrepareCondition(ds._750_027.TableName, out conditions, out colsFilter);
            ds = (ds750_027)_objDsContanier.Load(ds, ds._750_027.TableName, conditions, colsFilter, out DataRow[] drs, true);
            ds750_027._750_027Row dr027;

            if (drs == null || drs.Length == 0)
            {
                dr027 = ds._750_027.New_750_027Row();

                dr027.ChiavePadre = _drAnagragrafica750.KeyDic;
                dr027.ChiaveCustom = "027";
                dr027.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                dr027.Sys_NumDic = int.Parse(dr027.ChiavePadre);
                dr027.AreaUpd = false;
            }
            else
                dr027 = (ds750_027._750_027Row)drs[0];

            ds750_072 ds072 = new ds750_072();
            _PrepareCondition(ds072._750_072.TableName, out conditions, out colsFilter);
            ds072 = (ds750_072)_objDsContanier.Load(ds072, ds072._750_072.TableName, conditions, colsFilter, out DataRow[] drs072, true);
            ds750_072._750_072Row dr072;
            if (drs072 == null || drs072.Length == 0)
            {
                dr072 = ds072._750_072.New_750_072Row();

                dr072.ChiavePadre = _drAnagragrafica750.KeyDic;
                dr072.ChiaveCustom = "072";
                dr072.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                dr072.Sys_NumDic = int.Parse(dr072.ChiavePadre);
                dr072.AreaUpd = false;
            }
            else
                dr072 = (ds750_072._750_072Row)drs072[0];

            // A closed 072 section leaves the child untouched.
            if (dr072.QuadroChiuso == "X")
            {
                _intFlagQuadroChiuso = 13;
                return;
            }

            ds750_007 ds007 = null;
            ds007 = new ds750_007();
            ds750_007._750_007Row dr007 = null;
            ds007 = new ds750_007();
            _PrepareCondition(ds007._750_007.TableName, out conditions, out colsFilter);
            ds007 = (ds750_007)_objDsContanier.Load(ds007, ds007._750_007.TableName, conditions, colsFilter, out DataRow[] drs007, true);
            if (drs007 == null || drs007.Length == 0)
            {
                dr007 = ds007._750_007.New_750_007Row();

                dr007.ChiavePadre = _drAnagragrafica750.KeyDic;
                dr007.ChiaveCustom = "007";
                dr007.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                dr007.Sys_NumDic = int.Parse(dr007.ChiavePadre);
                dr007.AreaUpd = false;
            }
            else
                dr007 = (ds750_007._750_007Row)drs007[0];

            if (dr072.QuadroChiuso == "X")
            {
                _intFlagQuadroChiuso = 13;
                return;
            }

            // The handler watches dr072, while the value is written to dr327.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr072);

            ds750_327 ds327 = new ds750_327();
            _PrepareConditionSon(ds327._750_327.TableName, out conditions, out colsFilter);

            ds327 = (ds750_327)_objDsContanier.Load(ds327, ds327._750_327.TableName, conditions, colsFilter, out DataRow[] drs327, false);
            ds750_327._750_327Row dr327;

            if (drs327 == null || drs327.Length == 0)
            {
                dr327 = ds327._750_327.New_750_327Row();

                dr327.ChiavePadreDic = _drAnagragrafica750.KeyDic;
                dr327.ChiavePadreCustom = "027";
                dr327.ChiaveCustom = "327";
                dr327.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                dr327.Sys_NumDic = int.Parse(dr327.ChiavePadreDic);
                dr327.AreaUpd = false;
            }
            else
                dr327 = (ds750_327._750_327Row)drs327[0];

            dr327.UtiliCorr = Calcoli.ValLong(drX813.X813_UtiliCorr.ToString());

            if (dr327.AreaUpd)
            {
                if (dr327.RowState == DataRowState.Detached)
                    ds327._750_327.Add_750_327Row(dr327);
                // A new 072 row is marked changed and given Provenienza 2 before it is added; a
                // new 007 row is marked changed too.
                if (dr072.RowState == DataRowState.Detached)
                {
                    dr072.AreaUpd = true;
                    dr072.Provenienza = 2;
                    ds072._750_072.Add_750_072Row(dr072);
                }
                if (dr007.RowState == DataRowState.Detached)
                {
                    dr007.AreaUpd = true;
                    ds007._750_007.Add_750_007Row(dr007);
                }

                _drQuadriCompilati750.RichF = "X";
                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
                _AggDatiUltVarQuaRERFRG();
            }
            // The stamp is written whether or not the child changed.
            _WriteDataChkListContab();
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr072);
        }
    }
}

// ---- DoapTra750.13.cs ----
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    using System.Data;
    using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
    using Bridator.Framework.Base.Acda_Accesso;
    using Bridator.Framework.Base.Serv_DefBase;
    using Bridator.Framework.Base.Serv_Utility;
    using Bridator.obbedor.Base.Serv_Persistenza;
    using RALNELIA.obbedor.Base.Serv_PerSysTracont;
    public partial class DoapTra750
    {
        /// <summary>
        /// Copies one temporary transfer row into the 750_040 section row, loading the existing row
        /// or creating a new one. A closed section is left untouched and only raises the closed
        /// flag. The row is added and saved only when both bridator AreaUpd and the write flag are set.
        /// </summary>
        private void _QuaIQ(DataRow dr)
        {
            dsTmpTraSP.X805IPRow dr750_805 = (dsTmpTraSP.X805IPRow)dr;
            dsTmpTraSP.X805IPDataTable dt750_805 = _dsTmpTraSP.X805IP;

            Conditions cond750_040;
            string sWhere750_040;
            ds750_040 ds750_040 = new ds750_040();
            ds750_040._750_040DataTable acq750_040 = ds750_040._750_040;
            _PrepareCondition(ds750_040._750_040.TableName, out cond750_040, out sWhere750_040);
            ds750_040 = (ds750_040)_objDsContanier.Load(ds750_040, ds750_040._750_040.TableName, cond750_040, sWhere750_040, out DataRow[] drFound750_040, true);
            ds750_040._750_040Row dr750_040;
            if (drFound750_040 == null || drFound750_040.Length == 0) // NON TROVA NESSUN RECORD, CREO NUOVO RECORD INIZIALIZZATO CON I VALORI DI DEFAULT DEL DB
                dr750_040 = _RetNewRigoIrap(ds750_040);
            else
                dr750_040 = (ds750_040._750_040Row)drFound750_040[0];

            if (dr750_040.QuadroChiuso == "X")  // SE QUADRO CHIUSO
                _intFlagQuadroChiuso = 15; // IMPOSTO 15 ( 8 + 4 + 2 + 1 ) XCHE' CHIUSO QI C P S V
            else
            {
                // forzature dr750_040
                dr750_040.Semplif = Tracont.OkBarr(dr750_805.X805_Semplif);
                // EVENTO PER CHIUSURA QUADRO 
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] { dr750_040 });
                // The shadow copy taken here is what RestoreShadow puts back when the section is
                // not to be written.
                _objTrasferimentiEventHandler.ColorId.CreateShadow();
                // _CheckValNeg logs message 22 for a negative value but returns it unchanged, so
                // the negative amount is still stored.
                dr750_040.Ricart85Man = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_Ricart85Man, dt750_805.X805_Ricart85ManColumn).ToString());
                dr750_040.VarRimFinIRAP = Calcoli.ValLong(dr750_805.X805_VarRimFinIRAP.ToString());
                dr750_040.CostMatPrimeIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_CostMatPrimeIRAP, dt750_805.X805_CostMatPrimeIRAPColumn).ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr750_040.SpeTrasCorrIRAP1 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrIRAP1.ToString());
                dr750_040.SpeTrasCorrIRAP2 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrIRAP2.ToString());
                dr750_040.SpeTrasCorrIRAP3 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrIRAP3.ToString());
                dr750_040.ContrErLegge2Cont = Calcoli.ValLong(dr750_805.X805_ContrErLegge2Cont.ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr750_040.CanLocBeniStruIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_CanLocBeniStruIRAP, dt750_805.X805_CanLocBeniStruIRAPColumn).ToString());
                dr750_040.DetasCOVID = Calcoli.ValLong(dr750_805.X805_DetasCOVID.ToString());
                dr750_040.ContrErLegge2Cont = Calcoli.ValLong(dr750_805.X805_ContrErLegge2Cont.ToString());
                dr750_040.ContrErLegge2Aum = Calcoli.ValLong(dr750_805.X805_ContrErLegge2Aum.ToString());
                dr750_040.ContrErLegge2Dim = Calcoli.ValLong(dr750_805.X805_ContrErLegge2Dim.ToString());
                dr750_040.CostiServizi2Cont = Calcoli.ValLong(dr750_805.X805_CostiServizi2Cont.ToString());
                dr750_040.CostiServizi2Aum = Calcoli.ValLong(dr750_805.X805_CostiServizi2Aum.ToString());
                dr750_040.CostiServizi3Dim = Calcoli.ValLong(dr750_805.X805_CostiServizi3Dim.ToString());
                dr750_040.AmmoMatCon = Calcoli.ValLong(dr750_805.X805_AmmoMatCon.ToString());
                dr750_040.AmmoMatAltreAum = Calcoli.ValLong(dr750_805.X805_AmmoMatAltreAum.ToString());
                dr750_040.AmmoMatAltreDim = Calcoli.ValLong(dr750_805.X805_AmmoMatAltreDim.ToString());
                dr750_040.AmmoImmCon = Calcoli.ValLong(dr750_805.X805_AmmoImmCon.ToString());
                dr750_040.AmmoImmAltreAum = Calcoli.ValLong(dr750_805.X805_AmmoImmAltreAum.ToString());
                dr750_040.AmmoImmAltreDim = Calcoli.ValLong(dr750_805.X805_AmmoImmAltreDim.ToString());
                dr750_040.RicvprestIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_RicvprestIRAP, dt750_805.X805_RicvprestIRAPColumn).ToString());
                dr750_040.VarRimLavIRAP = Calcoli.ValLong(dr750_805.X805_VarRimLavIRAP.ToString());
                dr750_040.VarCorsoLavIRAP = Calcoli.ValLong(dr750_805.X805_VarCorsoLavIRAP.ToString());
                dr750_040.IncrImmLavintIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_IncrImmLavintIRAP, dt750_805.X805_IncrImmLavintIRAPColumn).ToString());
                dr750_040.AltriRicProvIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_AltriRicProvIRAP, dt750_805.X805_AltriRicProvIRAPColumn).ToString());
                dr750_040.IntAProvAssIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_IntAProvAssIRAP, dt750_805.X805_IntAProvAssIRAPColumn).ToString());
                dr750_040.CostMatPrimeIndIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_CostMatPrimeIndIRAP, dt750_805.X805_CostMatPrimeIndIRAPColumn).ToString());
                dr750_040.CostiServiziIndIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_CostiServiziIndIRAP, dt750_805.X805_CostiServiziIndIRAPColumn).ToString());
                dr750_040.CosBeniTerziIndIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_CosBeniTerziIndIRAP, dt750_805.X805_CosBeniTerziIndIRAPColumn).ToString());
                dr750_040.AmmImmImmIndIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_AmmImmImmIndIRAP, dt750_805.X805_AmmImmImmIndIRAPColumn).ToString());
                dr750_040.AmmImmMatIndIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_AmmImmMatIndIRAP, dt750_805.X805_AmmImmMatIndIRAPColumn).ToString());
                dr750_040.VarMatPriIndIRAP = Calcoli.ValLong(dr750_805.X805_VarMatPriIndIRAP.ToString());
                dr750_040.OneriDivGestIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_OneriDivGestIRAP, dt750_805.X805_OneriDivGestIRAPColumn).ToString());
                dr750_040.IntPOnIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_IntPOnIRAP, dt750_805.X805_IntPOnIRAPColumn).ToString());
                dr750_040.Costiart11c1lB = Calcoli.ValLong(dr750_805.X805_Costiart11c1lB.ToString());
                dr750_040.QuotaIntLeas = Calcoli.ValLong(dr750_805.X805_QuotaIntLeas.ToString());
                dr750_040.SvalPerdCrediti = Calcoli.ValLong(dr750_805.X805_SvalPerdCrediti.ToString());
                dr750_040.ICI = Calcoli.ValLong(dr750_805.X805_ICI.ToString());
                dr750_040.AmmIndMarAvv = Calcoli.ValLong(dr750_805.X805_AmmIndMarAvv.ToString());
                dr750_040.InteressiPassInd = Calcoli.ValLong(dr750_805.X805_InteressiPassInd.ToString());
                dr750_040.VarAumIASIFRSc1 = Calcoli.ValLong(dr750_805.X805_VarAumIASIFRSc1.ToString());
                dr750_040.VarAumIASIFRS = Calcoli.ValLong(dr750_805.X805_VarAumIASIFRS.ToString());
                dr750_040.Ded99AumDiv = Calcoli.ValLong(dr750_805.X805_Ded99AumDiv.ToString());
                dr750_040.Imp1AltVarAum = Calcoli.ValLong(dr750_805.X805_Imp1AltVarAum.ToString());
                dr750_040.AltVarAumAdStudi = Calcoli.ValLong(dr750_805.X805_AltVarAumAdStudi.ToString());
                dr750_040.Imp4AltVarAum = Calcoli.ValLong(dr750_805.X805_Imp4AltVarAum.ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr750_040.Imp5AltVarAum = Calcoli.ValLong(dr750_805.X805_Imp5AltVarAum.ToString());
                dr750_040.Imp6AltVarAum = Calcoli.ValLong(dr750_805.X805_Imp6AltVarAum.ToString());
                dr750_040.Imp11AltVarAum = Calcoli.ValLong(dr750_805.X805_Imp11AltVarAum.ToString());
                dr750_040.SpeTrasCorrVarAum1 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrVarAum1.ToString());
                dr750_040.SpeTrasCorrVarAum2 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrVarAum2.ToString());
                dr750_040.SpeTrasCorrVarAum3 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrVarAum3.ToString());
                dr750_040.AmmMarchiAvv = Calcoli.ValLong(dr750_805.X805_AmmMarchiAvv.ToString());
                dr750_040.UtilFndRiscOnDed = Calcoli.ValLong(dr750_805.X805_UtilFndRiscOnDed.ToString());
                dr750_040.VarDimIASIFRSc1 = Calcoli.ValLong(dr750_805.X805_VarDimIASIFRSc1.ToString());
                dr750_040.VarDimIASIFRS = Calcoli.ValLong(dr750_805.X805_VarDimIASIFRS.ToString());
                dr750_040.Imp2AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp2AltVarDim.ToString());
                dr750_040.Imp4AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp4AltVarDim.ToString());
                dr750_040.Imp6AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp6AltVarDim.ToString());
                dr750_040.Imp7AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp7AltVarDim.ToString());
                dr750_040.Imp8AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp8AltVarDim.ToString());
                dr750_040.Imp9AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp9AltVarDim.ToString());
                dr750_040.Imp10AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp10AltVarDim.ToString());
                dr750_040.Imp11AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp11AltVarDim.ToString());
                dr750_040.SpeTrasCorrVarDim1 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrVarDim1.ToString());
                dr750_040.SpeTrasCorrVarDim2 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrVarDim2.ToString());
                dr750_040.SpeTrasCorrVarDim3 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrVarDim3.ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr750_040.Imp14AltVarAum = Calcoli.ValLong(dr750_805.X805_Imp14AltVarAum.ToString());
                dr750_040.Imp3AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp3AltVarDim.ToString());
                dr750_040.Imp15AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp15AltVarDim.ToString());
                dr750_040.Imp16AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp16AltVarDim.ToString());
                dr750_040.Imp19AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp19AltVarDim.ToString());
                dr750_040.VarDivSucc = Calcoli.ValLong(dr750_805.X805_VarDivSucc.ToString());
                dr750_040.ReddimpDetforf = Calcoli.ValLong(dr750_805.X805_ReddimpDetforf.ToString());
                dr750_040.RetCompAltSomme = Calcoli.ValLong(dr750_805.X805_RetCompAltSomme.ToString());
                dr750_040.IntPassivi = Calcoli.ValLong(dr750_805.X805_IntPassivi.ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr750_040.CorrAgrM1 = Calcoli.ValLong(dr750_805.X805_CorrAgrM1.ToString());
                dr750_040.AcqxProdM1 = Calcoli.ValLong(dr750_805.X805_AcqxProdM1.ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr750_040.CostiAttEsRettc1 = Calcoli.ValLong(dr750_805.X805_CostiAttEsRettc1.ToString());
                dr750_040.RettCompensi = Calcoli.ValLong(dr750_805.X805_RettCompensi.ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr750_040.ValProdS1C2 = Calcoli.ValLong(dr750_805.X805_ValProdS1C2.ToString());
                dr750_040.ValProdS2C2 = Calcoli.ValLong(dr750_805.X805_ValProdS2C2.ToString());
                dr750_040.ValProdS3C2 = Calcoli.ValLong(dr750_805.X805_ValProdS3C2.ToString());
                dr750_040.ValProdS4C2 = Calcoli.ValLong(dr750_805.X805_ValProdS4C2.ToString());
                dr750_040.ValProdS4MIIC2 = Calcoli.ValLong(dr750_805.X805_ValProdS4MIIC2.ToString());
                dr750_040.ValProdS5C2 = Calcoli.ValLong(dr750_805.X805_ValProdS5C2.ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr750_040.OneriFinPrec = Calcoli.ValLong(dr750_805.X805_OneriFinPrec.ToString());
                dr750_040.CostiLavAssPrec = Calcoli.ValLong(dr750_805.X805_CostiLavAssPrec.ToString());
                if (dr750_040.RowState == DataRowState.Detached || dr750_805.X805_RipAnnoPrec1)
                    if (!_bolFlagConversione || _bolFlagConvDaFileTelem)   // se non sono in conversione digitare tutti i campi, se sono in conversione digitare solo i campi provenienti dal telem
                        dr750_040.CostiPrecBis = Calcoli.ValLong(dr750_805.X805_CostiPrecBis.ToString());
                if (dr750_040.RowState == DataRowState.Detached || dr750_805.X805_RipAnnoPrec2)
                    if (!_bolFlagConversione || _bolFlagConvDaFileTelem) // se non sono in conversione digitare tutti i campi, se sono in conversione digitare solo i campi provenienti dal telem
                        dr750_040.OneriFinPrecBis = Calcoli.ValLong(dr750_805.X805_OneriFinPrecBis.ToString());
                // IS1c2 is skipped when the payroll transfer is already done (ChkLst_PagheYes
                // "X").
                if (_drQuadriCompilati750.ChkLst_PagheYes != "X")
                {
                    if (dr750_805.X805_IS1c2 != 0)
                    {
                        dr750_040.IS1c2 = Calcoli.ValLong(dr750_805.X805_IS1c2.ToString());
                        dr750_040.RipContrAssi = 2; // bisogna settare la ripartizione se no l'irap non viene calcolata (vedere evento su trasferimento 040 per il ricalcolo irap) (bug 20150903_001)
                    }
                    else
                    {
                        // A zero amount from the file replaces the stored one only when the split
                        // is already 2.
                        if (dr750_040.RipContrAssi == 2)
                            dr750_040.IS1c2 = Calcoli.ValLong(dr750_805.X805_IS1c2.ToString());
                    }
                }
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;   //sospesi handler che avrebbero azzerato valori appena calcolati
                dr750_040.IS11c1 = Calcoli.ValLong(dr750_805.X805_IS11c1.ToString());
                if (dr750_040.RowState == DataRowState.Detached || dr750_805.X805_RipIS11c2)
                    dr750_040.IS11c2 = Calcoli.ValLong(dr750_805.X805_IS11c2.ToString());
                dr750_040.IS17DaContab = Calcoli.ValLong(dr750_805.X805_IS17DaContab.ToString());
                dr750_040.IS18DaContab = Calcoli.ValLong(dr750_805.X805_IS18DaContab.ToString());
                // The option is taken from the source only on a newly created row. An existing row
                // keeps bridator own choice.
                if (dr750_040.RowState == DataRowState.Detached)
                    dr750_040.IS33Opzione = Tracont.OkBarr(dr750_805.X805_IS33Opzione);
                dr750_040.IrapPerIres = Tracont.OkBarr(dr750_805.X805_IrapPerIres);
                dr750_040.ValProdEsclPat = Calcoli.ValLong(dr750_805.X805_ValProdEsclPat.ToString());
                dr750_040.ValProdEsclDoc = Calcoli.ValLong(dr750_805.X805_ValProdEsclDoc.ToString());
                dr750_040.PlusvEsclPat = Calcoli.ValLong(dr750_805.X805_PlusvEsclPat.ToString());
                dr750_040.PatentAgevPrec = Calcoli.ValLong(dr750_805.X805_PatentAgevPrec.ToString());
                if (dr750_040.FlagNoRe == "X") // azzera comp. profess per caso " NO RE "
                {
                    dr750_040.CompProfArtc1 = 0;
                    dr750_040.CostiAttEsRE = 0;
                }
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr750_040.PlusvEsclDoc = Calcoli.ValLong(dr750_805.X805_PlusvEsclDoc.ToString());
                // A changed row is added, flagged RichIrap and queues the IRAP type only while
                // _bolWriteQuaIrap is true; with the flag false it is neither added nor flagged.
                if (dr750_040.AreaUpd && _bolWriteQuaIrap)
                {
                    dr750_040.TipoIns = 2;  //indica che il record è stato inserito dalla conversione
                    if (dr750_040.RowState == DataRowState.Detached)
                        ds750_040._750_040.Add_750_040Row(dr750_040);
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr750_040.ForzaQuadro, ds750_040);
                    _drQuadriCompilati750.RichIrap = "X";
                    _drQuadriCompilati750.Ricalcola750 = "X";
                    _shrmTipoDich_Irap = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }
                // The stamp is written even when the section is not written.
                _WriteDataChkListContab();
                if (!_bolWriteQuaIrap && dr750_040.RowState == DataRowState.Modified) // se non devo scrivere il quadro devo annullare le modifiche fatte altrimenti viene riscritto su dll remoto
                {
                    dr750_040.RejectChanges();
                }
                // ripristino i valori calcolati / calcolabili
                if (!_bolWriteQuaIrap)
                    _objTrasferimentiEventHandler.ColorId.RestoreShadow();
                // The shadow is closed and the handler detached in every case where the section
                // was open.
                _objTrasferimentiEventHandler.ColorId.CloseShadow();
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] { dr750_040 });
            }
        }
    }
}

// ---- DoapTra750.14.cs ----
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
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
    public partial class DoapTra750
    {
        /// <summary>
        /// Entry point for a command-line run. It parses the arguments and derives the provenance
        /// and whether existing returns are locked before update (bnew750). It prepares paths,
        /// users, database and field codes, checks the input files and conversion state, and may
        /// start the Doap_TraImpMini library in the background. Then it processes the anagrafica
        /// file and the section files in a fixed order, writes everything and releases the locks.
        /// The log file is printed when argument 7 is "1".
        /// </summary>
        public bool Tra750(string[] aCommandLine)
        {
            bool returnValue = false;

            bool ONLINE = false;

            // The "-ONLINE" switch may appear anywhere; its first occurrence is removed so the
            // other arguments keep their positions.
            if (aCommandLine.Contains("-ONLINE"))
            {
                ONLINE = true;
                int index = Array.IndexOf(aCommandLine, "-ONLINE");
                aCommandLine = aCommandLine.Where((e, i) => i != index).ToArray();
            }


            // Positions 0 to 8 are required after the switch is removed; position 0 is not read.
            if (aCommandLine.Length < 9)
            {
                MessageBox.Show("Non sono stati indicati tutti i parametri di lancio");
                return false;

            }

            // Only the drive letter of arguments 1 and 2 is kept, so "C:\PRG" becomes "C:".
            _strDrvPrg750 = aCommandLine[1].Left(1) + ":";
            _strDrvArc750 = aCommandLine[2].Left(1) + ":";
            // Argument 3 is the input folder with each "~" turned into a space, so "D:\DATI~IN"
            // becomes "D:\DATI IN".
            _strDCon = aCommandLine[3];
            _strDCon = _strDCon.Replace('~', ' ');
            _strNumArc750 = aCommandLine[4];
            // Arguments 5 and 6 reach the RF writers as strBil and strProsp. Argument 7 "1" prints
            // the log, and argument 8 "1" starts the Doap_TraImpMini library.
            string strDtVar = aCommandLine[5];
            string strDtAgg = aCommandLine[6];
            string strStampa = aCommandLine[7];
            var isNum = aCommandLine[8] == "1";

            // Serve per poter accedere anche per utente singolo, se richiamato da M750, NumUt
            // vale 0; altrimenti contiene il numero utente di chi richiama M750
            short NumUt = 0;
            // Arguments 9 and 10 are optional and default to 0.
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
            // Examples: lndFrom 0 and NumUt 0 give bnew750 true and CTB_Terzi. lndFrom 2 gives
            // false and CTB_Quatelor. lndFrom 1 with NumUt 5 gives false and CTB_Quatelor. lndFrom
            // 0 with NumUt 5 keeps bnew750 true but still sets CTB_Quatelor.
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
         

            // Splits the folder into drive letter and path: "D:\DATI IN" gives _strPCon "\DATI IN"
            // and _strDCon "D". A folder without a backslash after its first character gets the
            // path "\".
            int Pos = _strDCon.IndexOf("\\");
            if (Pos > 0)
                _strPCon = _strDCon.Substring(Pos, _strDCon.Length - Pos);
            else
                _strPCon = @"\";

            _strDCon = _strDCon.Left(1);

            // The root folder comes from the setup on the archive drive; without it nothing can be
            // located and the run stops.
            string strRootPath = SHRGestioneUtenti.GetPathRootSetup(_strDrvArc750);
            // Se non c'e' root setup e' inutile proseguire
            if (string.IsNullOrEmpty(strRootPath))
                return false;
            // percorso completo di dati    X:\2015            
            CommonLibrary.Path.Prg = @"\" + strRootPath + @"\" + CommonLibrary.Ambient.Anno_Corr + @"\750-" + CommonLibrary.Ambient.Anno_Corr;
            // All working folders hang off the program path: ARCHIVI and, inside it, LOG, ELAB,
            // TMP, CFG and the archive folder.
            CommonLibrary.Path.Tab = Path.Combine(CommonLibrary.Path.Prg, "ARCHIVI");
            CommonLibrary.Path.Log = Path.Combine(CommonLibrary.Path.Tab, "LOG");
            CommonLibrary.Path.Elab = Path.Combine(CommonLibrary.Path.Tab, "ELAB");
            CommonLibrary.Path.Tmp = Path.Combine(CommonLibrary.Path.Tab, "TMP");
            CommonLibrary.Path.Cfg = Path.Combine(CommonLibrary.Path.Tab, "CFG");
            CommonLibrary.Path.Arc = Path.Combine(CommonLibrary.Path.Tab, "xxx");

            // Dato che le directory per gli splitter escono ora xxxduro.
            // controllo se non ci sono, me le faccio tutte
            Utils.CreatePath(_strDrvArc750, _strNumArc750);

            // Loads the message texts from the program folder on the program drive.
            _PrepareMessaggiXML(_strDrvPrg750 + CommonLibrary.Path.Prg);

            #region Settaggio Configurazione Database
            string strDatabaseConfigFilePath = Path.Combine(_strDrvPrg750 + Path.DirectorySeparatorChar,
                strRootPath);

            // Database settings are read from the root folder on the program drive and must be in
            // place before any query below.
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
            // A caller's user number logs in as that user. Otherwise a temporary user is created
            // and the user list is prepared, and a failure there ends the run.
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

            // The program descriptor is replaced by the one for the current procedure year; its
            // drives and path drive the file copy below.
            _objProgram = SHRGestioneUtenti.GetProg(SHRGestioneUtenti.Procedure.SOCIETA, SHRGestioneUtenti.ProcedureAnno.CORR, "");

            osw.Stop();
            #endregion Gestione Utenti
            // The timing profile is static and created once per process; each BeginTime_Net and
            // EndTime_Net pair times one step.
            _PrepareProfile();
            _objProfile.BeginTime_Net();

            Console.WriteLine("CopiaFilesDaInstallazioneInArchivi....");
            if (!Utils.CopiaFilesDaInstallazioneInArchivi(((dynamic)_objProgram).Drive, ((dynamic)_objProgram).ArchiveDrive, ((dynamic)_objProgram).CompletePath))
                return false;

            Console.WriteLine("Leggo _dsCodCampiPrincipale....");
            string[] strArray ={ "Tabella","NomeCampo"};       
            // The field-code table used by the ColorId handler is read from CODCAMPI.XML in the
            // program folder.
            _dsCodCampiPrincipale = Utils.ReaddsCodCampi(Path.Combine(_strDrvPrg750 + CommonLibrary.Path.Prg, "CODCAMPI.XML"), strArray);

            bool bRestoTra = true;
            if (bRestoTra)
            {
                // The run stops when ARCHIVI is missing on the archive drive, with message 95149
                // naming the folder.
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
            // The transfer runs only for a user with a non-zero number; otherwise only the print
            // and timing steps follow.
            if(SHRGestioneUtenti.User.Number != 0)
            {
                // Solo lavoro: per recuperare il NumArc
                dsAnagrafica750 = new dsAnagrafica750();

                // Controllo i databases 
                int Num = 0;

                if (int.TryParse(_strNumArc750, out Num) && Num <= 999)
                        _strNumArc750 = Num.ToString().PadLeft(3, '0');
        
                else
                    _strNumArc750 = "001";

                // Vedo se ci sono gia' dati
                Console.WriteLine("Test ArchivioVuoto....");
                // An archive for which Utils.ArchivioVuoto is true stops the run with message 972,
                // and a database that needs updating stops it with message 2175.
                if (Utils.ArchivioVuoto(dsAnagrafica750._750_001.TableName,
                    dsAnagrafica750._750_001.NomeDatabase, _strNumArc750))
                {
          
                    MessageBox.Show(_objConf.GetStringa("972").Replace("%1", CommonLibrary.Ambient.Anno_Corr));
                    return false;
                }


      
                if (Utils.DbNonAggiornato(_strDrvPrg750, CommonLibrary.Path.Prg, SHRGestioneUtenti.GetKeyProcedura(SHRGestioneUtenti.Procedure.SOCIETA, SHRGestioneUtenti.ProcedureAnno.CORR)))
                {
                    // Lanciare AGGIDATI
                    MessageBox.Show(_objConf.GetStringa("2175"));
                    return false;
                }

       
                _objProfile.BeginTime_Net();
                int iError = 0;

                // A fresh temporary dataset holds each file's rows while the file is processed.
                _dsTmpTraSP = new dsTmpTraSP();
                // Each file is checked against bridator table's record length plus two bytes. Any
                // failure leaves iError non-zero, and only iError 0 lets the transfer run.
                _CheckFile(_strDCon, _strPCon, "750-ANA", _dsTmpTraSP.X801Anagra.RetLenTab + 2, ref iError);
                _CheckFile(_strDCon, _strPCon, "750-F", _dsTmpTraSP.X802RF.RetLenTab + 2, ref iError);
                _CheckFile(_strDCon, _strPCon, "750-G", _dsTmpTraSP.X803RG.RetLenTab + 2, ref iError);
                _CheckFile(_strDCon, _strPCon, "750-E", _dsTmpTraSP.X804RE.RetLenTab + 2, ref iError);
                _CheckFile(_strDCon, _strPCon, "750-IRAP", _dsTmpTraSP.X805IP.RetLenTab + 2, ref iError);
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
                // When _CheckConversione is true, iError becomes 3, so no file is transferred and
                // the log gets message 9. The message box appears only when the log is not being
                // printed.
                if (_CheckConversione(dsAnagrafica750._750_001.TableName))
                {
                    iError = 3;

                    if (strStampa != "1")
                        MessageBox.Show(_objConf.GetStringa("95213"));
                }
                // Lancio del traimpmini se necessario


                Console.WriteLine("Esecuzione TRAIMPMINI se necessario....");
                // The Doap_TraImpMini library is started only when argument 8 asks for it and the
                // library exists in the IMP folder of the current year. The task is awaited before
                // returning.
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

                // The report starts with the header lines of message 0.
                _Message(finalLog, "", 0, "", "", "");

                // 110030 -  \r\nTracciato Record 750 non corretto                                              \r\n
                if (iError == 3)
                    _Message(finalLog, "",9, "  ", new string(' ', 17), " ");
                // 95136  -  Trasferimento sospeso. Controllare Bollino di Manutenzione!                        \r\n
                if (iError == 2)
                    _Message(finalLog, "",8, "  ", new string(' ', 17), " ");


                Console.WriteLine("_RetElencoDich....");
                // The list of returns and the 070 row must be loaded before any file: the matching
                // reads the list, and the checklist defaults of new returns read _dr070.
                _RetElencoDich();
                _dr070 = _RdTab070();

                // Any file or conversion error leaves iError non-zero and skips the whole
                // transfer; the log then holds only the header and an error line.
                if (iError == 0)
                {

                    // One event-handler object serves the whole run, and each return creates and
                    // releases its ColorId on it.
                    _objTrasferimentiEventHandler = new TrasferimentiEventHandler();
                    // Input folder rebuilt as drive, colon, path and a trailing backslash; file
                    // names are appended to it.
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
                        // bnew750 is passed as bolLockUpdate.
                        _TrasAnagrafica(finalLog, strDrvDatiPatch + "750-ANA", bnew750);

                        // The new and changed headers are written and merged back before the
                        // section files, and the list of returns is reloaded, so returns created
                        // from the anagrafica file can be matched by the section files.
                        dsAnagrafica750 = GestioneDataSet.EseguiMerge(dsAnagrafica750, AcdaBase.ScriviDati(dsAnagrafica750) as dsAnagrafica750) as dsAnagrafica750;

                        Console.WriteLine("_TrasQuadri....");
                        _RetElencoDich();
                        _objProfile.EndTime_Net("750-ANA");

                        // 750-F
                        _objProfile.BeginTime_Net();
                        // Argument 6 (strDtAgg) becomes strProsp and argument 5 (strDtVar) becomes
                        // strBil in the writers.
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
                        // Headers are written again with the type and checklist changes, then
                        // every cached section dataset is written.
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
                        // Every return locked during the run is released, even after an exception.
                        Console.WriteLine("Unlock....");
                        foreach (var item in _objDsContanier.lstLockedDich)
                        {
                            SHRGestioneUtenti.UnLockRecord(item, 1, true, "ARC", _strNumArc750, SHRGestioneUtenti.Procedure.SOCIETA, SHRGestioneUtenti.ProcedureAnno.CORR);
                        }
                    }


                }

                // The log is closed after the work and before the optional print reads it.
                finalLog.Close();
            }

            if (strStampa == "1")
                // Stampa il file se richiesto
                Utils.PrintFile(strFileLog, true, _strDrvPrg750);

            _objProfile.EndTime_Net("Tempo Totale TRACONT");

            // Waits for the background Doap_TraImpMini task, if it was started, before returning.
            if (otmp != null)
                Task.WaitAll(otmp);

            Console.WriteLine("Finito, premere invio");

            return returnValue;
        }

        /// <summary>
        /// Creates the shared timing profile on first use and enables its logging; later calls keep
        /// the same instance.
        /// </summary>
        private static void _PrepareProfile()
        {

            if (_objProfile == null)
            {
                _objProfile = new Profile();

                _objProfile.EnableLogTiming_Net(null);
            }
        }

        /// <summary>
        /// Qualifies a table name for cross-database queries. With separate databases on SQL Server
        /// it becomes "[database]..table", for example "[ITCONTABTAB]..T001Aziende". Every other
        /// combination returns the bare table name.
        /// </summary>
        private string _PrepareTable(string strDatabase, string strTable)
        {
            string strReturn = "";
            string strTmpVar = "";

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
        /// Wraps a DD/MM/YYYY literal in the conversion function of the configured dialect: CONVERT
        /// with style 105 on SQL Server, STR_TO_DATE on MySQL and TO_DATE on Oracle. Any other
        /// dialect returns an empty string.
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
        /// Compares two timestamps as 14-character yyyyMMddHHmmss strings and returns true when the
        /// first is strictly later. The second is built from the 088 date, reordered by
        /// GiraDataGGMMAAAA, and time. A blank date or time becomes zeros, so a return that was
        /// never stamped counts as older than any accounting date.
        /// </summary>
        private bool _CheckDataOraVar(DateTime dtDataVarAnag, string strDataVarPrg, string strOraVarPrg)
        {
            string strDataOraAnag = dtDataVarAnag.ToString("yyyyMMdd") + dtDataVarAnag.ToString("HHmmss");
            string strDataOraDich = "";
            if (!string.IsNullOrEmpty(strDataVarPrg.Trim()))
                strDataOraDich = Calcoli.GiraDataGGMMAAAA(strDataVarPrg);
            else
                strDataOraDich = "00000000";
            if (!string.IsNullOrEmpty(strOraVarPrg.Trim()))
                strDataOraDich += strOraVarPrg;
            else
                strDataOraDich += "000000";

            bool bVariato;

            // Equal stamps give false, so only a strictly newer accounting export passes.
            bVariato = strDataOraAnag.CompareTo(strDataOraDich) > 0;
            return bVariato;
        }

      
    }
}

// ---- DoapTra750.15.cs ----
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    using System;
    using System.Data;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Threading.Tasks;
    using System.Windows.Forms;
    using Bridator.Framework.Base.Acda_Accesso;
    using Bridator.Framework.Base.Acda_AccessoBase;
    using Bridator.Framework.Base.Serv_DefBase;
    using Bridator.obbedor.Base.Serv_Persistenza;
    using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
    public partial class DoapTra750
    {
        /// <summary>
        /// Reads a column of a transfer row as decimal through _OkCampo; the dynamic cast unboxes
        /// the result.
        /// </summary>
        private decimal OkCampoDecimal(DataRow drRD, DataColumn dcRD)
        {
            return (decimal)(dynamic)_OkCampo(TypeCode.Decimal, drRD, dcRD);
        }

        /// <summary>
        /// Reads a column of a transfer row and converts it according to the column's own type.
        /// String columns are parsed into the requested type with the Calcoli helpers, null numbers
        /// become 0, booleans become the OkBarr marker and dates become strings. A blank result
        /// comes back as an empty string.
        /// </summary>
        private object _OkCampo(TypeCode objTypeWR, DataRow drRD, DataColumn dcRD)
        {
            var objWriteValue = drRD[dcRD.ColumnName];
            var objTypeRD = Type.GetTypeCode(dcRD.DataType);
            switch (objTypeRD)
            {
                case TypeCode.String:
                    switch (objTypeWR)
                    {
                        case TypeCode.Int16:
                            objWriteValue = Calcoli.ValShort(objWriteValue.ToString().Trim());
                            break;
                        case TypeCode.Int32:
                            objWriteValue = Calcoli.ValInt(objWriteValue.ToString().Trim());
                            break;
                        case TypeCode.Int64:
                            objWriteValue = Calcoli.ValLong(objWriteValue.ToString().Trim());
                            break;
                        case TypeCode.Decimal:
                            objWriteValue = Calcoli.Val(objWriteValue.ToString().Trim());
                            break;
                        case TypeCode.Boolean:
                            objWriteValue = Calcoli.ValBool(objWriteValue.ToString().Trim());
                            break;
                    }
                    // A parse result whose text is blank is returned as an empty string rather
                    // than a typed value.
                    if (objWriteValue.ToString().Trim() == "")
                        return "";
                    break;
                case TypeCode.Int16:
                case TypeCode.Int32:
                case TypeCode.Int64:
                case TypeCode.Decimal:
                    if (objWriteValue == DBNull.Value)
                        return 0;
                    break;
                case TypeCode.Boolean:
                    objWriteValue = Tracont.OkBarr((bool)objWriteValue);
                    if (objWriteValue.ToString() == "")
                        return "";
                    break;
                case TypeCode.DateTime:
                    if (objWriteValue.ToString() == "")
                        return "";
                    objWriteValue = Tracont.DateTimeToString((DateTime)objWriteValue);
                    break;
                default:
                    break;
            }

            // A decimal column read as an integer type goes through Convert, which rounds to the
            // nearest integer and sends halves to the even neighbour: 2.5 gives 2, 3.5 gives 4,
            // and 1234.6 gives 1235.
            if (objTypeRD == TypeCode.Decimal) //facciamo il ciclo se il campo è decimale
            {
                if (objTypeWR != objTypeRD)
                {
                    switch (objTypeWR)
                    {
                        case TypeCode.Int16:
                            objWriteValue = Convert.ToInt16(objWriteValue);
                            break;
                        case TypeCode.Int32:
                            objWriteValue = Convert.ToInt32(objWriteValue);
                            break;
                        case TypeCode.Int64:
                            objWriteValue = Convert.ToInt64(objWriteValue);
                            break;
                    }
                }
            }

            return objWriteValue;
        }

        /// <summary>
        /// Logs message 22 with the column's ExtDescrizioneOrg text when the value is negative,
        /// using the report writer, return and key kept in fields. The value itself is always
        /// returned unchanged. The comparison is dynamic, so it works for any numeric type.
        /// </summary>
        private object _CheckValNeg(object Valore, DataColumn dc)
        {
            if ((dynamic)Valore >= 0)
                return Valore;
            else
            {
                //il valore non può essere negativo
                _Message(_swFileLog, _strCurrDich750, 22, "Q", _strCurrCodFis, dc.ExtendedProperties["ExtDescrizioneOrg"].ToString());
                return Valore;
            }

        }

        /// <summary>
        /// Builds the filter for a section table on the current return: a database condition on
        /// ChiavePadre and Sys_NumArc, and the same filter as DataTable.Select text, such as
        /// "ChiavePadre='0016' AND Sys_NumArc='007'". Both read _drAnagragrafica750, so the current
        /// return must be set first.
        /// </summary>
        private void _PrepareCondition(string strTableName, out Conditions objConditions, out string strQuery4Ds)
        {
            objConditions = new Conditions();

            objConditions.AddNewCondition("", strTableName, "ChiavePadre", " = ", _drAnagragrafica750.KeyDic);
            objConditions.AddNewCondition("AND", strTableName, "Sys_NumArc", " = ", _drAnagragrafica750.Sys_NumArc);
            strQuery4Ds = string.Format("ChiavePadre='{0}' AND Sys_NumArc='{1}'", _drAnagragrafica750.KeyDic, _drAnagragrafica750.Sys_NumArc);
        }

        /// <summary>
        /// Same as _PrepareCondition for child tables, whose return key column is ChiavePadreDic.
        /// </summary>
        private void _PrepareConditionSon(string strTableName, out Conditions objConditions, out string strQuery4Ds)
        {
            objConditions = new Conditions();

            objConditions.AddNewCondition("", strTableName, "ChiavePadreDic", " = ", _drAnagragrafica750.KeyDic);
            objConditions.AddNewCondition("AND", strTableName, "Sys_NumArc", " = ", _drAnagragrafica750.Sys_NumArc);
            strQuery4Ds = $"ChiavePadreDic='{_drAnagragrafica750.KeyDic}' AND Sys_NumArc='{_drAnagragrafica750.Sys_NumArc}'";
        }
        //MI ASSICURO DELLA CANCELLAZIONE DI EVENTUALI FIGLI PER GARANTIRE LA CORRETTEZZA DELLA PRIMA INSERIMENTO
        //04 - 290
        private void _AzzeraFigliQua(int intTab, int intTipoEnte = 0)
        {
            // Deletes, directly in the database, the child rows of one section for the current
            // return. For 816 these are the 290 rows under parent code "040" with Provenienza 2;
            // rows from any other source stay.
            string strTab = "";
            string strCodEnt = "";
            string strProv = "";

            // Case 816 sets the child table and bridator fixed parent and custom keys, "040" and "290".
            switch (intTab)
            {
                case 816://azzeria figli 04/290 del qudro 816
                    strTab = new ds750_290()._750_290.TableName;
                    strCodEnt = "040";
                    strProv = "290";
                    break;
            }
            SQLHelper objSQLHelper = new SQLHelper(0, strTab);
            objSQLHelper.Delete = true;
            objSQLHelper.AddConfCampoPrincValore("", "ChiavePadreDic", SQLHelper.TipoConfronto.DI_UGUALE, _drAnagragrafica750.KeyDic);
            objSQLHelper.AddConfCampoPrincValore("AND ", "ChiavePadreCustom", SQLHelper.TipoConfronto.DI_UGUALE, strCodEnt);
            objSQLHelper.AddConfCampoPrincValore("AND ", "ChiaveCustom", SQLHelper.TipoConfronto.DI_UGUALE, strProv);
            objSQLHelper.AddConfCampoPrincValore("AND ", "Sys_NumArc", SQLHelper.TipoConfronto.DI_UGUALE, _drAnagragrafica750.Sys_NumArc);
            switch (intTab)
            {
                case 816:
                    objSQLHelper.AddConfCampoPrincValore("AND ", "Provenienza", SQLHelper.TipoConfronto.DI_UGUALE, 2);
                    break;
            }
            ComandiDB objComandiDB = new ComandiDB();
            // The delete runs immediately on the database that holds the anagrafica, not through
            // the datasets, so later dataset changes cannot bring the rows back.
            objComandiDB.EseguiCommand(dsAnagrafica750._750_001.NomeDatabase, objSQLHelper.CreateSQL());
        }

        /// <summary>
        /// Loads an assembly from a path and creates an instance of the class named by the
        /// assembly's simple name plus strClassName, passing args to its constructor. Any failure
        /// shows a message and returns null.
        /// </summary>
        private object _IstanceOf(string strPathAndNameDll, string strClassName, object[] args)
        {
            Assembly objAssembly = null;
            Type objTypeClass = null;
            object objClass = null;
            string strNameSpace = "";
            try
            {
                objAssembly = Assembly.LoadFrom(strPathAndNameDll);
                // The simple name is the part of the full assembly name before the first comma, so
                // a full name starting with "MyLib," gives "MyLib".
                strNameSpace = objAssembly.FullName.Split(new Char[] { ',' })[0];
                objTypeClass = objAssembly.GetType(strNameSpace + "." + strClassName);
                objClass = Activator.CreateInstance(objTypeClass, args);
            }
            catch (Exception exError)
            {
                MessageBox.Show("Caricamento: " + strPathAndNameDll + " Fallito: " + exError.Message);
            }
            finally
            {
                objAssembly = null;
                objTypeClass = null;
            }
            return objClass;
        }

        /// <summary>
        /// Starts the Doap_TraImpMini library on a pool thread and returns the task, which Tra750
        /// waits for at the end. If the class cannot be loaded, the task ends after the load error
        /// message.
        /// </summary>
        private Task _RunTraImpMini_Async(string strPathDll, string[] aCommandLine)
        {
            Task taskImpMini = null;
            taskImpMini = Task.Run(() =>
            {
                //Verifica se esiste il progetto
                dynamic oCall = _IstanceOf(strPathDll, "DoapTraImpMini", new object[] { _objDbConfig });
                if (!(oCall != null))
                    return;
                //In questo modo faccio una chiamata asincrona e senza la form di MessageImportLog
                string[] arrArgs = { "", aCommandLine[1], aCommandLine[2], aCommandLine[3], aCommandLine[4], "1", aCommandLine[7] };
                // The argument list reuses the drives, input folder and archive number of this
                // run, fixes position 5 to "1" and passes the print argument in position 6; the
                // module handle of this class goes along with it.
                oCall.TraImpMini(arrArgs, Marshal.GetHINSTANCE(typeof(DoapTra750).Module));
            });
            return taskImpMini;
        }

    }
}

// ---- DoapTra750.16.cs ----
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Linq;
    using Bridator.Framework.Base.Acda_Accesso;
    using Bridator.Framework.Base.Serv_DefBase;
    using Bridator.Framework.Base.Serv_Utility;
    public partial class DoapTra750
    {
        /// <summary>
        /// Outcome of the return search: Inserimento when no existing return matched, Variazione
        /// when one was loaded as current.
        /// </summary>
        private enum Modalita
        {
            Inserimento,    // = 0;
            Variazione      // = 1;
        }

        /// <summary>
        /// Source of the run, set from the launch arguments. Only CTB_Terzi lets _TrasAnagrafica
        /// update existing returns, and the two values differ in how an exception during the
        /// transfer is handled.
        /// </summary>
        private enum Provenienza
        {
            CTB_Quatelor, // = 0;
            CTB_Terzi     // = 1;
        }
    }

    /// <summary>
    /// Cache of section datasets for one run. Each dataset type is fetched once, and later returns
    /// are merged into the same instance, so all writers share rows and Tra750 can write every
    /// dataset in one pass.
    /// </summary>
    public class DSContainer
    {
        //dichiarazione corrente in elaborazione
        public string DichCorr = "";

        //costruzione contenitore delle dichiarazioni accedute
        public Dictionary<string, DataSetBase> colContainer = new Dictionary<string, DataSetBase>();

        //dichiarazioni accedute in sola lettura
        public List<string> lstLockedDich = new List<string>();

        /// <summary>
        /// Returns the cached dataset for ds's type, fetching the current return's rows when
        /// needed, and sets aDrOut to those rows. The dataset passed in only serves as a template,
        /// so callers must use the instance returned.
        /// </summary>
        public Bridator.Framework.Base.Serv_DefBase.DataSetBase Load(Bridator.Framework.Base.Serv_DefBase.DataSetBase ds, string strTableName, Bridator.Framework.Base.Serv_DefBase.Conditions objConditions, string strQuery4Ds, out DataRow[] aDrOut, bool bolFirst = false)
        {

            Bridator.Framework.Base.Serv_DefBase.DataSetBase retdsOut = null;
            aDrOut = null;

            // The index key joins the dataset name and the current return, so "ds750_072" and
            // "0016" give "ds750_0720016". DichCorr must name the return before loading.
            string DichCorr = ds.DataSetName + this.DichCorr;

            // Already fetched for this return: only its rows are selected in memory, which
            // includes rows added earlier in this run.
            if (lstRecIdx.Contains(DichCorr))
            {
                retdsOut = this.colContainer[ds.DataSetName];
                aDrOut = retdsOut.Tables[strTableName].Select(strQuery4Ds);

            }
            else
            {

                //verifica dichiarazione corrente
                if (this.colContainer.ContainsKey(ds.DataSetName))
                {
                    //estrazione da contenitore
                    retdsOut = this.colContainer[ds.DataSetName];

                    // verifica presenza questo record supplementare nella dichiarazione attuale
                    Bridator.Framework.Base.Serv_DefBase.DataSetBase dsAux =
                        Bridator.Framework.Base.Acda_Accesso.AcdaGenerico.FindBy(ds, strTableName, objConditions);

                    //eseguo marge solo se record esiste
                    if (dsAux.Tables[strTableName].Rows != null && dsAux.Tables[strTableName].Rows.Count > 0)
                    {
                        retdsOut = GestioneDataSet.EseguiMerge(retdsOut, dsAux);

                        aDrOut = retdsOut.Tables[strTableName].Select(strQuery4Ds);

                    }
                    
                }
                else
                {
                    // verifica presenza nelle dichiarazioni esterne
                    retdsOut = AcdaGenerico.FindBy(ds, strTableName, objConditions);
                    // First fetch of this type. With bolFirst, a new dictionary is built with this
                    // entry ahead of the existing ones; otherwise the entry is appended. Parent
                    // sections use true and child sections false.
                    if (bolFirst)
                    {
                        this.colContainer = new Dictionary<string, DataSetBase>() { { ds.DataSetName, retdsOut } }.Concat(colContainer)
                      .ToDictionary(k => k.Key, v => v.Value);
                    }
                    else
                        this.colContainer.Add(ds.DataSetName, retdsOut);
                    // The fetched table holds only this return's rows, so no filter is needed.
                    aDrOut = retdsOut.Tables[strTableName].Select(); 
                }

                // Recording the key after either branch makes later loads for the same return read
                // from memory.
                lstRecIdx.Add(DichCorr);
            }

            return retdsOut;

        }

        /// <summary>
        /// Keys, dataset name plus return, of every return already fetched.
        /// </summary>
        public List<string> lstRecIdx = new List<string>();


    }

    /// <summary>
    /// Plain holder of fields for a return's key, period, previous period and check results, with
    /// no behaviour of its own.
    /// </summary>
    class clsExtDicInfo
    {
        internal string KeyNumDic = "";
        internal bool PronSta = false;
        internal bool CheckPassed = false;
        internal string IniPer = "";
        internal string FinPer = "";
        internal string IniPerPrec = "";
        internal string FinPerPrec = "";
        internal string SoloUnico = "";
    }

    }
