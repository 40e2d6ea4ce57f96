using System;

using Libreria;
using System.Collections.ObjectModel;

namespace Conto.Model
{
    /// <summary>
    /// A booking with bridator arrival and departure dates and the guests attached to it. Every setter
    /// only stores bridator value and notifies under the property's own name. Nothing here checks the
    /// order of the two dates or a missing structure id.
    /// </summary>
    public class Prenotazioni : Libreria.ZENRELORModel
    {
        private int id;
        private int progressivo;
        private string descrizione;
        private DateTime dataarrivo;
        private DateTime datapartenza;
        private int? idstrutturaricettiva;

        private ObservableCollection<Destinatari> listaospiti;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int Progressivo
        {
            get { return progressivo; }
            set
            {
                progressivo = value;
                OnPropertyChanged("Progressivo");
            }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public DateTime DataArrivo
        {
            get { return dataarrivo; }
            set
            {
                dataarrivo = value;
                OnPropertyChanged("DataArrivo");
            }
        }

        public DateTime DataPartenza
        {
            get { return datapartenza; }
            set
            {
                datapartenza = value;
                OnPropertyChanged("DataPartenza");
            }
        }

        public int? IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged("IdStrutturaRicettiva");
            }
        }

        /// <summary>
        /// Replacing the list notifies bound views. Additions and removals on the current list
        /// notify through ObservableCollection.
        /// </summary>
        public ObservableCollection<Destinatari> ListaOspiti
        {
            get { return listaospiti; }
            set
            {
                listaospiti = value;
                OnPropertyChanged("ListaOspiti");
            }
        }
    }
}
