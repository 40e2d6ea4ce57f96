/*
 * Holds one link between a facility (IdStruttura) and an outside integration, plus the keys and
 * ids that each integration kind needs. Setting Tipo to one of the codes SD, TV, PO, RO or RV
 * turns on exactly one of the five Enabled flags and the rest off, so bindings can show only the
 * matching fields. For PO the setter raises OnCaricaTerminiAggiuntivi instead of clearing
 * TerminiAggiuntivi, leaving a subscriber to fill the list; the other codes set it to null.
 */
using System.Collections.Generic;
using Libreria;

#nullable disable
namespace StruttureRicettive.Model
{
    public class StrutturericettiveInterfacciamenti : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get => id;
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        private int idstruttura;

        public int IdStruttura
        {
            get => idstruttura;
            set { idstruttura = value; OnPropertyChanged(nameof(IdStruttura)); }
        }


        public delegate void CaricaTerminiAggiuntivi();
        /// <summary>
        /// Starts with an empty delegate so the Invoke in the Tipo setter never meets null, even
        /// with no subscriber; handlers run synchronously inside the setter, before the
        /// notification for Tipo.
        /// </summary>
        public event CaricaTerminiAggiuntivi OnCaricaTerminiAggiuntivi = delegate { };

        private string tipo;

        public string Tipo
        {
            get => tipo;
            set
            {
                // The field is written first so handlers and bindings reacting to the flag changes
                // below already see the new code through Tipo and Descrizione.
                tipo = value;
                // Codes are compared case-sensitively; "sd", null or any other value matches no
                // case, so every flag and TerminiAggiuntivi keep whatever they held before.
                switch (tipo)
                {
                    case "SD":
                        ScansDocEnabled = true;
                        PSD2Enabled = false;
                        PayTvEnabled = false;
                        ROEnabled = false;
                        RVEnabled = false;
                        // Clearing the list raises its own change notification, so a bound list
                        // empties along with the flag switch.
                        TerminiAggiuntivi = null;
                        break;
                    case "TV":
                        ScansDocEnabled = false;
                        PSD2Enabled = false;
                        PayTvEnabled = true;
                        ROEnabled = false;
                        RVEnabled = false;
                        TerminiAggiuntivi = null;
                        break;
                    case "PO":
                        ScansDocEnabled = false;
                        PSD2Enabled = true;
                        PayTvEnabled = false;
                        ROEnabled = false;
                        RVEnabled = false;

                        // Unlike the other cases the list is not reset, so whatever the handlers
                        // assign stays. With no subscriber the list keeps its previous value:
                        // switching from SD to PO leaves it null.
                        OnCaricaTerminiAggiuntivi.Invoke();
                        break;
                    case "RO":
                        ScansDocEnabled = false;
                        PSD2Enabled = false;
                        PayTvEnabled = false;
                        ROEnabled = true;
                        RVEnabled = false;
                        TerminiAggiuntivi = null;
                        break;
                    case "RV":
                        ScansDocEnabled = false;
                        PSD2Enabled = false;
                        PayTvEnabled = false;
                        ROEnabled = false;
                        RVEnabled = true;
                        TerminiAggiuntivi = null;
                        break;
                }
                // Raised after the flags and any handler have run, so a listener on Tipo already
                // sees them updated.
                OnPropertyChanged(nameof(Tipo));
            }
        }

        /// <summary>
        /// The Tipo setter sets this to null for SD, TV, RO and RV; for PO its contents depend on
        /// the OnCaricaTerminiAggiuntivi handlers.
        /// </summary>
        private List<string> terminiaggiuntivi;

        public List<string> TerminiAggiuntivi
        {
            get => terminiaggiuntivi;
            set { terminiaggiuntivi = value; OnPropertyChanged(nameof(TerminiAggiuntivi)); }
        }


        /// <summary>
        /// Switching Tipo clears none of the key, id and credential fields, so values entered for
        /// one integration kind stay in the object after the kind changes.
        /// </summary>
        private string privatekeypassportscan;
        public string PrivateKeyPassportScan
        {
            get => privatekeypassportscan;
            set { privatekeypassportscan = value; OnPropertyChanged(nameof(PrivateKeyPassportScan)); }
        }

        private string publickeypassportscan;
        public string PublicKeyPassportScan
        {
            get => publickeypassportscan;
            set { publickeypassportscan = value; OnPropertyChanged(nameof(PublicKeyPassportScan)); }
        }
        /// <summary>
        /// Separate from Tipo; changing one never updates the other.
        /// </summary>
        private int? potipo;
        public int? POTipo
        {
            get => potipo;
            set { potipo = value; OnPropertyChanged(nameof(POTipo)); }
        }
        private string poid;
        public string POId
        {
            get => poid;
            set { poid = value; OnPropertyChanged(nameof(POId)); }
        }
        private string poalias;
        public string POAlias
        {
            get => poalias;
            set { poalias = value; OnPropertyChanged(nameof(POAlias)); }
        }
        private string pochiavesegreta;
        public string POChiaveSegreta
        {
            get => pochiavesegreta;
            set { pochiavesegreta = value; OnPropertyChanged(nameof(POChiaveSegreta)); }
        }

