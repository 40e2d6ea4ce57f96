/*
 * Holds one contract type with its code and description, plus a Selezione flag. Each setter raises
 * PropertyChanged through the base class.
 */
using Libreria;

namespace GestoreStampe.Model
{
    public class Contratti : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        private int codice;
        public int Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged(nameof(Codice)); }
        }

        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
        }

        /// <summary>
        /// Selezione starts false. Once it is set, FiltraAziendeSelezionabili reads it to narrow
        /// the company list.
        /// </summary>
        private bool selezione;
        public bool Selezione
        {
            get { return selezione; }
            set { selezione = value; OnPropertyChanged(nameof(Selezione)); }
        }

    }
}
