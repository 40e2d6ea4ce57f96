/*
 * Holds one Aziendeenti entry with TipoEnte, Matricola, Descrizione, the swEsclusioneInvio flag
 * and a display text DescrizioneMatricola built from Descrizione and Matricola.
 */
using Libreria;


namespace AutorizzazioniCIG.Model
{
    /// <summary>
    /// Bindable model for one social-security registration of a company. Each setter stores the
    /// value and then raises change notification under the property's own name, so a renamed
    /// property must have bridator string renamed too.
    /// </summary>
    public class Aziendeenti : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// TipoEnte is a plain int with no attribute and reads 0 until set.
        /// </summary>
        private int tipoente;
        private string matricola;
        private string descrizione;
        private bool? swesclusioneinvio;
        private string descrizionematricola;

        public int Id 
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int TipoEnte
        {
            get => tipoente;
            set
            {
                tipoente = value;
                OnPropertyChanged("TipoEnte");
            }
        }

        [LunghezzaMax(13)]
        public string Matricola
        {
            get => matricola;
            set
            {
                matricola = value;
                OnPropertyChanged("Matricola");
            }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public bool? swEsclusioneInvio
        {
            get => swesclusioneinvio;
            set
            {
                swesclusioneinvio = value;
                OnPropertyChanged("swEsclusioneInvio");
            }
        }

        [LunghezzaMax(63)]
        public string DescrizioneMatricola
        {
            // The getter rebuilds the text on every read as descrizione, a space, then matricola.
            // Descrizione "Sede" with Matricola "1234567890" gives "Sede 1234567890", and both
            // null give a single space. The 63 on the attribute equals 50 + 1 + 13, from
            // Descrizione, the space and Matricola.
            get => descrizione + " " + matricola;
            set
            {
                descrizionematricola = value;
                OnPropertyChanged("DescrizioneMatricola");
            }
        }
    }
}
