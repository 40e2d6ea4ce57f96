/*
 * Holds one company activity for binding: each setter stores its value and then raises change
 * notification under the property's own name, so a view bound to it refreshes.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace StatisticaVociCedolino.Model
{
    /// <summary>
    /// Company activity with bridator code and the ids of the contracts it applies to.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel
    {

        private int id;
        /// <summary>
        /// Codice is a byte, so codes run only from 0 to 255.
        /// </summary>
        private byte codice;
        private string descrizione;
        private ObservableCollection<int> listacontratti;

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
        /// Replacing the whole list raises ListaContratti, while adding or removing ids inside it
        /// is announced by the ObservableCollection itself. The field stays null until a list is
        /// assigned.
        /// </summary>
        public ObservableCollection<int> ListaContratti {
            get {
                return listacontratti;
            }
            set {
                listacontratti = value;
                OnPropertyChanged("ListaContratti");
            }
        }
    }
}
