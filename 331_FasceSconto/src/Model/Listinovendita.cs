/*
 * Holds a sales price list header as bindable properties. Each setter stores the value, then calls
 * OnPropertyChanged with the property's own name. The IDataErrorInfo members require Codice and
 * Descrizione to be filled. Bands of type Scontimagazzino sit in ListaSconti, and each band holds
 * its Scontimagazzinosconti tiers, so the three model classes form a header, band and tier tree.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using Libreria;

namespace FasceSconto.Model
{
    /// <summary>
    /// Sales price list header; it owns bridator discount bands through ListaSconti, and every setter
    /// raises a change notification so bound forms refresh.
    /// </summary>
    public class Listinovendita : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private short idazienda;
        private string codice;
        private string descrizione;
        private int? idlistinobase;
        private int? idlistinoalternativo;
        private int? idlistinovenditaalternativo;
        /// <summary>
        /// Starts as null, since nothing here creates the collection, so callers must assign one
        /// before adding bands. The setter notifies only when the whole collection is replaced.
        /// Adding or removing bands is reported only through the ObservableCollection's own events.
        /// </summary>
        private ObservableCollection<Scontimagazzino> listasconti;
        private string codicelistinobase;
        private string codicelistinoalternativo;
        private string codicefasciaalternativa;
        private bool? swcumuloprezzisconto;
        private bool? swinversioneprezzoacquisto;

        public int Id
        {
            get { return id; }
            set { this.id = value; OnPropertyChanged("Id"); }
        }

        public short IdAzienda
        {
            get { return idazienda; }
            set { this.idazienda = value; OnPropertyChanged("IdAzienda"); }
        }

        /// <summary>
        /// The LunghezzaMax values, 20 here and 50 on Descrizione, are the only length limits in
        /// this class. The indexer checks only for null or empty text.
        /// </summary>
        [LunghezzaMax(20)]
        public string Codice
        {
            get { return codice; }
            set { this.codice = value; OnPropertyChanged("Codice"); }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { this.descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        public int? IdListinoBase
        {
            get { return idlistinobase; }
            set { this.idlistinobase = value; OnPropertyChanged("IdListinoBase"); }
        }

        public int? IdListinoAlternativo
        {
            get { return idlistinoalternativo; }
            set { this.idlistinoalternativo = value; OnPropertyChanged("IdListinoAlternativo"); }
        }

        public int? IdListinoVenditaAlternativo
        {
            get { return idlistinovenditaalternativo; }
            set { this.idlistinovenditaalternativo = value; OnPropertyChanged("IdListinoVenditaAlternativo"); }
        }

        public ObservableCollection<Scontimagazzino> ListaSconti
        {
            get { return listasconti; }
            set { this.listasconti = value; OnPropertyChanged("ListaSconti"); }
        }

        public string CodiceListinoBase
        {
            get { return codicelistinobase; }
            set { this.codicelistinobase = value; OnPropertyChanged("CodiceListinoBase"); }
        }

        public string CodiceListinoAlternativo
        {
            get { return codicelistinoalternativo; }
            set { this.codicelistinoalternativo = value; OnPropertyChanged("CodiceListinoAlternativo"); }
        }

        public string CodiceFasciaAlternativa
        {
            get { return codicefasciaalternativa; }
            set { this.codicefasciaalternativa = value; OnPropertyChanged("CodiceFasciaAlternativa"); }
        }

        public bool? swCumuloPrezziSconto
        {
            get { return swcumuloprezzisconto; }
            set { this.swcumuloprezzisconto = value; OnPropertyChanged("swCumuloPrezziSconto"); }
        }

        public bool? swInversionePrezzoAcquisto
        {
            get { return swinversioneprezzoacquisto; }
            set { this.swinversioneprezzoacquisto = value; OnPropertyChanged("swInversionePrezzoAcquisto"); }
        }

        /// <summary>
        /// Always null, so no object-level error is reported. Messages come only per column, from
        /// the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[String columnName]
        {
            get
            {
                // IsValid is reset to true and then recomputed from both required fields on every
                // call, whatever column is asked. After any single lookup it therefore reflects
                // the whole record. Example: Codice is empty and Descrizione is filled, and the
                // column asked is Descrizione. The call returns null yet leaves IsValid false.
                IsValid = true;
                string msg = "Campo obbligatorio";
                string result = null;

                // Both checks always run, with no early return. IsValid turns false if either
                // field is null or empty, while the message goes only to the column that was
                // asked.
                if (string.IsNullOrEmpty(this.Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice")
                        result = msg;
                }

                if (string.IsNullOrEmpty(this.Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        result = msg;
                }

                return result;
            }
        }
    }
}
