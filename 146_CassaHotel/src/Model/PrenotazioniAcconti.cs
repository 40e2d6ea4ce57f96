/*
 * Holds one row: a sequence number, a description, start and end dates, two nullable amounts, a
 * disabled flag and an id. Each property's setter writes the lower-case backing field and calls
 * OnPropertyChanged with a literal name. No member ties the fields together, so the dates are not
 * ordered and ImportoAttribuito is not bounded by Importo.
 */
using System.Runtime.CompilerServices;
using Libreria;

namespace CassaHotel.Model
{
    public class PrenotazioniAcconti : ZENRELORModel
    {
        private int progressivo;
        private string descrizione;
        /// <summary>
        /// The dates are non-nullable DateTime, so a row never assigned reports DateTime.MinValue
        /// rather than null. Code testing for "no date" must compare against that value.
        /// </summary>
        private System.DateTime datainizio;
        private System.DateTime datafine;
        /// <summary>
        /// Both amounts are decimal?, so null differs from 0m. Summing rows needs GetValueOrDefault
        /// or a null check, because 5m + null evaluates to null.
        /// </summary>
        private decimal? importoattribuito;
        private decimal? importo;
        /// <summary>
        /// swdisabilitato defaults to false, so a new row counts as enabled until the flag is set.
        /// </summary>
        private bool swdisabilitato;
        private int idcassaacconti;

        public int Progressivo
        {
            get
            {
                return this.progressivo;
            }
            set
            {
                this.progressivo = value;
                OnPropertyChanged("Progressivo");
            }
        }

        public string Descrizione
        {
            get
            {
                return this.descrizione;
            }
            set
            {
                this.descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public System.DateTime DataInizio
        {
            get
            {
                return this.datainizio;
            }
            set
            {
                this.datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }

        public System.DateTime DataFine
        {
            get
            {
                return this.datafine;
            }
            set
            {
                this.datafine = value;
                OnPropertyChanged("DataFine");
            }
        }

        public decimal? ImportoAttribuito
        {
            get
            {
                return this.importoattribuito;
            }
            set
            {
                this.importoattribuito = value;
                OnPropertyChanged("ImportoAttribuito");
            }
        }

        public decimal? Importo
        {
            get
            {
                return this.importo;
            }
            set
            {
                this.importo = value;
                OnPropertyChanged("Importo");
            }
        }

        public bool swDisabilitato
        {
            get
            {
                return this.swdisabilitato;
            }
            set
            {
                this.swdisabilitato = value;
                OnPropertyChanged("swDisabilitato");
            }
        }

        public int IdCassaAcconti
        {
            get
            {
                return this.idcassaacconti;
            }
            set
            {
                this.idcassaacconti = value;
                OnPropertyChanged("IdCassaAcconti");
            }
        }
    }
}