        private string pocredentials;
        public string POCredentials
        {
            get => pocredentials;
            set { pocredentials = value; OnPropertyChanged(nameof(POCredentials)); }
        }
        private string idurw;
        public string IdURW
        {
            get => idurw;
            set { idurw = value; OnPropertyChanged(nameof(IdURW)); }
        }

        private int? owneridfacilecheckin;
        public int? owneridFacileCheckin
        {
            get => owneridfacilecheckin;
            set { owneridfacilecheckin = value; OnPropertyChanged(nameof(owneridFacileCheckin)); }
        }

        private string pwdfacilecheckin;
        public string pwdFacileCheckin
        {
            get => pwdfacilecheckin;
            set { pwdfacilecheckin = value; OnPropertyChanged(nameof(pwdFacileCheckin)); }
        }


        /// <summary>
        /// Derived from the backing field and never notified on bridator own; bindings refresh it only
        /// if they also react to Tipo. RV and unknown codes give an empty string.
        /// </summary>
        public string Descrizione
        {
            get
            {
                string Result = string.Empty;

                // Reads the backing field rather than Tipo and uses the same case-sensitive codes
                // as the Tipo setter.
                switch (tipo)
                {
                    case "SD":
                        Result = "Scansione Documenti";
                        break;
                    case "TV":
                        Result = "Collegamento PayTV/Building Automation";
                        break;
                    case "PO":
                        Result = "Collegamento PSD2";
                        break;
                    case "RO":
                        Result = "Riconoscimento Ospiti";
                        break;
                    default:
                        break;
                }

                return Result;
            }
        }
        /// <summary>
        /// The public setter lets callers change a flag directly; the Tipo setter overwrites all
        /// five on its next recognized code.
        /// </summary>
        private bool psd2enabled;
        public bool PSD2Enabled
        {
            get => psd2enabled;
            set { psd2enabled = value; OnPropertyChanged(nameof(PSD2Enabled)); }
        }

        private bool paytvenabled;
        public bool PayTvEnabled
        {
            get => paytvenabled;
            set { paytvenabled = value; OnPropertyChanged(nameof(PayTvEnabled)); }
        }

        private bool scansdocenabled;
        public bool ScansDocEnabled
        {
            get => scansdocenabled;
            set { scansdocenabled = value; OnPropertyChanged(nameof(ScansDocEnabled)); }
        }

        private string authtokenhoau;
        public string authTokenHoau
        {
            get => authtokenhoau;
            set { authtokenhoau = value; OnPropertyChanged(nameof(authTokenHoau)); }
        }

        private string useridhoau;
        public string userIdHoau
        {
            get => useridhoau;
            set { useridhoau = value; OnPropertyChanged(nameof(userIdHoau)); }
        }

        /// <summary>
        /// Three-state flag: null is kept apart from false, and Tipo does not touch it.
        /// </summary>
        private bool? swtiger;
        public bool? swTiger
        {
            get => swtiger;
            set { swtiger = value; OnPropertyChanged(nameof(swTiger)); }
        }

        private bool roenabled;
        public bool ROEnabled
        {
            get => roenabled;
            set { roenabled = value; OnPropertyChanged(nameof(ROEnabled)); }
        }

        private bool rvenabled;
        public bool RVEnabled
        {
            get => rvenabled;
            set { rvenabled = value; OnPropertyChanged(nameof(RVEnabled)); }
        }

        private string roindirizzoip;
        public string ROIndirizzoIP
        {
            get => roindirizzoip;
            set { roindirizzoip = value; OnPropertyChanged(nameof(ROIndirizzoIP)); }
        }

        /// <summary>
        /// Stored as given with no range check; null and zero stay distinct.
        /// </summary>
        private int? roporta;
        public int? ROPorta
        {
            get => roporta;
            set { roporta = value; OnPropertyChanged(nameof(ROPorta)); }
        }

        /// <summary>
        /// Plain storage; setting Tipo to RV neither fills nor checks these two values, and the
        /// description is not derived from the id.
        /// </summary>
        private string rvidhotel;
        public string RVIdHotel
        {
            get => rvidhotel;
            set { rvidhotel = value; OnPropertyChanged(nameof(RVIdHotel)); }
        }

        private string rvdescrizionehotel;
        public string RVDescrizioneHotel
        {
            get => rvdescrizionehotel;
            set { rvdescrizionehotel = value; OnPropertyChanged(nameof(RVDescrizioneHotel)); }
        }
    }
}
