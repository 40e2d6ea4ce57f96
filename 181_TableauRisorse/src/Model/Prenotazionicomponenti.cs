/*
 * The class is a bound data holder with no logic beyond storing and notifying. Each setter writes
 * its field and raises OnPropertyChanged with the property's own name. Most flags and amounts are
 * nullable, so null means "not set", distinct from false or zero. The person id and the Anagrafica
 * object are set separately, and neither updates the other. Ordine is a plain auto-property that
 * raises no notice.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;

namespace TableauRisorse.Model
{
    /// <summary>
    /// A guest staying on a booking line, with the tourist-tax residence code, exemption and amount
    /// paid, and flags for presence and blocked charges. It has no validation of bridator own.
    /// </summary>
    public class Prenotazionicomponenti : ZENRELORModel
    {
        private int id;
        private int idprenotazionidettaglio;
		/// <summary>
		/// Nullable person id, set independently of the anagrafica object. Code that needs both in
		/// step must assign both.
		/// </summary>
		private int? idanagrafica;
		/// <summary>
		/// The sw flags here are bool?, so readers must handle three states: true, false and null
		/// for not set.
		/// </summary>
		private bool? swpresente;
		private string codiceresidenzaistat;
		private string esenzionetassasoggiorno;
		private DateTime? decorrenzaesenzionetassasoggiorno;
		private decimal? tassasoggiornoeffettuata;
		private bool? swforzaturatassacliente;
		private bool? swbloccoaddebiti;
		private string avviso;
		/// <summary>
		/// A second person id, independent of IdAnagrafica and of the Anagrafica object.
		/// </summary>
		private int? idanagraficaintestazione;
		private bool? swospite;
        private Anagrafica anagrafica;
		private string immaginedocumento;
		/// <summary>
		/// Unlike the other sw flags, this is a plain bool that defaults to false.
		/// </summary>
		private bool swpresenzagiorno;

		public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdPrenotazioniDettaglio
        {
            get { return idprenotazionidettaglio; }
            set
            {
                idprenotazionidettaglio = value;
                OnPropertyChanged("IdPrenotazioniDettaglio");
            }
        }
        public int? IdAnagrafica
        {
            get { return idanagrafica; }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }
        public bool? swPresente
        {
            get { return swpresente; }
            set
            {
                swpresente = value;
                OnPropertyChanged("swPresente");
            }
        }
        /// <summary>
        /// The setter does not enforce the declared limit: any string, of any length or null, is
        /// stored as given.
        /// </summary>
        [LunghezzaMax(4)]
        public string CodiceResidenzaIstat
        {
            get { return codiceresidenzaistat; }
            set
            {
                codiceresidenzaistat = value;
                OnPropertyChanged("CodiceResidenzaIstat");
            }
        }
        [LunghezzaMax(10)]
        public string EsenzioneTassaSoggiorno
        {
            get { return esenzionetassasoggiorno; }
            set
            {
                esenzionetassasoggiorno = value;
                OnPropertyChanged("EsenzioneTassaSoggiorno");
            }
        }
        /// <summary>
        /// Nothing ties this date to EsenzioneTassaSoggiorno; either can be set or null without the
        /// other.
        /// </summary>
        public DateTime? DecorrenzaEsenzioneTassaSoggiorno
        {
            get { return decorrenzaesenzionetassasoggiorno; }
            set
            {
                decorrenzaesenzionetassasoggiorno = value;
                OnPropertyChanged("DecorrenzaEsenzioneTassaSoggiorno");
            }
        }
        /// <summary>
        /// Null here is distinct from zero, so a paid amount of 0 can be told apart from one never
        /// recorded.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? TassaSoggiornoEffettuata
        {
            get { return tassasoggiornoeffettuata; }
            set
            {
                tassasoggiornoeffettuata = value;
                OnPropertyChanged("TassaSoggiornoEffettuata");
            }
        }
        public bool? swForzaturaTassaCliente
        {
            get { return swforzaturatassacliente; }
            set
            {
                swforzaturatassacliente = value;
                OnPropertyChanged("swForzaturaTassaCliente");
            }
        }
        public bool? swBloccoAddebiti
        {
            get { return swbloccoaddebiti; }
            set
            {
                swbloccoaddebiti = value;
                OnPropertyChanged("swBloccoAddebiti");
            }
        }
        [LunghezzaMax(70)]
        public string Avviso
        {
            get { return avviso; }
            set
            {
                avviso = value;
                OnPropertyChanged("Avviso");
            }
        }
        public int? IdAnagraficaIntestazione
        {
            get { return idanagraficaintestazione; }
            set
            {
                idanagraficaintestazione = value;
                OnPropertyChanged("IdAnagraficaIntestazione");
            }
        }
        public bool? swOspite
        {
            get { return swospite; }
            set
            {
                swospite = value;
                OnPropertyChanged("swOspite");
            }
        }
        /// <summary>
        /// Unlike Servizio on the charge model, this setter does not copy the object's id into
        /// IdAnagrafica.
        /// </summary>
        public Anagrafica Anagrafica
        {
            get { return anagrafica; }
            set
            {
                anagrafica = value;
                OnPropertyChanged("Anagrafica");
            }
        }
        public string ImmagineDocumento
        {
            get { return immaginedocumento; }
            set
            {
                immaginedocumento = value;
                OnPropertyChanged("ImmagineDocumento");
            }
        }
        /// <summary>
        /// No change notice is raised, so a bound view does not refresh when Ordine changes.
        /// </summary>
        public int Ordine { get; set; }
        public bool swPresenzaGiorno 
        {
            get { return swpresenzagiorno; }
            set
            {
                swpresenzagiorno = value;
                OnPropertyChanged("swPresenzaGiorno");
            }
        }
	}
}
