/*
 * Models a qualification with an int Id, a code, a description and its insurance qualification
 * held as a string code. Each setter stores its value and then calls OnPropertyChanged.
 */
using Libreria;

namespace ProspettiContabili.Model
{
    public class Qualifiche : ZENRELORModel
    {
        int id;
        string codice;
        string descrizione;
        /// <summary>
        /// The insurance qualification is a string here, whereas GestioneProspettoContabile keeps
        /// it as a Tabelle object, so one cannot be assigned to the other directly.
        /// </summary>
        string qualificaassicurativa;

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
                OnPropertyChanged("ID");
            }
        }

        public string Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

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

        public string QualificaAssicurativa
        {
            get
            {
                return qualificaassicurativa;
            }
            set
            {
                qualificaassicurativa = value;
                OnPropertyChanged("QualificaAssicurativa");
            }
        }

    }
}
