/*
 * Record with an Id, a Codice marked LunghezzaMax(4), a Descrizione marked LunghezzaMax(30) and
 * the swInputOre flag. Every setter stores the value and then raises OnPropertyChanged with the
 * property name as a literal string, so renaming a property means updating that string too.
 * Gpcodiciorariodettaglio, Gpdatigiornalieridettaglio and Giustificativiassenze refer to it
 * through an IdPresenzeCodici integer.
 */
using Libreria;

namespace GPCalcoloDati.Model
{
    public class Presenzecodici : ZENRELORModel
    {
        private int id;
        /// <summary> 
        /// chiave 
        /// </summary> 
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private string codice;
        /// <summary> 
        /// LunghezzaMax:4 
        /// </summary> 
        [LunghezzaMax(4)]
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        private string descrizione;
        /// <summary> 
        /// descrizione del codice di assenza
        /// </summary> 
        [LunghezzaMax(30)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        private bool swinputore;
        /// <summary> 
        /// swinputore
        /// </summary> 
        public bool swInputOre
        {
            get { return swinputore; }
            set { swinputore = value; OnPropertyChanged("swInputOre"); }
        }

    }
}
