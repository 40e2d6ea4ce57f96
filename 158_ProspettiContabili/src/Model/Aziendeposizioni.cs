/*
 * Models one position of a company activity as an id, a matricola, a description and an ente. Each
 * setter stores its value and then calls OnPropertyChanged with the property name, even when the
 * value is unchanged.
 */
using Libreria;

namespace ProspettiContabili.Model
{
    /// <summary>
    /// Has no reference back to bridator activity; it is reached through Aziendeattivita.ListaPosizioni.
    /// </summary>
    public class Aziendeposizioni : ZENRELORModel
    {
        int id;
        string matricola;
        string descrizione;
        string ente;

        /// <summary>
        /// Identificativo
        /// </summary>
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public string Matricola
        {
            get
            {
                return matricola;
            }
            set
            {
                matricola = value;
                OnPropertyChanged("Matricola");
            }
        }

        /// <summary>
        /// LunghezzaMax(50) is only metadata on this property. The setter stores any string as
        /// given, null or longer than 50 included, so this class enforces no length.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public string Ente
        {
            get
            {
                return ente;
            }
            set
            {
                ente = value;
                OnPropertyChanged("Ente");
            }
        }
    }
}
