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
		private object _objProgram;

        /// <summary>
        /// Archive number of the current declaration, set by the constructor.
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
		/// Distingue la provenienza del processo
		/// </summary>
		private enum Provenienza
		{
			/// <summary>
			/// Da archivio
			/// </summary>
			DaArchivio, 
			/// <summary>
			/// Da File telematico
			/// </summary>
			DaFileTelem
		}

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
		/// Public result flag; the constructor sets it to false and this file never sets it to
		/// true.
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
		/// Object passed in through the constructor and stored untyped.
		/// </summary>
		private object _clsNet = null;

		/// <summary>
		/// Indica come valorizzato l'handle della form principale
		/// </summary>
        private int _FormHwnd = 0;

		/// <summary>
		/// Tax code of the current declaration; empty until assigned.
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
		/// Start of the financial year, kept as a string; empty until assigned.
		/// </summary>
		private string _strIniEs = "";

		/// <summary>
		/// End of the financial year, kept as a string; empty until assigned.
		/// </summary>
		private string _strFinEs = "";

		/// <summary>
		/// Simulation setting kept as a string; empty until assigned.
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
        /// Container created with the instance, so it is never null.
        /// </summary>
        private Serv_PerSysTracont.DSContainer _objDsContanier = new Serv_PerSysTracont.DSContainer();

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
            // Both keys must be non-empty to look up a specific declaration; if either is missing,
            // the first rows of the tables are used instead.
            if ((strKeyDic != "") && (strNumArc != ""))
            {
                // FindByKey gives null when no row matches, which leaves the registry record null
                // and makes ControlliPreventivi return false.
                this._drAnagragrafica750 = objDsAnagrafica750._750_001.FindByKey(strKeyDic, strNumArc);
                // The completed-sections record is looked up with the fixed section code "088"
                // between the declaration key and the archive number.
                this._drQuadriCompilati750 = objDsAnagrafica750._750_088.FindByKey(strKeyDic, "088", strNumArc);
            }
            else
            {
                // On an empty registry table both current records keep their previous values,
                // which stay null on a new instance.
                if (objDsAnagrafica750._750_001.Rows.Count > 0)
                {
                    this._drAnagragrafica750 = objDsAnagrafica750._750_001[0];
                    // The completed-sections row is read only when a registry row exists, so a
                    // completed-sections record never stands without a registry record.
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
			// Kept as the archive number; the current records below are not located with it.
			_strNumArc750 = strNumArc;
			this.dsAnagrafica750 = objdsAnagrafica750;

            // Called with no keys, so the current declaration is always the first row of each
            // table in the supplied dataset.
            this._SetCurrRecordsAna(this.dsAnagrafica750);

			_dsCodCampiPrincipale = dsCodCampiPrincipale;
			_bolUtenteAutorizzato = bolUtenteAutorizzato;
			_shrFormCount = shrFormCount;

			_objDbConfig = objDbConfig;
			_objConf = objConf;
			_clsNet = clsNET;
			_FormHwnd = FormHwnd;

			// Reset so a new instance always starts as not yet executed.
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
            // Stays false unless every check passes and the user is authorised; each failed check
            // returns false at once without touching it.
            bool bolOutput = false;

            #region Check Esistenza e pronta_trasferimento Quadro
            // Check esistenza Quadro 88
            if (this._drQuadriCompilati750 == null || this._drAnagragrafica750 == null)
                return false;

            // 29/01/07: Se la dichiarazione è cessata automaticamente X esci start.
            if (this._drAnagragrafica750.ImmSeqEse == "X")
                return false;

            #endregion

            // _strAzienda is taken from the company lookup; an empty or blank result means the
            // declaration belongs to no company and cannot move on.
            this._strAzienda = this._ExtCercaDichCTB();
            // Trim is called on the returned value itself, so a null return would throw here
            // rather than fail the check.
            if (String.IsNullOrEmpty(this._strAzienda.Trim()))
                return false;

            // 18/04/05: Aggiunto utente autorizzato
            if (this._bolUtenteAutorizzato)
            {
                // Procede solo se Pronta_trasferimento non è già impostata
                if (this._drQuadriCompilati750.PronSta != "X")
                    bolOutput = true;
            }
            // False when the user is not authorised, or when the completed-sections record already
            // has PronSta set to "X", so a declaration is never marked twice.
            return bolOutput;
        }

        #endregion
    }
}
