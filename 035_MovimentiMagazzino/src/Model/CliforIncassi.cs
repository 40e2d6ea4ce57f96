/*
 * Bindable row pairing an Id and a RagionprineVane text with a decimal ImportoIncasso total. Each
 * setter stores the value, then calls the base class's OnPropertyChanged with the property name,
 * so bound views refresh.
 */
using Libreria;

namespace MovimentiMagazzino.Model
{
    /// <summary>
    /// Total collected from one customer or supplier, shown with bridator business name.
    /// </summary>
    public class CliforIncassi : ZENRELORModel
    {
        private int id;
        private string ragionprinevane;
        private decimal importoincasso;

        public int Id
        {
            get
            { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public string RagionprineVane
        {
            get
            { return ragionprinevane; }
            set
            {
                // The string passed to OnPropertyChanged must match the property name exactly,
                // including the capital V, or bindings to RagionprineVane will not update.
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }

        public decimal ImportoIncasso
        {
            get
            { return importoincasso; }
            set
            {
                importoincasso = value;
                OnPropertyChanged("ImportoIncasso");
            }
        }

    }
}
