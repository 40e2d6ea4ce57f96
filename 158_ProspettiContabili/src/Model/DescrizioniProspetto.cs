/*
 * Models one summary description line: a code, description, sub-account, sign and multipli text,
 * plus the interface rows attached to it. Unlike Aziendeattivita and ProspettiContabili, it
 * creates its collection in the constructor, so ListaInterfacciamenti is not null after
 * construction unless a caller later assigns null.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace ProspettiContabili.Model
{
    public class DescrizioniProspetto : ZENRELORModel
    {
        string codice;
        string descrizione;
        string sottoconto;
        /// <summary>
        /// Segno and Multipli are free strings here with no length attribute, unlike Segno on
        /// Prospetticontabiliinterfacciamenti, which is declared as a single character.
        /// </summary>
        string segno;
        string multipli;
        ObservableCollection<Prospetticontabiliinterfacciamenti> listainterfacciamenti;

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

        public string Sottoconto
        {
            get
            {
                return sottoconto;
            }
            set
            {
                sottoconto = value;
                OnPropertyChanged("Sottoconto");
            }
        }

        public string Segno
        {
            get
            {
                return segno;
            }
            set
            {
                segno = value;
                OnPropertyChanged("Segno");
            }
        }

        public string Multipli
        {
            get
            {
                return multipli;
            }
            set
            {
                multipli = value;
                OnPropertyChanged("Multipli");
            }
        }

        public ObservableCollection<Prospetticontabiliinterfacciamenti> ListaInterfacciamenti
        {
            get
            {
                return listainterfacciamenti;
            }
            set
            {
                listainterfacciamenti = value;
                OnPropertyChanged("ListaInterfacciamenti");
            }
        }

        public DescrizioniProspetto()
        {
            // Assigning through the property instead of the field calls OnPropertyChanged during
            // construction, before outside code holds a reference to the object.
            ListaInterfacciamenti = new ObservableCollection<Prospetticontabiliinterfacciamenti>();
        }
    }
}
