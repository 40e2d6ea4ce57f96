/*
 * Holds an observable list of ExportMovimentimagazzino rows; replacing the whole list raises a
 * ListaMovimenti notification, and the constructor leaves it null.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace MovimentiMagazzino.Model
{
    public class FileMagazzxml : ZENRELORModel
    {
        private ObservableCollection<ExportMovimentimagazzino> listamovimenti;
        public ObservableCollection<ExportMovimentimagazzino> ListaMovimenti
        {
            get { return listamovimenti; }
            set { listamovimenti = value; OnPropertyChanged("ListaMovimenti"); }
        }

        public FileMagazzxml()
        {

        }
    }
}
