/*
 * Holds the working state for one archive of the 760 data set and picks the current records from
 * the anagraphic data set. The full constructor stores the caller's data set, archive number,
 * configuration objects, window handle and permission flags. It then calls _SetCurrRecordsAna to
 * pick the current 001, 088 and 100 rows, which the rest of the partial class can read through the
 * private row fields. It also obtains a program object from SHRGestioneUtenti.
 */
namespace RALNELIA.p760.Base.Doap_Tra760
{
    #region using
    using System;
    using System.IO;
    using System.Windows.Forms;
    using System.Collections.Generic;
    using System.Data;
    #region From Framework
    using Bridator.Framework.Base.Serv_DefBase;
    using Bridator.Framework.Base.Acda_Accesso;
    using Bridator.Framework.Base.Pres_Utenti;
    #endregion
    #region From RALNELIA.760
    using RALNELIA.p760.Base.Serv_PerSysTracont;
    using Bridator.p760.Base.Serv_Persistenza;
    using RALNELIA.Framework.CS.Base.Serv_Utility;
    #endregion
    #endregion
    public partial class DoapTra760
    {
        #region Variables & Costanti
        private RALNELIA.Framework.CS.Base.Serv_Utility.TrasferimentiEventHandler _objTrasferimentiEventHandler = null;

        private bool _bolAccessoJaltevia = false;
        private string _strNumArc760 = "";
        private dynamic _objProgram = null;
        private DbConfig _objDbConfig = null;
        private DataSetBase _objDsTabTrak = null;
        private dsTmpTraSC _dsTmpTraSC = null;
        private string _strAzienda = "";
        private DataSetBase _dsElencoDich = null;
        private string _strCurrDich760 = "";
        public dsAnagrafica760 dsAnagrafica760 = null;
        private Bridator.p760.Base.Serv_Persistenza.Form070DataSet._760_070Row form070Row = null;
        private DoapTra760.Provenienza _eProvenienza;

        private System.IO.StreamWriter _swFileLogJaltevia = null;

        private dsAnagrafica760._760_001Row _drAnagragrafica760 = null;
        private dsAnagrafica760._760_088Row _drQuadriCompilati760 = null;
        private dsAnagrafica760._760_100Row compiled100Record = null;
        private System.Data.DataSet _dsCodCampiPrincipale = null;
        private short _shrFormCount = 0;
        private bool _bolUtenteAutorizzato = false;

        public Boolean Eseguito = false;
        public Int16 Tentativo = 0;

        private DataSetBase _dsResult_ExtCercaCTB = null;
        private DataSetBase _dsResult_ControlloAziendaCTB = null;
        private DataSetBase _dsResult_CercaEsercizioCTB = null;
        private RALNELIA.Framework.CS.Base.Serv_Utility.Configuration _objConf = null;
        private dynamic _clsNet = null;
        private int _FormHwnd = 0;
        private string _strCurrCodFis = "";
        private bool _bolFlagConversione = false;
        private bool _bolFlagConvDaFileTelem = false;
        private bool _bolFlagDaFileTelem = false;
        private bool _bolWriteQua = false;
        private bool _bolWriteQuaIrap = false;
        private int _intFlagQuadroChiuso = 0;
        /// <summary>
        /// Both lists are created when the field is initialised, so they are empty rather than null
        /// under either constructor.
        /// </summary>
        private List<String> _lstDichDelete = new List<String>();
        private List<String> _lstIrapBlock = new List<String>();
        #endregion Variables & Costanti


        #region LocalVariables & Costanti
        private string _strDrvPrg760 = "";
        private string _strDrvArc760 = "";
        private string _strDCon = "";
        private string _strPCon = "";
        private string _strIniEs = "";
        private string _strFinEs = "";
        private string _strSimulazione = "";
        private short _shrTipoDichiarazione = 0;
        private short _shrmTipoDich = 0;
        private short _shrmTipoDich_Irap = 0;

        private System.IO.StreamWriter _swFileLog = null;
        #endregion LocalVariables & Costanti

        /// <summary>
        /// Each instance gets its own container at field initialisation, even when built with the
        /// parameterless constructor.
        /// </summary>
        private DSContainer _objDsContanier = new DSContainer();
        private Bridator.Framework.Base.Serv_DefBase.DataSetBase _dsT130Regioni = null;
        private Bridator.Framework.Base.Serv_DefBase.DataSetBase _dsT181Province = null;

        #region Constructor

