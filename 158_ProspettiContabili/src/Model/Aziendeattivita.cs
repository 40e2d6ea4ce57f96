/*
 * Holds one company activity as a bindable model. Every setter stores the new value and then calls
 * OnPropertyChanged with the property's name, which is inherited from ZENRELORModel, even when the
 * value has not changed. The activity owns its positions through ListaPosizioni, and
 * Aziendeposizioni holds nothing pointing back, so code that needs a position's activity has to
 * start from here.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace ProspettiContabili.Model
{
    /// <summary>
    /// Model per la classe Aziendeattivita
    /// </summary>
    public class Aziendeattivita : ZENRELORModel
    {
        int id;
        short idaziende;
        /// <summary>
        /// A byte limits Codice to 0..255, so assigning a wider integer needs an explicit cast,
        /// which wraps or throws depending on the checked context.
        /// </summary>
        byte codice;
        string descrizione;
        ObservableCollection<Aziendeposizioni> listaposizioni;

        /// <summary>
        /// Id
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

        public short IdAziende
        {
            get
            {
                return idaziende;
            }
            set
            {
                idaziende = value;
                OnPropertyChanged("IdAziende");
            }
        }

        public byte Codice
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

        /// <summary>
        /// No constructor creates this collection, so it stays null until a caller assigns one.
        /// Added or removed items are reported by the ObservableCollection itself, while
        /// OnPropertyChanged here fires only when the whole reference is replaced.
        /// </summary>
        public ObservableCollection<Aziendeposizioni> ListaPosizioni
        {
            get
            {
                return listaposizioni;
            }
            set
            {
                listaposizioni = value;
                OnPropertyChanged("ListaPosizioni");
            }
        }
    }
}
