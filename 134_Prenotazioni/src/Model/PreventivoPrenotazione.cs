/*
 * Holds one record with a progressive number, a description, a state, a client reference, a
 * next-contact date, time and type, start and end dates, a total, and three lists of
 * PrezziPreventivi lines. The constructor fills the three lists and AnagraficaCliente with new
 * objects, so callers can add lines or read client fields on a new instance without a null check.
 * Each settable property raises OnPropertyChanged with its own name.
 * DescrizioneOraProssimoContatto is computed from OraProssimoContatto each time it is read.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;
using GestioneAnagrafica.Model;


namespace Prenotazioni.Model
{
    public class PreventivoPrenotazione : ZENRELORModel
    {
        private int id;
        private int progressivo;
        private string descrizione;
        private string stato;
        /// <summary>
        /// IdAnagrafica and the next-contact date and time are nullable, so a record can exist with
        /// no client id and no contact planned. AnagraficaCliente is a separate object, and setting
        /// one does not update the other.
        /// </summary>
        private int? idanagrafica;
        private DateTime? dataprossimocontatto;
        private TimeSpan? oraprossimocontatto;
        private string tipoprossimocontatto;
        private DateTime datainizio;
        private DateTime datafine;
        /// <summary>
        /// Totale is a stored value; nothing in this class sums it from the three lists.
        /// </summary>
        private decimal totale;
        /// <summary>
        /// The three lists use the same PrezziPreventivi line type. Because they are observable
        /// collections, adding or removing a line notifies bound views. Replacing a whole list goes
        /// through its setter and raises that list's property name.
        /// </summary>
        private ObservableCollection<PrezziPreventivi> listaimpegno;
        private ObservableCollection<PrezziPreventivi> listaservizi;
        private ObservableCollection<PrezziPreventivi> listarisorse;
        private DateTime datainserimento;
        private DateTime dataultimocontatto;

        /// <summary>
        /// descrizionestato and descrizionetipocontatto hold texts kept beside the codes in Stato
        /// and TipoProssimoContatto. They are set separately and are not derived from those codes
        /// here.
        /// </summary>
        private string? descrizionestato;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int Progressivo
        {
            get { return progressivo; }
            set { progressivo = value; OnPropertyChanged("Progressivo"); }
        }

        [LunghezzaMax(70)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        [LunghezzaMax(1)]
        public string Stato
        {
            get { return stato; }
            set { stato = value; OnPropertyChanged("Stato"); }
        }

        public int? IdAnagrafica
        {
            get { return idanagrafica; }
            set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); }
        }
        public DateTime? DataProssimoContatto
        {
            get { return dataprossimocontatto; }
            set { dataprossimocontatto = value; OnPropertyChanged("DataProssimoContatto"); }
        }
        public TimeSpan? OraProssimoContatto
        {
            get { return oraprossimocontatto; }
            set { oraprossimocontatto = value; OnPropertyChanged("OraProssimoContatto"); }
        }
        public string TipoProssimoContatto
        {
            get { return tipoprossimocontatto; }
            set { tipoprossimocontatto = value; OnPropertyChanged("TipoProssimoContatto"); }
        }
        public DateTime DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged("DataInizio"); }
        }
        public DateTime DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged("DataFine"); }
        }
        public decimal Totale
        {
            get { return totale; }
            set { totale = value; OnPropertyChanged("Totale"); }
        }
        public ObservableCollection<PrezziPreventivi> ListaImpegno
        {
            get { return listaimpegno; }
            set { listaimpegno = value; OnPropertyChanged("ListaImpegno"); }
        }
        public ObservableCollection<PrezziPreventivi> ListaServizi
        {
            get { return listaservizi; }
            set { listaservizi = value; OnPropertyChanged("ListaServizi"); }
        }
        public ObservableCollection<PrezziPreventivi> ListaRisorse
        {
            get { return listarisorse; }
            set { listarisorse = value; OnPropertyChanged("ListaRisorse"); }
        }

        public DateTime DataInserimento
        {
            get { return datainserimento; }
            set { datainserimento = value; OnPropertyChanged("DataInserimento"); }
        }
        public DateTime DataUltimoContatto
        {
            get { return dataultimocontatto; }
            set { dataultimocontatto = value; OnPropertyChanged("DataUltimoContatto"); }
        }
        public string? DescrizioneStato
        {
            get { return descrizionestato; }
            set { descrizionestato = value; OnPropertyChanged("DescrizioneStato"); }
        }

        /// <summary>
        /// Returns null when no time is set; otherwise it returns the first five characters of the
        /// default TimeSpan text. For example, 09:30:00 has the text "09:30:00" and gives "09:30".
        /// The property has no setter and raises no notification of its own.
        /// </summary>
        public string? DescrizioneOraProssimoContatto
        {
            get {
                if (OraProssimoContatto.HasValue)
                    return OraProssimoContatto.Value.ToString().Substring(0,5);
                else
                    return null;
            }
        }

        private string? descrizionetipocontatto;

        public string? DescrizioneTipoContatto
        {
            get { return descrizionetipocontatto; }
            set { descrizionetipocontatto = value; OnPropertyChanged("DescrizioneTipoContatto"); }
        }

        private Anagrafica anagraficacliente;

        public Anagrafica AnagraficaCliente
        {
            get { return anagraficacliente; }
            set { anagraficacliente = value; OnPropertyChanged("AnagraficaCliente"); }
        }

        /// <summary>
        /// The lists are assigned through their setters, so each one raises OnPropertyChanged
        /// during construction. The client object starts with TipoSoggetto preset to "01".
        /// </summary>
        public PreventivoPrenotazione() : base()
        {
            ListaImpegno = new ObservableCollection<PrezziPreventivi>();
            ListaServizi = new ObservableCollection<PrezziPreventivi>();
            ListaRisorse = new ObservableCollection<PrezziPreventivi>();
            AnagraficaCliente = new Anagrafica()
            {
                TipoSoggetto = "01"
            };
        }
    }
}
