/*
 * Per-article revenue row: the sale and purchase amounts are stored, while the difference and the
 * two percentages are recomputed in their getters on every read. Setting either amount raises
 * notifications for itself and for all three derived properties, so bound views read them again.
 * CodiceArticolo and DescrizioneArticolo are plain auto-properties and raise no notification.
 */
using Libreria;

namespace MovimentiMagazzino.Model
{
    public class TotaliRicavo : ZENRELORModel
    {
        public string CodiceArticolo { get; set; }
        public string DescrizioneArticolo { get; set; }

        private decimal importovendita; 
        public decimal ImportoVendita 
        { 
            get 
            { return importovendita; } 
            set 
            { 
                importovendita = value;
                OnPropertyChanged("ImportoVendita");
                OnPropertyChanged("ImportoDifferenza");
                OnPropertyChanged("PercentualeRicavo");
                OnPropertyChanged("PercentualeRicarica");
            } 
        }
        private decimal importoacquisto;
        public decimal ImportoAcquisto 
        {
            get 
            { return importoacquisto; } 
            set 
            { 
                importoacquisto = value;
                OnPropertyChanged("ImportoAcquisto");
                OnPropertyChanged("ImportoDifferenza");
                OnPropertyChanged("PercentualeRicavo");
                OnPropertyChanged("PercentualeRicarica");
            } 
        }

        private decimal importodifferenza;
        public decimal ImportoDifferenza
        {
            get
            {
                // Recomputed on every get, so a value given to the setter is replaced on the next
                // read. For example, a sale of 150 and a purchase of 100 give 50.
                importodifferenza = ImportoVendita - ImportoAcquisto;
                return importodifferenza;
            }
            set
            {
                importodifferenza = value;
                OnPropertyChanged("ImportoDifferenza");
            }
        }
        private decimal percentualericavo;
        public decimal PercentualeRicavo
        {
            get
            {
                // Markup over cost: a sale of 150 and a purchase of 100 give 150/100*100-100 = 50.
                // With a purchase of 0 the division is skipped and 100 is used. With a sale of 0
                // and a non-zero purchase, the result is -100.
                if (ImportoAcquisto != 0)
                    percentualericavo = ((ImportoVendita / ImportoAcquisto) * 100) - 100;
                else
                    percentualericavo = 100;
                percentualericavo = FunzioniNumeriche.Arrotonda(percentualericavo, 2);

                return percentualericavo;
            }
            // Like the other derived setters, this stores a value that the getter overwrites on
            // the next read.
            set
            {
                percentualericavo = value;
                OnPropertyChanged("PercentualeRicavo");
            }
        }
        private decimal percentualericarica;
        public decimal PercentualeRicarica
        {
            get
            {
                // Share of the sale price: a sale of 150 and a purchase of 100 give 100 -
                // 10000/150 = 33.333..., which is then passed to FunzioniNumeriche.Arrotonda with
                // 2. Both amounts must be non-zero before dividing by the sale; otherwise 100 is
                // used.
                if (ImportoAcquisto != 0 && ImportoVendita != 0)

                    percentualericarica = 100 - ((ImportoAcquisto * 100) / ImportoVendita);
                else
                    percentualericarica = 100;
                percentualericarica = FunzioniNumeriche.Arrotonda(percentualericarica, 2);
                return percentualericarica;
            }
            set
            {
                percentualericarica = value;
                OnPropertyChanged("PercentualeRicarica");
            }
        }
    }
}
