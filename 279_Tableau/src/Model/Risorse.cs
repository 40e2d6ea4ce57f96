/*
 * Describes the rooms and their lookup data: meal counts, facilities, resource types and Risorsa,
 * the bindable room entry. Risorsa extends ZENRELORModel and raises OnPropertyChanged from every
 * setter. It keeps the room's bookings in an ObservableCollection of Prenotazione, so a view can
 * follow both replaced values and bookings being added or removed.
 */
using System.Collections.ObjectModel;


namespace Tableau.Model
{
    public class DatoPasti
    {
        public int Colazioni { get; set; }
        public int Pranzi { get; set; }
        public int Cene { get; set; }
    }
    public class StrutturaRicettiva
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Ordine is a nullable byte, so it ranges from 0 to 255 and a facility may have no order
        /// at all.
        /// </summary>
        public byte? Ordine { get; set; }
    }
    public class Tipologierisorse
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Tipo { get; set; }
        public string Descrizione { get; set; }
    }
    public class Risorsa : Libreria.ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private string codice;
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        private int ordine;
        public int Ordine
        {
            get { return ordine; }
            set { ordine = value; OnPropertyChanged("Ordine"); }
        }

        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// Tipologia holds a whole Tipologierisorse object rather than its id. That type raises no
        /// notifications, so editing its fields goes unannounced on Risorsa.
        /// </summary>
        private Tipologierisorse tipologia;

        public Tipologierisorse Tipologia
        {
            get { return tipologia; }
            set { tipologia = value; OnPropertyChanged("Tipologia"); }
        }

        private int? raggruppamento;

        public int? Raggruppamento
        {
            get { return raggruppamento; }
            set { raggruppamento = value; OnPropertyChanged("Raggruppamento"); }
        }
        /// <summary>
        /// Replacing the collection notifies through Prenotazioni, while adding or removing
        /// bookings is reported by the collection itself.
        /// </summary>
        private ObservableCollection<Prenotazione> prenotazioni;
        public ObservableCollection<Prenotazione> Prenotazioni
        {
            get { return prenotazioni; }
            set { prenotazioni = value; OnPropertyChanged("Prenotazioni"); }
        }
        private StrutturaRicettiva struttura;
        public StrutturaRicettiva Struttura
        {
            get { return struttura; }
            set { struttura = value; OnPropertyChanged("Struttura"); }
        }
        /// <summary>
        /// swDaRifare, swNonRifatta and swParcheggio are nullable bools, so each has an unset state
        /// besides true and false.
        /// </summary>
        private bool? swdarifare;
        public bool? swDaRifare
        {
            get { return swdarifare; }
            set { swdarifare = value; OnPropertyChanged("swDaRifare"); }
        }
        private string preparazione;
        public string Preparazione
        {
            get { return preparazione; }
            set { preparazione = value; OnPropertyChanged("Preparazione"); }
        }
        private bool? swnonrifatta;
        public bool? swNonRifatta
        {
            get { return swnonrifatta; }
            set { swnonrifatta = value; OnPropertyChanged("swNonRifatta"); }
        }

        private bool? swparcheggio;
        public bool? swParcheggio
        {
            get { return swparcheggio; }
            set { swparcheggio = value; OnPropertyChanged("swParcheggio"); }
        }
        private string statohk;
        public string StatoHK
        {
            get { return statohk; }
            set { statohk = value; OnPropertyChanged("StatoHK"); }
        }


        /// <summary>
        /// Starts Prenotazioni as an empty collection so callers can add bookings straight away.
        /// The setter still accepts a later assignment of null and raises its notification for it.
        /// </summary>
        public Risorsa()
        {
            Prenotazioni = new ObservableCollection<Prenotazione>();
        }
    }
}
