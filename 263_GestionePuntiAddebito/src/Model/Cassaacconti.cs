/*
 * Holds one record with an amount, a reference text, an optional IdPrenotazioniComponenti and a
 * Cassa reference, plus four usage amounts: Utilizzato, Residuo, Utilizzo and UtilizzoPrecedente.
 * Every setter only stores its value and raises a property-change notification. None of them
 * derives or checks another amount, so keeping Residuo consistent with Importo and the usage
 * figures is left to the code that fills the object.
 */
using Libreria;
using System;

namespace GestionePuntiAddebito.Model
{
    public class Cassaacconti : ZENRELORModel
    {
        private Int32 id;

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// Holds a whole Cassa instance rather than an id, and is null until assigned.
        /// </summary>
        private Cassa cassaacconto;

        public Cassa CassaAcconto
        {
            get { return cassaacconto; }
            set { cassaacconto = value; OnPropertyChanged("CassaAcconto"); }
        }

        private Decimal importo;

        public Decimal Importo
        {
            get { return importo; }
            set { importo = value; OnPropertyChanged("Importo"); }
        }

        private String riferimento;

        public String Riferimento
        {
            get { return riferimento; }
            set { riferimento = value; OnPropertyChanged("Riferimento"); }
        }

        private Int32? idprenotazionicomponenti;

        public Int32? IdPrenotazioniComponenti
        {
            get { return idprenotazionicomponenti; }
            set { idprenotazionicomponenti = value; OnPropertyChanged("IdPrenotazioniComponenti"); }
        }

        private Decimal utilizzato;

        public Decimal Utilizzato
        {
            get { return utilizzato; }
            set { utilizzato = value; OnPropertyChanged("Utilizzato"); }
        }

        private Decimal residuo;

        public Decimal Residuo
        {
            get { return residuo; }
            set { residuo = value; OnPropertyChanged("Residuo"); }
        }

        /// <summary>
        /// Utilizzo and UtilizzoPrecedente are plain decimals that start at 0 and have no link to
        /// Utilizzato.
        /// </summary>
        private Decimal utilizzo;

        public Decimal Utilizzo
        {
            get { return utilizzo; }
            set { utilizzo = value; OnPropertyChanged("Utilizzo"); }
        }

        private Decimal utilizzoprecedente;

        public Decimal UtilizzoPrecedente
        {
            get { return utilizzoprecedente; }
            set { utilizzoprecedente = value; OnPropertyChanged("UtilizzoPrecedente"); }
        }

    }
}
