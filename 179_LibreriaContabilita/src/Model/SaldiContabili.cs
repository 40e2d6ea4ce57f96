/*
 * Holds a balance row for a company, year and account, with optional activity and allocation ids.
 * Saldo is recomputed on each read as Apertura + Dare - Avere. ColoreSaldoBack picks a WPF
 * background brush from that balance's sign and the account type strings. The setters of the three
 * amounts also notify Saldo and ColoreSaldoBack, so a bound grid refreshes the balance and its
 * colour together.
 */
using System;
using System.Windows.Media;
using Libreria;

namespace LibreriaContabilita.Model
{
    public class SaldiContabili : ZENRELORModel
    {
        private int idazienda, esercizio, idconto;
        /// <summary>
        /// A null id means the balance is not split by that dimension.
        /// </summary>
        private int? idattivita, idcentrocosto, idappaltocommessa, idcantiere;
        private string tipoconto, tiposottoconto;
        private decimal apertura, dare, avere, saldo;
        /// <summary>
        /// This is a plain DateTime, so a row that was never assigned holds DateTime.MinValue.
        /// </summary>
        private DateTime ultimaregistrazione;
        private Brush coloresaldoback;
        private string rilevazione;

        public int IdAzienda { get { return idazienda; } set { idazienda = value; OnPropertyChanged("IdAzienda"); } }
        public int? IdAttivita { get { return idattivita; } set { idattivita = value; OnPropertyChanged("IdAttivita"); } }
        public int Esercizio { get { return esercizio; } set { esercizio = value; OnPropertyChanged("Esercizio"); } }
        public int? IdCentroCosto { get { return idcentrocosto; } set { idcentrocosto = value;OnPropertyChanged("IdCentroCosto"); } }
        public int? IdAppaltoCommessa { get { return idappaltocommessa;} set{idappaltocommessa = value;OnPropertyChanged("IdAppaltoCommessa");} }
        public int? IdCantiere { get { return idcantiere; } set { idcantiere = value; OnPropertyChanged("IdCantiere"); } }
        public string TipoConto { get { return tipoconto; } set { tipoconto = value; OnPropertyChanged("TipoConto"); } }
        public string TipoSottoconto { get { return tiposottoconto; } set { tiposottoconto = value; OnPropertyChanged("TipoSottoconto"); } }
        public int IdConto { get { return idconto; } set { idconto = value; OnPropertyChanged("IdConto"); } }
        /// <summary>
        /// Saldo and ColoreSaldoBack both depend on this amount and have no setter calls of their
        /// own when it changes, so they are notified here.
        /// </summary>
        public decimal Apertura { get { return apertura; } set { apertura = value; OnPropertyChanged("Apertura"); OnPropertyChanged("Saldo"); OnPropertyChanged("ColoreSaldoBack"); } }
        public decimal Dare { get { return dare; } set { dare = value; OnPropertyChanged("Dare"); OnPropertyChanged("Saldo"); OnPropertyChanged("ColoreSaldoBack"); } }
        public decimal Avere { get { return avere; } set { avere = value; OnPropertyChanged("Avere"); OnPropertyChanged("Saldo"); OnPropertyChanged("ColoreSaldoBack"); } }
        public decimal Saldo { 
            get 
            {
                // The result is always recomputed from the fields, so a value passed to the setter
                // is replaced on the next read. For example, Apertura 100, Dare 50 and Avere 200
                // give -50.
                saldo = apertura+dare-avere;
                return saldo; 
            } 
            set 
            { 
                saldo = value; 
                OnPropertyChanged("Saldo"); 
            } 
        }
        public DateTime UltimaRegistrazione { get { return ultimaregistrazione; } set { ultimaregistrazione = value; OnPropertyChanged("UltimaRegistrazione"); } }
        /// <summary>
        /// Red when the balance has the sign flagged for bridator account type: negative for type "C",
        /// negative for type "G" with sub-type "P", and positive for type "F". Any other case is
        /// white.
        /// </summary>
        public Brush ColoreSaldoBack { get 
        {
            // The comparisons are strict and the string tests are case-sensitive. So a zero
            // balance is always white, and "c" does not match "C". For example, Saldo -50 with
            // TipoConto "G" and TipoSottoconto "A" stays white, while with "P" it turns red.
            int coloredatabazzerare = 0;

            if (Saldo < 0 && TipoConto == "G" && TipoSottoconto == "P")
                coloredatabazzerare = 1;

            if (Saldo < 0 && TipoConto == "C")
                coloredatabazzerare = 1;

            if (Saldo > 0 && TipoConto == "F")
                coloredatabazzerare = 1;

            if (coloredatabazzerare == 1)
                return Brushes.Red;
            else
                return Brushes.White;
        } 
            set 
            { 
                coloresaldoback = value; 
                OnPropertyChanged("ColoreSaldoBack"); 
            } 
        }

        public string Rilevazione { get { return rilevazione; } set { rilevazione = value; OnPropertyChanged("Rilevazione"); } }
    }
}
