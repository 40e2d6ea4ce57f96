/*
 * Holds a set of current selections, totals and screen flags as observable properties that several
 * parts of the program can share through one instance. Every property pairs a private backing
 * field with a setter that stores the value and then calls OnPropertyChanged from the base class
 * with the property name, so anything listening on the same instance sees each change. No property
 * validates, derives or clears another. Callers set them in whatever order their flow needs, and a
 * value stays until someone overwrites it.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Windows;

namespace GestionePuntiAddebito.Model
{
    /// <summary>
    /// ZENRELORModel supplies OnPropertyChanged. The setters here make no equality check, so
    /// assigning the same value again still raises a notification. The name passed is a string
    /// literal, and it must be kept equal to the property name when either is renamed.
    /// </summary>
    public class ParametriGestione : ZENRELORModel
    {
        /// <summary>
        /// Defaults to DateTime.MinValue until a caller assigns it; nothing in this class fills in
        /// the current date.
        /// </summary>
        private DateTime datalavoro;
        public DateTime DataLavoro { get { return datalavoro; } set { datalavoro = value; OnPropertyChanged("DataLavoro"); } }

        /// <summary>
        /// Reference-typed setters keep the given object itself, not a copy, so edits made through
        /// that instance are seen by every holder of it. Null is accepted and notified like any
        /// other value.
        /// </summary>
        private Strutturericettive strutturaricettivacorrente;
        public Strutturericettive StrutturaRicettivaCorrente { get { return strutturaricettivacorrente; } set { strutturaricettivacorrente = value; OnPropertyChanged("StrutturaRicettivaCorrente"); } }

        private Risorse risorsacorrente;
        public Risorse RisorsaCorrente { get { return risorsacorrente; } set { risorsacorrente = value; OnPropertyChanged("RisorsaCorrente"); } }

        private Puntiaddebito puntoaddebitocorrente;
        public Puntiaddebito PuntoAddebitoCorrente { get { return puntoaddebitocorrente; } set { puntoaddebitocorrente = value; OnPropertyChanged("PuntoAddebitoCorrente"); } }

        private dgristo dgristocorrente;
        public dgristo DGRistoCorrente { get { return dgristocorrente; } set { dgristocorrente = value; OnPropertyChanged("DGRistoCorrente"); } }

        private string cameracorrente;
        public string CameraCorrente { get { return cameracorrente; } set { cameracorrente = value; OnPropertyChanged("CameraCorrente"); } }

        /// <summary>
        /// Replacing the whole collection raises ListaOspitiCamera. Adding or removing items on the
        /// same ObservableCollection raises only the collection's own change events, not this
        /// property's notification.
        /// </summary>
        private ObservableCollection<Ospiti> listaospiticamera;
        public ObservableCollection<Ospiti> ListaOspitiCamera { get { return listaospiticamera; } set { listaospiticamera = value; OnPropertyChanged("ListaOspitiCamera"); } }

        private Ospiti ospitecamera;
        public Ospiti OspiteCamera { get { return ospitecamera; } set { ospitecamera = value; OnPropertyChanged("OspiteCamera"); } }

        private EntitaAddebito entitacorrente;
        public EntitaAddebito EntitaCorrente { get { return entitacorrente; } set { entitacorrente = value; OnPropertyChanged("EntitaCorrente"); } }

        private Tabelle repartocorrente;
        public Tabelle RepartoCorrente { get { return repartocorrente; } set { repartocorrente = value; OnPropertyChanged("RepartoCorrente"); } }

        /// <summary>
        /// Zero until set. No code in this class computes it, so it holds only what the last caller
        /// assigned.
        /// </summary>
        private decimal totaleordinato;
        public decimal TotaleOrdinato { get { return totaleordinato; } set { totaleordinato = value; OnPropertyChanged("TotaleOrdinato"); } }

        /// <summary>
        /// NumeroBuono and NumeroComanda default to 0 and are never incremented here; any numbering
        /// comes from the code that assigns them.
        /// </summary>
        private int numerobuono;
        public int NumeroBuono { get { return numerobuono; } set { numerobuono = value; OnPropertyChanged("NumeroBuono"); } }

        private int numerocomanda;
        public int NumeroComanda { get { return numerocomanda; } set { numerocomanda = value; OnPropertyChanged("NumeroComanda"); } }

        private GestionePuntiAddebito gestionepuntiaddeitocorrente;
        public GestionePuntiAddebito GestionePuntiAddebitoCorrente { get { return gestionepuntiaddeitocorrente; } set { gestionepuntiaddeitocorrente = value; OnPropertyChanged("GestionePuntiAddebitoCorrente"); } }

        private TipoSceltaRistorante ristorantetiposcelta;
        public TipoSceltaRistorante RistoranteTipoScelta { get { return ristorantetiposcelta; } set { ristorantetiposcelta = value; OnPropertyChanged("RistoranteTipoScelta"); } }

        private bool swristorante;
        public bool swRistorante { get { return swristorante; } set { swristorante = value; OnPropertyChanged("swRistorante"); } }

        private Cassa cassacorrente;
        public Cassa CassaCorrente { get { return cassacorrente; } set { cassacorrente = value; OnPropertyChanged("CassaCorrente"); } }

        private bool isopenpopuptipodocumento;
        /// <summary>
        /// The IsOpenPopup flags drive popup visibility directly; setting one to true opens bridator
        /// popup through binding.
        /// </summary>
        public bool IsOpenPopupTipoDocumento { get { return isopenpopuptipodocumento; } set { isopenpopuptipodocumento = value; OnPropertyChanged("IsOpenPopupTipoDocumento"); } }

        private Tabelle tipodocumentocorrente;
        public Tabelle TipoDocumentoCorrente { get { return tipodocumentocorrente; } set { tipodocumentocorrente = value; OnPropertyChanged("TipoDocumentoCorrente"); } }

        /// <summary>
        /// The IsOpenPopup flags are independent of each other: setting one to true does not reset
        /// the others. A caller that wants only one popup open at a time must set the rest to false
        /// itself.
        /// </summary>
        private bool isopenpopupintestatario;
        public bool IsOpenPopupIntestatario { get { return isopenpopupintestatario; } set { isopenpopupintestatario = value; OnPropertyChanged("IsOpenPopupIntestatario"); } }

        private Anagrafica intestariocorrente;
        public Anagrafica IntestatarioCorrente { get { return intestariocorrente; } set { intestariocorrente = value; OnPropertyChanged("IntestatarioCorrente"); } }

        private bool isopenpopupsospeso;
        public bool IsOpenPopupSospeso { get { return isopenpopupsospeso; } set { isopenpopupsospeso = value; OnPropertyChanged("IsOpenPopupSospeso"); } }

        private bool isopenpopupsospesotipoclientehotel;
        public bool IsOpenPopupSospesoTipoClienteHotel { get { return isopenpopupsospesotipoclientehotel; } set { isopenpopupsospesotipoclientehotel = value; OnPropertyChanged("IsOpenPopupSospesoTipoClienteHotel"); } }

        private Clifor sospesocorrente;
        public Clifor SospesoCorrente { get { return sospesocorrente; } set { sospesocorrente = value; OnPropertyChanged("SospesoCorrente"); } }

        private Tabelle sospesitipoclientehotel;
        public Tabelle SospesiTipoClienteHotel { get { return sospesitipoclientehotel; } set { sospesitipoclientehotel = value; OnPropertyChanged("SospesiTipoClienteHotel"); } }

        private bool swmodificaconto;
        public bool swModificaConto { get { return swmodificaconto; } set { swmodificaconto = value; OnPropertyChanged("swModificaConto"); } }

        private bool swesciconto;
        public bool swEsciConto { get { return swesciconto; } set { swesciconto = value; OnPropertyChanged("swEsciConto"); } }

        /// <summary>
        /// Visibility fields start at Visibility.Visible, the enum's zero value, so anything bound
        /// to swContoIncassa or swContoConferma is shown until a caller sets Hidden or Collapsed.
        /// </summary>
        private Visibility swcontoincassa;
        public Visibility swContoIncassa { get { return swcontoincassa; } set { swcontoincassa = value; OnPropertyChanged("swContoIncassa"); } }

        private Visibility swcontoconferma;
        public Visibility swContoConferma { get { return swcontoconferma; } set { swcontoconferma = value; OnPropertyChanged("swContoConferma"); } }

        /// <summary>
        /// AddebitoCoperto and AddebitoServizio are two separate Addebiti references. Nothing here
        /// builds them from a resource's ImportoCoperto or PercentualeServizio.
        /// </summary>
        private Addebiti addebitocoperto;
        public Addebiti AddebitoCoperto { get { return addebitocoperto; } set { addebitocoperto = value; OnPropertyChanged("AddebitoCoperto"); } }

        private Addebiti addebitoservizio;
        public Addebiti AddebitoServizio { get { return addebitoservizio; } set { addebitoservizio = value; OnPropertyChanged("AddebitoServizio"); } }

        private string descrizionecameraentita;
        public string DescrizioneCameraEntita { get { return descrizionecameraentita; } set { descrizionecameraentita = value; OnPropertyChanged("DescrizioneCameraEntita"); } }

        private Tabelle canalecorrente;
        public Tabelle CanaleCorrente { get { return canalecorrente; } set { canalecorrente = value; OnPropertyChanged("CanaleCorrente"); } }

        private string descrizionecanale;
        public string DescrizioneCanale { get { return descrizionecanale; } set { descrizionecanale = value; OnPropertyChanged("DescrizioneCanale"); } }

        /// <summary>
        /// TotaleDividiConto and TotaleDividiContoPer are stored independently, and this class
        /// performs no division. TotaleDividiContoPer starts at 0, so any code that divides the
        /// total by it must guard against zero first.
        /// </summary>
        private decimal totaledividiconto;
        public decimal TotaleDividiConto { get { return totaledividiconto; } set { totaledividiconto = value; OnPropertyChanged("TotaleDividiConto"); } }

        private int totaledividicontoper;
        public int TotaleDividiContoPer { get { return totaledividicontoper; } set { totaledividicontoper = value; OnPropertyChanged("TotaleDividiContoPer"); } }

        private Tabelle gestionepuntiaddebitoraggruppamento;
        public Tabelle GestionePuntiAddebitoRaggruppamento { get { return gestionepuntiaddebitoraggruppamento; } set { gestionepuntiaddebitoraggruppamento = value; OnPropertyChanged("GestionePuntiAddebitoRaggruppamento"); } }

        /// <summary>
        /// The backing field is public. Code that writes menucorrente directly changes the value
        /// without raising MenuCorrente; only assignment through the property notifies.
        /// </summary>
        public Menu menucorrente;
        public Menu MenuCorrente { get { return menucorrente; } set { menucorrente = value; OnPropertyChanged("MenuCorrente"); } }

        /// <summary>
        /// The selected Comuni and the city text are two separate properties, and setting one does
        /// not update the other.
        /// </summary>
        private Comuni cassacorrenteintestariocomuneselezionato;
        public Comuni CassaCorrenteIntestatarioComuneSelezionato { get { return cassacorrenteintestariocomuneselezionato; } set { cassacorrenteintestariocomuneselezionato = value; OnPropertyChanged("CassaCorrenteIntestatarioComuneSelezionato"); } }

        private string cassacorrenteintestariocitta;
        public string CassaCorrenteIntestatarioCitta { get { return cassacorrenteintestariocitta; } set { cassacorrenteintestariocitta = value; OnPropertyChanged("CassaCorrenteIntestatarioCitta"); } }

        private bool isopenpopupintestatariocomune;
        public bool IsOpenPopupIntestatarioComune { get { return isopenpopupintestatariocomune; } set { isopenpopupintestatariocomune = value; OnPropertyChanged("IsOpenPopupIntestatarioComune"); } }

        private Carteaddebito cartaaddebito;
        public Carteaddebito CartaAddebito { get { return cartaaddebito; } set { cartaaddebito = value; OnPropertyChanged("CartaAddebito"); } }

        /// <summary>
        /// RisorsaSpostaCorrente is a second Risorse slot, distinct from RisorsaCorrente; the two
        /// may hold the same instance or different ones.
        /// </summary>
        private Risorse risorsaspostacorrente;
        public Risorse RisorsaSpostaCorrente { get { return risorsaspostacorrente; } set { risorsaspostacorrente = value; OnPropertyChanged("RisorsaSpostaCorrente"); } }

        private bool swtipoincasso;
        public bool swTipoIncasso { get { return swtipoincasso; } set { swtipoincasso = value; OnPropertyChanged("swTipoIncasso"); } }

        /// <summary>
        /// Free string, null until set.
        /// </summary>
        private string messaggio;
        public string Messaggio { get { return messaggio; } set { messaggio = value; OnPropertyChanged("Messaggio"); } }
    }
}