        /// <summary>
        /// Leaves every field at its initialiser value: dsAnagrafica760 and the current-row fields
        /// stay null, and _objProgram is never fetched.
        /// </summary>
        public DoapTra760()
        {

        }

        /// <summary>
        /// Inizializza le varabili
        /// </summary>
        /// <param name="objdsAnagrafica760">oggetto dataset con i dati</param>
        /// <param name="strNumArc">NumeroArchivio da trattare</param>
        /// <param name="dsCodCampiPrincipale">dataset contenente i CodiciCampiPrincipale temporanei da escludere</param>
        public DoapTra760(dsAnagrafica760 objdsAnagrafica760, string strNumArc, System.Data.DataSet dsCodCampiPrincipale, bool bolUtenteAutorizzato, bool bolAccessoJaltevia, Int16 shrFormCount,
                           DbConfig objDbConfig, RALNELIA.Framework.CS.Base.Serv_Utility.Configuration objConf, object clsNET, int FormHwnd)

        {
            // The values are stored in this order so the public field is set before
            // _SetCurrRecordsAna reads it; objdsAnagrafica760 must be non-null, because that call
            // reads its tables.
            _strNumArc760 = strNumArc;
            this.dsAnagrafica760 = objdsAnagrafica760;
            // Called without key and archive, so it always takes the first-row path here, even
            // though strNumArc is known.
            _SetCurrRecordsAna(dsAnagrafica760);
            _dsCodCampiPrincipale = dsCodCampiPrincipale;
            _bolUtenteAutorizzato = bolUtenteAutorizzato;
            _bolAccessoJaltevia = bolAccessoJaltevia;
            _shrFormCount = shrFormCount;
            _objDbConfig = objDbConfig;
            _objConf = objConf;
            // Stored as dynamic, so member calls on it are bound only at run time and a missing
            // member shows up as a run-time error, not a compile error.
            _clsNet = clsNET;
            _FormHwnd = FormHwnd;
            // Only the done flag is reset here. Tentativo keeps bridator field default.
            Eseguito = false;
            // Fetched once per construction; like _clsNet it is dynamic, so its members are
            // resolved at run time.
            _objProgram =
                SHRGestioneUtenti.GetProg(
                SHRGestioneUtenti.Procedure.btnConvBase_Enabled, SHRGestioneUtenti.ProcedureAnno.correnteP3, "");
        }
        #endregion

        //------------------------------------------------------------------
        // PRIVATE
        //------------------------------------------------------------------

        /// <summary>
        /// Inizializza le variabili locali se viene passato il codice dichiarazione
        /// e il numero di archivio, altrimenti usa i primi record presenti nel dataset
        /// </summary>
        /// <param name="objDsAnagrafica760">DataSet anagrafica</param>
        /// <param name="strKeyDic">codice dichiarazione</param>
        /// <param name="strNumArc">numero Archiio</param>
        private void _SetCurrRecordsAna(dsAnagrafica760 objDsAnagrafica760, string strKeyDic = "", string strNumArc = "")
        {
            // Both arguments must be non-empty to search by key; for example strKeyDic "A" with
            // strNumArc "" falls through to the first-row branch.
            if (strKeyDic != "" && strNumArc != "")
            {
                this._drAnagragrafica760 = objDsAnagrafica760._760_001.FindByKey(strKeyDic, strNumArc);
                // The 088 and 100 lookups use the same declaration code and archive as the 001
                // lookup, with the table's own code as the middle key part.
                _drQuadriCompilati760 = objDsAnagrafica760._760_088.FindByKey(strKeyDic, "088", strNumArc);
                compiled100Record = objDsAnagrafica760._760_100.FindByKey(strKeyDic, "100", strNumArc);
            }
            else if (objDsAnagrafica760._760_001.Rows.Count > 0)
            {
                // Row 0 is used only when table 001 has rows; if it is empty, none of the three
                // row fields changes.
                this._drAnagragrafica760 = objDsAnagrafica760._760_001[0];
                // The 088 and 100 tables are counted separately, so an empty one keeps its field's
                // previous value (null on the first call) instead of throwing on index 0.
                if (objDsAnagrafica760._760_088.Rows.Count > 0) _drQuadriCompilati760 = objDsAnagrafica760._760_088[0];
                if (objDsAnagrafica760._760_100.Rows.Count > 0) compiled100Record = objDsAnagrafica760._760_100[0];
            }
        }
    }
}
