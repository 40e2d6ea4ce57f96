/*
 * Detail row pairing an IdPresenzeCodici with a nullable OraInizio–OraFine window. Each setter
 * stores the value and then raises OnPropertyChanged with the property name as a literal string,
 * so renaming a property means updating that string.
 */
using Libreria;

namespace GPCalcoloDati.Model
{
    public class Gpcodiciorariodettaglio : ZENRELORModel
    {
        private int idpresenzecodici;
        public int IdPresenzeCodici
        {
            get { return idpresenzecodici; }
            set { idpresenzecodici = value; OnPropertyChanged("IdPresenzeCodici"); }
        }

        private TimeSpan? orainizio;
        public TimeSpan? OraInizio
        {
            get { return orainizio; }
            set { orainizio = value; OnPropertyChanged("OraInizio"); }
        }

        private TimeSpan? orafine;
        public TimeSpan? OraFine
        {
            get { return orafine; }
            set { orafine = value; OnPropertyChanged("OraFine"); }
        }
    }
}
