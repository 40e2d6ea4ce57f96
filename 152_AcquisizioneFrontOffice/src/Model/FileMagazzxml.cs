/*
 * Wraps a list of export rows for binding, raising a Lista notification when the collection is
 * replaced. Adding or removing items raises only the collection's own CollectionChanged, and Lista
 * is null until assigned.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace AcquisizioneFrontOffice.Model
{
    public class FileMagazzxml : ZENRELORModel
    {
        private ObservableCollection<AddebitiEsporta> lista;
        public ObservableCollection<AddebitiEsporta> Lista
        {
            get { return lista; }
            set
            {
                lista = value;
                OnPropertyChanged("Lista");
            }
        }
    }
}
