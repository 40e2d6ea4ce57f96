/*
 * Holds the bindable state of a cumulative print screen: the chosen practice, client and saved
 * selection, a text, ten boolean flags and two nullable restore values. Every property setter
 * except IdTabella stores the value and raises OnPropertyChanged from the ZENRELORModel base, so
 * bound WPF controls refresh. The setters do not compare old and new values, so assigning the same
 * value still notifies. Studio is a slim practice model filled by GetStudio. Aziende and
 * SelezioniAnagrafiche reuse the GestioneAnagrafica models, and the latter adds the list of member
 * ids.
 */
using System.Collections.ObjectModel;
using System.Windows;

namespace StampaCumulativa.Model
{
    /// <summary>
    /// Only the fields here carry state; all change notification goes through the inherited
    /// OnPropertyChanged.
    /// </summary>
    public class StampaCumulativa : Libreria.ZENRELORModel
    {

        /// <summary>
        /// The practice that owns the clients; bridator Id is the code CaricaAziende filters on.
        /// </summary>
        private Studio studio;
        /// <summary>
        /// Holds one client model; CaricaAzienda builds such objects with IdStudio filled, while
        /// CaricaAziende leaves it unset.
        /// </summary>
        private Aziende azienda;
        /// <summary>
        /// The saved client group, with the client ids already gathered into bridator detail list.
        /// </summary>
        private SelezioniAnagrafiche selezionaanagrafica;
        /// <summary>
        /// Free text with no validation; it stays null until it is assigned.
        /// </summary>
        private string testo;
        /// <summary>
        /// Each sw flag starts false and changes only when assigned, raising a notification under
        /// its own property name.
        /// </summary>
        private bool swriepilogotfr;
        private bool swirap;
        private bool swcomunicazioniinail;
        private bool swprospetticontabili;
        private bool swdeleghe;
        private bool swlistanetti;
        private bool swstudisettore;
        private bool swmaxideduzione;
        private bool swmensilitutte;
        private bool swannualitutte;
        /// <summary>
        /// Both restore values are nullable, so null stays distinct from zero.
        /// </summary>
        private int? codiceripristino;
        private int? indiceripristino;


        /// <summary>
        /// The setter notifies even when the same practice is assigned again, so any handler on
        /// this property runs again.
        /// </summary>
        public Studio Studio 
        {
            get { return studio; }
            set { studio = value; OnPropertyChanged(nameof(Studio)); }
        }

        public Aziende Azienda
        {
            get { return azienda; }
            set { azienda = value; OnPropertyChanged(nameof(Azienda)); }
        }

        public SelezioniAnagrafiche SelezioniAnagrafica
        {
            get { return selezionaanagrafica; }
            set { selezionaanagrafica = value; OnPropertyChanged(nameof(SelezioniAnagrafica)); }
        }

        public string Testo
        {
            get { return testo; }
            set { testo = value; OnPropertyChanged(nameof(Testo)); }
        }

        public bool swRiepilogoTFR
        {
            get { return swriepilogotfr; }
            set { swriepilogotfr = value; OnPropertyChanged(nameof(swRiepilogoTFR)); }
        }

        public bool swIrap
        {
            get { return swirap; }
            set { swirap = value; OnPropertyChanged(nameof(swIrap)); }
        }

        public bool swComunicazioniINAIL
        {
            get { return swcomunicazioniinail; }
            set { swcomunicazioniinail = value; OnPropertyChanged(nameof(swComunicazioniINAIL)); }
        }

        public bool swProspettiContabili
        {
            get { return swprospetticontabili; }
            set { swprospetticontabili = value; OnPropertyChanged(nameof(swProspettiContabili)); }
        }

        public bool swDeleghe
        {
            get { return swdeleghe; }
            set { swdeleghe = value; OnPropertyChanged(nameof(swDeleghe)); }
        }

        public bool swListaNetti
        {
            get { return swlistanetti; }
            set { swlistanetti = value; OnPropertyChanged(nameof(swListaNetti)); }
        }

        public bool swStudiSettore
        {
            get { return swstudisettore; }
            set { swstudisettore = value; OnPropertyChanged(nameof(swStudiSettore)); }
        }

        public bool swMaxiDeduzione
        {
            get { return swmaxideduzione; }
            set { swmaxideduzione = value; OnPropertyChanged(nameof(swMaxiDeduzione)); }
        }

        public bool swMensiliTutte
        {
            get { return swmensilitutte; }
            set { swmensilitutte = value; OnPropertyChanged(nameof(swMensiliTutte)); }
        }

        public bool swAnnualiTutte
        {
            get { return swannualitutte; }
            set { swannualitutte = value; OnPropertyChanged(nameof(swAnnualiTutte)); }
        }

        public int? CodiceRipristino
        {
            get { return codiceripristino; }
            set { codiceripristino = value; OnPropertyChanged(nameof(CodiceRipristino)); }
        }

        public int? IndiceRipristino
        {
            get { return indiceripristino; }
            set { indiceripristino = value; OnPropertyChanged(nameof(IndiceRipristino)); }
        }

        /// <summary>
        /// This auto-property raises no change notification, unlike the others, so bound controls
        /// will not see a value set after binding.
        /// </summary>
        public int? IdTabella { get; set; }

    }


    /// <summary>
    /// A practice row, with name and tax code taken from bridator linked registry record.
    /// </summary>
    public class Studio : Libreria.ZENRELORModel
    {

        /// <summary>
        /// The four backing fields start at 0 or null until GetStudio fills them.
        /// </summary>
        private int id;
        private int idanagrafica;
        private string codicefiscale;
        private string ragionprinevane;

        /// <summary>
        /// GetStudio never sets Id directly; only the GestioneDB.CopiaProprieta copy can fill it.
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        /// <summary>
        /// GetStudio also never sets IdAnagrafica directly, so it depends on the same generic copy
        /// as Id.
        /// </summary>
        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set { idanagrafica = value; OnPropertyChanged(nameof(IdAnagrafica)); }
        }

        public string CodiceFiscale
        {
            get { return codicefiscale; }
            set { codicefiscale = value; OnPropertyChanged(nameof(CodiceFiscale)); }
        }

        /// <summary>
        /// GetStudio sets this explicitly from the linked anagrafica, after the generic copy.
        /// </summary>
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set { ragionprinevane = value; OnPropertyChanged(nameof(RagionprineVane)); }
        }

    }


    /// <summary>
    /// Adds no members; Id, Codice, IdAnagrafica, IdStudio and the other values all come from the
    /// base model.
    /// </summary>
    public class Aziende : GestioneAnagrafica.Model.Aziende
    {
    }


    /// <summary>
    /// A saved group header plus the registry ids of bridator members; the list is built by
    /// CaricaSelezioniAnagrafiche.
    /// </summary>
    public class SelezioniAnagrafiche : GestioneAnagrafica.Model.SelezioniAnagrafiche
    {

        /// <summary>
        /// Stays null until CaricaSelezioniAnagrafiche assigns a list, which it does only for
        /// header rows; detail rows keep null.
        /// </summary>
        private ObservableCollection<int> selezionianagrafichedettaglio;

        /// <summary>
        /// Replacing the list raises this property's notification, but adding ids raises only the
        /// list's own collection-changed event.
        /// </summary>
        public ObservableCollection<int> SelezioniAnagraficheDettaglio
        {
            get { return selezionianagrafichedettaglio; }
            set { selezionianagrafichedettaglio = value; OnPropertyChanged(nameof(SelezioniAnagraficheDettaglio)); }
        }

    }


}
