/*
 * Bindable holder for a collection of ExportArticoli; replacing the collection raises a
 * notification, while changes inside it rely on ObservableCollection's own events.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace Articoli.Model
{
    public class FileArticolixml : ZENRELORModel
    {
        private ObservableCollection<ExportArticoli> listaarticoli;

        public ObservableCollection<ExportArticoli> ListaArticoli
        {
            get { return listaarticoli; }
            set
            {
                listaarticoli = value;
                OnPropertyChanged("ListaArticoli");
            }
        }

    }
}
